' Declares designer-managed controls for the main form: labels and drop-down lists for balancing,
' charging, discharging, cycling and termination settings, plus a Termination tab page. Because
' each field is WithEvents, handlers elsewhere in the class can bind to these controls through
' Handles clauses, and assigning a new control to a field moves those bindings to it. Each field
' holds Nothing until a control is created and assigned to it, so none should be used before then.
Imports System.IO.Ports
Imports System.Drawing.Imaging
Imports System.Security.Permissions


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' These fields are Friend, so any code in the same assembly can read or replace a control
    ''' here, not only this form.
    ''' </summary>
    Friend WithEvents BalanceStartVoltsLabel As System.Windows.Forms.Label
    Friend WithEvents BalanceStartVoltsList As System.Windows.Forms.ComboBox
    Friend WithEvents BalAmpsLimitLabel As System.Windows.Forms.Label
    Friend WithEvents BalAmpsLimitList As System.Windows.Forms.ComboBox
    Friend WithEvents BalSetPointLabel As System.Windows.Forms.Label
    Friend WithEvents BalSetPointList As System.Windows.Forms.ComboBox
    Friend WithEvents SafetyChgDiffLabel As System.Windows.Forms.Label
    Friend WithEvents SafetyChgDiffList As System.Windows.Forms.ComboBox
    Friend WithEvents DischargeAmpsLabel As System.Windows.Forms.Label
    Friend WithEvents DischargeAmpsList As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The order of declarations says nothing about layout or tab order. For example, FrequencyList
    ''' comes before its FrequencyLabel.
    ''' </summary>
    Friend WithEvents FrequencyList As System.Windows.Forms.ComboBox
    Friend WithEvents ChargeVoltsList As System.Windows.Forms.ComboBox
    Friend WithEvents ChargeVoltsLabel As System.Windows.Forms.Label
    Friend WithEvents CyclesLabel As System.Windows.Forms.Label
    Friend WithEvents CyclesList As System.Windows.Forms.ComboBox
    Friend WithEvents FrequencyLabel As System.Windows.Forms.Label
    Friend WithEvents BalanceModeList As System.Windows.Forms.ComboBox
    Friend WithEvents BalanceModeLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Declaring a field does not place a control on this tab page. A control appears on the page
    ''' only once it is added to the page's Controls collection.
    ''' </summary>
    Friend WithEvents Termination As System.Windows.Forms.TabPage
    Friend WithEvents TermModeLabel As System.Windows.Forms.Label
    Friend WithEvents TermModeList As System.Windows.Forms.ComboBox
    Friend WithEvents CVTerminationLabel As System.Windows.Forms.Label
    Friend WithEvents CVTerminationList As System.Windows.Forms.ComboBox
    Friend WithEvents PeakDetSkipMinLabel As System.Windows.Forms.Label
    Friend WithEvents PeakDetSkipMinList As System.Windows.Forms.ComboBox
    Friend WithEvents FallbackVoltsLabel As System.Windows.Forms.Label
    Friend WithEvents FallbackVoltsList As System.Windows.Forms.ComboBox
    Friend WithEvents ChargeAmpsLabel As System.Windows.Forms.Label
    Friend WithEvents ChargeAmpsList As System.Windows.Forms.ComboBox
    Friend WithEvents MaxAutoAmpsLabel As System.Windows.Forms.Label
    Friend WithEvents MaxAutoAmpsList As System.Windows.Forms.ComboBox
    Friend WithEvents StartAutoAmpsLabel As System.Windows.Forms.Label
    Friend WithEvents StartAutoAmpsList As System.Windows.Forms.ComboBox
    Friend WithEvents ZeroChargeList As System.Windows.Forms.ComboBox
    Friend WithEvents ZeroChargeLabel As System.Windows.Forms.Label
    Friend WithEvents RequireNodesList As System.Windows.Forms.ComboBox
    Friend WithEvents RequireNodesLabel As System.Windows.Forms.Label
    Friend WithEvents PackCapacityLabel As System.Windows.Forms.Label
#End Region
End Class
