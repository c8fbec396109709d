Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PresetT17Break As System.Windows.Forms.Label
    Friend WithEvents PresetT18Break As System.Windows.Forms.Label
    Friend WithEvents PresetT20Break As System.Windows.Forms.Label
    Friend WithEvents PresetT19Break As System.Windows.Forms.Label
    Friend WithEvents ShowCells As System.Windows.Forms.CheckBox
    Friend WithEvents CheckUseNodes As System.Windows.Forms.CheckBox
    Friend WithEvents NameL2Sec As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents FileExit As System.Windows.Forms.MenuItem
    Friend WithEvents LibraryFileRestorePresets As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents LibraryEmail As System.Windows.Forms.MenuItem
    Friend WithEvents ShowBypassPercent As System.Windows.Forms.MenuItem
    Friend WithEvents CVTimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents CVTimeoutList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT21NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT21ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT21NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT21Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT21 As System.Windows.Forms.Label
    Friend WithEvents PresetT21Break As System.Windows.Forms.Label
    Friend WithEvents PresetT33NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT33ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT33NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT33Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT33 As System.Windows.Forms.Label
    Friend WithEvents PresetT33Break As System.Windows.Forms.Label
    Friend WithEvents PresetT32NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT32ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT32NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT32Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT32 As System.Windows.Forms.Label
    Friend WithEvents PresetT32Break As System.Windows.Forms.Label
    Friend WithEvents PresetT31NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT31ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT31NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT31Chem As System.Windows.Forms.Label
End Class
