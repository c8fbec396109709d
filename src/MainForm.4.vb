' Declares, as one part of a partial Windows Forms window class, the labels, drop-down lists and
' menu items that other parts of the class build, place and handle. Each field is declared
' WithEvents, so methods in any part can subscribe with Handles clauses. Assigning a new control
' to such a field unhooks those handlers from the old instance and hooks them to the new one.
Partial Public Class MainForm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Until a control is assigned, each field is Nothing, and handlers bound to it through Handles
	''' never fire.
	''' </summary>
	Friend WithEvents LowVoltRestoreALabel As System.Windows.Forms.Label
	Friend WithEvents LowVoltRestoreAList As System.Windows.Forms.ComboBox
	Friend WithEvents LowVoltRestoreLabel As System.Windows.Forms.Label
	Friend WithEvents LowVoltRestoreList As System.Windows.Forms.ComboBox
	''' <summary>
	''' The list and its label are declared in the reverse order to the pairs above. Declaration
	''' order has no effect on tab order or layout, which depend on how the controls are added to
	''' the form.
	''' </summary>
	Friend WithEvents SafetyChgAmpsList As System.Windows.Forms.ComboBox
	Friend WithEvents SafetyChgAmpsLabel As System.Windows.Forms.Label
	Friend WithEvents Port1OPEN As System.Windows.Forms.Label
	''' <summary>
	''' The preset chemistry labels run from 1 to 25 plus T1 to T5, but are declared out of
	''' sequence. Code that walks them must name each field rather than rely on declaration order.
	''' </summary>
	Friend WithEvents Preset1Chem As System.Windows.Forms.Label
	Friend WithEvents PresetT5ShowList As System.Windows.Forms.ComboBox
	Friend WithEvents Preset8Chem As System.Windows.Forms.Label
	Friend WithEvents Preset2Chem As System.Windows.Forms.Label
	Friend WithEvents Preset3Chem As System.Windows.Forms.Label
	Friend WithEvents Preset4Chem As System.Windows.Forms.Label
	Friend WithEvents Preset5Chem As System.Windows.Forms.Label
	Friend WithEvents Preset6Chem As System.Windows.Forms.Label
	Friend WithEvents Preset7Chem As System.Windows.Forms.Label
	Friend WithEvents PresetT4Chem As System.Windows.Forms.Label
	Friend WithEvents Preset9Chem As System.Windows.Forms.Label
	Friend WithEvents Preset10Chem As System.Windows.Forms.Label
	Friend WithEvents Preset11Chem As System.Windows.Forms.Label
	Friend WithEvents Preset12Chem As System.Windows.Forms.Label
	Friend WithEvents Preset13Chem As System.Windows.Forms.Label
	Friend WithEvents Preset14Chem As System.Windows.Forms.Label
	Friend WithEvents Preset15Chem As System.Windows.Forms.Label
	Friend WithEvents Preset16Chem As System.Windows.Forms.Label
	Friend WithEvents Preset17Chem As System.Windows.Forms.Label
	Friend WithEvents Preset18Chem As System.Windows.Forms.Label
	Friend WithEvents Preset19Chem As System.Windows.Forms.Label
	Friend WithEvents Preset20Chem As System.Windows.Forms.Label
	Friend WithEvents Preset21Chem As System.Windows.Forms.Label
	Friend WithEvents Preset22Chem As System.Windows.Forms.Label
	Friend WithEvents Preset23Chem As System.Windows.Forms.Label
	Friend WithEvents Preset24Chem As System.Windows.Forms.Label
	Friend WithEvents Preset25Chem As System.Windows.Forms.Label
	Friend WithEvents PresetT1Chem As System.Windows.Forms.Label
	Friend WithEvents PresetT2Chem As System.Windows.Forms.Label
	Friend WithEvents PresetT3Chem As System.Windows.Forms.Label
	Friend WithEvents PresetT5Chem As System.Windows.Forms.Label
	Friend WithEvents ChemistryLabel As System.Windows.Forms.Label
	Friend WithEvents ChemistryList As System.Windows.Forms.ComboBox
	''' <summary>
	''' These use the MenuItem class, which works with MainMenu or ContextMenu rather than
	''' MenuStrip.
	''' </summary>
	Friend WithEvents FileOpenPreset As System.Windows.Forms.MenuItem
	Friend WithEvents FileSavePreset As System.Windows.Forms.MenuItem
	Friend WithEvents FileImportFuelTable As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
	Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
End Class
