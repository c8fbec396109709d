' Converts each preset setting between its display text and a small bit field packed into
' PresetData, a two-dimensional Boolean array addressed as word then bit. For each setting, a
' Range function lists the allowed strings, and Text and Val loaders sum the field's bits into an
' integer, giving the lowest bit a weight of 1, then decode it. Save routines encode a string or
' number, turn it into bits with Inttobin, and write only that field's bits back. The word index
' is a fixed offset plus PStart of a preset number: some routines use PresetSelected and others
' take an explicit PNum. Bad input never throws; it writes a fallback code and sets
' PresetErrorText, so callers must check that field after loading or saving.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by the discharge timeout range list, decoder and saver, so all three match the same
    ''' string for code 7.
    ''' </summary>
    Const DschTimeOut7Str = "4 Days"
    ''' <summary>
    ''' This and the next constant are the CV timeout labels for codes 1 and 2, shared by the range
    ''' list, decoder and saver so the comparisons agree.
    ''' </summary>
    Const CVTimeout1Str = "5 Min"
    Const CVTimeout2Str = "15 Min"
    ''' <summary>
    ''' CVTimeout5Val to CVTimeout7Val are minutes for CV timeout codes 5, 6 and 7, that is 2, 4 and
    ''' 8 hours, returned by LoadCVTimeoutMinVal.
    ''' </summary>
    Const CVTimeout5Val = 120.0!
    Const CVTimeout6Val = 240.0!
    Const CVTimeout7Val = 480.0!
    ''' <summary>
    ''' Volts per count of a fuel table word, which is 1/900 V; for example 900 counts is about
    ''' 1.000 V and 451 counts is about 0.501 V.
    ''' </summary>
    Const FuelTableStp = 0.0011111111!

#Region "Preset Functions"

#Region "Preset Data 2-10 Min Pause - Start bit 10"

    'Preset Function ****Discontinued****
    Public Sub SaveCoolDown(ByVal Str As String)
        ' Writes a 4-bit cool down code from 0 to 15 into bits 10 to 13 of word 24 of the selected
        ' preset; the CoolDown*Str constants must match the strings the caller offers.
        Dim TempBin(0 To 16) As Boolean, T, N, p As Short, Temp As Integer

        Select Case Str
            Case "None"
                Temp = 0
            Case CoolDown1Str
                Temp = 1
            Case CoolDown2Str
                Temp = 2
            Case "3 min"
                Temp = 3
            Case CoolDown4Str
                Temp = 4
            Case "5 min"
                Temp = 5
            Case CoolDown6Str
                Temp = 6
            Case CoolDown7Str
                Temp = 7
            Case CoolDown8Str
                Temp = 8
            Case CoolDown9Str
                Temp = 9
            Case "10 min"
                Temp = 10
            Case CoolDown11Str
                Temp = 11
            Case CoolDown12Str
                Temp = 12
            Case CoolDown13Str
                Temp = 13
            Case CoolDown14Str
                Temp = 14
            Case CoolDown15Str
                Temp = 15
            ' Text that matches no label stores code 0, the same as "None", and records the error
            ' instead of leaving the old bits in place.
            Case Else
                Temp = 0
                PresetErrorText = "Unknown Cool Down"
        End Select
        TempBin = Inttobin(Temp)
        p = 24 + PStart(PresetSelected)
        N = 0
        ' TempBin(0) goes to bit 10, so "5 min" (code 5 = binary 0101) sets bits 10 and 12 and
        ' clears bits 11 and 13.
        For T = 10 To 13
            PresetData(p, T) = TempBin(N)
            N += 1
        Next
    End Sub
#End Region

