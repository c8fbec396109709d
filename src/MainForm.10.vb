Imports System.IO.Ports

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a new control to one detaches its
    ''' Handles-clause handlers from the old instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents Cell8mOhmsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Cells 9 through 16 continue the Cell8 column. Each field is Nothing until a column is
    ''' assigned to it, so touching one before that throws NullReferenceException.
    ''' </summary>
    Friend WithEvents Cell9mOhmsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cell10mOhmsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cell11mOhmsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cell12mOhmsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cell13mOhmsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cell14mOhmsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cell15mOhmsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cell16mOhmsDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' With WithEvents, a method declared Handles UploadGraph.Click or SaveWebBut.Click runs on
    ''' each click of whichever Button the field holds at that moment.
    ''' </summary>
    Friend WithEvents UploadGraph As System.Windows.Forms.Button
    Friend WithEvents SaveWebBut As System.Windows.Forms.Button
    ''' <summary>
    ''' A DataGridViewCheckBoxColumn draws each cell's value as a check box. A cell's value can
    ''' still be Nothing or DBNull, so it should be checked before it is read as a Boolean.
    ''' </summary>
    Friend WithEvents RechargeableDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CycleLife80DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DownloadInstruction As System.Windows.Forms.TextBox
    Friend WithEvents ManualTermLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 and SelectedItem Nothing while no entry is chosen. Code
    ''' that reads this list or the other ComboBox fields here has to cover that case.
    ''' </summary>
    Friend WithEvents ManualTermList As System.Windows.Forms.ComboBox
    Friend WithEvents SlowAvgAmpsOUT As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' This field has the same name as its type. Inside MainForm the bare name DataSetChg means the
    ''' field, so the type has to be written as FENVOVO.DataSetChg, as it is here. DataSetWeb below
    ''' works the same way.
    ''' </summary>
    Friend WithEvents DataSetChg As FENVOVO.DataSetChg
    Friend WithEvents CustomFuelLabel As System.Windows.Forms.Label
    Friend WithEvents CustomFuelList As System.Windows.Forms.ComboBox
    Friend WithEvents GraphChangedOUT As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' A BindingSource sits between its DataSource and the controls bound to it, and it keeps track
    ''' of the current position. The data it wraps is not set in these declarations.
    ''' </summary>
    Friend WithEvents WebPresetsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataSetWeb As FENVOVO.DataSetWeb
    Friend WithEvents DeleteDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DschCRatingDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' This field is a TextBox, not a list control. Its Text is a String, so using it as a number
    ''' means parsing it and handling text that does not parse.
    ''' </summary>
    Friend WithEvents PackCapacityList As System.Windows.Forms.TextBox
    Friend WithEvents WebFilter As System.Windows.Forms.ComboBox
    Friend WithEvents DischargeProfileLabel As System.Windows.Forms.Label
    Friend WithEvents DischargeProfileList As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each CheckBox exposes Checked and raises CheckedChanged when that value flips, and a Handles
    ''' clause on these fields can react to it.
    ''' </summary>
    Friend WithEvents CheckAmpsDschRange As System.Windows.Forms.CheckBox
    Friend WithEvents CheckRegenEnable As System.Windows.Forms.CheckBox
    Friend WithEvents RegenVSetOUT As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents SupplyOUT2 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents LSupplyOUT As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' This label is Private while the others are Friend, so only code inside MainForm can read or
    ''' replace it. Other classes in the assembly cannot reach it the way they can reach the Friend
    ''' fields.
    ''' </summary>
    Private WithEvents RegenDschFailedMOUT As System.Windows.Forms.Label
    Friend WithEvents SafetyChgStopList As System.Windows.Forms.ComboBox
    Friend WithEvents SafetyChgStopLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A TreeView keeps its items in a Nodes collection of TreeNode objects. SelectedNode stays
    ''' Nothing until a node is selected.
    ''' </summary>
    Friend WithEvents TreeViewWeb As System.Windows.Forms.TreeView
    Friend WithEvents GenerateFuelOUT As System.Windows.Forms.Label
    Friend WithEvents CellsSPanel As System.Windows.Forms.Panel
    ''' <summary>
    ''' The order of these fields does not set the on-screen order. Each label's place comes from
    ''' its Location or Dock and from its parent's Controls collection.
    ''' </summary>
    Friend WithEvents Batt5SLabel As System.Windows.Forms.Label
    Friend WithEvents Battery3SOUT As System.Windows.Forms.Label
    Friend WithEvents CyclesSLabel As System.Windows.Forms.Label
    Friend WithEvents Battery4SOUT As System.Windows.Forms.Label
    Friend WithEvents CyclesSOUT As System.Windows.Forms.Label
    Friend WithEvents Batt1SLabel As System.Windows.Forms.Label
    Friend WithEvents Batt8SLabel As System.Windows.Forms.Label
    Friend WithEvents Battery1SOUT As System.Windows.Forms.Label
    Friend WithEvents Batt7SLabel As System.Windows.Forms.Label
    Friend WithEvents CurrentSLabel As System.Windows.Forms.Label
    Friend WithEvents Battery6SOUT As System.Windows.Forms.Label
    Friend WithEvents Batt2SLabel As System.Windows.Forms.Label
    Friend WithEvents Batt6SLabel As System.Windows.Forms.Label
    Friend WithEvents Battery2SOUT As System.Windows.Forms.Label
    Friend WithEvents Battery5SOUT As System.Windows.Forms.Label

End Class
