' Declares the controls of the main window as Friend fields, so any code in the same assembly can
' read or set them. Because each field is declared WithEvents, any method whose Handles clause
' names one of these fields is attached to that control's events whenever the field is assigned,
' and detached from the old control when the field is reassigned. The fields fall into labels that
' display values, numeric and text inputs, check boxes, buttons, lists, tab pages, a tab control
' and a panel.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    Friend WithEvents CellsOUT As System.Windows.Forms.Label
    ''' <summary>
    ''' CheckBox.CheckedChanged fires whenever Checked changes, including changes made from code, so
    ''' handlers on these check boxes also run when code sets Checked.
    ''' </summary>
    Friend WithEvents CheckFastAVG As System.Windows.Forms.CheckBox
    Friend WithEvents TempLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting NumericUpDown.Value outside Minimum to Maximum throws ArgumentOutOfRangeException.
    ''' Any value computed from a reading must therefore be clamped before it is assigned. Value is
    ''' a Decimal, so integer use needs a conversion.
    ''' </summary>
    Friend WithEvents ManualPWM As System.Windows.Forms.NumericUpDown
    Friend WithEvents TempOUT As System.Windows.Forms.Label
    Friend WithEvents BPPWM2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents StartFuelOUT As System.Windows.Forms.Label
    Friend WithEvents SetCh1Cells As System.Windows.Forms.NumericUpDown
    Friend WithEvents SlaveModeBut As System.Windows.Forms.Button
    Friend WithEvents MenuOUT As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BattPosOUT As System.Windows.Forms.Label
    Friend WithEvents CheckShuntFET As System.Windows.Forms.CheckBox
    Friend WithEvents TabFirmware As System.Windows.Forms.TabPage
    Friend WithEvents ShowLog As System.Windows.Forms.Button
    Friend WithEvents UpdateFirm As System.Windows.Forms.Button
    Friend WithEvents FirmwareOUT As System.Windows.Forms.Label
    ''' <summary>
    ''' ListBox.SelectedIndex is -1 and SelectedItem is Nothing while no entry is selected, so code
    ''' reading the chosen entry must check for that case.
    ''' </summary>
    Friend WithEvents FirmwareList As System.Windows.Forms.ListBox
    ''' <summary>
    ''' TextBox.Text is always a String and is empty rather than Nothing when cleared, so numeric
    ''' use needs parsing that tolerates empty or invalid text.
    ''' </summary>
    Friend WithEvents FirmwareBox As System.Windows.Forms.TextBox
    Friend WithEvents TabSupply As System.Windows.Forms.TabPage
    Friend WithEvents WattsMOUT As System.Windows.Forms.Label
    Friend WithEvents SupplyWattsMLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' While nothing is chosen, this ComboBox has a SelectedIndex of -1 and a SelectedItem of
    ''' Nothing.
    ''' </summary>
    Friend WithEvents SupplyCLimitList As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents SupplyMOUT As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabPresets As System.Windows.Forms.TabPage
    Friend WithEvents TabIR As System.Windows.Forms.TabPage
    Friend WithEvents mOhmBox As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Eight numbered pairs, mOhm1 through mOhm8, each pair an OUT label and a Label label, are
    ''' declared here in descending order.
    ''' </summary>
    Friend WithEvents mOhm8MOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm8MLabel As System.Windows.Forms.Label
    Friend WithEvents mOhm7MOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm7MLabel As System.Windows.Forms.Label
    Friend WithEvents mOhm6MOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm6MLabel As System.Windows.Forms.Label
    Friend WithEvents mOhm5MOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm5MLabel As System.Windows.Forms.Label
    Friend WithEvents mOhm4MOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm4MLabel As System.Windows.Forms.Label
    Friend WithEvents mOhm3MOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm3MLabel As System.Windows.Forms.Label
    Friend WithEvents mOhm2MOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm2MLabel As System.Windows.Forms.Label
    Friend WithEvents mOhm1MOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm1MLabel As System.Windows.Forms.Label
    Friend WithEvents TabCell As System.Windows.Forms.TabPage
    Friend WithEvents ReducedAmps As System.Windows.Forms.Label
    Friend WithEvents CurrentMOUT As System.Windows.Forms.Label
    Friend WithEvents TimerOUT As System.Windows.Forms.Label
    Friend WithEvents PackSumMOUT As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents SetAmpsMOUT As System.Windows.Forms.Label
    Friend WithEvents ColdWeatherOUT As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Fuel1MOUT As System.Windows.Forms.Label
    Friend WithEvents Fuel1MLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Four numbered battery OUT labels, Battery1 through Battery4, each sit beside a BattNMLabel
    ''' caption.
    ''' </summary>
    Friend WithEvents Battery4MOUT As System.Windows.Forms.Label
    Friend WithEvents Batt4MLabel As System.Windows.Forms.Label
    Friend WithEvents Battery3MOUT As System.Windows.Forms.Label
    Friend WithEvents Batt3MLabel As System.Windows.Forms.Label
    Friend WithEvents Battery2MOUT As System.Windows.Forms.Label
    Friend WithEvents Batt2MLabel As System.Windows.Forms.Label
    Friend WithEvents CurrentMLabel As System.Windows.Forms.Label
    Friend WithEvents Battery1MOUT As System.Windows.Forms.Label
    Friend WithEvents Batt1MLabel As System.Windows.Forms.Label
    Friend WithEvents ChargerTabs As System.Windows.Forms.TabControl
    Friend WithEvents PresetsPanel As System.Windows.Forms.Panel
    Friend WithEvents Preset1NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum1 As System.Windows.Forms.Label
#End Region

End Class
