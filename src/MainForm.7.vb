' Declares Windows Forms control fields of MainForm: a label and combo box, twenty PresetT name
' labels, and a block of Preset and PresetT break labels. Because each field is WithEvents, any
' method of the class can handle its events with a Handles clause, and Friend lets other code in
' the same assembly reach it. Every field holds Nothing until assigned, and nothing here creates
' or places the controls.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    Friend WithEvents StoreChgDschLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' As a WithEvents ComboBox, this field can feed handlers declared with Handles
    ''' StoreChgDschList.SelectedIndexChanged; reassigning the field moves those handlers to the new
    ''' instance.
    ''' </summary>
    Friend WithEvents StoreChgDschList As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The NameL2 labels cover PresetT1 to PresetT20, declared as 15 down to 1, then 19 down to 16,
    ''' then 20. Field order does not set layout or z-order, which follow control properties and the
    ''' order controls are added.
    ''' </summary>
    Friend WithEvents PresetT15NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT14NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT13NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT12NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT11NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT10NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT9NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT8NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT7NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT6NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT5NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT4NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT3NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT2NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT1NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT19NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT18NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT17NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT16NameL2 As System.Windows.Forms.Label
    Friend WithEvents PresetT20NameL2 As System.Windows.Forms.Label
    ''' <summary>
    ''' The Preset break labels cover Preset1 to Preset25, each declared once despite the shuffled
    ''' order. No array or collection groups them here, so code that updates them one by one has to
    ''' name each field.
    ''' </summary>
    Friend WithEvents Preset1Break As System.Windows.Forms.Label
    Friend WithEvents Preset3Break As System.Windows.Forms.Label
    Friend WithEvents Preset2Break As System.Windows.Forms.Label
    Friend WithEvents Preset17Break As System.Windows.Forms.Label
    Friend WithEvents Preset5Break As System.Windows.Forms.Label
    Friend WithEvents Preset4Break As System.Windows.Forms.Label
    Friend WithEvents Preset6Break As System.Windows.Forms.Label
    Friend WithEvents Preset7Break As System.Windows.Forms.Label
    Friend WithEvents Preset8Break As System.Windows.Forms.Label
    Friend WithEvents Preset9Break As System.Windows.Forms.Label
    Friend WithEvents Preset10Break As System.Windows.Forms.Label
    Friend WithEvents Preset11Break As System.Windows.Forms.Label
    Friend WithEvents Preset12Break As System.Windows.Forms.Label
    Friend WithEvents Preset13Break As System.Windows.Forms.Label
    Friend WithEvents Preset14Break As System.Windows.Forms.Label
    Friend WithEvents Preset15Break As System.Windows.Forms.Label
    Friend WithEvents Preset16Break As System.Windows.Forms.Label
    ''' <summary>
    ''' PresetT6Break sits among the numbered Preset fields, but this position has no effect on
    ''' behavior.
    ''' </summary>
    Friend WithEvents PresetT6Break As System.Windows.Forms.Label
    Friend WithEvents Preset18Break As System.Windows.Forms.Label
    Friend WithEvents Preset19Break As System.Windows.Forms.Label
    Friend WithEvents Preset20Break As System.Windows.Forms.Label
    Friend WithEvents Preset21Break As System.Windows.Forms.Label
    Friend WithEvents Preset22Break As System.Windows.Forms.Label
    Friend WithEvents Preset23Break As System.Windows.Forms.Label
    Friend WithEvents Preset24Break As System.Windows.Forms.Label
    Friend WithEvents Preset25Break As System.Windows.Forms.Label
    ''' <summary>
    ''' The PresetT break labels cover T1 to T16, counting T6 declared above. That gives sixteen,
    ''' while the NameL2 labels run to T20.
    ''' </summary>
    Friend WithEvents PresetT2Break As System.Windows.Forms.Label
    Friend WithEvents PresetT1Break As System.Windows.Forms.Label
    Friend WithEvents PresetT3Break As System.Windows.Forms.Label
    Friend WithEvents PresetT4Break As System.Windows.Forms.Label
    Friend WithEvents PresetT5Break As System.Windows.Forms.Label
    Friend WithEvents PresetT7Break As System.Windows.Forms.Label
    Friend WithEvents PresetT8Break As System.Windows.Forms.Label
    Friend WithEvents PresetT9Break As System.Windows.Forms.Label
    Friend WithEvents PresetT10Break As System.Windows.Forms.Label
    Friend WithEvents PresetT11Break As System.Windows.Forms.Label
    Friend WithEvents PresetT13Break As System.Windows.Forms.Label
    Friend WithEvents PresetT12Break As System.Windows.Forms.Label
    Friend WithEvents PresetT14Break As System.Windows.Forms.Label
    Friend WithEvents PresetT15Break As System.Windows.Forms.Label
    Friend WithEvents PresetT16Break As System.Windows.Forms.Label

End Class
