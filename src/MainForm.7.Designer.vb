Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PresetNumT8 As System.Windows.Forms.Label
    Friend WithEvents PresetNumT7 As System.Windows.Forms.Label
    Friend WithEvents PresetT10ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT9ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT8ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT7ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT10NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT9NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT8NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT7NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT7Chem As System.Windows.Forms.Label
    Friend WithEvents PresetT8Chem As System.Windows.Forms.Label
    Friend WithEvents PresetT9Chem As System.Windows.Forms.Label
    Friend WithEvents PresetT10Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT6 As System.Windows.Forms.Label
    Friend WithEvents PresetT6ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT6NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents Preset1NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset2NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset3NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset4NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset5NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset18NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset17NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset16NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset10NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset9NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset8NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset7NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset6NameL2 As System.Windows.Forms.Label
    Friend WithEvents Preset15NameL2 As System.Windows.Forms.Label
End Class
