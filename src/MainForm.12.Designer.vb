Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents PresetNumT26 As System.Windows.Forms.Label
    Friend WithEvents PresetT26Break As System.Windows.Forms.Label
    Friend WithEvents PresetT25NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT24NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT25ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT24ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT25NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT24NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT24Chem As System.Windows.Forms.Label
    Friend WithEvents PresetT25Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT25 As System.Windows.Forms.Label
    Friend WithEvents PresetNumT24 As System.Windows.Forms.Label
    Friend WithEvents PresetT25Break As System.Windows.Forms.Label
    Friend WithEvents PresetT24Break As System.Windows.Forms.Label
    Friend WithEvents PresetT23NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT23ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT23NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT23Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT23 As System.Windows.Forms.Label
    Friend WithEvents PresetT23Break As System.Windows.Forms.Label
    Friend WithEvents PresetT22NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT22ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT22NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT22Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT22 As System.Windows.Forms.Label
    Friend WithEvents PresetT22Break As System.Windows.Forms.Label
    Friend WithEvents PresetT50NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT49NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT50ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT49ShowList As System.Windows.Forms.ComboBox
End Class
