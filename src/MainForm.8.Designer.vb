Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Preset14NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset13NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset12NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset11NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset20NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset19NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset25NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset24NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset23NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset22NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset21NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT6Chem As System.Windows.Forms.Label
    Friend WithEvents PresetT11Chem As System.Windows.Forms.Label
    Friend WithEvents PresetT16Chem As System.Windows.Forms.Label
    Friend WithEvents ChecksumLabel As System.Windows.Forms.Label
    Friend WithEvents ChecksumList As System.Windows.Forms.ComboBox
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents LibraryFileOpenPreset As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents VerifyChecksums As System.Windows.Forms.Button
    Friend WithEvents LibraryFileRestoreTasks As System.Windows.Forms.MenuItem
    Friend WithEvents FLOPS As System.Windows.Forms.Button
    Friend WithEvents RequireBalanceDoneLabel As System.Windows.Forms.Label
    Friend WithEvents RequireBalanceDoneList As System.Windows.Forms.ComboBox
    Friend WithEvents VerifyCellsMinutesLabel As System.Windows.Forms.Label
    Friend WithEvents VerifyCellsMinutesList As System.Windows.Forms.ComboBox
    Friend WithEvents StopCellsChangeList As System.Windows.Forms.ComboBox
    Friend WithEvents StopCellsChangeLabel As System.Windows.Forms.Label
    Friend WithEvents ChgTimeOutLabel As System.Windows.Forms.Label
    Friend WithEvents ChgTimeOutList As System.Windows.Forms.ComboBox
    Friend WithEvents TrickleTimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents TrickleTimeoutList As System.Windows.Forms.ComboBox
    Friend WithEvents TrickleCurrentLabel As System.Windows.Forms.Label
    Friend WithEvents TrickleCurrentList As System.Windows.Forms.ComboBox
    Friend WithEvents TrickleOnlyLabel As System.Windows.Forms.Label
    Friend WithEvents TrickleOnlyList As System.Windows.Forms.ComboBox
    Friend WithEvents TabErrors As System.Windows.Forms.TabPage
    Friend WithEvents ResetBut As System.Windows.Forms.Button
    Friend WithEvents BPPWM1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents BP12But As System.Windows.Forms.Button
    Friend WithEvents BP34But As System.Windows.Forms.Button
    Friend WithEvents BPPWM3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents BPPWM4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PWMBut As System.Windows.Forms.Button
    Friend WithEvents FlagsBut As System.Windows.Forms.Button

End Class
