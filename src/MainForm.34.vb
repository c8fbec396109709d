' Translates preset fields between the packed bit grid PresetData and the strings or numbers the
' form shows: discharge mode and profile, screen show/hide, the screen slots, created-on and auto
' amps mode. Each field sits at a fixed word offset added to PStart of a preset and a fixed bit
' span. Load...Val sums that span low bit first into an integer. Load...Text maps that integer to
' a display string and sets PresetErrorText when nothing matches. Save... maps a string or number
' back through Inttobin and writes the same span. Load...Range returns list items whose index
' equals the stored code, so list order, constants and Save matches must stay aligned.
Imports System.IO.Ports


Partial Public Class MainForm
    Inherits Form

    ''' <summary>
    ''' Item 0 is code 0 and item 1 is code 1, the same codes LoadDischargeModeText decodes and
    ''' SaveDischargeMode encodes.
    ''' </summary>
    Public Function LoadDischargeModeRange() As String()
        Dim Str(0 To 1) As String
        Str(0) = DischargeMode0Str
        Str(1) = DischargeMode1Str
        LoadDischargeModeRange = Str
    End Function
    ''' <summary>
    ''' Works on PresetSelected, not a passed preset; the field is bits 9 to 11 of word 42 past
    ''' PStart, read low bit first so bit 9 weighs 1, bit 10 weighs 2 and bit 11 weighs 4.
    ''' </summary>
    Public Function LoadDischargeModeText() As String
        'reads preset data binary backwards to the integer, compares to list identifiers, returns text
        Dim I As Short, Y As Short
        Dim Temp As String
        Dim FStart As Short
        FStart = 42 + PStart(PresetSelected)
        Temp = "" 'empty
        Y = 0
        ' TempVal is a Single summed from powers of two; values this small are exact, so the
        ' equality cases below compare reliably.
        Dim TempVal As Single
        TempVal = 0
        ' Example: bits 9 and 11 set give 1 + 4 = 5, which is neither known mode, so the text
        ' becomes Unknown.
        For I = 9 To 11
            If PresetData(FStart, I) = True Then
                TempVal = TempVal + 2 ^ Y
            End If
            Y = Y + 1
        Next I
        ' Select Case True runs the first case whose condition holds; the final Case True catches
        ' every value other than 0 and 1 and sets PresetErrorText, which nothing here ever clears.
        Select Case True
            Case TempVal = 0
                Temp = DischargeMode0Str
            Case TempVal = 1
                Temp = DischargeMode1Str
            Case True
                Temp = "Unknown"
                PresetErrorText = "Unknown Discharge Mode"
        End Select
        LoadDischargeModeText = Temp
    End Function
    ''' <summary>
    ''' Same decoding as LoadDischargeModeText but for any preset PNum, returning the raw value 0 to
    ''' 7 instead of a string.
    ''' </summary>
    Public Function LoadDischargeModeVal(ByVal PNum As Short) As Integer
        'reads preset data binary backwards to the integer
        Dim I As Short, Y As Short
        Dim FStart As Short
        FStart = 42 + PStart(PNum)
        Y = 0
        Dim Temp As Integer
        Temp = 0
        For I = 9 To 11
            If PresetData(FStart, I) = True Then
                Temp = Temp + 2 ^ Y
            End If
            Y = Y + 1
        Next I
        LoadDischargeModeVal = Temp
    End Function
    ''' <summary>
    ''' Str must equal one of the mode constants exactly; the code goes into bits 9 to 11 of word 42
    ''' of PresetSelected, leaving the other bits of that word, such as the created-on bits 12 to
    ''' 15, untouched.
    ''' </summary>
    Public Sub SaveDischargeMode(ByVal Str As String)
        'assumes list box item has already been selected
        Dim Bin(0 To 16) As Boolean
        Dim I As Short, CX As Short, RefNum As Short
        Dim Temp As Integer
        Select Case True
            Case Str = DischargeMode0Str
                Temp = 0
            Case Str = DischargeMode1Str
                Temp = 1
            Case True
                ' Only Bin(0) to Bin(2) are copied below, so only three bits of this 15 reach the
                ' field.
                Temp = 15
                PresetErrorText = "Unknown Discharge Mode"
        End Select

        Bin = Inttobin(Temp)
        RefNum = 42 + PStart(PresetSelected)
        CX = 0
        ' Bin(CX) goes to bit 9 + CX, so Bin(0) lands in the bit the loaders weigh as 1.
        For I = 9 To 11
            PresetData(RefNum, I) = Bin(CX)
            CX = CX + 1
        Next I
    End Sub
    Public Function LoadDischargeProfileRange() As String()
        Dim Str(0 To 1) As String
        Str(0) = DischargeProfile0Str
        Str(1) = DischargeProfile1Str
        LoadDischargeProfileRange = Str
    End Function
    ''' <summary>
    ''' The profile is one bit, bit 14 of word 45, so the loop runs once and the result is 0 or 1.
    ''' </summary>
    Public Function LoadDischargeProfileVal(ByVal PNum As Short) As Integer
        'reads preset data binary backwards to the integer
        Dim I As Short, Y As Short
        Dim FStart As Short
        FStart = 45 + PStart(PNum)
        Y = 0
        Dim Temp As Integer
        Temp = 0
        For I = 14 To 14
            If PresetData(FStart, I) = True Then
                Temp = Temp + 2 ^ Y
            End If
            Y = Y + 1
        Next I
        LoadDischargeProfileVal = Temp
    End Function
    ''' <summary>
    ''' Reads bit 14 of word 45 of PresetSelected; 0 and 1 map to the two profile strings.
    ''' </summary>
    Public Function LoadDischargeProfileText() As String
        'reads preset data binary backwards to the integer, compares to list identifiers, returns text
        Dim I As Short, Y As Short
        Dim Temp As String
        Dim FStart As Short
        FStart = 45 + PStart(PresetSelected)
        Temp = "" 'empty
        Y = 0
        Dim TempVal As Single
        TempVal = 0
        For I = 14 To 14
            If PresetData(FStart, I) = True Then
                TempVal = TempVal + 2 ^ Y
            End If
            Y = Y + 1
        Next I
        Select Case True
            Case TempVal = 0
                Temp = DischargeProfile0Str
            Case TempVal = 1
                Temp = DischargeProfile1Str
            Case True
                Temp = "Unknown"
                PresetErrorText = "Unknown Discharge Profile"
        End Select
        LoadDischargeProfileText = Temp
    End Function
    ''' <summary>
    ''' Unlike SaveDischargeMode, an unmatched string stores 0, clearing the bit, and sets
    ''' PresetErrorText.
    ''' </summary>
    Public Sub SaveDischargeProfile(ByVal Str As String)
        'assumes list box item has already been selected
        Dim Bin(0 To 16) As Boolean
        Dim I As Short, CX As Short, RefNum As Short
        Dim Temp As Integer
        Select Case True
            Case Str = DischargeProfile0Str
                Temp = 0
            Case Str = DischargeProfile1Str
                Temp = 1
            Case True
                Temp = 0
                PresetErrorText = "Unknown Discharge Profile"
        End Select

        Bin = Inttobin(Temp)
        RefNum = 45 + PStart(PresetSelected)
        CX = 0
        For I = 14 To 14
            PresetData(RefNum, I) = Bin(CX)
            CX = CX + 1
        Next I
    End Sub
    ''' <summary>
    ''' Item 0 Show is code 0 and item 1 Hide is code 1.
    ''' </summary>
    Public Function LoadScreenHideRange() As String()
        Dim Str(0 To 1) As String
        Str(0) = "Show"
        Str(1) = "Hide"
        LoadScreenHideRange = Str
    End Function
    ''' <summary>
    ''' The caller supplies the bit position ScreenHideMSB within word 47 of preset PNum; a set bit
    ''' means Hide, a clear bit Show.
    ''' </summary>
    Public Function LoadScreenHideText(ByVal PNum As Short, ByVal ScreenHideMSB As Short) As String
        'reads preset data binary backwards to the integer, compares to list identifiers, returns text
        Dim I As Short, Y As Short
        Dim Temp As String
        Dim FStart As Short
        FStart = 47 + PStart(PNum)
        Temp = "" 'empty
        Y = 0
        Dim TempVal As Single
        TempVal = 0
        ' The lower bound ScreenHideMSB - 1 + 1 equals ScreenHideMSB, so exactly one bit is read.
        For I = ScreenHideMSB - 1 + 1 To ScreenHideMSB
            If PresetData(FStart, I) = True Then
                TempVal = TempVal + 2 ^ Y
            End If
            Y = Y + 1
        Next I
        Select Case True
            Case TempVal = 0
                Temp = "Show"
            Case TempVal = 1
                Temp = "Hide"
            Case True
                Temp = "Unknown"
                PresetErrorText = "Unknown Screen Show"
        End Select
        LoadScreenHideText = Temp
    End Function
    ''' <summary>
    ''' Raw 0 or 1 from the single bit ScreenHideMSB of word 47.
    ''' </summary>
    Public Function LoadScreenHideVal(ByVal PNum As Short, ByVal ScreenHideMSB As Short) As Integer
        'reads preset data binary backwards to the integer
        Dim I As Short, Y As Short
        Dim FStart As Short
        FStart = 47 + PStart(PNum)
        Y = 0
        Dim Temp As Integer
        Temp = 0
        For I = ScreenHideMSB - 1 + 1 To ScreenHideMSB
            If PresetData(FStart, I) = True Then
                Temp = Temp + 2 ^ Y
            End If
            Y = Y + 1
        Next I
        LoadScreenHideVal = Temp
    End Function
    ''' <summary>
    ''' Writes Bin(0) alone into bit ScreenHideMSB of word 47; an unmatched string writes 0, so the
    ''' screen is shown, and sets PresetErrorText.
    ''' </summary>
    Public Sub SaveScreenHide(ByVal Str As String, ByVal PNum As Short, ByVal ScreenHideMSB As Short)
        'assumes list box item has already been selected
        Dim Bin(0 To 16) As Boolean
        Dim I As Short, CX As Short, FStart As Short
        Dim Temp As Integer
        FStart = 47 + PStart(PNum)
        Select Case True
            Case Str = "Show"
                Temp = 0
            Case Str = "Hide"
                Temp = 1
            Case True
                Temp = 0
                PresetErrorText = "Unknown Screen Show"
        End Select

        Bin = Inttobin(Temp)
        CX = 0
        For I = ScreenHideMSB - 1 + 1 To ScreenHideMSB
            PresetData(FStart, I) = Bin(CX)
            CX = CX + 1
        Next I
    End Sub
    ''' <summary>
    ''' Stores a numeric code X directly, without the string match; only Bin(0) is written, so only
    ''' one bit of X is kept.
    ''' </summary>
    Public Sub SaveScreenHideVal(ByVal X As Short, ByVal PNum As Short, ByVal ScreenHideMSB As Short)
        'assumes list box item has already been selected
        Dim Bin(0 To 16) As Boolean
        Dim I As Short, CX As Short, FStart As Short
        FStart = 47 + PStart(PNum)
        Bin = Inttobin(X)
        CX = 0
        For I = ScreenHideMSB - 1 + 1 To ScreenHideMSB
            PresetData(FStart, I) = Bin(CX)
            CX = CX + 1
        Next I
    End Sub
    ''' <summary>
    ''' Screen slots are 5-bit fields laid end to end from bit 0 of word 20, so slot n ends at
    ''' absolute bit n*5+4; this splits that position into a word, 20 plus the quotient by 16, and a
    ''' bit within it, the remainder, returned through FWord and MSB.
    ''' </summary>
    Public Sub ScreenAddress(ByRef FWord As Short, ByRef MSB As Short, ByVal ScreenNum As Short)
        'finds address of screen
        Dim Temp As Short
        Dim FRow As Short
        Temp = 0
        FRow = 0
        'calculate with 5 spacing
        Temp = (ScreenNum * 5) + 4
        'another way of doing mod and division
        FRow = Int(Temp / 16)
        ' Int floors the quotient for the non-negative values used here, so this subtraction
        ' leaves a remainder of 0 to 15.
        Temp = Temp - (FRow * 16)
        'output address of full word, and lsb
        FWord = 20 + FRow
        MSB = Temp
    End Sub
    ''' <summary>
    ''' Both suffixes are 10 characters, two spaces plus (Safety) or ten spaces, so labels in the
    ''' screen list keep the same width whether or not the group is a safety screen.
    ''' </summary>
    Public Function PrintSafetyScreenL1(ByVal ListIndex As Short) As String
        PrintSafetyScreenL1 = Space(10)
        If IsSafetyScreen(ListIndex) = True Then
            PrintSafetyScreenL1 = "  (Safety)"
        End If
    End Function
    ''' <summary>
    ''' Second-line counterpart of PrintSafetyScreenL1, marking the group's second line with
    ''' (Screen), also padded to 10 characters.
    ''' </summary>
    Public Function PrintSafetyScreenL2(ByVal ListIndex As Short) As String
        PrintSafetyScreenL2 = Space(10)
        If IsSafetyScreen(ListIndex) = True Then
            PrintSafetyScreenL2 = "  (Screen)"
        End If
    End Function
    ''' <summary>
    ''' Builds the screen list box as 15 groups of three entries: first line, second line and a
    ''' blank spacer. Screen code n therefore sits at indices 3n to 3n+2, which is why
    ''' IsSafetyScreen and SaveScreenIndex divide a list index by 3.
    ''' </summary>
    Public Function LoadScreenRange() As String()
        Dim Str(0 To 44) As String
        ' Group 0 is the empty slot, code 0, which LoadScreenText shows as an empty string.
        Str(0) = "-----EMPTY------" + PrintSafetyScreenL1(0)
        Str(1) = "-----EMPTY------" + PrintSafetyScreenL2(1)
        Str(2) = ""
        Str(3) = LCD1L1Str + PrintSafetyScreenL1(3)
        Str(4) = LCD1L2Str + PrintSafetyScreenL2(4)
        Str(5) = ""
        Str(6) = LCD2L1Str + PrintSafetyScreenL1(6)
        Str(7) = LCD2L2Str + PrintSafetyScreenL2(7)
        Str(8) = ""
        Str(9) = LCD3L1Str + PrintSafetyScreenL1(9)
        Str(10) = LCD3L2Str + PrintSafetyScreenL2(10)
        Str(11) = ""
        Str(12) = LCD4L1Str + PrintSafetyScreenL1(12)
        Str(13) = LCD4L2Str + PrintSafetyScreenL2(13)
        Str(14) = ""
        Str(15) = LCD5L1Str + PrintSafetyScreenL1(15)
        ' Groups 5 and 6 use a fixed second line, matching the text LoadScreenText gives for codes
        ' 5 and 6.
        Str(16) = "Enter to Confirm" + PrintSafetyScreenL2(16)
        Str(17) = ""
        Str(18) = LCD6L1Str + PrintSafetyScreenL1(18)
        Str(19) = "Enter to Confirm" + PrintSafetyScreenL2(19)
        Str(20) = ""
        Str(21) = LCD7L1Str + PrintSafetyScreenL1(21)
        Str(22) = LCD7L2Str + PrintSafetyScreenL2(22)
        Str(23) = ""
        Str(24) = LCD8L1Str + PrintSafetyScreenL1(24)
        Str(25) = LCD8L2Str + PrintSafetyScreenL2(25)
        Str(26) = ""
        Str(27) = LCD9L1Str + PrintSafetyScreenL1(27)
        Str(28) = LCD9L2Str + PrintSafetyScreenL2(28)
        Str(29) = ""
        Str(TrickleTimeout1Val) = LCD10L1Str + PrintSafetyScreenL1(TrickleTimeout1Val)
        Str(31) = LCD10L2Str + PrintSafetyScreenL2(31)
        Str(32) = ""
        Str(33) = LCD11L1Str + PrintSafetyScreenL1(33)
        Str(34) = LCD11L2Str + PrintSafetyScreenL2(34)
        Str(35) = ""
        Str(36) = LCD12L1Str + PrintSafetyScreenL1(36)
        Str(37) = LCD12L2Str + PrintSafetyScreenL2(37)
        Str(38) = ""
        Str(39) = LCD13L1Str + PrintSafetyScreenL1(39)
        Str(40) = LCD13L2Str + PrintSafetyScreenL2(40)
        Str(41) = ""
        ' Group 14, list indices 42 to 44, is what SaveScreenIndex stores as code 14.
        Str(42) = "00% 00% 00% 00% " + PrintSafetyScreenL1(42)
        Str(43) = "00% 00% 00% 00% " + PrintSafetyScreenL2(43)
        Str(44) = ""
        LoadScreenRange = Str
    End Function
    ''' <summary>
    ''' Locates the 5-bit slot for ScreenNum in preset PNum via ScreenAddress and decodes it to a
    ''' two-line preview joined with vbCrLf.
    ''' </summary>
    Public Function LoadScreenText(ByVal PNum As Short, ByVal ScreenNum As Short) As String
        'reads preset data binary backwards to the integer, compares to list identifiers, returns text
        Dim FirstWord As Short, MSB As Short
        Call ScreenAddress(FirstWord, MSB, ScreenNum)

        Dim I As Short, Y As Short
        Dim Temp As String
        Dim FStart As Short
        FStart = FirstWord + PStart(PNum)
        Temp = "" 'empty
        Y = 0
        Dim TempVal As Single
        TempVal = 0
        For I = MSB - 5 + 1 To MSB
            If I < 0 Then
                If PresetData(FStart - 1, I + 16) = True Then
                    TempVal = TempVal + 2 ^ Y
                End If
            Else
                If PresetData(FStart, I) = True Then
                    TempVal = TempVal + 2 ^ Y
                End If
            End If
            Y = Y + 1
        Next I
        Select Case True
            Case TempVal = 0
                Temp = ""
            Case TempVal = 1
                Temp = "----Greeting----" & vbCrLf & "--Screen---V1.00"
            Case TempVal = 2
                Temp = "  CHARGING  0S  " & vbCrLf & "Set 0.00A 0.000V"
            Case TempVal = 3
                Temp = "CHEM +0.00A 0000" & vbCrLf & "0S  00:00 00.00V"
            Case TempVal = 4
                Temp = "DC Power Supply " & vbCrLf & " 00.0V  @  00.0A"
            Case TempVal = 5
                Temp = "CHEM  CHEM  CHEM" & vbCrLf & "Enter to Confirm"
            Case TempVal = 6
                Temp = "Cell Count= 00S " & vbCrLf & "Enter to Confirm"
            Case TempVal = 7
                Temp = "CHEM----NAME----" & vbCrLf & "  CHG:0.00A 0Cyc"
            Case TempVal = 8
                Temp = "Elapsed 00:00:00" & vbCrLf & "CHEM ---MODE----"
            Case TempVal = 9
                Temp = "00S Pack=00.000V" & vbCrLf & "Fuel Level= 100%"
            Case TempVal = 10
                Temp = "Start Fuel= 100%" & vbCrLf & "Start LCel=0.00V"
            Case TempVal = 11
                Temp = "Cap= 0000mAh In " & vbCrLf & "Cap= 0000mAh Out"
            Case TempVal = 12
                Temp = "1=0.000V 2=0.000" & vbCrLf & "3=0.000V 4=0.000"
            Case TempVal = 13
                Temp = "1=00.0mΩ  2=00.0" & vbCrLf & "3=00.0mΩ  4=00.0"
            Case TempVal = B1MaxAmpsMax
                Temp = "00% 00% 00% 00% " & vbCrLf & "00% 00% 00% 00% "
            ' Any code matching no case gives Unknown Screen and sets PresetErrorText; five bits
            ' allow values up to 31.
            Case True
                Temp = "Unknown Screen"
                PresetErrorText = "Unknown Screen"
        End Select
        LoadScreenText = Temp
    End Function
    ''' <summary>
    ''' Same slot decoding as LoadScreenText, but returns the long help text for the code; code 0
    ''' returns a hint about clicking again.
    ''' </summary>
    Public Function LoadScreenHelp(ByVal PNum As Short, ByVal ScreenNum As Short) As String
        'reads preset data binary backwards to the integer, compares to list identifiers, returns text
        Dim FirstWord As Short, MSB As Short
        Call ScreenAddress(FirstWord, MSB, ScreenNum)

        Dim I As Short, Y As Short
        Dim Temp As String
        Dim FStart As Short
        FStart = FirstWord + PStart(PNum)
        Temp = "" 'empty
        Y = 0
        Dim TempVal As Single
        TempVal = 0
        For I = MSB - 5 + 1 To MSB
            If I < 0 Then
                If PresetData(FStart - 1, I + 16) = True Then
                    TempVal = TempVal + 2 ^ Y
                End If
            Else
                If PresetData(FStart, I) = True Then
                    TempVal = TempVal + 2 ^ Y
                End If
            End If
            Y = Y + 1
        Next I
        Select Case True
            Case TempVal = 0
                Temp = "After a screen is choosen, click again to read the detailed screen description."
            Case TempVal = 1
                Temp = LCD1Help
            Case TempVal = 2
                Temp = LCD2Help
            Case TempVal = 3
                Temp = LCD3Help
            Case TempVal = 4
                Temp = LCD4Help
            Case TempVal = 5
                Temp = LCD5Help
            Case TempVal = 6
                Temp = LCD6Help
            Case TempVal = 7
                Temp = LCD7Help
            Case TempVal = 8
                Temp = LCD8Help
            Case TempVal = 9
                Temp = LCD9Help
            Case TempVal = 10
                Temp = LCD10Help
            Case TempVal = 11
                Temp = LCD11Help
            Case TempVal = 12
                Temp = LCD12Help
            Case TempVal = 13
                Temp = LCD13Help
            Case TempVal = B1MaxAmpsMax
                Temp = LCD14Help
            Case True
                Temp = "Unknown Screen Help"
                PresetErrorText = "Unknown Screen Help"
        End Select
        LoadScreenHelp = Temp
    End Function
    ''' <summary>
    ''' Takes a list index, not a stored code: Int(ListIndex / 3) gives the group, so index 16 gives
    ''' 5, a safety screen. Only groups 2, 5 and 6 return True. An index of -1 floors to -1, and it
    ''' or any group outside 0 to 14 falls through every case and keeps the default False.
    ''' </summary>
    Public Function IsSafetyScreen(ByVal ListIndex As Short) As Boolean
        Dim ScreenNum As Short
        ScreenNum = Int((ListIndex) / 3)
        IsSafetyScreen = False
        Select Case True
            Case ScreenNum = 0
                IsSafetyScreen = False
            Case ScreenNum = 1
                IsSafetyScreen = False
            Case ScreenNum = 2
                IsSafetyScreen = True
            Case ScreenNum = 3
                IsSafetyScreen = False
            Case ScreenNum = 4
                IsSafetyScreen = False
            Case ScreenNum = 5
                IsSafetyScreen = True
            Case ScreenNum = 6
                IsSafetyScreen = True
            Case ScreenNum = 7
                IsSafetyScreen = False
            Case ScreenNum = 8
                IsSafetyScreen = False
            Case ScreenNum = 9
                IsSafetyScreen = False
            Case ScreenNum = 10
                IsSafetyScreen = False
            Case ScreenNum = 11
                IsSafetyScreen = False
            Case ScreenNum = 12
                IsSafetyScreen = False
            Case ScreenNum = 13
                IsSafetyScreen = False
            Case ScreenNum = 14
                IsSafetyScreen = False
        End Select
    End Function
    ''' <summary>
    ''' Decodes the stored slot as LoadScreenText does and flags codes 2, 5 and 6 as safety screens,
    ''' the same set IsSafetyScreen uses for list groups, so the two must change together.
    ''' </summary>
    Public Function LoadScreenSafety(ByVal PNum As Short, ByVal ScreenNum As Short) As Boolean
        'reads preset data binary backwards to the integer, compares to list identifiers
        Dim FirstWord As Short, MSB As Short
        Call ScreenAddress(FirstWord, MSB, ScreenNum)

        Dim I As Short, Y As Short
        Dim Temp As Boolean
        Dim FStart As Short
        FStart = FirstWord + PStart(PNum)
        Temp = False 'empty
        Y = 0
        Dim TempVal As Single
        TempVal = 0
        For I = MSB - 5 + 1 To MSB
            If I < 0 Then
                If PresetData(FStart - 1, I + 16) = True Then
                    TempVal = TempVal + 2 ^ Y
                End If
            Else
                If PresetData(FStart, I) = True Then
                    TempVal = TempVal + 2 ^ Y
                End If
            End If
            Y = Y + 1
        Next I
        Select Case True
            Case TempVal = 0
                Temp = False
            Case TempVal = 1
                Temp = False
            Case TempVal = 2
                Temp = True
            Case TempVal = 3
                Temp = False
            Case TempVal = 4
                Temp = False
            Case TempVal = 5
                Temp = True
            Case TempVal = 6
                Temp = True
            Case TempVal = 7
                Temp = False
            Case TempVal = 8
                Temp = False
            Case TempVal = 9
                Temp = False
            Case TempVal = 10
                Temp = False
            Case TempVal = 11
                Temp = False
            Case TempVal = 12
                Temp = False
            Case TempVal = 13
                Temp = False
            Case TempVal = B1MaxAmpsMax
                Temp = False
            ' An unknown code keeps the initial False and sets PresetErrorText.
            Case True
                PresetErrorText = "Unknown Screen Safety"
        End Select
        LoadScreenSafety = Temp
    End Function
    ''' <summary>
    ''' Raw slot value 0 to 31 from the same five bits, with spill into the previous word handled as
    ''' in LoadScreenText.
    ''' </summary>
    Public Function LoadScreenVal(ByVal PNum As Short, ByVal ScreenNum As Short) As Integer
        'reads preset data binary backwards to the integer
        Dim FirstWord As Short, MSB As Short
        Call ScreenAddress(FirstWord, MSB, ScreenNum)

        Dim I As Short, Y As Short
        Dim FStart As Short
        FStart = FirstWord + PStart(PNum)
        Y = 0
        Dim Temp As Integer
        Temp = 0
        For I = MSB - 5 + 1 To MSB
            If I < 0 Then
                If PresetData(FStart - 1, I + 16) = True Then
                    Temp = Temp + 2 ^ Y
                End If
            Else
                If PresetData(FStart, I) = True Then
                    Temp = Temp + 2 ^ Y
                End If
            End If
            Y = Y + 1
        Next I
        LoadScreenVal = Temp
    End Function
    ''' <summary>
    ''' Converts a list box index to a screen code by integer division by 3, so index 22 gives 7,
    ''' and writes it to the slot for ScreenNum in preset PNum.
    ''' </summary>
    Public Sub SaveScreenIndex(ByVal ListIndex As Short, ByVal PNum As Short, ByVal ScreenNum As Short)
        'assumes list box item has already been selected
        Dim FirstWord As Short, MSB As Short
        Call ScreenAddress(FirstWord, MSB, ScreenNum)

        Dim Bin(0 To 16) As Boolean
        Dim I As Short, CX As Short, FStart As Short
        Dim ListNum As Short
        Dim Temp As Integer
        ListNum = Int((ListIndex) / 3)
        Select Case True
            Case ListNum = 0
                Temp = 0
            Case ListNum = 1
                Temp = 1
            Case ListNum = 2
                Temp = 2
            Case ListNum = 3
                Temp = 3
            Case ListNum = 4
                Temp = 4
            Case ListNum = 5
                Temp = 5
            Case ListNum = 6
                Temp = 6
            Case ListNum = 7
                Temp = 7
            Case ListNum = 8
                Temp = 8
            Case ListNum = 9
                Temp = 9
            Case ListNum = 10
                Temp = 10
            Case ListNum = 11
                Temp = 11
            Case ListNum = 12
                Temp = 12
            Case ListNum = 13
                Temp = 13
            Case ListNum = 14
                Temp = 14
            ' An index past 44, or -1 for no selection, gives a group outside 0 to 14; that stores
            ' 0, the empty screen, and sets PresetErrorText.
            Case True
                Temp = 0
                PresetErrorText = "Unknown Screen "
        End Select

        Bin = Inttobin(Temp)
        FStart = FirstWord + PStart(PNum)
        CX = 0
        For I = MSB - 5 + 1 To MSB
            If I < 0 Then
                PresetData(FStart - 1, I + 16) = Bin(CX)
            Else
                PresetData(FStart, I) = Bin(CX)
            End If
            CX = CX + 1
        Next I
    End Sub
    ''' <summary>
    ''' Writes a numeric code X to the slot without list mapping; only Bin(0) to Bin(4) are written,
    ''' so only five bits of X are kept.
    ''' </summary>
    Public Sub SaveScreenVal(ByVal X As Short, ByVal PNum As Short, ByVal ScreenNum As Short)
        'assumes list box item has already been selected
        Dim FirstWord As Short, MSB As Short
        Call ScreenAddress(FirstWord, MSB, ScreenNum)

        Dim Bin(0 To 16) As Boolean
        Dim I As Short, CX As Short, FStart As Short
        Bin = Inttobin(X)
        FStart = FirstWord + PStart(PNum)
        CX = 0
        For I = MSB - 5 + 1 To MSB
            If I < 0 Then
                PresetData(FStart - 1, I + 16) = Bin(CX)
            Else
                PresetData(FStart, I) = Bin(CX)
            End If
            CX = CX + 1
        Next I
    End Sub
    ''' <summary>
    ''' Items 0 to 4 correspond to codes 0 to 4 of the created-on field.
    ''' </summary>
    Public Function LoadCreatedONRange() As String()
        Dim Str(0 To 4) As String
        Str(0) = CreatedON0Str
        Str(1) = CreatedON1Str
        Str(2) = CreatedON2Str
        Str(3) = CreatedON3Str
        Str(4) = CreatedON4Str
        LoadCreatedONRange = Str
    End Function
    ''' <summary>
    ''' The created-on field is bits 12 to 15 of word 42 of preset PNum, sharing that word with the
    ''' discharge mode bits 9 to 11. Read low bit first, it spans 0 to 15, but only 0 to 4 have
    ''' names.
    ''' </summary>
    Public Function LoadCreatedONText(ByVal PNum As Short) As String
        'reads preset data binary backwards to the integer, compares to list identifiers, returns text
        Dim I As Short, Y As Short
        Dim Temp As String
        Dim FStart As Short
        FStart = 42 + PStart(PNum)
        Temp = "" 'empty
        Y = 0
        Dim TempVal As Single
        TempVal = 0
        For I = 12 To 15
            If PresetData(FStart, I) = True Then
                TempVal = TempVal + 2 ^ Y
            End If
            Y = Y + 1
        Next I
        Select Case True
            Case TempVal = 0
                Temp = CreatedON0Str
            Case TempVal = 1
                Temp = CreatedON1Str
            Case TempVal = 2
                Temp = CreatedON2Str
            Case TempVal = 3
                Temp = CreatedON3Str
            Case TempVal = 4
                Temp = CreatedON4Str
            Case True
                Temp = "Unknown"
                PresetErrorText = "Unknown Created ON"
        End Select
        LoadCreatedONText = Temp
    End Function
    ''' <summary>
    ''' Raw 0 to 15 from the same four bits, without name lookup.
    ''' </summary>
    Public Function LoadCreatedONVal(ByVal PNum As Short) As Integer
        'reads preset data binary backwards to the integer
        Dim I As Short, Y As Short
        Dim FStart As Short
        FStart = 42 + PStart(PNum)
        Y = 0
        Dim Temp As Integer
        Temp = 0
        For I = 12 To 15
            If PresetData(FStart, I) = True Then
                Temp = Temp + 2 ^ Y
            End If
            Y = Y + 1
        Next I
        LoadCreatedONVal = Temp
    End Function
    ''' <summary>
    ''' Unmatched strings store 0, the first created-on value, and set PresetErrorText; Bin(0) to
    ''' Bin(3) fill bits 12 to 15 of word 42 of preset PNum.
    ''' </summary>
    Public Sub SaveCreatedON(ByVal Str As String, ByVal PNum As Short)
        'assumes list box item has already been selected
        Dim Bin(0 To 16) As Boolean
        Dim I As Short, CX As Short, RefNum As Short
        Dim Temp As Integer
        Select Case True
            Case Str = CreatedON0Str
                Temp = 0
            Case Str = CreatedON1Str
                Temp = 1
            Case Str = CreatedON2Str
                Temp = 2
            Case Str = CreatedON3Str
                Temp = 3
            Case Str = CreatedON4Str
                Temp = 4
            Case True
                Temp = 0
                PresetErrorText = "Unknown Created ON"
        End Select

        Bin = Inttobin(Temp)
        RefNum = 42 + PStart(PNum)
        CX = 0
        For I = 12 To 15
            PresetData(RefNum, I) = Bin(CX)
            CX = CX + 1
        Next I
    End Sub
    ''' <summary>
    ''' Items 0 to 2 correspond to codes 0 to 2 of the auto amps field.
    ''' </summary>
    Public Function LoadAutoAmpsModeRange() As String()
        Dim Str(0 To 2) As String
        Str(0) = AutoAmpsMode0Str
        Str(1) = AutoAmpsMode1Str
        Str(2) = AutoAmpsMode2Str
        LoadAutoAmpsModeRange = Str
    End Function
    ''' <summary>
    ''' Reads bits 0 to 2 of word 43 of PresetSelected, low bit first; for example bits 0 and 1 set
    ''' give 3, which is past the three names and yields Unknown.
    ''' </summary>
    Public Function LoadAutoAmpsModeText() As String
        'reads preset data binary backwards to the integer, compares to list identifiers, returns text
        Dim I As Short, Y As Short
        Dim Temp As String
        Dim FStart As Short
        FStart = 43 + PStart(PresetSelected)
        Temp = "" 'empty
        Y = 0
        Dim TempVal As Single
        TempVal = 0
        For I = 0 To 2
            If PresetData(FStart, I) = True Then
                TempVal = TempVal + 2 ^ Y
            End If
            Y = Y + 1
        Next I
        Select Case True
            Case TempVal = 0
                Temp = AutoAmpsMode0Str
            Case TempVal = 1
                Temp = AutoAmpsMode1Str
            Case TempVal = 2
                Temp = AutoAmpsMode2Str
            Case True
                Temp = "Unknown"
                PresetErrorText = "Unknown Auto Amps"
        End Select
        LoadAutoAmpsModeText = Temp
    End Function
    ''' <summary>
    ''' Raw 0 to 7 from the same three bits, for any preset PNum rather than only PresetSelected.
    ''' </summary>
    Public Function LoadAutoAmpsModeVal(ByVal PNum As Short) As Integer
        'reads preset data binary backwards to the integer
        Dim I As Short, Y As Short
        Dim FStart As Short
        FStart = 43 + PStart(PNum)
        Y = 0
        Dim Temp As Integer
        Temp = 0
        For I = 0 To 2
            If PresetData(FStart, I) = True Then
                Temp = Temp + 2 ^ Y
            End If
            Y = Y + 1
        Next I
        LoadAutoAmpsModeVal = Temp
    End Function

End Class