#Region "Preset Data NiCd Det Range - Start bit 15"

    'Preset Function ****VerifyOnly****
    Public Function LoadNiCdDetectionRange() As String()
        ' The array index equals the stored bit value, so position 0 ("No") is code 0 and position
        ' 1 ("Yes") is code 1.
        Dim NiCdDetectionRange(0 To 1) As String
        NiCdDetectionRange(0) = "No"
        NiCdDetectionRange(1) = "Yes"
        LoadNiCdDetectionRange = NiCdDetectionRange
    End Function

    'Preset Function
    Public Function LoadNiCdDetectionText() As String
        Dim T, N As Short, p As Short, Temp As Single
        ' Word 23, bit 15 of the selected preset; with a single bit, Temp can only be 0 or 1.
        p = 23 + PStart(PresetSelected)
        LoadNiCdDetectionText = ""
        N = 0
        Temp = 0
        For T = 15 To 15
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        Select Case Temp
            Case 0
                LoadNiCdDetectionText = "No"
            Case 1
                LoadNiCdDetectionText = "Yes"
            Case Else
                LoadNiCdDetectionText = "Unknown"
                PresetErrorText = "Unknown NiCd Detection"
        End Select
    End Function

    'Preset Function
    Public Function LoadNiCdDetectionVal(ByVal PNum As Short) As Integer
        Dim T, N As Short, p As Short
        Dim Temp As Integer
        ' Returns the raw bit (0 or 1) for any preset PNum, where the Text version decodes only
        ' the selected preset.
        p = 23 + PStart(PNum)
        N = 0
        Temp = 0
        For T = 15 To 15
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        LoadNiCdDetectionVal = Temp
    End Function

    'Preset Function
    Public Sub SaveNiCdDetection(ByVal Str As String)
        Dim TempBin(0 To 16) As Boolean, T, N, p As Short, Temp As Integer

        Select Case Str
            Case "No"
                Temp = 0
            Case "Yes"
                Temp = 1
            ' Unrecognised text stores 0, which reads back as "No", and sets PresetErrorText.
            Case Else
                Temp = 0
                PresetErrorText = "Unknown NiCd Detection"
        End Select
        TempBin = Inttobin(Temp)
        ' Only bit 15 of word 23 is written, so other fields in that word are left untouched.
        p = 23 + PStart(PresetSelected)
        N = 0
        For T = 15 To 15
            PresetData(p, T) = TempBin(N)
            N += 1
        Next
    End Sub
#End Region


#Region "Preset Data ErrorAmpsChange - Start bit 12"

    'Preset Function ****VerifyOnly****
    Public Function LoadErrorAmpsChangeRange() As String()
        Dim ErrorAmpsChangeRange(0 To 1) As String
        ErrorAmpsChangeRange(0) = "No"
        ErrorAmpsChangeRange(1) = "Yes"
        LoadErrorAmpsChangeRange = ErrorAmpsChangeRange
    End Function

    'Preset Function
    Public Function LoadErrorAmpsChangeText() As String
        Dim T, N As Short, p As Short, Temp As Single
        ' Word 47, bit 12 of the selected preset.
        p = 47 + PStart(PresetSelected)
        LoadErrorAmpsChangeText = ""
        N = 0
        Temp = 0
        For T = 12 To 12
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        Select Case Temp
            Case 0
                LoadErrorAmpsChangeText = "No"
            Case 1
                LoadErrorAmpsChangeText = "Yes"
            Case Else
                LoadErrorAmpsChangeText = "Unknown"
                PresetErrorText = "Unknown Lock Preset"
        End Select
    End Function

    'Preset Function
    Public Function LoadErrorAmpsChangeVal(ByVal PNum As Short) As Integer
        Dim T, N As Short, p As Short
        Dim Temp As Integer
        ' Raw bit for preset PNum, the same bit that LoadErrorAmpsChangeText decodes.
        p = 47 + PStart(PNum)
        N = 0
        Temp = 0
        For T = 12 To 12
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        LoadErrorAmpsChangeVal = Temp
    End Function

    'Preset Function
    Public Sub SaveErrorAmpsChange(ByVal Str As String)
        Dim TempBin(0 To 16) As Boolean, T, N, p As Short, Temp As Integer

        Select Case Str
            Case "No"
                Temp = 0
            Case "Yes"
                Temp = 1
            ' Unknown text stores 0 ("No") and sets PresetErrorText.
            Case Else
                Temp = 0
                PresetErrorText = "Unknown Error Amps Change"
        End Select
        TempBin = Inttobin(Temp)
        p = 47 + PStart(PresetSelected)
        N = 0
        For T = 12 To 12
            PresetData(p, T) = TempBin(N)
            N += 1
        Next
    End Sub
#End Region

