' Holds the state and the cached child windows for the application's main window. Most of it is
' parallel arrays declared with an upper bound of 16, so each has 17 slots, indexes 0 to 16, and
' the same index picks the matching entry in every array. Shared arrays are reachable from any
' code without a form instance, while the instance arrays belong to this form alone. The child
' forms are built once, when this form is constructed, and reused after that. Dispose releases the
' designer's components container before handing over to the base form.
Imports System.IO.Ports
Imports System.Threading
Imports System.IO
Imports System.Timers
Imports System.Drawing.Printing
Imports System.Deployment.Application
Imports System.Xml



Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so one copy serves every MainForm instance and any other class that reads
    ''' MainForm.SlavesFound and the arrays below it. Bound 16 gives 17 elements, indexes 0 through
    ''' 16.
    ''' </summary>
    Public Shared SlavesFound(16) As Integer
    Public Shared ManualChgAmps(16) As Single
    Public Shared ManualAutoAmps(16) As Short
    Public Shared ManualDschAmps(16) As Single, SupplyVolts(16) As Single
    ''' <summary>
    ''' Two-dimensional, with bounds 512 and 1, so it holds 513 rows of 2 bytes each.
    ''' </summary>
    Public Shared MemoryDump(512, 1) As Byte, DeleteErrorLog(16) As Boolean
    Public Shared Preset(16) As Short, DeleteLogCNT(16) As Short
    ''' <summary>
    ''' PresetData and PresetTemp are both 3841 by 16, so the same index pair is valid in either of
    ''' them. MSInBytes is 17 by 1001, giving one 1001-byte row per index 0 to 16.
    ''' </summary>
    Public Shared PresetData(3840, 15) As Boolean, PresetTemp(3840, 15) As Boolean, MSInBytes(16, 1000) As Byte
    ''' <summary>
    ''' EEPROM, EEPROMmsb and EEPROMlsb all share bound 300, so one index addresses all three
    ''' together.
    ''' </summary>
    Public Shared EEPROM(300) As Integer, EEPROMmsb(300) As Short, EEPROMlsb(300) As Short

    ''' <summary>
    ''' An instance field, so each MainForm allocates 500001 bytes here when it is constructed.
    ''' </summary>
    Dim D(500000) As Byte

    Public Title As String = "PowerLab Touch & Bump Controller" 'allows for each form to add to common title at program load
    ''' <summary>
    ''' Built from Application.StartupPath, so it stays tied to the executable's folder even when
    ''' the working directory differs.
    ''' </summary>
    Public helpfile As String = Application.StartupPath & "\Bump_Controller_Users_Guide.pdf"
    ''' <summary>
    ''' Unlike helpfile, this path comes from Environment.CurrentDirectory. It is read once, when
    ''' the form is constructed, and can point somewhere other than the executable's folder.
    ''' </summary>
    Dim UnCompressedGraph As String = Environment.CurrentDirectory & "\TempGraph.xml"

    Dim PWM(16) As Integer
    Dim DSCHPWM(16) As Integer
    Dim PWMDUTY(16) As Integer, CSET(16) As Integer, DSET(16) As Integer
    Dim AMPSADCS(16) As Integer, ChargeSEC(16) As Integer
    Dim BP1PWM(16) As Byte, BP2PWM(16) As Byte, BP3PWM(16) As Byte, BP4PWM(16) As Byte, BP5PWM(16) As Byte, BP6PWM(16) As Byte, BP7PWM(16) As Byte, BP8PWM(16) As Byte
    Dim MenuNum(16) As Short
    Dim RFailReason(16) As Short
    Dim FuelOffset(16) As Short
    Dim BattNeg(16) As Single
    Dim StartSupply(16) As Single
    Dim MeasuredDuty(16) As Single
    Dim SafetyChg(16) As Boolean
    Dim RegenDschFailed(16) As Boolean
    Dim CPUTempADC(16) As Integer
    Dim Fuel116(16) As Integer, StartFuel116(16) As Integer
    Dim CHGEnable(16) As Boolean
    Dim CDPreComplete(16) As Boolean
    Dim DschEnable(16) As Boolean
    Dim RegenEnable(16) As Boolean
    Dim BPEnable(16) As Boolean, HighTemp(16) As Boolean, ColdWeather(16) As Boolean, ReduceAmps(16) As Boolean
    Dim CDComplete(16) As Boolean
    Dim SupplyAmps(16) As Single
    Dim HVoltsIN(16) As Single
    Dim Amps(16) As Single
    Dim Watts(16) As Single
    Dim SetAmps(16) As Single
    Dim AmpsIN(16) As Single
    Dim BattPosAvgVolts(16) As Single
    Dim BattPosVolts(16) As Single
    Dim VoltsSum(16) As Single
    Dim LSupplyVolts(16) As Single
    Dim B1Volts(16) As Single, B2Volts(16) As Single, B3Volts(16) As Single, B4Volts(16) As Single, B5Volts(16) As Single, B6Volts(16) As Single, B7Volts(16) As Single, B8Volts(16) As Single
    Dim B1AvgADC(16) As Integer, B2AvgADC(16) As Integer, B3AvgADC(16) As Integer, B4AvgADC(16) As Integer, B5AvgADC(16) As Integer, B6AvgADC(16) As Integer, B7AvgADC(16) As Integer, B8AvgADC(16) As Integer
    Dim CheckPack1Volts(16) As Single
    Dim SlowAvgAmps(16) As Single
    Dim ReadErrorLog(16) As Boolean
    Dim UseNodes(16) As Boolean
    Dim NodeCurrent(16) As Boolean
    Dim AmpsLowRange(16) As Boolean
    Dim AmpsDschRange(16) As Boolean
    Dim UseFuel(16) As Boolean
    Dim CheckingPeek(16) As Boolean
    Dim CVStarted(16) As Boolean
    Dim PresetGood(16) As Boolean
    Dim mOhm1(16) As Single
    Dim mOhm2(16) As Single
    Dim mOhm3(16) As Single
    Dim mOhm4(16) As Single
    Dim mOhm5(16) As Single
    Dim mOhm6(16) As Single
    Dim mOhm7(16) As Single
    Dim mOhm8(16) As Single
    Dim NegVDrop(16) As Single
    Dim PosVDrop(16) As Single
    Dim AvgCellVolts(16) As Single
    Dim AvgIR(16) As Single
    Dim AvgAmps(16) As Single
    Dim VRAmps(16) As Single


    Dim ScreenNumber(16) As Single
    Dim CycleCNT(16) As Short
    Dim LowerPWMReason(16) As Short
    Dim MemoryDumpNext(16) As Boolean
    Dim AmpHours(16) As Single
    Dim AmpHoursIN(16) As Single
    Dim WattHours(16) As Single
    Public Packs(16) As Short
    Dim VROffset(16) As Single
    Dim Cell1VR(16) As Single
    Dim Cell2VR(16) As Single
    Dim Cell3VR(16) As Single
    Dim Cell4VR(16) As Single
    Dim Cell5VR(16) As Single
    Dim Cell6VR(16) As Single
    Dim Cell7VR(16) As Single
    Dim Cell8VR(16) As Single


    Dim LastMode(16) As Short
    Dim ErrorCode(16) As Short
    Dim Debug4(16) As Short
    Dim Chem8(16) As Short
    Dim CH1CELLS(16) As Short
    Public Mode(16) As Short
    Dim Debug1(16) As Integer
    Dim Debug2(16) As Integer
    Dim Debug3(16) As Integer
    Dim RawAmpsADC(16) As Integer
    Dim RegenVSet(16) As Single
    Dim RXStatus(16) As Integer
    Dim AHSUMIN(16) As Single
    Dim AHSUMOUT(16) As Single
    Dim LastFallBackVolts(16) As Single
    Dim FallBackVolts(16) As Single
    Dim NDFallBackVolts(16) As Single
    Dim MaxCellVolts(16) As Single
    Dim StartMode(16) As Short
    Dim ShowVR(16) As Boolean


    'Global Variables go here
    Public AutoCommName As String = ""
    Public CellCountVerified(16) As Boolean
    Public OEMPassword As String = ""
    Public ChargerFound(16) As Boolean
    Public ShuntSwitch(16) As Boolean
    Public FastCellAvg(16) As Boolean
    Public GenerateFuel(16) As Boolean
    Public PresetFlashChanged(16) As Boolean
    Public OptionsFlashChanged(16) As Boolean
    Public FormClosingNow As Boolean = False
    ''' <summary>
    ''' Same 3841 by 16 shape as PresetData and PresetTemp, so element-wise copies between them line
    ''' up index for index.
    ''' </summary>
    Public InitPresetData(3840, 15) As Boolean
    Public UserPresetNum(75) As Short
    ''' <summary>
    ''' PresetInit, PresetInitY and PresetInitParent share bound 500, so an index valid in one is
    ''' valid in the other two.
    ''' </summary>
    Public PresetInit(500) As Control, PresetInitY(500) As Integer, PresetInitParent(500) As Control, PresetInitLen As Integer = 0 'Optimized Reduced Code
    Public TabsInit(50) As Control
    Public StartWithFile As String = ""
    Public WrongVersionCNT As Integer = 0
    Public BanannaWarningShown As Boolean = False
    Public CloseApplication As Boolean = False
    Public UpdateToV2 As Boolean = False
    Public TabsInitLen As Integer = 0

    ''' <summary>
    ''' PresetVisible and PresetVisibleY share bound 500, the same as the PresetInit arrays. InBytes
    ''' holds 1001 bytes.
    ''' </summary>
    Public PresetVisible(500) As Boolean, PresetVisibleY(500) As Integer, InBytes(1000) As Byte

    'Path is a global variable defined in local save options
    Public LibraryDirectory As String = Environment.CurrentDirectory

    ''' <summary>
    ''' Bound 10 gives 11 entries, indexes 0 to 10.
    ''' </summary>
    Public FuelTable(10) As Single

    ''' <summary>
    ''' A System.Timers.Timer with an 800 ms interval. It stays disabled until it is started. Unless
    ''' a SynchronizingObject is set, its Elapsed event runs on a thread-pool thread, so any control
    ''' access from the handler needs Invoke.
    ''' </summary>
    Public TXTimer As New System.Timers.Timer(800)
    Public ShowDeadCharger As Boolean = False

    ''' <summary>
    ''' Same bound of 300 as the shared EEPROM arrays, so indexes match one for one.
    ''' </summary>
    Public SaveEE(300) As Integer 'Optimized Reduced Code

    'Added these forms to Class so these forms would not have to reload all the time
    Public StartWin As New START
    Public ChooseCycleWin As New ChooseCycle
    Public FuelWizardWin As New FuelWizard
    Public WebSubmitWin As New WebSubmit
    Public WebEditWin As New WebEdit
    Public SubmitWin As New SubmitError
    Public SubmitPCWin As New SubmitPCError
    Public GraphsWin As New Graphs
    Public CalibrationWin As New Calibration
    ''' <summary>
    ''' A separate Calibration instance from CalibrationWin, so showing or changing one does not
    ''' affect the other's state.
    ''' </summary>
    Public VersionWin As New Calibration 'This can be used for anything that needs to be idle/paused
    Public BanannaWin As New BANANNA


    ''' <summary>
    ''' Eight parallel 17-element arrays declared on one line, all indexed by the same 0 to 16 slot.
    ''' </summary>
    Public DischargeVoltsMinChem(16) As Single, DischargeVoltsMaxChem(16) As Single, ChargeVoltsMinChem(16) As Single, ChargeVoltsMaxChem(16) As Single, BalanceStartVoltsMinChem(16) As Single, BalanceStartVoltsMaxChem(16) As Single, LowVoltRestoreMinChem(16) As Single, LowVoltRestoreMaxChem(16) As Single

    'To update
    Public PCVersion As Single = 1.14

    'Optimized 11/11/2013 to greatly reduce the code count for showing/hiding array objects
    Public ERRControl(2000) As Control, ERRPreset(2000) As Short
    ''' <summary>
    ''' ScreenArray and HideScreenArray both hold 14 entries, indexes 0 to 13.
    ''' </summary>
    Public ScreenArray(13) As Short, HideScreenArray(13) As Short
    Public MoveScreenTo As Short = -1000, MoveScreenFrom As Short = -1000 'this makes all the Screens entry/exit objects to slide leftward/rightward
    ''' <summary>
    ''' PresetArray holds 78 entries. PresetBits has the same 3841 by 16 shape as PresetData.
    ''' </summary>
    Public PresetArray(77) As Short, PresetBits(3840, 15) As Boolean
    Public MovePresetTo As Short = -1000, MovePresetFrom As Short = -1000
    'Optimized 11/11/2013 to reduce the code

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when called through Dispose rather than from the finalizer. Only
        ' then are managed components released, since during finalization they may already have
        ' been collected.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths, so the base form always gets to release its window handle and its
        ' own resources.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Timer1 is a Windows Forms timer, so its Tick runs on the UI thread, unlike TXTimer above.
    ''' Declaring fields WithEvents lets Handles clauses attach, and reassigning a field moves its
    ''' handlers to the new object.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents CommLabel As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Status As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents FileMenu As System.Windows.Forms.MenuItem
    Friend WithEvents HelpMenu As System.Windows.Forms.MenuItem
    Friend WithEvents HelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents FileOpen As System.Windows.Forms.MenuItem
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FileSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FilePrint As System.Windows.Forms.MenuItem
    Friend WithEvents PrintOUT As System.Windows.Forms.Label
    Friend WithEvents CommList As System.Windows.Forms.ComboBox
    Friend WithEvents ViewMenu As System.Windows.Forms.MenuItem
    Friend WithEvents ViewCalibration As System.Windows.Forms.MenuItem
    Friend WithEvents ViewGraphs As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' The SerialPort DataReceived event is raised on a secondary thread, so handlers that touch
    ''' controls such as CommLabel must marshal to the UI thread.
    ''' </summary>
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents UpdateBut As System.Windows.Forms.Button
    Friend WithEvents CancelBut As System.Windows.Forms.Button
    Friend WithEvents PresetStatus As System.Windows.Forms.Label
    Friend WithEvents USBDriverLink As System.Windows.Forms.LinkLabel
    Friend WithEvents HelpUpdate As System.Windows.Forms.MenuItem
    Friend WithEvents TabOptions As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Volume As System.Windows.Forms.ComboBox
    Friend WithEvents ClickON As System.Windows.Forms.CheckBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents AScrollSec As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TabTechnical As System.Windows.Forms.TabPage
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents AmpsADCOUT As System.Windows.Forms.Label
    Friend WithEvents PWMOUT As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents VRAmpsOUT As System.Windows.Forms.Label
    Friend WithEvents ModeOUT As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LVinOUT As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Debug16OUT As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label

End Class
