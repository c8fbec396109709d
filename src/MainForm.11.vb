' Declares the labels, panels, combo boxes, check boxes and menu items of MainForm as fields
' shared by every partial part of the class. Each is a WithEvents field, so a handler in the class
' with a Handles clause naming the field is attached to whatever control the field holds, and is
' moved to the new control when the field is reassigned.
Imports System.ComponentModel

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Each field starts as Nothing, so a Handles-based handler only runs once a control has been
    ''' assigned, and reading a member through an unassigned field throws.
    ''' </summary>
    Friend WithEvents Batt3SLabel As Label
    Friend WithEvents Batt4SLabel As Label
    Friend WithEvents Battery8SOUT As Label
    Friend WithEvents Battery7SOUT As Label
    Friend WithEvents Fuel1SLabel As Label
    Friend WithEvents BypassSHeader As Label
    Friend WithEvents Fuel1SOUT As Label
    Friend WithEvents VoltsSHeader As Label
    Friend WithEvents SetAmpsSLabel As Label
    Friend WithEvents SetAmpsSOUT As Label
    Friend WithEvents PackSumSLabel As Label
    Friend WithEvents PackSumSOUT As Label
    Friend WithEvents CurrentSOUT As Label
    ''' <summary>
    ''' Declaring a panel field does not place it on the form or put controls inside it; that needs
    ''' the control to be added to a Controls collection.
    ''' </summary>
    Friend WithEvents SupplySPanel As Panel
    Friend WithEvents RegenDschFailedSOUT As Label
    Friend WithEvents SupplySLabel As Label
    Friend WithEvents SupplySOUT As Label
    Friend WithEvents SupplyWattsSLabel As Label
    Friend WithEvents PowerStatusSOUT As Label
    Friend WithEvents WattsSOUT As Label
    Friend WithEvents PowerStatusSLabel As Label
    Friend WithEvents SupplyMPanel As Panel
    Friend WithEvents StartSupplyOUT As Label
    Friend WithEvents Label95 As Label
    ''' <summary>
    ''' MenuItem is the older Windows Forms menu class used with MainMenu or ContextMenu, and its
    ''' handlers use the Click event.
    ''' </summary>
    Friend WithEvents FileBackupLibrary As MenuItem
    Friend WithEvents HelpSubmit As MenuItem
    Friend WithEvents MaxCellOUT As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents Label33 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents RegenMaxAmpsList As ComboBox
    Friend WithEvents BatteryCutOffList As ComboBox
    Friend WithEvents Label48 As Label
    Friend WithEvents BatteryCLimitList As ComboBox
    Friend WithEvents Label50 As Label
    Friend WithEvents BatteryTypeList As ComboBox
    Friend WithEvents RegenVSetList As ComboBox
    Friend WithEvents Label94 As Label
    ''' <summary>
    ''' CheckedChanged also fires when Checked is set from code, so any handler on these boxes runs
    ''' on programmatic changes too.
    ''' </summary>
    Friend WithEvents BatteryEnabled As CheckBox
    Friend WithEvents SupplyEnabled As CheckBox
    Friend WithEvents WarnDOD As CheckBox
    Friend WithEvents EnableRegen As CheckBox
    ''' <summary>
    ''' Unlike its neighbours this field is Private, so only code inside MainForm, in any of its
    ''' partial parts, can reach it.
    ''' </summary>
    Private WithEvents Battery24VOUT As Label
    Friend WithEvents OEMPasswordOUT As Label
    Friend WithEvents ActivateOEM As MenuItem
    Friend WithEvents ChooseSource As CheckBox
    Friend WithEvents CCCVDschLabel As Label
    Friend WithEvents CCCVDschList As ComboBox
    Friend WithEvents Label49 As Label
    Friend WithEvents StartModeOUT As Label
    Friend WithEvents ToolsMenu As MenuItem
    Friend WithEvents ToolsGenerateFuel As MenuItem
    Friend WithEvents SuppressUseBananas As CheckBox
    ''' <summary>
    ''' From here types are fully qualified; System.Windows.Forms.ComboBox is the same type as the
    ''' unqualified ComboBox above.
    ''' </summary>
    Friend WithEvents CellsSlaveNumBox As System.Windows.Forms.ComboBox
    Friend WithEvents VROffsetOUT As System.Windows.Forms.Label
    Friend WithEvents VROffsetLabel As System.Windows.Forms.Label
    Friend WithEvents IRMPanel As System.Windows.Forms.Panel
    Friend WithEvents IRSPanel As System.Windows.Forms.Panel
    Friend WithEvents IRSlaveNumBox As System.Windows.Forms.ComboBox
    Friend WithEvents mOhm8SLabel As System.Windows.Forms.Label
    Friend WithEvents mOhm1SLabel As System.Windows.Forms.Label
    Friend WithEvents mOhm1SOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm8SOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm2SLabel As System.Windows.Forms.Label
    Friend WithEvents mOhm2SOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm7SOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm3SLabel As System.Windows.Forms.Label
    Friend WithEvents mOhm7SLabel As System.Windows.Forms.Label
    Friend WithEvents mOhm3SOUT As System.Windows.Forms.Label
    Friend WithEvents mOhm6SOUT As System.Windows.Forms.Label
#End Region

End Class
