Partial Class MainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents Preset23ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset22ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset21ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset20ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset19ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset18ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset17ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset16ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset15ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset14ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset13ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset12ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset11ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset10ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset9ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset8ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset7ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset6ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset5ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset4ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset3ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset2ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetTabs As System.Windows.Forms.TabControl
    Friend WithEvents CellDetection As System.Windows.Forms.TabPage
End Class
