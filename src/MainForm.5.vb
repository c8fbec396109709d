' Declares control fields for MainForm as one part of a partial class, merged with the class's
' other parts when compiled. Slots T17 to T20 each get a number label, combo box, name text box
' and chemistry label, while T2 to T5 and T16 get only a number label here. Option Strict Off
' allows implicit narrowing conversions and late binding in this file only.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System
Imports System.IO.Path
Imports System.IO.Ports ' for Serial Port

Partial Public Class MainForm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' WithEvents lets any MainForm method handle these menu items' events through a Handles
	''' clause.
	''' </summary>
	Friend WithEvents ImportFuelfromPreset As System.Windows.Forms.MenuItem
	Friend WithEvents FileBackupPresets As System.Windows.Forms.MenuItem
	Friend WithEvents FileRestorePresets As System.Windows.Forms.MenuItem
		Friend WithEvents ViewOptions As System.Windows.Forms.MenuItem
    Friend WithEvents CellDisplayOptions As System.Windows.Forms.MenuItem
    Friend WithEvents ShowBalanceCurrent As System.Windows.Forms.MenuItem
    Friend WithEvents ShowChargeCurrent As System.Windows.Forms.MenuItem
	''' <summary>
	''' The T-number suffix groups one slot's widgets, as with PresetNumT17, PresetT17ShowList,
	''' PresetT17NameL1 and PresetT17Chem.
	''' </summary>
	Friend WithEvents PresetNumT5 As System.Windows.Forms.Label
	Friend WithEvents PresetNumT4 As System.Windows.Forms.Label
	Friend WithEvents PresetNumT3 As System.Windows.Forms.Label
	Friend WithEvents PresetNumT2 As System.Windows.Forms.Label
	Friend WithEvents PresetNumT20 As System.Windows.Forms.Label
	Friend WithEvents PresetNumT19 As System.Windows.Forms.Label
	Friend WithEvents PresetNumT18 As System.Windows.Forms.Label
	Friend WithEvents PresetNumT17 As System.Windows.Forms.Label
	Friend WithEvents PresetT20ShowList As System.Windows.Forms.ComboBox
	Friend WithEvents PresetT19ShowList As System.Windows.Forms.ComboBox
	Friend WithEvents PresetT18ShowList As System.Windows.Forms.ComboBox
	Friend WithEvents PresetT17ShowList As System.Windows.Forms.ComboBox
	Friend WithEvents PresetT20NameL1 As System.Windows.Forms.TextBox
	Friend WithEvents PresetT19NameL1 As System.Windows.Forms.TextBox
	Friend WithEvents PresetT18NameL1 As System.Windows.Forms.TextBox
	Friend WithEvents PresetT17NameL1 As System.Windows.Forms.TextBox
	Friend WithEvents PresetT17Chem As System.Windows.Forms.Label
	Friend WithEvents PresetT18Chem As System.Windows.Forms.Label
	Friend WithEvents PresetT19Chem As System.Windows.Forms.Label
	Friend WithEvents PresetT20Chem As System.Windows.Forms.Label
	Friend WithEvents PresetNumT16 As System.Windows.Forms.Label
End Class