#Region "Preset Data Discharge timeout - Start bit 4"

    'Preset Function ****VerifyOnly****
    Public Function LoadDschTimeOutRange() As String()
        ' Index equals the 3-bit code stored in bits 4 to 6 of word 27, from 0 ("2 Hours") to 7
        ' (DschTimeOut7Str).
        Dim DischargeTimeOutRange(0 To 7) As String
        DischargeTimeOutRange(0) = "2 Hours"
        DischargeTimeOutRange(1) = "4 Hours"
        DischargeTimeOutRange(2) = "8 Hours"
        DischargeTimeOutRange(3) = "12 Hours"
        DischargeTimeOutRange(4) = "1 Day"
        DischargeTimeOutRange(5) = "2 Days"
        DischargeTimeOutRange(6) = "3 Days"
        DischargeTimeOutRange(7) = DschTimeOut7Str
        LoadDschTimeOutRange = DischargeTimeOutRange
    End Function

    'Preset Function
    Public Function LoadDschTimeOutText(ByVal PNum As Short) As String
        Dim T, N As Short, p As Short, Temp As Single
        ' Word 27 bits 4 to 6 are summed with weights 1, 2 and 4; for example, bits 4 and 6 set
        ' gives 1 + 4 = 5, which is "2 Days". Three bits cover 0 to 7, so every value has a label.
        p = 27 + PStart(PNum)
        LoadDschTimeOutText = ""
        N = 0
        Temp = 0
        For T = 4 To 6
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        Select Case Temp
            Case 0
                LoadDschTimeOutText = "2 Hours"
            Case 1
                LoadDschTimeOutText = "4 Hours"
            Case 2
                LoadDschTimeOutText = "8 Hours"
            Case 3
                LoadDschTimeOutText = "12 Hours"
            Case 4
                LoadDschTimeOutText = "1 Day"
            Case 5
                LoadDschTimeOutText = "2 Days"
            Case 6
                LoadDschTimeOutText = "3 Days"
            Case 7
                LoadDschTimeOutText = DschTimeOut7Str
            Case Else
                LoadDschTimeOutText = "Unknown"
                PresetErrorText = "Unknown Discharge Timeout"
        End Select
    End Function

    'Preset Function
    Public Sub SaveDschTimeOut(ByVal Str As String)
        ' Word 27 also holds the balance charge flag in bit 15; this routine writes only bits 4 to
        ' 6, so that flag keeps its value.
        Dim TempBin(0 To 16) As Boolean, T, N, p As Short, Temp As Integer

        Select Case Str
            Case "2 Hours"
                Temp = 0
            Case "4 Hours"
                Temp = 1
            Case "8 Hours"
                Temp = 2
            Case "12 Hours"
                Temp = 3
            Case "1 Day"
                Temp = 4
            Case "2 Days"
                Temp = 5
            Case "3 Days"
                Temp = 6
            Case DschTimeOut7Str
                Temp = 7
            Case Else
                ' Code 15 is binary 1111, and only its low three bits are written, so bits 4 to 6
                ' all become set and the field reads back as code 7 (DschTimeOut7Str).
                Temp = 15
                PresetErrorText = "Unknown Discharge Timeout"
        End Select
        TempBin = Inttobin(Temp)
        p = 27 + PStart(PresetSelected)
        N = 0
        For T = 4 To 6
            PresetData(p, T) = TempBin(N)
            N += 1
        Next
    End Sub
#End Region

