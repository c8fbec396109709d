' Connects the preset name text boxes to storage and converts several bit-packed preset settings
' between their stored codes and display strings. Each name box saves its text through
' SavePresetNameL1 when it loses focus, using preset numbers 1 to 25 for the numbered boxes and
' numbers from 26 upward for the T-series boxes. The optimization, power mode and auto charge rate
' routines read or write groups of four bits in PresetData, which is addressed by word and bit,
' with each word found at a fixed offset from PStart of the preset. The text loaders and the
' savers act on PresetSelected, while the Val loaders take any preset number. Unrecognised stored
' or supplied values set PresetErrorText.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every text change of the last T-series box and passes the text and the colour of
    ''' PresetT50Break to ScrollBreak. It saves under preset 75 only while NameL1KeyPressed is True;
    ''' otherwise the text is stored only when the Leave handler below runs. sender.Text is resolved
    ''' late-bound, so the sender must expose a Text property.
    ''' </summary>
    Private Sub PresetT50NameL1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT50NameL1.TextChanged
        ScrollBreak(sender.Text, PresetT50Break.ForeColor)
        If NameL1KeyPressed Then SavePresetNameL1(75, sender.text)
    End Sub

    ''' <summary>
    ''' Each numbered box PresetN saves its whole current text under preset number N whenever focus
    ''' leaves it, whether or not the text changed.
    ''' </summary>
    Private Sub Preset1NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset1NameL1.Leave
        SavePresetNameL1(1, Preset1NameL1.Text)
    End Sub

    Private Sub Preset2NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset2NameL1.Leave
        SavePresetNameL1(2, Preset2NameL1.Text)
    End Sub

    Private Sub Preset3NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset3NameL1.Leave
        SavePresetNameL1(3, Preset3NameL1.Text)
    End Sub

    Private Sub Preset4NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset4NameL1.Leave
        SavePresetNameL1(4, Preset4NameL1.Text)
    End Sub

    Private Sub Preset5NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset5NameL1.Leave
        SavePresetNameL1(5, Preset5NameL1.Text)
    End Sub

    Private Sub Preset6NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset6NameL1.Leave
        SavePresetNameL1(6, Preset6NameL1.Text)
    End Sub

    Private Sub Preset7NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset7NameL1.Leave
        SavePresetNameL1(7, Preset7NameL1.Text)
    End Sub

    Private Sub Preset8NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset8NameL1.Leave
        SavePresetNameL1(8, Preset8NameL1.Text)
    End Sub

    Private Sub Preset9NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset9NameL1.Leave
        SavePresetNameL1(9, Preset9NameL1.Text)
    End Sub

    Private Sub Preset10NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset10NameL1.Leave
        SavePresetNameL1(10, Preset10NameL1.Text)
    End Sub

    Private Sub Preset11NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset11NameL1.Leave
        SavePresetNameL1(11, Preset11NameL1.Text)
    End Sub

    Private Sub Preset12NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset12NameL1.Leave
        SavePresetNameL1(12, Preset12NameL1.Text)
    End Sub

    Private Sub Preset13NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset13NameL1.Leave
        SavePresetNameL1(13, Preset13NameL1.Text)
    End Sub

    Private Sub Preset14NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset14NameL1.Leave
        SavePresetNameL1(14, Preset14NameL1.Text)
    End Sub

    Private Sub Preset15NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset15NameL1.Leave
        SavePresetNameL1(15, Preset15NameL1.Text)
    End Sub

    Private Sub Preset16NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset16NameL1.Leave
        SavePresetNameL1(16, Preset16NameL1.Text)
    End Sub

    Private Sub Preset17NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset17NameL1.Leave
        SavePresetNameL1(17, Preset17NameL1.Text)
    End Sub

    Private Sub Preset18NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset18NameL1.Leave
        SavePresetNameL1(18, Preset18NameL1.Text)
    End Sub

    Private Sub Preset19NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset19NameL1.Leave
        SavePresetNameL1(19, Preset19NameL1.Text)
    End Sub

    Private Sub Preset20NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset20NameL1.Leave
        SavePresetNameL1(20, Preset20NameL1.Text)
    End Sub

    Private Sub Preset21NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset21NameL1.Leave
        SavePresetNameL1(21, Preset21NameL1.Text)
    End Sub

    Private Sub Preset22NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset22NameL1.Leave
        SavePresetNameL1(22, Preset22NameL1.Text)
    End Sub

    Private Sub Preset23NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset23NameL1.Leave
        SavePresetNameL1(23, Preset23NameL1.Text)
    End Sub

    Private Sub Preset24NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset24NameL1.Leave
        SavePresetNameL1(24, Preset24NameL1.Text)
    End Sub

    Private Sub Preset25NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Preset25NameL1.Leave
        SavePresetNameL1(25, Preset25NameL1.Text)
    End Sub

    ''' <summary>
    ''' The T-series boxes continue the numbering after the 25 numbered presets. Most T-series boxes
    ''' save under their number plus 25, for example T1 under 26 and T50 under 75.
    ''' </summary>
    Private Sub PresetT1NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT1NameL1.Leave
        SavePresetNameL1(26, PresetT1NameL1.Text)
    End Sub

    Private Sub PresetT2NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT2NameL1.Leave
        SavePresetNameL1(27, PresetT2NameL1.Text)
    End Sub

    Private Sub PresetT3NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT3NameL1.Leave
        SavePresetNameL1(28, PresetT3NameL1.Text)
    End Sub

    Private Sub PresetT4NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT4NameL1.Leave
        SavePresetNameL1(29, PresetT4NameL1.Text)
    End Sub

    Private Sub PresetT5NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT5NameL1.Leave
        SavePresetNameL1(TrickleTimeout1Val, PresetT5NameL1.Text)
    End Sub

    Private Sub PresetT6NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT6NameL1.Leave
        SavePresetNameL1(31, PresetT6NameL1.Text)
    End Sub

    Private Sub PresetT7NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT7NameL1.Leave
        SavePresetNameL1(32, PresetT7NameL1.Text)
    End Sub

    Private Sub PresetT8NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT8NameL1.Leave
        SavePresetNameL1(33, PresetT8NameL1.Text)
    End Sub

    Private Sub PresetT9NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT9NameL1.Leave
        SavePresetNameL1(34, PresetT9NameL1.Text)
    End Sub

    Private Sub PresetT10NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT10NameL1.Leave
        SavePresetNameL1(35, PresetT10NameL1.Text)
    End Sub

    Private Sub PresetT11NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT11NameL1.Leave
        SavePresetNameL1(36, PresetT11NameL1.Text)
    End Sub

    Private Sub PresetT12NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT12NameL1.Leave
        SavePresetNameL1(37, PresetT12NameL1.Text)
    End Sub

    Private Sub PresetT13NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT13NameL1.Leave
        SavePresetNameL1(38, PresetT13NameL1.Text)
    End Sub

    Private Sub PresetT14NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT14NameL1.Leave
        SavePresetNameL1(39, PresetT14NameL1.Text)
    End Sub

    Private Sub PresetT15NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT15NameL1.Leave
        SavePresetNameL1(40, PresetT15NameL1.Text)
    End Sub

    Private Sub PresetT16NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT16NameL1.Leave
        SavePresetNameL1(41, PresetT16NameL1.Text)
    End Sub

    Private Sub PresetT17NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT17NameL1.Leave
        SavePresetNameL1(42, PresetT17NameL1.Text)
    End Sub

    Private Sub PresetT18NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT18NameL1.Leave
        SavePresetNameL1(43, PresetT18NameL1.Text)
    End Sub

    Private Sub PresetT19NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT19NameL1.Leave
        SavePresetNameL1(44, PresetT19NameL1.Text)
    End Sub

    Private Sub PresetT20NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT20NameL1.Leave
        SavePresetNameL1(45, PresetT20NameL1.Text)
    End Sub

    Private Sub PresetT21NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT21NameL1.Leave
        SavePresetNameL1(46, PresetT21NameL1.Text)
    End Sub

    Private Sub PresetT22NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT22NameL1.Leave
        SavePresetNameL1(47, PresetT22NameL1.Text)
    End Sub

    Private Sub PresetT23NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT23NameL1.Leave
        SavePresetNameL1(48, PresetT23NameL1.Text)
    End Sub

    Private Sub PresetT24NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT24NameL1.Leave
        SavePresetNameL1(49, PresetT24NameL1.Text)
    End Sub

    Private Sub PresetT25NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT25NameL1.Leave
        SavePresetNameL1(50, PresetT25NameL1.Text)
    End Sub

    Private Sub PresetT26NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT26NameL1.Leave
        SavePresetNameL1(51, PresetT26NameL1.Text)
    End Sub

    Private Sub PresetT27NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT27NameL1.Leave
        SavePresetNameL1(52, PresetT27NameL1.Text)
    End Sub

    Private Sub PresetT28NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT28NameL1.Leave
        SavePresetNameL1(53, PresetT28NameL1.Text)
    End Sub

    Private Sub PresetT29NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT29NameL1.Leave
        SavePresetNameL1(54, PresetT29NameL1.Text)
    End Sub

    Private Sub PresetT30NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT30NameL1.Leave
        SavePresetNameL1(55, PresetT30NameL1.Text)
    End Sub

    Private Sub PresetT31NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT31NameL1.Leave
        SavePresetNameL1(56, PresetT31NameL1.Text)
    End Sub

    Private Sub PresetT32NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT32NameL1.Leave
        SavePresetNameL1(57, PresetT32NameL1.Text)
    End Sub

    Private Sub PresetT33NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT33NameL1.Leave
        SavePresetNameL1(58, PresetT33NameL1.Text)
    End Sub

    Private Sub PresetT34NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT34NameL1.Leave
        SavePresetNameL1(59, PresetT34NameL1.Text)
    End Sub

    Private Sub PresetT35NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT35NameL1.Leave
        SavePresetNameL1(TrickleTimeout2Val, PresetT35NameL1.Text)
    End Sub

    Private Sub PresetT36NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT36NameL1.Leave
        SavePresetNameL1(61, PresetT36NameL1.Text)
    End Sub

    Private Sub PresetT37NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT37NameL1.Leave
        SavePresetNameL1(62, PresetT37NameL1.Text)
    End Sub

    Private Sub PresetT38NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT38NameL1.Leave
        SavePresetNameL1(63, PresetT38NameL1.Text)
    End Sub

    Private Sub PresetT39NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT39NameL1.Leave
        SavePresetNameL1(64, PresetT39NameL1.Text)
    End Sub

    Private Sub PresetT40NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT40NameL1.Leave
        SavePresetNameL1(65, PresetT40NameL1.Text)
    End Sub

    Private Sub PresetT41NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT41NameL1.Leave
        SavePresetNameL1(66, PresetT41NameL1.Text)
    End Sub

    Private Sub PresetT42NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT42NameL1.Leave
        SavePresetNameL1(67, PresetT42NameL1.Text)
    End Sub

    Private Sub PresetT43NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT43NameL1.Leave
        SavePresetNameL1(68, PresetT43NameL1.Text)
    End Sub

    Private Sub PresetT44NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT44NameL1.Leave
        SavePresetNameL1(69, PresetT44NameL1.Text)
    End Sub

    Private Sub PresetT45NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT45NameL1.Leave
        SavePresetNameL1(70, PresetT45NameL1.Text)
    End Sub

    Private Sub PresetT46NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT46NameL1.Leave
        SavePresetNameL1(71, PresetT46NameL1.Text)
    End Sub

    Private Sub PresetT47NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT47NameL1.Leave
        SavePresetNameL1(72, PresetT47NameL1.Text)
    End Sub

    Private Sub PresetT48NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT48NameL1.Leave
        SavePresetNameL1(73, PresetT48NameL1.Text)
    End Sub

    Private Sub PresetT49NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT49NameL1.Leave
        SavePresetNameL1(74, PresetT49NameL1.Text)
    End Sub

    ''' <summary>
    ''' Uses the same preset number as PresetT50NameL1_TextChanged, so the keystroke path and the
    ''' focus-loss path both write the same preset slot.
    ''' </summary>
    Private Sub PresetT50NameL1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PresetT50NameL1.Leave
        SavePresetNameL1(75, PresetT50NameL1.Text)
    End Sub

    ''' <summary>
    ''' Recomputes and stores a checksum for each preset number from 1 through 75, the range the
    ''' name boxes cover, calling CalcPresetChecksum with False each time. The segment checksums are
    ''' saved after all the preset checksums.
    ''' </summary>
    Public Sub SaveAllChecksums()
        Dim ctr As Short
        For ctr = 1 To 75
            SaveChecksum(ctr, CalcPresetChecksum(ctr, False))
        Next
        SaveSegmentsChecksums()
    End Sub

    ''' <summary>
    ''' Returns the six optimization strings in code order, so each item's index equals the code
    ''' that SaveOptimization writes for it and that LoadOptimizationText decodes.
    ''' </summary>
    Public Function LoadOptimizationRange() As String()
        Dim ReadStr(5) As String
        ReadStr(0) = Optimization0Str
        ReadStr(1) = Optimization1Str
        ReadStr(2) = Optimization2Str
        ReadStr(3) = Optimization3Str
        ReadStr(4) = Optimization4Str
        ReadStr(5) = Optimization5Str
        Return ReadStr
    End Function

    Public Function LoadOptimizationText() As String
        Dim ctr, Index As Short
        Dim Readstr As String
        ' The optimization code sits in bits 6 to 9 of the word 41 places past the selected
        ' preset's first word in PStart.
        Index = (41 + PStart(PresetSelected))
        Readstr = ""
        ctr = 0
        Dim A As Single = 0
        ' Bit 6 carries weight 1 and bit 9 carries weight 8, giving a value from 0 to 15. For
        ' example, with bits 6 and 8 set the value is 1 + 4 = 5, which selects Optimization5Str.
        For ctr = 6 To 9
            If PresetData(Index, ctr) Then A = A + (2 ^ (ctr - 6))
        Next
        Select Case A
            Case 0
                Readstr = Optimization0Str
            Case 1
                Readstr = Optimization1Str
            Case 2
                Readstr = Optimization2Str
            Case 3
                Readstr = Optimization3Str
            Case 4
                Readstr = Optimization4Str
            Case 5
                Readstr = Optimization5Str
            ' Codes 6 to 15 are shown as Unknown and set PresetErrorText. This includes the 15
            ' that SaveOptimization writes for an unrecognised string.
            Case Else
                Readstr = "Unknown"
                PresetErrorText = "Unknown Optimization"
        End Select
        Return Readstr
    End Function

    ''' <summary>
    ''' Encodes an optimization string into the same four bits of the selected preset by matching it
    ''' against the six Optimization constants.
    ''' </summary>
    Public Sub SaveOptimization(ByVal Str As String)
        Dim ctr, Index, Value As Short
        Dim Writestr(16) As Boolean
        Select Case Str
            Case Optimization0Str
                Value = 0
            Case Optimization1Str
                Value = 1
            Case Optimization2Str
                Value = 2
            Case Optimization3Str
                Value = 3
            Case Optimization4Str
                Value = 4
            Case Optimization5Str
                Value = 5
            Case Else
                ' An unmatched string stores 15, with all four bits set, and LoadOptimizationText
                ' later reads that back as Unknown.
                Value = 15
                PresetErrorText = "Unknown Optimization"
        End Select
        Writestr = Inttobin(Value)
        Index = (41 + PStart(PresetSelected))
        ctr = 0
        ' Element 0 of the Inttobin result goes to bit 6 and element 3 goes to bit 9, matching the
        ' weights LoadOptimizationText uses. Only these four bits of the word are written; the
        ' other bits are left as they were.
        For ctr = 6 To 9
            PresetData(Index, ctr) = Writestr(ctr - 6)
        Next
    End Sub

    ''' <summary>
    ''' Returns the three power mode strings, each at the index equal to its stored code.
    ''' </summary>
    Public Function LoadPowerModeRange() As String()
        Dim ReadStr(2) As String
        ReadStr(0) = PowerMode0Str
        ReadStr(1) = PowerMode1Str
        ReadStr(2) = PowerMode2Str
        Return ReadStr
    End Function

    Public Function LoadPowerModeText() As String
        Dim ctr, Index As Short
        Dim Readstr As String
        ' Power mode uses bits 0 to 3 of the word 16 places past the selected preset's start, with
        ' bit 0 carrying weight 1.
        Index = (16 + PStart(PresetSelected))
        Readstr = ""
        ctr = 0
        Dim A As Single = 0
        For ctr = 0 To 3
            If PresetData(Index, ctr) Then A = A + (2 ^ (ctr))
        Next
        Select Case A
            Case 0
                Readstr = PowerMode0Str
            Case 1
                Readstr = PowerMode1Str
            Case 2
                Readstr = PowerMode2Str
            ' Codes 3 to 15 have no name. For example, the 7 that SavePowerMode writes for unknown
            ' text decodes here as Unknown and sets PresetErrorText.
            Case Else
                Readstr = "Unknown"
                PresetErrorText = "Unknown Power Mode"
        End Select
        Return Readstr
    End Function

    ''' <summary>
    ''' Returns the raw power mode code, from 0 to 15, for any preset PNum rather than only the
    ''' selected one, and does not check it against the three named modes. The powers of two are
    ''' Double, but their sums stay exact small integers when added to N.
    ''' </summary>
    Public Function LoadPowerModeVal(ByVal PNum As Short) As Integer
        Dim ctr, Index As Short
        Index = (16 + PStart(PNum))
        ctr = 0
        Dim N As Integer = 0
        For ctr = 0 To 3
            If PresetData(Index, ctr) Then N += 2 ^ (ctr)
        Next
        Return N
    End Function

    Public Sub SavePowerMode(ByVal Str As String, ByVal None As Boolean)
        Dim ctr, Index, Value As Short
        Dim Writestr(16) As Boolean
        ' Select Case True takes the first case whose test is True, so None takes priority over
        ' Str. With None set, the mode is written as 0 whatever the text is, which is the same
        ' code as PowerMode0Str.
        Select Case True
            Case None
                Value = 0
            Case Str = PowerMode0Str
                Value = 0
            Case Str = PowerMode1Str
                Value = 1
            Case Str = PowerMode2Str
                Value = 2
            Case Else
                ' Unknown text stores 7, which sets bits 0 to 2 and clears bit 3.
                Value = 7
                PresetErrorText = "Unknown Power Mode"
        End Select
        Writestr = Inttobin(Value)
        Index = (16 + PStart(PresetSelected))
        ctr = 0
        ' Element n of the Inttobin result goes to bit n, matching the weights used by both power
        ' mode loaders.
        For ctr = 0 To 3
            PresetData(Index, ctr) = Writestr(ctr)
        Next
    End Sub

    ''' <summary>
    ''' Builds the choice list for the auto charge rate of preset PNum. The list starts with
    ''' AutoChgRate0Str for zero, then has one entry per whole number up to the maximum from
    ''' LoadMaxAutoChgRateVal. A maximum below 1 is raised to 1, so the list always holds at least
    ''' two entries.
    ''' </summary>
    Public Function LoadAutoChgRateRange(ByVal PNum As Short) As String()
        Dim ctr, ctr2 As Short
        Dim ReadStr(2) As String
        Dim tempstr As Single
        Dim A As Single = 0
        tempstr = LoadMaxAutoChgRateVal(PNum)
        If tempstr < 1 Then tempstr = 1
        ctr2 = 0
        For ctr = 1 To 16
            ' A runs from 0 to 15 over the 16 passes, and the 0.0001 margins let a maximum held as
            ' a Single slightly below a whole number still include that number. For example, a
            ' maximum of 3 gives AutoChgRate0Str, 1.0C, 2.0C and 3.0C, while any maximum above 15
            ' stops at 15.
            If (A >= -0.0001) And (A <= tempstr + 0.0001) Then
                ' ReDim Preserve resizes the array to exactly ctr2 + 1 elements, so the result has
                ' no empty trailing slots. The first pass shrinks the initial three-element array
                ' down to one element.
                ReDim Preserve ReadStr(ctr2)
                ' The first kept entry always comes from A = 0, because 0 is in range for every
                ' maximum of at least 1. That first entry therefore gets the zero label rather
                ' than 0.0C.
                If ctr2 = 0 Then
                    ReadStr(ctr2) = AutoChgRate0Str
                Else
                    ReadStr(ctr2) = Format(A, "0.0C")
                End If
                ctr2 = ctr2 + 1
            End If
            A = A + 1
        Next ctr
        Return ReadStr
    End Function

    ''' <summary>
    ''' Decodes the selected preset's auto charge rate into the same text that LoadAutoChgRateRange
    ''' produces, so the result can be matched against that list.
    ''' </summary>
    Public Function LoadAutoChgRateText() As String
        Dim ctr, Index As Short
        Dim str As String
        Index = (0 + PStart(PresetSelected))
        str = ""
        ctr = 0
        Dim A As Single = 0
        ' The rate is held in bits 12 to 15 of the preset's first word, with bit 12 carrying
        ' weight 1. For example, bits 12 and 13 set give 3, which is shown as 3.0C.
        For ctr = 12 To 15
            If PresetData(Index, ctr) Then A += 2 ^ (ctr - 12)
        Next
        ' Subtracting 0 and multiplying by 1 leaves the value unchanged, so the stored code is
        ' used directly as the rate.
        A = ((A - 0) * 1)
        If A = 0 Then
            str = AutoChgRate0Str
        Else
            str = Format(A, "0.0C")
        End If
        Return str
    End Function

    ''' <summary>
    ''' Returns the raw auto charge rate code, from 0 to 15, for preset PNum from the same four
    ''' bits, with the same unchanged scaling as the text loader.
    ''' </summary>
    Public Function LoadAutoChgRateVal(ByVal PNum As Short) As Integer
        Dim ctr, Index As Short
        Index = (0 + PStart(PNum))
        ctr = 0
        Dim N As Integer = 0
        For ctr = 12 To 15
            If PresetData(Index, ctr) Then N += 2 ^ (ctr - 12)
        Next
        N = ((N - 0) * 1)
        Return N
    End Function

End Class
