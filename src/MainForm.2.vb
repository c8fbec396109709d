' Declares a group of the form's controls as WithEvents fields, so any method in the class can
' handle their events with a Handles clause. Nothing in this part creates, positions or fills
' these controls; it only names them. Option Explicit On makes every variable in the file need a
' declaration.
Option Explicit On

Imports System
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Presets pair a PresetNum label with a PresetNameL1 text box, listed from higher numbers
    ''' down.
    ''' </summary>
    Friend WithEvents Preset16NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum15 As System.Windows.Forms.Label
    Friend WithEvents Preset15NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum14 As System.Windows.Forms.Label
    Friend WithEvents Preset14NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum13 As System.Windows.Forms.Label
    Friend WithEvents Preset13NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum12 As System.Windows.Forms.Label
    Friend WithEvents Preset12NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents PresetNum11 As System.Windows.Forms.Label
    Friend WithEvents Preset11NameL1 As System.Windows.Forms.TextBox
    Friend WithEvents CellsLabel As System.Windows.Forms.Label
    Friend WithEvents DischargeVoltsLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' These three combo boxes match the labels CellsLabel, DischargeVoltsLabel and MaxAmpsLabel by
    ''' name.
    ''' </summary>
    Friend WithEvents CellsList As System.Windows.Forms.ComboBox
    Friend WithEvents DischargeVoltsList As System.Windows.Forms.ComboBox
    Friend WithEvents MaxAmpsList As System.Windows.Forms.ComboBox
    Friend WithEvents MaxAmpsLabel As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The ShowList combo boxes share one naming pattern for both numbered and T-prefixed presets.
    ''' </summary>
    Friend WithEvents Preset1ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT4ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT3ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT2ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents PresetT1ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset25ShowList As System.Windows.Forms.ComboBox
    Friend WithEvents Preset24ShowList As System.Windows.Forms.ComboBox
#End Region

End Class