#Region "Preset Data CV timeout - Start bit 5"

    'Preset Function ****VerifyOnly****
    Public Function LoadCVTimeoutRange() As String()
        ' Index equals the 3-bit code stored in bits 5 to 7 of word 46.
        Dim CVTimeoutRange(0 To 7) As String
        CVTimeoutRange(0) = "None"
        CVTimeoutRange(1) = CVTimeout1Str
        CVTimeoutRange(2) = CVTimeout2Str
        CVTimeoutRange(3) = "30 Min"
        CVTimeoutRange(4) = "1 Hour"
        CVTimeoutRange(5) = "2 Hours"
        CVTimeoutRange(6) = "4 Hours"
        CVTimeoutRange(7) = "8 Hours"
        LoadCVTimeoutRange = CVTimeoutRange
    End Function

    'Preset Function
    Public Function LoadCVTimeoutText(ByVal PNum As Short) As String
        Dim T, N As Short, p As Short, Temp As Single
        ' Word 46 bits 5 to 7, weighted 1, 2 and 4; for example, bits 6 and 7 give 2 + 4 = 6,
        ' which is "4 Hours".
        p = 46 + PStart(PNum)
        LoadCVTimeoutText = ""
        N = 0
        Temp = 0
        For T = 5 To 7
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        Select Case Temp
            Case 0
                LoadCVTimeoutText = "None"
            Case 1
                LoadCVTimeoutText = CVTimeout1Str
            Case 2
                LoadCVTimeoutText = CVTimeout2Str
            Case 3
                LoadCVTimeoutText = "30 Min"
            Case 4
                LoadCVTimeoutText = "1 Hour"
            Case 5
                LoadCVTimeoutText = "2 Hours"
            Case 6
                LoadCVTimeoutText = "4 Hours"
            Case 7
                LoadCVTimeoutText = "8 Hours"
            Case Else
                LoadCVTimeoutText = "Unknown"
                PresetErrorText = "Unknown CV Timeout"
        End Select
    End Function

    'Preset Function
    Public Function LoadCVTimeoutMinVal(ByVal PNum As Short) As Integer
        ' Decodes the same 3-bit field as LoadCVTimeoutText but returns minutes; for example, code
        ' 4 gives 60 and code 6 gives CVTimeout6Val, which is 240.
        Dim T, N As Short, p As Short, TempV As Single, Temp As Integer
        p = 46 + PStart(PNum)
        N = 0
        Temp = 0
        For T = 5 To 7
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        Select Case Temp
            Case 0
                TempV = 0
            Case 1
                TempV = 5
            Case 2
                TempV = 15
            Case 3
                TempV = 30
            Case 4
                TempV = 60
            Case 5
                TempV = CVTimeout5Val
            Case 6
                TempV = CVTimeout6Val
            Case 7
                TempV = CVTimeout7Val
            Case Else
                TempV = 0
                PresetErrorText = "Unknown CV Timeout"
        End Select
        ' TempV holds whole numbers, so CInt returns the minutes exactly.
        LoadCVTimeoutMinVal = CInt(TempV)
    End Function

    'Preset Function
    Public Sub SaveCVTimeout(ByVal Str As String)
        Dim TempBin(0 To 16) As Boolean, T, N, p As Short, Temp As Integer

        Select Case Str
            Case "None"
                Temp = 0
            Case CVTimeout1Str
                Temp = 1
            Case CVTimeout2Str
                Temp = 2
            Case "30 Min"
                Temp = 3
            Case "1 Hour"
                Temp = 4
            Case "2 Hours"
                Temp = 5
            Case "4 Hours"
                Temp = 6
            Case "8 Hours"
                Temp = 7
            Case Else
                ' As with the discharge timeout, 15 keeps only its low three bits, so bits 5 to 7
                ' are all set and the field reads back as code 7, "8 Hours".
                Temp = 15
                PresetErrorText = "Unknown CV Timeout"
        End Select
        TempBin = Inttobin(Temp)
        p = 46 + PStart(PresetSelected)
        N = 0
        For T = 5 To 7
            PresetData(p, T) = TempBin(N)
            N += 1
        Next
    End Sub
#End Region

