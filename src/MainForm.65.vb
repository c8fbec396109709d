Option Strict Off
Option Explicit On

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    'Firmware update (MainForm.12/.13)
    ''' <summary>Set by DataReceived so WaitRXData stops waiting.</summary>
    Private EndRXWait As Boolean
    Private CodeLen As Integer
    Private CodePages As Integer
    Private SentCodePages As Integer
    Private SendPLCode As Boolean
    Private ScanFirmware As Boolean
    Private ScanItemNum As Short
    Private ScanDelay As Short
    Private FUIM3Detected As Boolean
    ''' <summary>Shown in the beta list entry. No beta build is named in the code; chosen as the latest listed version.</summary>
    Private BetaFirmware As Short = 413
    Private NextUpdateVersion As Short
    Private OldUpdateVersion As Short
    Private UpgradeShown As Boolean
    Public StartUpdateBusy As Boolean
    Private ShowDownloadComplete As Boolean
    Private ShowDownloadCorrupt As Boolean
    Private DownloadSecCount As Integer
    Private DataString As String
    Private WriteString As String
    Private SoftwareLog As String
    Private LogmSStart As Integer

    'Comms and units
    Private CommLossStep As Short
    Private OldSlavesFound As Integer
    ''' <summary>Nothing sets it; it starts as SLAVE_MODE so the slave viewer shows its cycle count.</summary>
    Private PortMode As Short = SLAVE_MODE
    Private ValidData As Boolean
    Private NewCycleNumber As Boolean
    Private ErrorsLoggedCNT As Short
    Private IgnoreErrorsLogged As Boolean
    Private CoreDumpMessageShowing As Boolean
    ''' <summary>Not a constant: the technical view sets it from the preset's frequency.</summary>
    Private MAXPWMDUTY As Integer

    'Display and files
    Private GraphRefreshCNT As Integer
    Private OutputLineCNT As Integer
    Private OutputLineMode As String
    Private SkipLineCNT As Integer
    Private DschAmpsShown As Boolean
    Private DecompressingFile As Boolean
    Private StartPacksUpgraded As Boolean
    Private FileSaveDialog As Boolean
    Private LastPresetTab As TabPage
    Public PresetErrors As Boolean
    'Visibility flags of the previous UpdateDetailsVisible call (MainForm.40).
    Private OldNicad, OldLead, OldC5Li, OldDEV, OldAdvanced, OldCommon As Boolean

    ''' <summary>
    ''' The unit polled or shown after SlaveNum: the next expansion channel set in the master's
    ''' SlavesFound(0) bitmap (bits 1 to 15), wrapping round. With IncludeMaster the master (0)
    ''' takes its turn after channel 15; with no channel set the result is 0.
    ''' For a bitmap of 6 (channels 1 and 2): 0 gives 1, 1 gives 2, 2 gives 0, or 1 without the master.
    ''' </summary>
    Public Shared Function NextSlave(ByVal SlaveNum As Short, ByVal IncludeMaster As Boolean) As Short
        Dim Bits() As Boolean = Inttobin(SlavesFound(0))
        Dim N As Short = SlaveNum
        For I As Short = 1 To 16
            N = CShort((N + 1) Mod 16)
            If N = 0 And IncludeMaster Then Return 0
            If N > 0 AndAlso Bits(N) Then Return N
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Number of expansion channels set in SlavesFound(0), bits 1 to 15; the master is not counted.
    ''' </summary>
    Public Shared Function CountSlaves() As Short
        Dim Bits() As Boolean = Inttobin(SlavesFound(0))
        Dim N As Short = 0
        For I As Short = 1 To 15
            If Bits(I) Then N += 1S
        Next
        Return N
    End Function

    ''' <summary>
    ''' Seconds between graph rows as the Graphing Update menu is checked: 1, 10, 60 or 120.
    ''' </summary>
    Private Function GraphUpdateRate() As Short
        Select Case True
            Case Update1Sec.Checked
                Return 1
            Case Update60Sec.Checked
                Return 60
            Case Update120Sec.Checked
                Return 120
            Case Else
                Return 10
        End Select
    End Function

    ''' <summary>
    ''' Battery positive reading is present when the frame reports a voltage there.
    ''' </summary>
    Private Function HasBattPos(ByVal SlaveNum As Short) As Boolean
        Return BattPosVolts(SlaveNum) > 0
    End Function

    ''' <summary>
    ''' Writes the loaded graph data as tab-separated text: a line of column names, then one line
    ''' per data row.
    ''' </summary>
    Private Sub ExportGraph(ByVal FileName As String)
        Try
            Using SW As New System.IO.StreamWriter(FileName)
                Dim Names As New List(Of String)
                For Each Col As DataColumn In DataSetChg.Data.Columns
                    Names.Add(Col.ColumnName)
                Next
                SW.WriteLine(String.Join(vbTab, Names))
                For Each Row As System.Data.DataRow In DataSetChg.Data.Rows
                    SW.WriteLine(String.Join(vbTab, Row.ItemArray))
                Next
            End Using
        Catch ex As Exception
            MsgBox("Graph NOT exported.", MsgBoxStyle.Information, Title)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes every preset and segment checksum the way ReadPresetSegments checks them, then
    ''' writes all presets to the charger. True when the charger confirms the write.
    ''' </summary>
    Public Function SendPresetsToCharger() As Boolean
        SaveAllChecksums()
        Return SavePresetSegments()
    End Function

End Class
