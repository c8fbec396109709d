' Declares part of MainForm's Windows Forms controls as fields: per-screen text boxes, combo boxes
' and number labels, plus controls for auto trickle, a properties tab and a scroll setting. No
' logic runs here, and each field holds Nothing until the class assigns a control to it.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.Data.OleDb


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause on these fields receive their events, and
    ''' reassigning a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents Screen9Example As System.Windows.Forms.TextBox
    Friend WithEvents Screen8Example As System.Windows.Forms.TextBox
    Friend WithEvents Screen7Example As System.Windows.Forms.TextBox
    Friend WithEvents Screen6Example As System.Windows.Forms.TextBox
    Friend WithEvents Screen5Example As System.Windows.Forms.TextBox
    Friend WithEvents Screen4Example As System.Windows.Forms.TextBox
    Friend WithEvents Screen3Example As System.Windows.Forms.TextBox
    Friend WithEvents Screen2Example As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Screens 8 to 11 each pair a list with a hide list here, while screens 2 to 7 get only an
    ''' example text box in this part.
    ''' </summary>
    Friend WithEvents Screen9HideList As System.Windows.Forms.ComboBox
    Friend WithEvents Screen9List As System.Windows.Forms.ComboBox
    Friend WithEvents Screen8HideList As System.Windows.Forms.ComboBox
    Friend WithEvents Screen8List As System.Windows.Forms.ComboBox
    Friend WithEvents Screen10Example As System.Windows.Forms.TextBox
    Friend WithEvents Screen10HideList As System.Windows.Forms.ComboBox
    Friend WithEvents Screen10List As System.Windows.Forms.ComboBox
    Friend WithEvents Screen11Example As System.Windows.Forms.TextBox
    Friend WithEvents Screen11HideList As System.Windows.Forms.ComboBox
    Friend WithEvents Screen11List As System.Windows.Forms.ComboBox
    Friend WithEvents AutoTrickleLabel As System.Windows.Forms.Label
    Friend WithEvents AutoTrickleList As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The number labels cover Screen0 to Screen11, twelve in all.
    ''' </summary>
    Friend WithEvents Screen0Number As System.Windows.Forms.Label
    Friend WithEvents Screen11Number As System.Windows.Forms.Label
    Friend WithEvents Screen10Number As System.Windows.Forms.Label
    Friend WithEvents Screen9Number As System.Windows.Forms.Label
    Friend WithEvents Screen8Number As System.Windows.Forms.Label
    Friend WithEvents Screen7Number As System.Windows.Forms.Label
    Friend WithEvents Screen6Number As System.Windows.Forms.Label
    Friend WithEvents Screen5Number As System.Windows.Forms.Label
    Friend WithEvents Screen4Number As System.Windows.Forms.Label
    Friend WithEvents Screen3Number As System.Windows.Forms.Label
    Friend WithEvents Screen2Number As System.Windows.Forms.Label
    Friend WithEvents Screen1Number As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend access lets other code in the same assembly reach these controls, not only MainForm.
    ''' </summary>
    Friend WithEvents Properties As System.Windows.Forms.TabPage
    Friend WithEvents PresetProperties As System.Windows.Forms.Label
    Friend WithEvents ScrollSPD As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
End Class
