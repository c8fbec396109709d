Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PresetVerDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ChargerDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CopyCNTDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PresetDataDataGridViewImageColumn As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents TempTestedDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DschCRateDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DschVoltsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CyclesTestedDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents XHNodeWiring As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents AhOutMLabel As System.Windows.Forms.Label
    Friend WithEvents AhOutMOUT As System.Windows.Forms.Label
    Friend WithEvents AhInMLabel As System.Windows.Forms.Label
    Friend WithEvents AhInMOUT As System.Windows.Forms.Label
    Friend WithEvents AhOutSLabel As System.Windows.Forms.Label
    Friend WithEvents AhOutSOUT As System.Windows.Forms.Label
    Friend WithEvents AhInSLabel As System.Windows.Forms.Label
    Friend WithEvents AhInSOUT As System.Windows.Forms.Label
    Friend WithEvents DisableGraphing As System.Windows.Forms.MenuItem
    Friend WithEvents HelpPowerCalc As System.Windows.Forms.MenuItem
    Friend WithEvents HKing As System.Windows.Forms.CheckBox
    Friend WithEvents Firmware19KBS As System.Windows.Forms.CheckBox
    Friend WithEvents FatboyWarning As System.Windows.Forms.LinkLabel
    Friend WithEvents DisableCompression As System.Windows.Forms.MenuItem
    Friend WithEvents ErrorBox As System.Windows.Forms.TextBox
End Class
