' Declares a set of Windows Forms controls as assembly-visible WithEvents fields of the main
' window: text boxes, labels, combo boxes, buttons, check boxes, a panel, a numeric up-down, a
' menu item and a timer. Because each field is WithEvents, methods of the class can bind to its
' events with Handles clauses, and assigning a new control to a field moves those bindings to it.
' The fields hold no data themselves; state is read from the controls' Text, Checked,
' SelectedIndex or Value properties.
Imports FENVOVO.MTH
Imports System.Threading

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Friend scope lets any code in the same assembly read or replace these controls, not only the
    ''' form itself.
    ''' </summary>
    Friend WithEvents PresetT35NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT34NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT34Chem As System.Windows.Forms.Label
    Friend WithEvents PresetT35Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT35 As System.Windows.Forms.Label
    Friend WithEvents PresetNumT34 As System.Windows.Forms.Label
    Friend WithEvents PresetT35Break As System.Windows.Forms.Label
    Friend WithEvents PresetT34Break As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ShowLogBut As System.Windows.Forms.Button
    Friend WithEvents LogBox As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex as -1 when nothing is selected, so readers of these lists
    ''' must handle that case.
    ''' </summary>
    Friend WithEvents DoneBeeps As System.Windows.Forms.ComboBox
    Friend WithEvents ErrorAmpsChangeLabel As System.Windows.Forms.Label
    Friend WithEvents ErrorAmpsChangeList As System.Windows.Forms.ComboBox
    Friend WithEvents ReduceFallbackLabel As System.Windows.Forms.Label
    Friend WithEvents ReduceFallbackList As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents FuelOffsetOUT As System.Windows.Forms.Label
    Friend WithEvents FactoryRestore As System.Windows.Forms.Button
    Friend WithEvents LoadOptionsBUT As System.Windows.Forms.Button
    Friend WithEvents SaveOptionsBUT As System.Windows.Forms.Button
    Friend WithEvents ProductionReady As System.Windows.Forms.Label
    ''' <summary>
    ''' MenuItem belongs to the older MainMenu and ContextMenu API rather than ToolStrip.
    ''' </summary>
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents AdvancedProperties As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handlers may touch these controls
    ''' directly, but a slow handler freezes the window.
    ''' </summary>
    Friend WithEvents CalTimer As System.Windows.Forms.Timer
    Friend WithEvents CalOscillator As System.Windows.Forms.CheckBox
    Friend WithEvents BypassMHeader As System.Windows.Forms.Label
    Friend WithEvents VoltsMHeader As System.Windows.Forms.Label
    Friend WithEvents UpdateLibrary As System.Windows.Forms.Button
    Friend WithEvents CheckAmpsLowRange As System.Windows.Forms.CheckBox
    Friend WithEvents RawAmpsADCOUT As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents LoadedPresetPanel As System.Windows.Forms.Panel
    Friend WithEvents EditPresetBut As System.Windows.Forms.Button
    Friend WithEvents CurrentPresetOUTL1 As System.Windows.Forms.ComboBox
    Friend WithEvents StartStopBut As System.Windows.Forms.Button
    Friend WithEvents CurrentPresetOUTL2 As System.Windows.Forms.TextBox
    Friend WithEvents DschPWMOUT As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents VDropOUT As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Batt8MLabel As System.Windows.Forms.Label
    Friend WithEvents Batt7MLabel As System.Windows.Forms.Label
    Friend WithEvents Battery6MOUT As System.Windows.Forms.Label
    Friend WithEvents Batt6MLabel As System.Windows.Forms.Label
    Friend WithEvents Battery5MOUT As System.Windows.Forms.Label
    Friend WithEvents Batt5MLabel As System.Windows.Forms.Label
    Friend WithEvents Battery8MOUT As System.Windows.Forms.Label
    Friend WithEvents Battery7MOUT As System.Windows.Forms.Label
    Friend WithEvents BP78But As System.Windows.Forms.Button
    ''' <summary>
    ''' NumericUpDown holds Value as a Decimal, and assigning a value outside Minimum to Maximum
    ''' from code throws ArgumentOutOfRangeException.
    ''' </summary>
    Friend WithEvents BPPWM7 As System.Windows.Forms.NumericUpDown
End Class