#Region "Preset Data Fuel Table - Start bit 0-15"
    ''' <summary>
    ''' This samples thru Fuel range 0 to 4.35V in 0.001V steps and saves
    ''' where Int value changes. Only changes saved in array.
    ''' </summary>
    Public Function LoadFuelTableRange() As String()
        ' Steps N from 0 to FuelTableMax in 1 mV steps and lists a voltage only when Int(N /
        ' FuelTableStp) differs from the previous step's count. Because a count is about 1.11 mV
        ' wide, roughly one step in ten falls inside the same count and is skipped; for example,
        ' 0.500 gives 450, 0.501 also gives 450 and is skipped, and 0.502 gives 451 and is listed.
        Dim T, NextVal, TempVal As Integer, TempRange(0 To 2) As String, N As Single
        T = 0 'Ptr to array
        ' TempVal starts at 0, so the first step inside the window (count 450 near 0.500 V) always
        ' differs and is always listed.
        TempVal = 0
        N = 0
        Do While (N <= FuelTableMax)
            ' N builds up Single rounding error over thousands of additions, so the ±0.0001
            ' margins keep the 0.500 V start and the FuelTableMax end inside the window.
            If N >= 0.4999 And N <= FuelTableMax + 0.0001 Then 'This range avoids addr rollover
                NextVal = Int(N / FuelTableStp)
                If NextVal <> TempVal Then
                    ' ReDim Preserve sizes the array to exactly T + 1 entries, so the returned
                    ' array holds only the listed voltages, replacing its initial three-slot size.
                    ReDim Preserve TempRange(0 To T)
                    TempRange(T) = Format$(N, "0.000V")
                    T += 1
                End If
                TempVal = NextVal
            End If
            N += 0.001
        Loop
        Return TempRange
    End Function

    'Preset Function
    Public Function LoadFuelTableText(ByVal FuelPercent As Short) As String
        Dim T, N As Short, p As Short, Temp As Single
        ' Eleven words, 30 to 40, hold fuel table points at every 10 percent. Int floors
        ' FuelPercent / 10, so 0 maps to word 30, 45 to word 34 and 100 to word 40.
        p = 30 + Int(FuelPercent / 10) + PStart(PresetSelected)
        LoadFuelTableText = ""
        N = 0
        Temp = 0
        ' All 16 bits form an unsigned count from 0 to 65535.
        For T = 0 To 15
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        ' Converts counts to volts, then rounds up to the next millivolt whenever a fraction
        ' remains. For example, 451 counts gives 0.50111, which becomes 0.502, the same label
        ' LoadFuelTableRange lists for count 451, so the stored value can be found in the range
        ' list.
        Temp = (Temp - 0) * FuelTableStp
        If Temp > Int(Temp * 1000) / 1000 Then Temp += 0.001
        Temp = Int(Temp * 1000) / 1000
        LoadFuelTableText = Format$(Temp, "0.000V")
    End Function

    Public Function LoadFuelTableVal(ByVal PNum As Short, ByVal FuelPercent As Short) As Single
        Dim T, N As Short, p As Short
        Dim Temp As Single
        ' Same word addressing and rounding as LoadFuelTableText, but for preset PNum, and the
        ' result is returned as a number rather than formatted text.
        p = 30 + Int(FuelPercent / 10) + PStart(PNum)
        N = 0
        Temp = 0
        For T = 0 To 15
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        Temp = (Temp - 0) * FuelTableStp
        If Temp > Int(Temp * 1000) / 1000 Then Temp += 0.001
        Temp = Int(Temp * 1000) / 1000
        LoadFuelTableVal = Temp
    End Function

    Public Sub SaveFuelTable(ByVal Str As String, ByVal FuelPercent As Short)
        Dim TempBin(0 To 16) As Boolean, T, N, p As Short, Temp As Integer
        ' The trimmed text is parsed with RVal, divided by the step and floored; for example,
        ' 0.502 gives 451.8, which floors to 451, and that loads back as "0.502V".
        Temp = Int(RVal(Trim$(Str)) / FuelTableStp)
        TempBin = Inttobin(Temp)
        p = 30 + Int(FuelPercent / 10) + PStart(PresetSelected)
        N = 0
        For T = 0 To 15
            ' Only bits 0 to 15 are stored, so any count above 65535 loses its higher bits.
            PresetData(p, T) = TempBin(N)
            N += 1
        Next
    End Sub

    Public Sub SaveFuelTableVal(ByVal V As Single, ByVal FuelPercent As Short)
        Dim TempBin(0 To 16) As Boolean, T, N, p As Short, Temp As Integer
        ' Negative voltages are clamped to 0 before conversion; there is no upper clamp, so only
        ' the low 16 bits of a large count are kept.
        If V < 0 Then V = 0
        ' Floors like SaveFuelTable, so reloading gives the millivolt ceiling of the stored count,
        ' not necessarily V itself.
        Temp = Int(V / FuelTableStp)
        TempBin = Inttobin(Temp)
        p = 30 + Int(FuelPercent / 10) + PStart(PresetSelected)
        N = 0
        For T = 0 To 15
            PresetData(p, T) = TempBin(N)
            N += 1
        Next
    End Sub
#End Region

