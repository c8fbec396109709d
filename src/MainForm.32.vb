' Converts charger preset settings between display strings, numeric values and bit fields packed
' into the shared PresetData table. Each setting lives at a word offset added to PStart for a
' preset and at a fixed run of bits inside that word. Loaders add 2^k for each set bit, counting
' from the lowest bit, scale the sum, and return text or a number. Savers parse the text, rebuild
' the integer code, expand it with Inttobin and write DoubleBit(0) upward into the same bits, so a
' save followed by a load of the same field gives back the value. Range builders list the strings
' a save expects.
Imports System.IO.Ports
Imports System.Threading                'Needed for Threading.Thread.Sleep

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Display labels for the two-bit CV termination field; a label's position in
    ''' LoadCVTerminationRange is the code stored in the bits.
    ''' </summary>
    Const CVTermination0Str As String = "C/20"
    Const CVTermination1Str As String = "C/10"
    Const CVTermination2Str As String = "C/5"
    Const CVTermination3Str As String = "C/3"

    ''' <summary>
    ''' Labels for the one-bit balance speed field: code 0 is 1X and code 1 is 16X.
    ''' </summary>
    Const BalanceSpeed16x0Str As String = "1X"
    Const BalanceSpeed16x1Str As String = "16X"

    ''' <summary>
    ''' In the custom numeric format the 0 is the digit and the rest is literal text, so a value of
    ''' 8 shows as "8 Hours".
    ''' </summary>
    Const ChgTimeOutFormat = "0 Hours"   'Changing HoursFormat to HourFormat cause a 0 hour to display "0 hour" and 1 hour to display "1 hours"


    'Each PresetData(n,*) is either 8 or 16 bits long depending on what it is describing


    Public Sub SaveDischargeAmpsVal(ByVal PNum As Short, ByVal Amps As Single)
        ' Encodes a discharge current for preset PNum, not the selected one, into bits 0 to 8 of
        ' word 24. Nine bits hold codes 0 to 511.
        Dim DoubleBit(16) As Boolean
        Dim CBit As Short
        Dim PBit As Short
        Dim SDat As Integer

        ' The scale has two parts. Up to 1A it counts 10mA steps, so 0.25A gives 25. Above 1A it
        ' counts 0.25A steps from code 100, so 2.5A gives 100 + 1.5/0.25 = 106. At exactly 1A both
        ' parts give 100, so they meet without a gap.
        If Amps <= 1 Then
            SDat = Amps / 0.01!
        Else
            SDat = 100 + (Amps - 1) / 0.25!
        End If
        ' Assigning the Single result to an Integer rounds to the nearest whole number. This
        ' absorbs float error such as 0.25/0.01 coming out just below 25.
        DoubleBit = Inttobin(SDat)

        PBit = 24 + PStart(PNum)
        CBit = 0
        For n As Short = 0 To 8 'Bits 0 to 8 -  If Max Amps is 63A
            PresetData(PBit, n) = DoubleBit(CBit)
            CBit += 1
        Next
    End Sub


    ''' <summary>
    ''' Same encoding as SaveDischargeAmpsVal, but it parses a display string and writes to the
    ''' selected preset. When None is set the code is 0, whatever Str holds.
    ''' </summary>
    Public Sub SaveDischargeAmps(ByVal Str As String, ByVal None As Boolean)
        Dim DoubleBit(16) As Boolean
        Dim CBit As Short
        Dim PBit As Short
        Dim SDat As Integer

        ' Select Case True runs the first case whose expression is true, so None takes priority
        ' over any text in Str.
        Select Case True
            Case None
                SDat = 0
            Case Else
                ' The text match ignores case. "250mA" parses to 250, then 250/1000 = 0.25A, and
                ' 0.25/0.01 gives code 25.
                If InStr(Str, "mA", CompareMethod.Text) > 0 Then
                    SDat = RVal(Trim(Str)) / 1000 / 0.01!
                Else
                    ' Any string without "mA" is read as whole amps: "3A" gives 100 + (3 - 1)/0.25
                    ' = 108.
                    SDat = 100 + (RVal(Trim(Str)) - 1) / 0.25
                End If
        End Select
        DoubleBit = Inttobin(SDat)

        PBit = 24 + PStart(PresetSelected)
        CBit = 0
        For n As Short = 0 To 8 'Bits 0 to 8 -  If Max Amps is 63A
            PresetData(PBit, n) = DoubleBit(CBit)
            CBit += 1
        Next
    End Sub

    ''' <summary>
    ''' Returns the four CV termination labels in code order, 0 to 3.
    ''' </summary>
    Public Function LoadCVTerminationRange() As String()
        Dim RangeStr(3) As String

        RangeStr(0) = CVTermination0Str
        RangeStr(1) = CVTermination1Str
        RangeStr(2) = CVTermination2Str
        RangeStr(3) = CVTermination3Str
        Return RangeStr
    End Function

    ''' <summary>
    ''' Decodes bits 14 and 15 of word 24 for the selected preset. Bit 14 weighs 1 and bit 15 weighs
    ''' 2, so bit 15 set alone reads as code 2.
    ''' </summary>
    Public Function LoadCVTerminationText() As String
        Dim PBit, CBit As Short
        Dim SDat As Single
        Dim RetVal As String

        PBit = 24 + PStart(PresetSelected)
        RetVal = ""
        CBit = 0
        SDat = 0
        For n As Short = 14 To 15
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next

        ' Two bits can only produce 0 to 3, so every stored pattern maps to one of the four
        ' labels.
        Select Case True
            Case SDat = 0
                RetVal = CVTermination0Str
            Case SDat = 1
                RetVal = CVTermination1Str
            Case SDat = 2
                RetVal = CVTermination2Str
            Case SDat = 3
                RetVal = CVTermination3Str
            Case Else
                RetVal = "Unknown"
                PresetErrorText = "Unknown CV Termination Mode"
        End Select
        Return RetVal
    End Function

    ''' <summary>
    ''' Same decode as LoadCVTerminationText, but for any preset and returning the raw code. Keep
    ''' the two bit ranges in step when either one changes.
    ''' </summary>
    Public Function LoadCVTerminationVal(ByVal PNum As Short) As Integer
        Dim PBit, CBit As Short
        Dim SDat As Integer

        PBit = 24 + PStart(PNum)
        CBit = 0
        SDat = 0
        For n As Short = 14 To 15
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next
        Return SDat
    End Function

    ''' <summary>
    ''' Maps a label back to its code and writes it into bits 14 and 15 of the selected preset's
    ''' word 24. Only exact label matches count, and the comparison is case-sensitive.
    ''' </summary>
    Public Sub SaveCVTermination(ByVal Str As String)
        Dim DoubleBit(16) As Boolean
        Dim SDat As Integer
        Dim PBit, CBit As Short

        Select Case True
            Case Str = CVTermination0Str
                SDat = 0
            Case Str = CVTermination1Str
                SDat = 1
            Case Str = CVTermination2Str
                SDat = 2
            Case Str = CVTermination3Str
                SDat = 3
            ' For an unrecognised label, PresetErrorText is set so the caller can report it. Only
            ' the low two bits of the fallback code reach PresetData.
            Case Else
                SDat = 15
                PresetErrorText = "Unknown CV Termination Mode"
        End Select
        DoubleBit = Inttobin(SDat)

        PBit = 24 + PStart(PresetSelected)
        CBit = 0
        For n As Short = 14 To 15
            PresetData(PBit, n) = DoubleBit(CBit)
            CBit += 1
        Next
    End Sub

    ''' <summary>
    ''' Returns the two balance speed labels, in code order.
    ''' </summary>
    Public Function LoadBalanceSpeed16xRange() As String()
        Dim RangeStr(1) As String

        RangeStr(0) = BalanceSpeed16x0Str
        RangeStr(1) = BalanceSpeed16x1Str
        Return RangeStr
    End Function

    ''' <summary>
    ''' Reads the single bit 3 of word 25. The loop runs once, so the code is only ever 0 or 1.
    ''' </summary>
    Public Function LoadBalanceSpeed16xText() As String
        Dim PBit, CBit As Short
        Dim SDat As Single
        Dim RetVal As String

        PBit = 25 + PStart(PresetSelected)
        RetVal = ""
        CBit = 0
        SDat = 0
        For n As Short = 3 To 3
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next

        Select Case True
            Case SDat = 0
                RetVal = BalanceSpeed16x0Str
            Case SDat = 1
                RetVal = BalanceSpeed16x1Str
            Case Else
                RetVal = "Unknown"
                PresetErrorText = "Unknown Balance Speed 16x"
        End Select
        Return RetVal
    End Function

    ''' <summary>
    ''' Writes the balance speed code into bit 3 of word 25.
    ''' </summary>
    Public Sub SaveBalanceSpeed16x(ByVal Str As String)
        Dim DoubleBit(16) As Boolean
        Dim SDat As Integer
        Dim PBit, CBit As Short

        Select Case True
            Case Str = BalanceSpeed16x0Str
                SDat = 0
            Case Str = BalanceSpeed16x1Str
                SDat = 1
            ' Unknown text stores code 0 (1X) and sets PresetErrorText.
            Case Else
                SDat = 0
                PresetErrorText = "Unknown BalanceSpeed16x"
        End Select
        DoubleBit = Inttobin(SDat)

        PBit = 25 + PStart(PresetSelected)
        CBit = 0
        For n As Short = 3 To 3
            PresetData(PBit, n) = DoubleBit(CBit)
            CBit += 1
        Next
    End Sub

    ''' <summary>
    ''' "No" is code 0 and "Yes" is code 1 for the CSET flag.
    ''' </summary>
    Public Function LoadBalanceCSETRange() As String()
        Dim RangeStr(1) As String

        RangeStr(0) = "No"
        RangeStr(1) = "Yes"
        Return RangeStr
    End Function

    ''' <summary>
    ''' Decodes the CSET flag from bit 2 of word 25. This word also carries balance speed in bit 3,
    ''' start volts in bits 4 to 9 and the amps limit in bits 10 to 15.
    ''' </summary>
    Public Function LoadBalanceCSETText() As String
        Dim PBit, CBit As Short
        Dim SDat As Single
        Dim RetVal As String

        PBit = 25 + PStart(PresetSelected)
        RetVal = ""
        CBit = 0
        SDat = 0
        For n As Short = 2 To 2
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next

        Select Case True
            Case SDat = 0
                RetVal = "No"
            Case SDat = 1
                RetVal = "Yes"
            Case Else
                RetVal = "Unknown"
                PresetErrorText = "Unknown Balance Speed 16x"
        End Select
        Return RetVal
    End Function

    ''' <summary>
    ''' Raw CSET bit, 0 or 1, for preset PNum.
    ''' </summary>
    Public Function LoadBalanceCSETVal(ByVal PNum As Short) As Integer
        Dim PBit, CBit As Short
        Dim SDat As Integer

        PBit = 25 + PStart(PNum)
        CBit = 0
        SDat = 0
        For n As Short = 2 To 2
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next
        Return SDat
    End Function

    ''' <summary>
    ''' Any text other than "No" or "Yes" stores 0 and sets PresetErrorText.
    ''' </summary>
    Public Sub SaveBalanceCSET(ByVal Str As String)
        Dim DoubleBit(16) As Boolean
        Dim SDat As Integer
        Dim PBit, CBit As Short

        Select Case True
            Case Str = "No"
                SDat = 0
            Case Str = "Yes"
                SDat = 1
            Case Else
                SDat = 0
                PresetErrorText = "Unknown BalanceCSET"
        End Select
        DoubleBit = Inttobin(SDat)

        PBit = 25 + PStart(PresetSelected)
        CBit = 0
        For n As Short = 2 To 2
            PresetData(PBit, n) = DoubleBit(CBit)
            CBit += 1
        Next
    End Sub

    ''' <summary>
    ''' Lowest balance start voltage allowed for each chemistry code, 0 to 15.
    ''' LoadBalanceStartVoltsRange reads this table, so it needs filling first.
    ''' </summary>
    Private Sub SetBalanceStartVoltsMin()

        BalanceStartVoltsMinChem(0) = 3
        BalanceStartVoltsMinChem(1) = 3.3
        BalanceStartVoltsMinChem(2) = 3.3
        BalanceStartVoltsMinChem(3) = 3
        BalanceStartVoltsMinChem(4) = 3.3
        BalanceStartVoltsMinChem(5) = 3.3

        ' Codes whose minimum and maximum are both 0 get a window that LoadBalanceStartVoltsRange
        ' widens to 0V to 1V.
        BalanceStartVoltsMinChem(6) = 0
        BalanceStartVoltsMinChem(7) = 0
        BalanceStartVoltsMinChem(8) = 0
        BalanceStartVoltsMinChem(9) = 3.3
        BalanceStartVoltsMinChem(10) = 0
        BalanceStartVoltsMinChem(11) = 0
        BalanceStartVoltsMinChem(12) = 1
        BalanceStartVoltsMinChem(13) = 3.3
        BalanceStartVoltsMinChem(14) = 3
        BalanceStartVoltsMinChem(15) = 3


    End Sub
    ''' <summary>
    ''' Highest balance start voltage for each chemistry code, with the same indexing as the minimum
    ''' table.
    ''' </summary>
    Private Sub SetBalanceStartVoltsMax()
        BalanceStartVoltsMaxChem(0) = 3.8
        BalanceStartVoltsMaxChem(1) = 4.1
        BalanceStartVoltsMaxChem(2) = 4.1
        BalanceStartVoltsMaxChem(3) = 3.3
        BalanceStartVoltsMaxChem(4) = 4.1
        BalanceStartVoltsMaxChem(5) = 4.1

        BalanceStartVoltsMaxChem(6) = 0
        BalanceStartVoltsMaxChem(7) = 0
        BalanceStartVoltsMaxChem(8) = 0
        BalanceStartVoltsMaxChem(9) = 3.3
        BalanceStartVoltsMaxChem(10) = 0
        BalanceStartVoltsMaxChem(11) = 0
        BalanceStartVoltsMaxChem(12) = 1.7
        BalanceStartVoltsMaxChem(13) = 4.1
        BalanceStartVoltsMaxChem(14) = 3.8
        BalanceStartVoltsMaxChem(15) = 3.8

    End Sub


    ''' <summary>
    ''' Lists every multiple of BalanceStartVoltsStp from 0 upward, 64 steps in all, that falls
    ''' inside the min/max window for the preset's chemistry. LoadChemistryVal must return 0 to 15
    ''' to index the tables.
    ''' </summary>
    Public Function LoadBalanceStartVoltsRange(ByVal PNum As Short) As String()
        Dim RangeStr() As String
        Dim MaxVolts, MinVolts As Single
        Dim TVolts As Single
        Dim Cnt As Short

        ' This starting size is temporary: the first match runs ReDim Preserve RangeStr(0), which
        ' shrinks the array to one element. The result then holds exactly the matched entries. If
        ' nothing matches, the three unset initial elements are returned.
        ReDim RangeStr(2)
        TVolts = 0
        MinVolts = BalanceStartVoltsMinChem(LoadChemistryVal(PNum))
        MaxVolts = BalanceStartVoltsMaxChem(LoadChemistryVal(PNum))
        ' A maximum of 0 would leave only the 0.00V step when the minimum is also 0. Raising it to
        ' 1 gives those chemistries a usable list.
        If MaxVolts < 1 Then MaxVolts = 1

        Cnt = 0

        For n As Short = 1 To 64
            ' The 0.0001 margins let steps built by repeated float addition still match the exact
            ' table limits. For example, 3.3 reached through many additions may land slightly
            ' above or below 3.3.
            If TVolts >= MinVolts - 0.0001 And TVolts <= MaxVolts + 0.0001 Then
                ReDim Preserve RangeStr(Cnt)
                RangeStr(Cnt) = Format(TVolts, "0.00V")
                Cnt += 1
            End If
            TVolts = TVolts + BalanceStartVoltsStp
        Next n
        Return RangeStr

    End Function

    ''' <summary>
    ''' Six bits, 4 to 9 of word 25, hold the start voltage in BalanceStartVoltsStp units, so the
    ''' stored range is 0 to 63 steps.
    ''' </summary>
    Public Function LoadBalanceStartVoltsText() As String
        Dim PBit, CBit As Short
        Dim SDat As Single
        Dim RetVal As String

        PBit = 25 + PStart(PresetSelected)
        RetVal = ""
        CBit = 0
        SDat = 0
        For n As Short = 4 To 9
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next
        SDat = (SDat - 0) * BalanceStartVoltsStp
        RetVal = Format(SDat, "0.00V")
        Return RetVal
    End Function

    ''' <summary>
    ''' Numeric form of LoadBalanceStartVoltsText for any preset. It uses the same bits and scale.
    ''' </summary>
    Public Function LoadBalanceStartVoltsVal(ByVal PNum As Short) As Single
        Dim PBit, CBit As Short
        Dim SDat As Single

        PBit = 25 + PStart(PNum)
        CBit = 0
        SDat = 0
        For n As Short = 4 To 9
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next
        SDat = (SDat - 0) * BalanceStartVoltsStp
        Return SDat
    End Function

    Public Sub SaveBalanceStartVolts(ByVal Str As String)
        Dim DoubleBit(16) As Boolean
        Dim SDat As Integer
        Dim PBit, CBit As Short

        ' The division result is rounded to the nearest step count. The "V" suffix is left to
        ' RVal's parsing of the text.
        SDat = RVal(Trim(Str)) / BalanceStartVoltsStp

        DoubleBit = Inttobin(SDat)

        PBit = 25 + PStart(PresetSelected)
        CBit = 0
        For n As Short = 4 To 9
            PresetData(PBit, n) = DoubleBit(CBit)
            CBit += 1
        Next
    End Sub

    ''' <summary>
    ''' Builds balance current choices in 50mA steps, from 100mA up to the preset's maximum charge
    ''' current, capped at 1000mA. For a 0.25A preset the cap is 250, which gives 100, 150, 200 and
    ''' 250mA.
    ''' </summary>
    Public Function LoadBalAmpsLimitRange(ByVal PNum As Short) As String()
        Dim RangeStr() As String
        Dim MaxVolts As Single
        Dim TVolts As Single
        Dim Cnt As Short

        ReDim RangeStr(1)
        TVolts = 0
        ' LoadMaxAmpsVal returns 0.25, 0.5 or whole amps, so this limit is 250, 500, or 1000 or
        ' more before the cap.
        MaxVolts = LoadMaxAmpsVal(PNum) * 1000  'Convert from Amps to mA
        If MaxVolts > 1000 Then MaxVolts = 1000
        If MaxVolts < 100 Then MaxVolts = 100 'This function fails with value below 100
        Cnt = 0
        ' Sixty-four 50mA steps reach 3150mA, which is well beyond the 1000mA cap.
        For n As Short = 1 To 64
            If TVolts >= 99.999999 And TVolts <= MaxVolts + 0.000001 Then
                ReDim Preserve RangeStr(Cnt)
                RangeStr(Cnt) = Format(TVolts, "0mA")
                Cnt += 1
            End If
            TVolts = TVolts + 50
        Next n
        Return RangeStr

    End Function

    ''' <summary>
    ''' Bits 10 to 15 of word 25 count 50mA units. Code 20 shows as "1000mA".
    ''' </summary>
    Public Function LoadBalAmpsLimitText() As String
        Dim PBit, CBit As Short
        Dim SDat As Single
        Dim RetVal As String

        PBit = 25 + PStart(PresetSelected)
        RetVal = ""
        CBit = 0
        SDat = 0
        For n As Short = 10 To 15
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next

        ' The single Case True always runs, so this is a plain scale and format.
        Select Case True
            Case True
                SDat = (SDat - 0) * 50
                RetVal = Format(SDat, "0mA")
        End Select
        Return RetVal
    End Function

    ''' <summary>
    ''' Numeric current in mA from the same bits as LoadBalAmpsLimitText.
    ''' </summary>
    Public Function LoadBalAmpsLimitVal(ByVal PNum As Short) As Single
        Dim PBit, CBit As Short
        Dim SDat As Single

        PBit = 25 + PStart(PNum)
        CBit = 0
        SDat = 0
        For n As Short = 10 To 15
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next

        SDat = (SDat - 0) * 50
        Return SDat
    End Function

    ''' <summary>
    ''' Reverses the 50mA scale: "350mA" parses to 350, which gives code 7.
    ''' </summary>
    Public Sub SaveBalAmpsLimit(ByVal Str As String)
        Dim DoubleBit(16) As Boolean
        Dim SDat As Integer
        Dim PBit, CBit As Short

        Select Case True
            Case True
                SDat = RVal(Trim(Str)) / 50
        End Select
        DoubleBit = Inttobin(SDat)

        PBit = 25 + PStart(PresetSelected)
        CBit = 0
        For n As Short = 10 To 15
            PresetData(PBit, n) = DoubleBit(CBit)
            CBit += 1
        Next
    End Sub

    ''' <summary>
    ''' Lists every whole millivolt from -127mV to 127mV, 255 entries in all. The 256th loop pass
    ''' reaches 128 and is filtered out.
    ''' </summary>
    Public Function LoadBalSetPointRange() As String()
        Dim RangeStr() As String
        Const MinVolts As Single = -127
        Const MaxVolts As Single = 127
        Dim TVolts As Single
        Dim Cnt As Short

        ReDim RangeStr(2)
        TVolts = -127
        Cnt = 0
        For n As Short = 1 To 256
            If TVolts >= MinVolts - 0.0001 And TVolts <= MaxVolts + 0.0001 Then
                ReDim Preserve RangeStr(Cnt)
                RangeStr(Cnt) = Format(TVolts, "0mV")
                Cnt += 1
            End If
            TVolts = TVolts + 1
        Next n
        Return RangeStr
    End Function

    ''' <summary>
    ''' Reads bits 0 to 7 of word 26 as a signed byte. The low bits of this word are shared with the
    ''' charge timeout in bits 13 to 15.
    ''' </summary>
    Public Function LoadBalSetPointText() As String
        Dim PBit, CBit As Short
        Dim SDat As Single
        Dim RetVal As String

        PBit = 26 + PStart(PresetSelected)
        RetVal = ""
        CBit = 0
        SDat = 0
        For n As Short = 0 To 7
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next
        ' Two's complement fold: stored 255 reads as -1mV and 129 reads as -127mV, while 0 to 127
        ' stay positive.
        If SDat > 127 Then SDat = SDat - 256
        SDat = SDat * 1
        RetVal = Format(SDat, "0mV")
        Return RetVal
    End Function

    ''' <summary>
    ''' Signed millivolt value, decoded the same way for any preset.
    ''' </summary>
    Public Function LoadBalSetPointVal(ByVal PNum As Short) As Single
        Dim PBit, CBit As Short
        Dim SDat As Single

        PBit = 26 + PStart(PNum)
        CBit = 0
        SDat = 0
        For n As Short = 0 To 7
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next
        If SDat > 127 Then SDat = SDat - 256
        SDat = SDat * 1
        Return SDat
    End Function

    Public Sub SaveBalSetPoint(ByVal Str As String)
        Dim DoubleBit(16) As Boolean
        Dim SDat As Integer
        Dim PBit, CBit As Short

        ' Negative set points must reach the eight bits in two's-complement form for the loaders'
        ' sign fold to read them back.
        SDat = RVal(Trim(Str)) / 1

        DoubleBit = Inttobin(SDat)

        PBit = 26 + PStart(PresetSelected)
        CBit = 0
        For n As Short = 0 To 7
            PresetData(PBit, n) = DoubleBit(CBit)
            CBit += 1
        Next
    End Sub

    ''' <summary>
    ''' Builds the list 250mA, 500mA, then 1A to 40A. The two fixed entries fill slots 0 and 1, and
    ''' appending starts at Cnt 2.
    ''' </summary>
    Public Function LoadMaxAmpsRange() As String()
        Dim RangeStr() As String
        Const MinAmps As Single = 1
        Const MaxAmps As Single = 40
        Dim TAmps As Single
        Dim Cnt As Short

        ReDim RangeStr(1)
        TAmps = 0
        RangeStr(0) = "250mA"
        RangeStr(1) = "500mA"
        Cnt = 2
        ' TAmps runs from 0 to 62, and the 1 to 40 filter keeps 40 whole-amp entries.
        For n As Short = 1 To 63
            If TAmps >= MinAmps - 0.000001 And TAmps <= MaxAmps + 0.000001 Then
                ReDim Preserve RangeStr(Cnt)
                RangeStr(Cnt) = Format(TAmps, "0A")
                Cnt += 1
            End If
            TAmps = TAmps + 1
        Next n
        Return RangeStr

    End Function

    ''' <summary>
    ''' Bits 10 to 15 of word 17 hold the maximum current code. Codes 0 and 1 are the two sub-amp
    ''' settings, and any higher code n means n - 1 amps.
    ''' </summary>
    Public Function LoadMaxAmpsText() As String
        Dim PBit, CBit As Short
        Dim SDat As Single
        Dim RetVal As String

        PBit = 17 + PStart(PresetSelected)
        RetVal = ""
        CBit = 0
        SDat = 0
        For n As Short = 10 To 15
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next

        Select Case True
            Case SDat = 0
                RetVal = "250mA"
            Case SDat = 1
                RetVal = "500mA"
            Case Else
                ' Worked case: stored code 6 gives (6 - 1) = 5, shown as "5A". The largest six-bit
                ' code, 63, shows as 62A.
                SDat = (SDat - 1 - 0) * 1
                RetVal = Format(SDat, "0A")
        End Select
        Return RetVal
    End Function

    ''' <summary>
    ''' Returns the same decoding in amps. LoadBalAmpsLimitRange relies on this to size its list.
    ''' </summary>
    Public Function LoadMaxAmpsVal(ByVal PNum As Short) As Single
        Dim PBit, CBit As Short
        Dim SDat As Single
        Dim RetVal As Single

        PBit = 17 + PStart(PNum)
        CBit = 0
        SDat = 0
        For n As Short = 10 To 15
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next

        Select Case True
            Case SDat = 0
                RetVal = 0.25
            Case SDat = 1
                RetVal = 0.5
            Case Else
                RetVal = (SDat - 1 - 0) * 1
        End Select
        Return RetVal
    End Function

    ''' <summary>
    ''' Writes the maximum current code. Exact "250mA" or "500mA" text gives codes 0 and 1, and
    ''' anything else is read as whole amps plus one.
    ''' </summary>
    Public Sub SaveMaxAmps(ByVal Str As String)
        Dim DoubleBit(16) As Boolean
        Dim SDat As Integer
        Dim PBit, CBit As Short

        Select Case True
            Case Str = "250mA"
                SDat = 0
            Case Str = "500mA"
                SDat = 1
            Case Else
                ' "40A" gives code 41. The +1 keeps code 1 for 500mA, so 1A becomes code 2.
                SDat = RVal(Trim(Str)) / 1 + 1
        End Select
        DoubleBit = Inttobin(SDat)

        PBit = 17 + PStart(PresetSelected)
        CBit = 0
        For n As Short = 10 To 15
            PresetData(PBit, n) = DoubleBit(CBit)
            CBit += 1
        Next

    End Sub

    ''' <summary>
    ''' Lists the eight timeout choices, 2 to 16 hours in 2-hour steps. Every loop pass falls within
    ''' the filter.
    ''' </summary>
    Public Function LoadChgTimeOutRange() As String()
        Dim RangeStr() As String
        Dim TVolts As Single
        Dim Cnt As Short

        ReDim RangeStr(1)
        TVolts = 2
        Cnt = 0
        For n As Short = 1 To 8
            If TVolts >= -0.000001 And TVolts <= 16.000001 Then
                ReDim Preserve RangeStr(Cnt)
                RangeStr(Cnt) = Format(TVolts, ChgTimeOutFormat)
                Cnt += 1
            End If
            TVolts = TVolts + 2
        Next n
        Return RangeStr
    End Function

    ''' <summary>
    ''' Three bits, 13 to 15 of word 26, hold (hours - 2) / 2, so codes 0 to 7 map to 2 to 16 hours.
    ''' </summary>
    Public Function LoadChgTimeOutText() As String
        Dim PBit, CBit As Short
        Dim SDat As Single
        Dim RetVal As String

        PBit = 26 + PStart(PresetSelected)
        RetVal = ""
        CBit = 0
        SDat = 0
        For n As Short = 13 To 15
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next
        Select Case True
            Case True
                ' Code 3 gives 3 * 2 + 2 = 8, shown as "8 Hours".
                SDat = (SDat) * 2 + 2
                RetVal = Format(SDat, ChgTimeOutFormat)
        End Select
        Return RetVal
    End Function

    ''' <summary>
    ''' Timeout in whole hours for any preset, using the same bits and formula as
    ''' LoadChgTimeOutText.
    ''' </summary>
    Public Function LoadChgTimeOutVal(ByVal PNum As Short) As Integer
        Dim PBit, CBit As Short
        Dim SDat As Integer
        Dim RetVal As String

        PBit = 26 + PStart(PNum)
        RetVal = ""
        CBit = 0
        SDat = 0
        For n As Short = 13 To 15
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next
        SDat = (SDat) * 2! + 2
        Return SDat
    End Function

    ''' <summary>
    ''' Inverse of the timeout formula: "8 Hours" parses to 8, and (8 - 2) / 2 stores 3.
    ''' </summary>
    Public Sub SaveChgTimeOut(ByVal Str As String)
        Dim DoubleBit(16) As Boolean
        Dim SDat As Integer
        Dim PBit, CBit As Short

        Select Case True
            Case True
                SDat = (RVal(Trim(Str)) - 2) / 2
        End Select
        DoubleBit = Inttobin(SDat)

        PBit = 26 + PStart(PresetSelected)
        CBit = 0
        For n As Short = 13 To 15
            PresetData(PBit, n) = DoubleBit(CBit)
            CBit += 1
        Next

    End Sub

    ''' <summary>
    ''' Offers 0.50V to 5.00V in 0.05V steps, 91 entries. The 128 passes reach 6.35V, the top of the
    ''' seven-bit field.
    ''' </summary>
    Public Function LoadAutoDetectMaxVRange() As String()
        Dim RangeStr() As String
        Dim TVolts As Single
        Dim Cnt As Short

        ReDim RangeStr(2)
        TVolts = 0
        Cnt = 0
        For n As Short = 1 To 128
            If (TVolts >= 0.5# - 0.0001) And (TVolts <= 5# + 0.0001) Then
                ReDim Preserve RangeStr(Cnt)
                RangeStr(Cnt) = Format(TVolts, "0.00V")
                Cnt += 1
            End If
            ' The 0.05 step is a Single, so the running total drifts. The 0.0001 margins keep the
            ' 0.50V and 5.00V end points in the list.
            TVolts = TVolts + 0.05!
        Next
        Return RangeStr

    End Function

    ''' <summary>
    ''' Bits 9 to 15 of word 48 count 0.05V units. Code 74 shows as "3.70V".
    ''' </summary>
    Public Function LoadAutoDetectMaxVText() As String
        Dim PBit, CBit As Short
        Dim SDat As Single
        Dim RetVal As String

        PBit = 48 + PStart(PresetSelected)
        RetVal = ""
        CBit = 0
        SDat = 0
        For n As Short = 9 To 15
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next
        SDat = (SDat - 0) * 0.05!
        RetVal = Format(SDat, "0.00V")
        Return RetVal
    End Function

    ''' <summary>
    ''' Same decode as LoadAutoDetectMaxVText, returning volts for any preset.
    ''' </summary>
    Public Function LoadAutoDetectMaxVVal(ByVal PNum As Short) As Single
        Dim PBit, CBit As Short
        Dim SDat As Single

        PBit = 48 + PStart(PNum)
        CBit = 0
        SDat = 0
        For n As Short = 9 To 15
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next
        SDat = (SDat - 0) * 0.05!
        Return SDat
    End Function

    Public Sub SaveAutoDetectMaxV(ByVal Str As String)
        Dim DoubleBit(16) As Boolean
        Dim SDat As Integer
        Dim PBit, CBit As Short

        ' "3.70V" parses to 3.7, and 3.7 / 0.05 rounds to 74, which is stored in bits 9 to 15 of
        ' word 48.
        SDat = RVal(Trim(Str)) / 0.05!
        DoubleBit = Inttobin(SDat)

        PBit = 48 + PStart(PresetSelected)
        CBit = 0
        For n As Short = 9 To 15
            PresetData(PBit, n) = DoubleBit(CBit)
            CBit += 1
        Next

    End Sub

    ''' <summary>
    ''' Same 0.50V to 5.00V list as LoadAutoDetectMaxVRange, since it also uses a seven-bit, 0.05V
    ''' field.
    ''' </summary>
    Public Function LoadCellDetectMaxVRange() As String()
        Dim RangeStr() As String
        Dim TVolts As Single
        Dim Cnt As Short

        ReDim RangeStr(2)
        TVolts = 0
        Cnt = 0
        For n As Short = 1 To 128
            If (TVolts >= 0.5# - 0.0001) And (TVolts <= 5# + 0.0001) Then
                ReDim Preserve RangeStr(Cnt)
                RangeStr(Cnt) = Format(TVolts, "0.00V")
                Cnt += 1
            End If
            TVolts = TVolts + 0.05!
        Next
        Return RangeStr

    End Function

    ''' <summary>
    ''' This field uses bits 7 to 13 of word 27, not word 48, with the same 0.05V scale. Code 84
    ''' shows as "4.20V".
    ''' </summary>
    Public Function LoadCellDetectMaxVText() As String
        Dim PBit, CBit As Short
        Dim SDat As Single
        Dim RetVal As String

        PBit = 27 + PStart(PresetSelected)
        RetVal = ""
        CBit = 0
        SDat = 0
        For n As Short = 7 To 13
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next
        SDat = (SDat - 0) * 0.05!
        RetVal = Format(SDat, "0.00V")
        Return RetVal
    End Function

    ''' <summary>
    ''' Volts from bits 7 to 13 of word 27 for any preset. Keep these bits in step with the text
    ''' loader and the saver.
    ''' </summary>
    Public Function LoadCellDetectMaxVVal(ByVal PNum As Short) As Single
        Dim PBit, CBit As Short
        Dim SDat As Single

        PBit = 27 + PStart(PNum)
        CBit = 0
        SDat = 0
        For n As Short = 7 To 13
            If PresetData(PBit, n) Then SDat = SDat + 2 ^ CBit
            CBit += 1
        Next
        SDat = (SDat - 0) * 0.05!
        Return SDat
    End Function

    Public Sub SaveCellDetectMaxV(ByVal Str As String)
        Dim DoubleBit(16) As Boolean
        Dim SDat As Integer
        Dim PBit, CBit As Short

        ' Rounds the parsed volts to a 0.05V step count, so "4.20V" gives 84, then writes it into
        ' bits 7 to 13 of the selected preset's word 27.
        SDat = RVal(Trim(Str)) / 0.05!
        DoubleBit = Inttobin(SDat)

        PBit = 27 + PStart(PresetSelected)
        CBit = 0
        For n As Short = 7 To 13
            PresetData(PBit, n) = DoubleBit(CBit)
            CBit += 1
        Next

    End Sub

End Class
