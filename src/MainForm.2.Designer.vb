Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PresetT2NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNumT1 As System.Windows.Forms.Label
    Friend WithEvents PresetT1NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum25 As System.Windows.Forms.Label
    Friend WithEvents Preset25NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum24 As System.Windows.Forms.Label
    Friend WithEvents Preset24NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum23 As System.Windows.Forms.Label
    Friend WithEvents Preset23NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum22 As System.Windows.Forms.Label
    Friend WithEvents Preset22NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum21 As System.Windows.Forms.Label
    Friend WithEvents Preset21NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum20 As System.Windows.Forms.Label
    Friend WithEvents Preset20NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum19 As System.Windows.Forms.Label
    Friend WithEvents Preset19NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum18 As System.Windows.Forms.Label
    Friend WithEvents Preset18NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum17 As System.Windows.Forms.Label
    Friend WithEvents Preset17NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum16 As System.Windows.Forms.Label
End Class