#Region "Preset Data Charge Offset - Start bit 7"

    'Preset Function ****VerifyOnly****
    Public Function LoadChgOffsetRange() As String()
        ' Loops 128 times with TempF from 0 to 127, and every value passes the range test,
        ' producing "0mV" to "127mV", one label per value of the 7-bit field.
        Dim T, N As Short, ChgOffsetRange(0 To 2) As String, TempF As Single
        TempF = 0
        N = 0
        For T = 1 To 128
            If TempF >= (-0.0001) And TempF <= (127 + 0.0001) Then
                ReDim Preserve ChgOffsetRange(0 To N)
                ChgOffsetRange(N) = Format$(TempF, "0mV")
                N += 1
            End If
            TempF += 1
        Next
        LoadChgOffsetRange = ChgOffsetRange
    End Function

    'Preset Function
    Public Function LoadChgOffsetText() As String
        Dim T, N As Short, p As Short, Temp As Single
        ' Word 45 bits 7 to 13 form a 7-bit count from 0 to 127, at 1 mV per count.
        p = 45 + PStart(PresetSelected)
        LoadChgOffsetText = ""
        N = 0
        Temp = 0
        For T = 7 To 13
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        Temp = (Temp - 0) * 1
        LoadChgOffsetText = Format$(Temp, "0mV")
    End Function

    'Preset Function
    Public Function LoadChgOffsetVal(ByVal PNum As Short) As Single
        Dim T, N As Short, p As Short
        Dim Temp As Single
        ' Returns the raw count for preset PNum, which equals the millivolts shown by
        ' LoadChgOffsetText.
        p = 45 + PStart(PNum)
        N = 0
        Temp = 0
        For T = 7 To 13
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        Temp = (Temp - 0) * 1
        LoadChgOffsetVal = Temp
    End Function

    'Preset Function
    Public Sub SaveChgOffsetVal(ByVal PNum As Short, ByVal V As Single)
        Dim TempBin(0 To 16) As Boolean, T, N, p As Short, Temp As Integer
        ' V is multiplied by 1000 and floored; for example, V = 0.025 gives 25, which is stored as
        ' 25 counts.
        Temp = Int(V * 1000 / 1)
        TempBin = Inttobin(Temp)
        p = 45 + PStart(PNum)
        N = 0
        ' Only seven bits are written, so counts of 128 and above keep just their low seven bits.
        For T = 7 To 13
            PresetData(p, T) = TempBin(N)
            N += 1
        Next
    End Sub

    'Preset Function
    Public Sub SaveChgOffset(ByVal Str As String)
        Dim TempBin(0 To 16) As Boolean, T, N, p As Short, Temp As Integer
        ' Parses the trimmed text and floors it to whole millivolts; for example, "25mV" parsed as
        ' 25 gives count 25.
        Temp = Int(RVal(Trim$(Str)) / 1)
        TempBin = Inttobin(Temp)
        p = 45 + PStart(PresetSelected)
        N = 0
        For T = 7 To 13
            PresetData(p, T) = TempBin(N)
            N += 1
        Next
    End Sub
#End Region

#Region "Preset Data Bal Charge - Start bit 15"

    'Preset Function ****VerifyOnly****
    Public Function LoadBalChargeRange() As String()
        Dim BalChargeRange(0 To 1) As String
        BalChargeRange(0) = "No"
        BalChargeRange(1) = "Yes"
        LoadBalChargeRange = BalChargeRange
    End Function

    'Preset Function
    Public Function LoadBalChargeText() As String
        Dim T, N As Short, p As Short, Temp As Single
        ' Word 27 bit 15; the discharge timeout shares this word in bits 4 to 6, and each routine
        ' touches only its own bits.
        p = 27 + PStart(PresetSelected)
        LoadBalChargeText = ""
        N = 0
        Temp = 0
        For T = 15 To 15
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        Select Case Temp
            Case 0
                LoadBalChargeText = "No"
            Case 1
                LoadBalChargeText = "Yes"
            Case Else
                LoadBalChargeText = "Unknown"
                PresetErrorText = "Unknown Balance Charge"
        End Select
    End Function

    'Preset Function
    Public Function LoadBalChargeVal(ByVal PNum As Short) As Integer
        Dim T, N As Short, p As Short
        Dim Temp As Integer
        ' Raw balance charge bit (0 or 1) for preset PNum.
        p = 27 + PStart(PNum)
        N = 0
        Temp = 0
        For T = 15 To 15
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        LoadBalChargeVal = Temp
    End Function

    'Preset Function
    Public Sub SaveBalCharge(ByVal Str As String)
        Dim TempBin(0 To 16) As Boolean, T, N, p As Short, Temp As Integer
        Select Case Str
            Case "No"
                Temp = 0
            Case "Yes"
                Temp = 1
            Case Else
                ' Unknown text stores 0 ("No") and sets PresetErrorText.
                Temp = 0
                PresetErrorText = "Unknown Balance Charge"
        End Select
        TempBin = Inttobin(Temp)
        p = 27 + PStart(PresetSelected)
        N = 0
        For T = 15 To 15
            PresetData(p, T) = TempBin(N)
            N += 1
        Next
    End Sub
