Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PresetT16ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT16NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNumT15 As System.Windows.Forms.Label
    Friend WithEvents PresetNumT14 As System.Windows.Forms.Label
    Friend WithEvents PresetNumT13 As System.Windows.Forms.Label
    Friend WithEvents PresetNumT12 As System.Windows.Forms.Label
    Friend WithEvents PresetT15ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT14ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT13ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT12ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT15NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT14NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT13NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT12NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT12Chem As System.Windows.Forms.Label
    Friend WithEvents PresetT13Chem As System.Windows.Forms.Label
    Friend WithEvents PresetT14Chem As System.Windows.Forms.Label
    Friend WithEvents PresetT15Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT11 As System.Windows.Forms.Label
    Friend WithEvents PresetT11ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT11NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNumT10 As System.Windows.Forms.Label
    Friend WithEvents PresetNumT9 As System.Windows.Forms.Label

End Class
