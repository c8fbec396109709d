' Declares, as one part of the partial MainForm class, Friend WithEvents fields for controls tied
' to preset slots T34 to T40: name text boxes, show-list combo boxes, and name, chem, number and
' break labels. WithEvents lets methods bind to these controls' events through Handles clauses.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These fields hold Nothing until assigned, and assigning a different control to a WithEvents
    ''' field moves any Handles bindings from the old control to the new one.
    ''' </summary>
    Friend WithEvents PresetT40NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT39NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT39Chem As System.Windows.Forms.Label
    Friend WithEvents PresetT40Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT40 As System.Windows.Forms.Label
    Friend WithEvents PresetNumT39 As System.Windows.Forms.Label
    Friend WithEvents PresetT40Break As System.Windows.Forms.Label
    Friend WithEvents PresetT39Break As System.Windows.Forms.Label
    ''' <summary>
    ''' Slots T38, T37 and T36 each declare the same six controls: a name text box, a second name
    ''' label, a show-list combo box, and chem, number and break labels.
    ''' </summary>
    Friend WithEvents PresetT38NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT38ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT38NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT38Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT38 As System.Windows.Forms.Label
    Friend WithEvents PresetT38Break As System.Windows.Forms.Label
    Friend WithEvents PresetT37NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT37ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT37NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT37Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT37 As System.Windows.Forms.Label
    Friend WithEvents PresetT37Break As System.Windows.Forms.Label
    Friend WithEvents PresetT36NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT36ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT36NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetT36Chem As System.Windows.Forms.Label
    Friend WithEvents PresetNumT36 As System.Windows.Forms.Label
    Friend WithEvents PresetT36Break As System.Windows.Forms.Label
    Friend WithEvents PresetT35NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT34NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT35ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT34ShowList As System.Windows.Forms.ComboBox

End Class