#End Region

#Region "Preset Data Bal Discharge - Start bit 8"

    'Preset Function ****VerifyOnly****
    Public Function LoadBalDischargeRange() As String()
        Dim BalDischargeRange(0 To 1) As String
        BalDischargeRange(0) = "No"
        BalDischargeRange(1) = "Yes"
        LoadBalDischargeRange = BalDischargeRange
    End Function

    'Preset Function
    Public Function LoadBalDischargeText() As String
        Dim T, N As Short, p As Short, Temp As Single
        ' Word 48, bit 8 of the selected preset.
        p = 48 + PStart(PresetSelected)
        LoadBalDischargeText = ""
        N = 0
        Temp = 0
        For T = 8 To 8
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        Select Case Temp
            Case 0
                LoadBalDischargeText = "No"
            Case 1
                LoadBalDischargeText = "Yes"
            Case Else
                LoadBalDischargeText = "Unknown"
                PresetErrorText = "Unknown Balance Discharge"
        End Select
    End Function

    'Preset Function
    Public Function LoadBalDischargeVal(ByVal PNum As Short) As Integer
        Dim T, N As Short, p As Short
        Dim Temp As Integer
        ' Raw balance discharge bit for preset PNum.
        p = 48 + PStart(PNum)
        N = 0
        Temp = 0
        For T = 8 To 8
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        LoadBalDischargeVal = Temp
    End Function

    'Preset Function
    Public Sub SaveBalDischarge(ByVal Str As String)
        Dim TempBin(0 To 16) As Boolean, T, N, p As Short, Temp As Integer
        Select Case Str
            Case "No"
                Temp = 0
            Case "Yes"
                Temp = 1
            Case Else
                ' Unknown text stores 0 ("No") and sets PresetErrorText.
                Temp = 0
                PresetErrorText = "Unknown Balance Discharge"
        End Select
        TempBin = Inttobin(Temp)
        p = 48 + PStart(PresetSelected)
        N = 0
        For T = 8 To 8
            PresetData(p, T) = TempBin(N)
            N += 1
        Next
    End Sub
#End Region

#Region "Preset Data Bal DeadBand - Start bit 0"

    'Preset Function ****VerifyOnly****
    Public Function LoadBalDeadBandRange() As String()
        ' Builds "0mV" to "63mV" in 64 passes, one label per value of the 6-bit dead band field.
        Dim T, N As Short, BalDeadBandRange(0 To 2) As String, TempF As Single
        TempF = 0
        N = 0
        For T = 1 To 64
            If TempF >= (-0.0001) And TempF <= (63 + 0.0001) Then
                ReDim Preserve BalDeadBandRange(0 To N)
                BalDeadBandRange(N) = Format$(TempF, "0mV")
                N += 1
            End If
            TempF += 1
        Next
        LoadBalDeadBandRange = BalDeadBandRange
    End Function

    'Preset Function
    Public Function LoadBalDeadBandText() As String
        Dim T, N As Short, p As Short, Temp As Single
        ' Word 19 bits 0 to 5 form a count from 0 to 63 at 1 mV per count; for example, bits 0 and
        ' 5 give 1 + 32 = 33, which is "33mV".
        p = 19 + PStart(PresetSelected)
        LoadBalDeadBandText = ""
        N = 0
        Temp = 0
        For T = 0 To 5
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        Temp = (Temp - 0) * 1
        LoadBalDeadBandText = Format$(Temp, "0mV")
    End Function

    'Preset Function
    Public Function LoadBalDeadBandVal(ByVal PNum As Short) As Single
        Dim T, N As Short, p As Short
        Dim Temp As Single
        ' Same field as LoadBalDeadBandText, but for preset PNum and returned as a number of
        ' millivolts.
        p = 19 + PStart(PNum)
        N = 0
        Temp = 0
        For T = 0 To 5
            If PresetData(p, T) = True Then Temp += (2 ^ (N))
            N += 1
        Next
        Temp = (Temp - 0) * 1
        LoadBalDeadBandVal = Temp
    End Function

#End Region


#End Region

End Class
