Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PresetNum3 As System.Windows.Forms.Label
    Friend WithEvents Preset3NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum2 As System.Windows.Forms.Label
    Friend WithEvents Preset2NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum5 As System.Windows.Forms.Label
    Friend WithEvents Preset5NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum4 As System.Windows.Forms.Label
    Friend WithEvents Preset4NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum10 As System.Windows.Forms.Label
    Friend WithEvents Preset10NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum9 As System.Windows.Forms.Label
    Friend WithEvents Preset9NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum8 As System.Windows.Forms.Label
    Friend WithEvents Preset8NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum7 As System.Windows.Forms.Label
    Friend WithEvents Preset7NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum6 As System.Windows.Forms.Label
    Friend WithEvents Preset6NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT5NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT4NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT3NameL1 As System.Windows.Forms.TextBox

End Class
