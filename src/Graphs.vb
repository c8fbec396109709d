' Declares the state of a Windows Forms window that plots recorded data, with no behaviour of its
' own. Public Single bounds hold data ranges set from outside the form. Private fields hold the
' visible and full axis ranges, mouse-click positions and drawing sizes. Friend WithEvents fields
' hold the menu items, color dialogs, notes box and printing components.
Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D
Imports Microsoft.VisualBasic
Imports VB = Microsoft.VisualBasic
Imports System


Partial Public Class Graphs
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Both side margins are 30 and typed Single, so they combine with the Single range fields
    ''' below without conversion.
    ''' </summary>
    Const L_Margin As Single = 30
    Const R_Margin As Single = 30
    ''' <summary>
    ''' Public, so code outside the form can set these bounds. In a multi-name declaration every
    ''' name takes the trailing As Single type, so MaxCellVolts is Single as well.
    ''' </summary>
    Public MaxCellVolts, MinCellVolts As Single
    Public MinCycle, MaxCycle As Single
    Public MaxIR As Single
    Public MaxAmps, MinAmps, MaxPackVolts As Single
    Public MinPackVolts As Single
    Public MinSupplyVolts, MaxSupplyVolts As Single
    Public MinSupplyAmps, MaxSupplyAmps As Single
    Public MaxFallBackVolts, MaxAmpHours As Single
    ''' <summary>
    ''' Declared Integer, unlike the Single bounds around it.
    ''' </summary>
    Public Chem8 As Integer
    ''' <summary>
    ''' Click positions are Integer pixel coordinates, while the B_Value, T_Value and time fields
    ''' below are Single. A click can therefore be stored both as whole pixels and as a fractional
    ''' axis value.
    ''' </summary>
    Dim B_MouseY As Integer
    Dim T_MouseY As Integer 'THESE TWO ONLY USED IF SECOND Y-AXIS USED
    Dim L_MouseX As Integer
    Dim R_MouseX As Integer
    Dim B_Value As Single  'Y-Value at Mouse click
    Dim T_Value As Single  'IF second Y-AXIS
    Dim L_Time As Single 'X-Value at Mouse Click
    Dim R_Time As Single
    Dim T_Time As Single
    Dim Drawn_Height As Integer 'How big IS the graph?
    Dim Drawn_Width As Integer
    ''' <summary>
    ''' Declared Short, so it holds at most 32767.
    ''' </summary>
    Dim ZoomBoxCNT As Short
    'ACTUAL RANGE SHOWING NOW
    Dim MinXOffset As Single
    Dim MaxXOffset As Single
    Dim MinYOffset As Single
    Dim MaxYOffset As Single
    'ACTUAL LIMITS OF WHAT CAN BE SHOWN
    Dim MinXFull, MaxXFull As Single
    ''' <summary>
    ''' Paired with the range fields above it, these bound the widest view. The Offset fields hold
    ''' the part currently shown.
    ''' </summary>
    Dim MinYFull, MaxYFull As Single
    'LOCATION OF MOUSE CLICKS
    Dim MouseLoc_X As Single
    Dim MouseLoc_Y As Single
    ''' <summary>
    ''' The UpperLeft fields pair with the MouseLoc fields, giving two corners in Single form. The
    ''' Raw fields below give the same kind of points as Integer pixels.
    ''' </summary>
    Dim UpperLeft_X As Single
    Dim UpperLeft_Y As Single
    Dim MouseLoc_RawX As Integer
    Dim MouseLoc_Rawy As Integer
    Dim UpperLeft_RawX As Integer
    Dim UpperLeft_Rawy As Integer
    ''' <summary>
    ''' A class-level field, so the bitmap lives as long as the form rather than for one method
    ''' call.
    ''' </summary>
    Private FormImage As Bitmap
    ''' <summary>
    ''' Binds to the native gdi32 BitBlt, which copies a width-by-height block of pixels from hdcSrc
    ''' at (nXSrc, nYSrc) to hdcDest at (nXDest, nYDest). It combines source and destination using
    ''' the raster-operation code in dwRop. Device contexts pass as IntPtr handles.
    ''' </summary>
    Private Declare Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Long

    Public ChgCells As Short        'TOTAL NUMBER OF CELLS IN PACK
    Public SlaveNum As Short        'TOTAL NUMBER OF CELLS BEING Read BY Master
    Public DataInterval As Short        '(DataInt) DATA COLLECTION INTERVAL ON CHARGER
    Public Busy As Boolean          'TO INPUT DEVICES KNOW THEY CAN'T INTERRUPT A GRAPH
    Public GetPrevious As Boolean        'DO WE Want old graph BEFORE AVG
    Public PowerWiresConnected As Boolean 'THESE ARE USED TO TURN OFF RUNNING CHARGE
    Public OptimizeFastCharge As Boolean   'PROGRAM, BECAUSE THE CHARGER IS BEING USED?
    Public UseNodes As Boolean
    Public UseFuel As Boolean
    ''' <summary>
    ''' Start time and date are kept as text, so any date arithmetic needs parsing first.
    ''' </summary>
    Public StartTime As String
    Public StartDate As String
    Public PresetLCD As String
    Public Version As Single
    Public Charger As String 'EXPERIMENTAL OR ASCII CHARGER
    Public PSLimit As Single 'POWER SUPPLY CURRENT LIMIT IN AMPS
    ''' <summary>
    ''' A Graphics object plus Short column and line counters. All three keep their values for the
    ''' life of the form.
    ''' </summary>
    Dim gStats As Graphics
    Dim StatsColumn As Short
    Dim StatsLine As Short
    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses. Assigning
    ''' a different object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents MenuView As System.Windows.Forms.MenuItem
    Friend WithEvents FileSaveAs As System.Windows.Forms.MenuItem
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ViewOptions As System.Windows.Forms.MenuItem
    Friend WithEvents AverageIR As System.Windows.Forms.MenuItem
    Friend WithEvents Colors As System.Windows.Forms.MenuItem
    Friend WithEvents RandomPaint As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Each color has its own ColorDialog instance. Each dialog's Color property therefore keeps
    ''' its own last choice between openings.
    ''' </summary>
    Friend WithEvents BackColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents ChangeBackColor As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeTextColor As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh1Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh2Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh3Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh4Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh5Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh6Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh7Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh8Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh9Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh10Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangGridColor As System.Windows.Forms.MenuItem
    Friend WithEvents TextColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents GridColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell1ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell2ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell3ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell4ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell5ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell6ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell7ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell8ColorDialog As System.Windows.Forms.ColorDialog
    ''' <summary>
    ''' Declaration order has no effect, so Cell10ColorDialog before Cell9ColorDialog changes
    ''' nothing at run time.
    ''' </summary>
    Friend WithEvents Cell10ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell9ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents MenuValue As System.Windows.Forms.MenuItem
    Friend WithEvents Notes As System.Windows.Forms.TextBox
    Friend WithEvents ViewAmps As System.Windows.Forms.MenuItem
    Friend WithEvents ViewCellVolts As System.Windows.Forms.MenuItem
    Friend WithEvents ViewFuel As System.Windows.Forms.MenuItem
    Friend WithEvents ViewIR As System.Windows.Forms.MenuItem
    Friend WithEvents ViewCapacity As System.Windows.Forms.MenuItem
    Friend WithEvents ViewPack As System.Windows.Forms.MenuItem
    Friend WithEvents ViewCellvsAhr As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents ViewStatistics As System.Windows.Forms.MenuItem
    Friend WithEvents StatisticsSeparator As System.Windows.Forms.MenuItem
    Friend WithEvents MenuZoom As System.Windows.Forms.MenuItem
    Friend WithEvents ZoomFull As System.Windows.Forms.MenuItem
    Friend WithEvents ZoomUndo As System.Windows.Forms.MenuItem
    Friend WithEvents ViewFallBack As System.Windows.Forms.MenuItem
    ''' <summary>
    ''' Together with ChangeCh1 to ChangeCh10 these make 16 channel-color menu items. They match the
    ''' 16 Cell ColorDialog fields.
    ''' </summary>
    Friend WithEvents ChangeCh11Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh12Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh13Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh14Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh15Color As System.Windows.Forms.MenuItem
    Friend WithEvents ChangeCh16Color As System.Windows.Forms.MenuItem
    Friend WithEvents Cell11ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell12ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell13ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell14ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell15ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents Cell16ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents MenuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents ViewSupply As System.Windows.Forms.MenuItem
    Friend WithEvents ViewSAmps As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents Logo As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Components added to this container are released when the container is disposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' A PrintDocument raises PrintPage for each page. Both PrintDialog1 and PrintPreviewDialog1
    ''' can be pointed at this document.
    ''' </summary>
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' MainMenu and MenuItem are the older Windows Forms menu classes, so the menu fields here are
    ''' MenuItem rather than ToolStripMenuItem.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents MenuFile As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' FilePrint sits beside MenuFile, FileSaveAs and the print dialogs declared above.
    ''' </summary>
    Friend WithEvents FilePrint As System.Windows.Forms.MenuItem
End Class
