' Converts preset settings between their packed form in PresetData and the display strings and
' numbers the form uses. Each setting has up to four members. A Range function lists the allowed
' strings. A Text function decodes the field of PresetSelected into one of those strings, and a
' Val function decodes the same field for any preset number into a number. A Save procedure parses
' a string back into a code and writes it into PresetSelected. A field is a run of Boolean columns
' in row Offset + PStart(preset), read least significant bit first, then scaled and offset, so all
' four members of a setting must agree on row, bit span and scaling. Several settings share a row,
' each Save writes only its own columns, and SetLowVoltRestoreMin and SetLowVoltRestoreMax must
' run before LoadLowVoltRestoreRange.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''The Following are used to determine what setting to save after calculating the value
    Const PeakDetSkipMinFormat As String = "0 Min"
    ''' <summary>
    ''' Display strings for trickle codes 125, 126 and 127, which stand for these fixed currents
    ''' instead of the 625, 630 and 635 mA that the 5 mA step would give.
    ''' </summary>
    Const TrickleCurrent125Str As String = "1000mA"
    Const TrickleCurrent126Str As String = "2000mA"
    Const TrickleCurrent127Str As String = "3000mA"
    ''' <summary>
    ''' Base of the beep-at scale: code n decodes to n * 2 + 38, so code 1 is 40% and code 31 is
    ''' 100%, while code 0 is shown as None instead of 38%.
    ''' </summary>
    Const BeepAtZero As Single = 38.0!
    ''' <summary>
    ''' Volts per code of the low voltage restore field, so code 17 decodes to 2.55V and code 24 to
    ''' 3.60V.
    ''' </summary>
    Const LowVoltRestoreStp As Single = 0.15


    ''' <summary>
    ''' Lists 0.00V to 6.35V in 0.05V steps, the 128 values a 7-bit code can hold; the small margins
    ''' on both bounds absorb the rounding from adding 0.05 as a Single 127 times.
    ''' </summary>
    Public Function LoadCellDetectMinVRange() As String()
        Dim i As Short
        Dim IntI As Short
        Dim RetStr(2) As String
        Dim LB As Single
        LB = 0
        IntI = 0
        For i = 1 To 128
            If LB >= -0.0001 And LB <= 6.350099904632568 Then
                ' ReDim Preserve resizes RetStr to exactly the entries accepted so far, so the
                ' initial slots only survive if nothing passes the filter.
                ReDim Preserve RetStr(IntI)
                RetStr(IntI) = Format(LB, "0.00V")
                IntI = IntI + 1
            End If
            LB = LB + 0.05
        Next i
        LoadCellDetectMinVRange = RetStr
    End Function

    Public Function LoadCellDetectMinVText() As String
        'This function is used to load/save cell detection minimum voltage
        Const Offset As Short = 48
        Dim Entry As Short
        Dim Bits As Short
        Dim RetStr As String
        Dim LB As Single
        ' Row 48 of the selected preset, bits 0-6, least significant first: code 25 (bits 0, 3 and
        ' 4 set) decodes to 25 * 0.05 = 1.25V.
        Entry = Offset + PStart(PresetSelected)
        RetStr = ""
        Bits = 0
        LB = 0.0!
        For i As Short = 0 To 6
            If PresetData(Entry, i) Then LB += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        LB = (LB - 0.0!) * 0.05!
        ' Same format as the Range list, so the text matches one of its entries.
        RetStr = Format(LB, "0.00V")
        LoadCellDetectMinVText = RetStr
    End Function

    ''' <summary>
    ''' Same decoding as LoadCellDetectMinVText, but for any preset number PNum and returning volts
    ''' as a Single.
    ''' </summary>
    Public Function LoadCellDetectMinVVal(ByVal PNum As Short) As Single
        'This function is used to load/save cell detection minimum voltage
        Const Offset As Short = 48
        Dim Entry As Short
        Dim Bits As Short
        Entry = Offset + PStart(PNum)
        Dim RetVal As Single
        Bits = 0
        RetVal = 0.0!
        For i As Short = 0 To 6
            If PresetData(Entry, i) Then RetVal += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        RetVal = (RetVal - 0.0!) * 0.05!
        LoadCellDetectMinVVal = RetVal
    End Function

    Public Sub SaveCellDetectMinV(ByVal Str As String)
        'This procedure is used to save cell detection minimum voltage
        Const Offset As Short = 48
        Dim Entry As Short
        Dim Val As Integer
        Dim Vals() As Boolean = New Boolean(16) {}
        Dim Index As Short
        Dim Bit As Short
        ' If RVal reads 1.25 from "1.25V", the quotient is not exactly 25 in floating point, but
        ' the conversion to Integer rounds to nearest and gives 25.
        Val = CType(RVal(Trim(Str)) / 0.05, Integer)
        ' Vals(0) goes to the lowest column, which the loaders weigh as 1, so a round trip holds
        ' only when Inttobin puts the least significant bit at index 0.
        Vals = Inttobin(Val)
        Entry = Offset + PStart(PresetSelected)
        Bit = 0
        Index = 0
        ' Only 7 columns are written, so codes above 127 lose their high bits and the other
        ' columns of row 48 keep their values.
        For i As Short = 0 To 6
            PresetData(Entry, Bit) = Vals(Index)
            Index += 1
            Bit += 1
        Next i
    End Sub
    'End of Style 5 Cell Detection minimum voltage code

    '**************************************************Peak Detection Skip Minutes**********************************************************
    Public Function LoadPeakDetSkipMinRange() As String()
        ' Lists 1 Min to 16 Min, the 16 values a 4-bit code stores with the +1 offset used by the
        ' loaders.
        Dim i As Short
        Dim IntI As Short
        Dim RetStr(1) As String
        Dim LB As Single
        LB = 1
        IntI = 0
        For i = 1 To 16
            If LB >= 0.999999 And LB <= 16.000001 Then
                ReDim Preserve RetStr(IntI)
                RetStr(IntI) = Format(LB, PeakDetSkipMinFormat)
                IntI = IntI + 1
            End If
            LB = LB + 1
        Next i
        LoadPeakDetSkipMinRange = RetStr
    End Function

    Public Function LoadPeakDetSkipMinText() As String
        'This function is used to load/save peak detection skip minutes
        Const Offset As Short = 28
        Dim Entry As Short
        Dim Bits As Short
        Dim RetStr As String
        Dim LB As Single
        ' Row 28 is shared: bits 0-3 hold this field, bits 4-8 the fallback voltage and bits 9-15
        ' the trickle current.
        Entry = Offset + PStart(PresetSelected)
        RetStr = ""
        Bits = 0
        LB = 0.0!
        For i As Short = 0 To 3
            If PresetData(Entry, i) Then LB += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        ' CBool(1) is True, so this Select Case always takes its only branch; code 0 means 1
        ' minute and code 15 means 16.
        Select Case True
            Case CBool(1)
                LB = LB * 1.0 + 1.0
                RetStr = Format(LB, PeakDetSkipMinFormat)
        End Select
        LoadPeakDetSkipMinText = RetStr
    End Function

    Public Function LoadPeakDetSkipMinVal(ByVal PNum As Short) As Integer
        'This function is used to load/save Peak Detection Skip minutes value
        Const Offset As Short = 28
        Dim Entry As Short
        Dim Bits As Short
        Entry = Offset + PStart(PNum)
        Dim RetVal As Integer
        Bits = 0
        RetVal = 0
        For i As Short = 0 To 3
            If PresetData(Entry, i) Then RetVal += 2 ^ Bits
            Bits += 1
        Next i
        ' The +1 offset is computed as a Double and stored back into the Integer, giving 1 to 16.
        RetVal = RetVal * 1.0 + 1.0
        LoadPeakDetSkipMinVal = CType(RetVal, Integer)
    End Function

    Public Sub SavePeakDetSkipMin(ByVal Str As String)
        'This procedure is used to save Peak Detection Skip minutes
        Const Offset As Short = 28
        Dim Entry As Short
        Dim Val As Integer
        Dim Vals() As Boolean = New Boolean(16) {}
        Dim Index As Short
        Dim Bit As Short
        Select Case True
            Case CBool(1)
                ' Inverse of the +1 offset: if RVal reads 16 from "16 Min" the stored code is 15,
                ' and 1 gives 0.
                Val = CType((RVal(Trim(Str)) - 1.0) / 1.0, Integer)
        End Select
        Vals = Inttobin(Val)
        Entry = Offset + PStart(PresetSelected)
        Bit = 0
        Index = 0
        ' Writes only bits 0-3, so the fallback and trickle fields in the same row are left alone.
        For i As Short = 0 To 3
            PresetData(Entry, Bit) = Vals(Index)
            Index += 1
            Bit += 1
        Next i
    End Sub
    ''==================================================================================================================================================
    ' Start of Style 5 Fallback Voltage code
    Public Function LoadFallbackVoltsRange() As String()
        ' Lists 1mV to 25mV, although the 5-bit field with +1 offset decodes up to 32mV; a stored
        ' value above 25 still decodes in Text and Val but has no matching list entry.
        Dim i As Short
        Dim IntI As Short
        Dim RetStr(2) As String
        Dim LB As Single
        LB = 1
        IntI = 0
        For i = 1 To 32
            If LB >= 0.9999 And LB <= 25.0001 Then
                ReDim Preserve RetStr(IntI)
                RetStr(IntI) = Format(LB, "0mV")
                IntI = IntI + 1
            End If
            LB = LB + 1
        Next i
        LoadFallbackVoltsRange = RetStr
    End Function

    Public Function LoadFallbackVoltsText() As String
        'This function is used to load/save Fallback Voltage
        Const Offset As Short = 28
        Dim Entry As Short
        Dim Bits As Short
        Dim RetStr As String
        Dim LB As Single
        ' Bits 4-8 of row 28: the loop counter i picks the column while Bits tracks the weight, so
        ' column 4 weighs 1 and column 8 weighs 16.
        Entry = Offset + PStart(PresetSelected)
        RetStr = ""
        Bits = 0
        LB = 0.0!
        For i As Short = 4 To 8
            If PresetData(Entry, i) Then LB += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        ' Code 0 decodes to 1mV and code 24 to 25mV.
        LB = LB * 1.0 + 1.0
        RetStr = Format(LB, "0mV")
        LoadFallbackVoltsText = RetStr
    End Function

    Public Function LoadFallbackVoltsVal(ByVal PNum As Short) As Single
        'This function is used to load/save fallback voltage value
        Const Offset As Short = 28
        Dim Entry As Short
        Dim Bits As Short
        Entry = Offset + PStart(PNum)
        Dim RetVal As Single
        Bits = 0
        RetVal = 0.0!
        For i As Short = 4 To 8
            If PresetData(Entry, i) Then RetVal += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        RetVal = RetVal * 1.0 + 1.0
        LoadFallbackVoltsVal = RetVal
    End Function

    Public Sub SaveFallbackVolts(ByVal Str As String)
        'This procedure is used to save Fallback Voltage
        Const Offset As Short = 28
        Dim Entry As Short
        Dim Val As Integer
        Dim Vals() As Boolean = New Boolean(16) {}
        Dim Index As Short
        Dim Bit As Short
        ' If RVal reads 25 from "25mV", the code is 24.
        Val = CType((RVal(Trim(Str)) - 1.0) / 1.0, Integer)
        Vals = Inttobin(Val)
        Entry = Offset + PStart(PresetSelected)
        ' Bit starts at 4 while Index starts at 0, so the least significant bit of the code lands
        ' in column 4, matching the loaders.
        Bit = 4
        Index = 0
        For i As Short = 4 To 8
            PresetData(Entry, Bit) = Vals(Index)
            Index += 1
            Bit += 1
        Next i
    End Sub
    ''=====================================================================================================================================

    ' Start of Style 5 Trickle Current Profile
    Public Function LoadTrickleCurrentRange(ByVal PNum As Short) As String()
        ' Lists trickle currents in 5mA steps up to a cap taken from preset PNum; LB runs 0 to 635
        ' over the 128 possible codes, and multiples of 5 are exact in a Single, so the equality
        ' tests below are reliable.
        Dim i As Short
        Dim IntI As Short
        Dim RetStr(2) As String
        Dim LB As Single
        Dim Amps As Single
        LB = 0
        Amps = LoadMaxAmpsVal(PNum)
        Amps = Amps * 1000.0
        ' The cap is the maximum amps value times 1000, at most 3000, at most 500 for chemistry
        ' values 6 and 7, and at least 100; a value of 0.05 becomes 50, is raised to 100, and the
        ' list runs 10mA to 100mA.
        If Amps > 3000 Then Amps = 3000
        If LoadChemistryVal(PNum) = 6 Or LoadChemistryVal(PNum) = 7 Then
            If Amps > 500 Then Amps = 500
        End If
        If Amps < 100 Then Amps = 100
        IntI = 0
        For i = 1 To 128
            ' The lower bound excludes LB = 0, so the list starts at 10mA.
            If LB >= 9.9999 And LB <= Amps + 0.0001 Then
                ReDim Preserve RetStr(IntI)
                Select Case True
                    Case LB = 0.0!
                        RetStr(IntI) = "None"
                    ' Codes 125 to 127 appear with their fixed strings only if the cap reaches
                    ' 625, 630 or 635; with a cap of 3000 the list ends 620mA, 1000mA, 2000mA,
                    ' 3000mA.
                    Case LB = 125 * 5.0 '625mA
                        RetStr(IntI) = TrickleCurrent125Str
                    Case LB = 126 * 5.0 '630mA
                        RetStr(IntI) = TrickleCurrent126Str
                    Case LB = 127 * 5.0 '635mA
                        RetStr(IntI) = TrickleCurrent127Str
                    Case CBool(1)
                        RetStr(IntI) = Format(LB, "0mA")
                End Select
                IntI = IntI + 1
            End If
            LB = LB + 5
        Next i
        LoadTrickleCurrentRange = RetStr
    End Function

    Public Function LoadTrickleCurrentText() As String
        'This function is used to load/save Trickle Current Profile
        Const Offset As Short = 28
        Dim Entry As Short
        Dim Bits As Short
        Dim RetStr As String
        Dim LB As Single
        ' Bits 9-15 of row 28 form a 7-bit code: 0 is None, 125-127 map to the fixed strings, and
        ' any other code n is n * 5 mA, so 124 gives 620mA.
        Entry = Offset + PStart(PresetSelected)
        RetStr = ""
        Bits = 0
        LB = 0.0!
        For i As Short = 9 To 15
            If PresetData(Entry, i) Then LB += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        Select Case True
            Case LB = 0.0!
                RetStr = "None"
            Case LB = 125.0! '1000mA
                RetStr = TrickleCurrent125Str
            Case LB = 126.0! '2000mA
                RetStr = TrickleCurrent126Str
            Case LB = 127.0! '3000mA
                RetStr = TrickleCurrent127Str
            Case CBool(1)
                LB = (LB - 0.0!) * 5.0
                RetStr = Format(LB, "0mA")
        End Select
        LoadTrickleCurrentText = RetStr
    End Function

    Public Function LoadTrickleCurrentVal(ByVal PNum As Short) As Single
        'This function is used to load/save Trickle Current Profile value
        Const Offset As Short = 28
        Dim Entry As Short
        Dim Bits As Short
        Entry = Offset + PStart(PNum)
        Dim RetVal As Single
        Bits = 0
        RetVal = 0.0!
        For i As Short = 9 To 15
            If PresetData(Entry, i) Then RetVal += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        ' Returns 0 for None and 1000, 2000 or 3000 for the special codes, so callers get
        ' milliamps in every case.
        Select Case True
            Case RetVal = 0.0!
                RetVal = 0.0!
            Case RetVal = 125.0!
                RetVal = 1000.0
            Case RetVal = 126.0!
                RetVal = 2000.0
            Case RetVal = 127.0!
                RetVal = 3000.0
            Case CBool(True)
                RetVal = (RetVal - 0.0!) * 5.0
        End Select
        LoadTrickleCurrentVal = RetVal
    End Function

    Public Sub SaveTrickleCurrent(ByVal Str As String)
        'This procedure is used to save Trickle Current Profile
        Const Offset As Short = 28
        Dim Entry As Short
        Dim Val As Integer
        Dim Vals() As Boolean = New Boolean(16) {}
        Dim Index As Short
        Dim Bit As Short
        ' Exact matches against None and the fixed strings are tested first; otherwise, if RVal
        ' reads 620 from "620mA", the code is 124.
        Select Case True
            Case Str = "None"
                Val = 0
            Case Str = TrickleCurrent125Str
                Val = 125
            Case Str = TrickleCurrent126Str
                Val = 126
            Case Str = TrickleCurrent127Str
                Val = 127
            Case CBool(1)
                Val = CType((RVal(Trim(Str))) / 5.0, Integer)
        End Select
        Vals = Inttobin(Val)
        Entry = Offset + PStart(PresetSelected)
        ' Writes columns 9-15 only; a code above 127 would lose its high bits.
        Bit = 9
        Index = 0
        For i As Short = 9 To 15
            PresetData(Entry, Bit) = Vals(Index)
            Index += 1
            Bit += 1
        Next i
    End Sub
    ' Start of Manual termination threshold code
    Public Function LoadManualTermRange(ByVal PNum As Short) As String()
        '=============================================================
        'Start of Style 5 Manual Termination Threshold Code
        Dim i As Short
        Dim IntI As Short
        Dim RetStr(2) As String
        Dim LB As Single

        ' Lists all 256 values of the 8-bit field, 5mA to 1280mA in 5mA steps, with no filter.
        LB = 5
        IntI = 0
        For i = 1 To 256
            ReDim Preserve RetStr(IntI)
            RetStr(IntI) = Format(LB, "0mA")
            IntI = IntI + 1
            LB = LB + 5
        Next i
        LoadManualTermRange = RetStr
    End Function

    Public Function LoadManualTermText(ByVal PNum As Short) As String
        'This function is used to load/save Manual Termination Threshold
        Const Offset As Short = 46 'First parameter after "PresetData(46+Pstart(PresetSelected),0)"
        Dim Entry As Short
        Dim Bits As Short
        Dim RetStr As String
        Dim LB As Single

        ' Bits 8-15 of row 46: code n decodes to n * 5 + 5, so code 0 is 5mA and code 255 is
        ' 1280mA.
        Entry = Offset + PStart(PNum)
        RetStr = ""
        Bits = 0
        LB = 0.0!
        For i As Short = 8 To 15
            If PresetData(Entry, i) Then LB += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        LB = (LB * 5.0) + 5
        RetStr = Format(LB, "0mA")
        LoadManualTermText = RetStr
    End Function

    ''' <summary>
    ''' Same decoding as LoadManualTermText, returning milliamps as a Single.
    ''' </summary>
    Public Function LoadManualTermVal(ByVal PNum As Short) As Single
        'This function is used to load/save Manual Termination Threshold Value
        Const Offset As Short = 46 'First parameter after "PresetData(46+Pstart(PresetSelected),0)"
        Dim Entry As Short
        Dim Bits As Short
        Dim RetVal As Single

        Entry = Offset + PStart(PNum)
        Bits = 0
        RetVal = 0.0!
        For i As Short = 8 To 15
            If PresetData(Entry, i) Then RetVal += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        RetVal = (RetVal * 5.0) + 5
        LoadManualTermVal = RetVal
    End Function

    Public Sub SaveManualTerm(ByVal Str As String)
        'This procedure is used to save Manual Termination Threshold
        '=============================================================
        Const Offset As Short = 46 'First parameter after "PresetData(46+Pstart(PresetSelected),0)"
        Dim Entry As Short
        Dim Val As Integer
        Dim Vals() As Boolean = New Boolean(16) {}
        Dim Index As Short
        Dim Bit As Short

        ' Inverse of the loader: if RVal reads 100 from "100mA", the code is 100 / 5 - 1 = 19.
        Val = CType((RVal((Trim(Str))) / 5.0) - 1, Integer)
        Vals = Inttobin(Val)
        Entry = Offset + PStart(PresetSelected)
        ' Only columns 8-15 are written; columns 0-7 of row 46 are not touched.
        Bit = 8
        Index = 0
        For i As Short = 8 To 15
            PresetData(Entry, Bit) = Vals(Index)
            Index += 1
            Bit += 1
        Next i
    End Sub
    '=============================================================
    ''End of Style 5 Manual Termination Threshold Code
    'Start of Style 5 UNbalanced Cell Limit Code
    Public Function LoadUnbalCellLimitRange() As String()
        Dim i As Short
        Dim IntI As Short
        Dim RetStr(2) As String
        Dim LB As Single

        ' Lists 1 to 21 cells, though the 6-bit field with +1 offset decodes up to 64.
        LB = 1
        IntI = 0
        For i = 1 To 64
            If LB >= 0.9999 And LB <= 21.0001 Then
                ReDim Preserve RetStr(IntI)
                RetStr(IntI) = Format(LB, "0 Cells")
                IntI = IntI + 1
            End If
            LB = LB + 1
        Next i
        ' The first accepted entry is always LB = 1, formatted as "1 Cells", so it is overwritten
        ' to match the text the loader returns for code 0.
        RetStr(0) = "1 Cell"
        LoadUnbalCellLimitRange = RetStr
    End Function

    Public Function LoadUnbalCellLimitText() As String
        'This function is used to load/save unbalanced cell limit
        Const Offset As Short = 29
        Dim Entry As Short
        Dim Bits As Short
        Dim RetStr As String
        Dim LB As Single
        ' Row 29, bits 0-5; bits 11-15 of the same row hold the beep-at field.
        Entry = Offset + PStart(PresetSelected)
        RetStr = ""
        Bits = 0
        LB = 0.0!
        For i As Short = 0 To 5
            If PresetData(Entry, i) Then LB += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        LB = LB * 1.0 + 1.0

        ' Singular form for code 0, so the text matches entry 0 of the Range list.
        If LB = 1 Then
            RetStr = "1 Cell"
        Else
            RetStr = Format(LB, "0 Cells")
        End If

        LoadUnbalCellLimitText = RetStr
    End Function

    Public Function LoadUnbalCellLimitVal(ByVal PNum As Short) As Integer
        'This function is used to load/save unbalanced cell limit value
        Const Offset As Short = 29
        Dim Entry As Short
        Dim Bits As Short
        Entry = Offset + PStart(PNum)
        Dim RetVal As Integer
        Bits = 0
        RetVal = 0
        For i As Short = 0 To 5
            If PresetData(Entry, i) Then RetVal += 2 ^ Bits
            Bits += 1
        Next i
        RetVal = RetVal * 1.0 + 1.0
        LoadUnbalCellLimitVal = CType(RetVal, Integer)
    End Function

    Public Sub SaveUnbalCellLimit(ByVal Str As String)
        'This procedure is used to save unbalanced cell limit value
        Const Offset As Short = 29
        Dim Entry As Short
        Dim Val As Integer
        Dim Vals() As Boolean = New Boolean(16) {}
        Dim Index As Short
        Dim Bit As Short

        ' If RVal reads 1 from "1 Cell" or 21 from "21 Cells", the codes are 0 and 20.
        Val = CType((RVal(Trim(Str)) / 1.0) - 1, Integer)
        Vals = Inttobin(Val)
        Entry = Offset + PStart(PresetSelected)
        Bit = 0
        Index = 0
        ' Only bits 0-5 are written, leaving the beep-at bits of the same row intact.
        For i As Short = 0 To 5
            PresetData(Entry, Bit) = Vals(Index)
            Index += 1
            Bit += 1
        Next i
    End Sub
    'End of Unbalanced Cell Limit code

    'Start of Unbalanced Auto Cell Limit Code
    Public Function LoadUnbalAutoCellLimitRange() As String()
        ' Same list as LoadUnbalCellLimitRange; this field differs only in its row.
        Dim i As Short
        Dim IntI As Short
        Dim RetStr(2) As String
        Dim LB As Single
        LB = 1
        IntI = 0
        For i = 1 To 64
            If LB >= 0.9999 And LB <= 21.0001 Then
                ReDim Preserve RetStr(IntI)
                RetStr(IntI) = Format(LB, "0 Cells")
                IntI = IntI + 1
            End If
            LB = LB + 1
        Next i
        RetStr(0) = "1 Cell"
        LoadUnbalAutoCellLimitRange = RetStr
    End Function

    Public Function LoadUnbalAutoCellLimitText() As String
        'This function is used to load/save unbalanced auto cell limit
        Const Offset As Short = 49
        Dim Entry As Short
        Dim Bits As Short
        Dim RetStr As String
        Dim LB As Single
        ' Row 49, bits 0-5, with the same 6-bit layout and +1 offset as the unbalanced cell limit
        ' in row 29.
        Entry = Offset + PStart(PresetSelected)
        RetStr = ""
        Bits = 0
        LB = 0.0!
        For i As Short = 0 To 5
            If PresetData(Entry, i) Then LB += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        LB = LB * 1.0 + 1.0
        If LB = 1 Then
            RetStr = "1 Cell"
        Else
            RetStr = Format(LB, "0 Cells")
        End If

        LoadUnbalAutoCellLimitText = RetStr
    End Function

    Public Function LoadUnbalAutoCellLimitVal(ByVal PNum As Short) As Integer
        'This function is used to load/save unbalanced auto cell limit value
        Const Offset As Short = 49
        Dim Entry As Short
        Dim Bits As Short
        Entry = Offset + PStart(PNum)
        Dim RetVal As Integer
        Bits = 0
        RetVal = 0
        For i As Short = 0 To 5
            If PresetData(Entry, i) Then RetVal += 2 ^ Bits
            Bits += 1
        Next i
        RetVal = RetVal * 1.0 + 1.0
        LoadUnbalAutoCellLimitVal = CType(RetVal, Integer)
    End Function

    Public Sub SaveUnbalAutoCellLimit(ByVal Str As String)
        'This procedure is used to save Unbalanced Auto cell limit value
        Const Offset As Short = 49
        Dim Entry As Short
        Dim Val As Integer
        Dim Vals() As Boolean = New Boolean(16) {}
        Dim Index As Short
        Dim Bit As Short

        ' Same conversion as SaveUnbalCellLimit, but written to row 49.
        Val = CType((RVal(Trim(Str)) / 1.0) - 1, Integer)
        Vals = Inttobin(Val)
        Entry = Offset + PStart(PresetSelected)
        Bit = 0
        Index = 0
        For i As Short = 0 To 5
            PresetData(Entry, Bit) = Vals(Index)
            Index += 1
            Bit += 1
        Next i
    End Sub
    'End of Unbalanced Auto Cell Limit code
    '============================================================================================================================
    'Start of Style 5 Beep At Code
    Public Function LoadBeepAtRange() As String()
        ' LB runs 38 to 100 in exact steps of 2 over 32 iterations, one per 5-bit code; the first
        ' entry stands for code 0 and is shown as None, giving None then 40% to 100%.
        Dim i As Short
        Dim IntI As Short
        Dim RetStr(1) As String
        Dim LB As Single

        LB = BeepAtZero
        IntI = 0
        For i = 1 To 32
            If LB >= -0.000001 And LB <= 100.000001 Then
                ReDim Preserve RetStr(IntI)
                Select Case True
                    Case IntI = 0
                        RetStr(IntI) = "None"
                    Case CBool(1)
                        RetStr(IntI) = Format(LB, "0") & "% Fuel Level"
                End Select
                IntI = IntI + 1
            End If
            LB = LB + 2.0
        Next i
        LoadBeepAtRange = RetStr
    End Function

    Public Function LoadBeepAtText() As String
        'This function is used to load/save Beep At
        Const Offset As Short = 29
        Dim Entry As Short
        Dim Bits As Short
        Dim RetStr As String
        Dim LB As Single
        ' Bits 11-15 of row 29: code 0 is None, and any other code n is n * 2 + 38, so code 6
        ' gives 50% Fuel Level.
        Entry = Offset + PStart(PresetSelected)
        RetStr = ""
        Bits = 0
        LB = 0.0!
        For i As Short = 11 To 15
            If PresetData(Entry, i) Then LB += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        Select Case True
            Case LB = 0.0!
                RetStr = "None"
            Case CBool(1)
                LB = (LB * 2.0) + BeepAtZero
                RetStr = Format(LB, "0") & "% Fuel Level"
        End Select
        LoadBeepAtText = RetStr
    End Function

    Public Sub SaveBeepAt(ByVal Str As String)
        'This procedure is used to save Beep At
        Const Offset As Short = 29
        Dim Entry As Short
        Dim Val As Integer
        Dim Vals() As Boolean = New Boolean(16) {}
        Dim Index As Short
        Dim Bit As Short
        ' A string that is None, lacks a percent sign, or has 12 characters or fewer stores code
        ' 0; a list entry such as "40% Fuel Level" is longer than 12.
        Select Case True
            Case Str = "None"
                Val = 0
            Case InStr(Str, "%") = 0
                Val = 0
            Case Len(Str) <= 12
                Val = 0
            Case CBool(1)
                ' If RVal reads 50 from "50% Fuel Level", the code is (50 - 38) / 2 = 6.
                Val = CType((RVal(Trim(Str)) - BeepAtZero) / 2.0, Integer)
        End Select
        Vals = Inttobin(Val)
        Entry = Offset + PStart(PresetSelected)
        ' Columns 11-15 only, so the unbalanced cell limit in bits 0-5 stays as it was.
        Bit = 11
        Index = 0
        For i As Short = 11 To 15
            PresetData(Entry, Bit) = Vals(Index)
            Index += 1
            Bit += 1
        Next i
    End Sub
    ''' <summary>
    ''' Lists None, then 0.05V to 4.40V in 0.05V steps; 4.40V is code 88, below the 127 that 7 bits
    ''' allow, and the bound margins absorb Single rounding.
    ''' </summary>
    Public Function LoadCellOverVoltageRange() As String()
        Dim i As Short
        Dim IntI As Short
        Dim RetStr(2) As String
        Dim LB As Single

        LB = 0
        IntI = 0
        For i = 1 To 128
            If LB >= -0.0001 And LB <= 4.400100095367431 Then
                ReDim Preserve RetStr(IntI)
                Select Case True
                    Case LB = 0.0! 'None
                        RetStr(IntI) = "None"
                    Case CBool(1)
                        RetStr(IntI) = Format(LB, "0.00V")
                End Select
                IntI = IntI + 1
            End If
            LB = LB + 0.05
        Next i
        LoadCellOverVoltageRange = RetStr
    End Function

    Public Function LoadCellOverVoltageText() As String
        'This function is used to load/save cell over voltage
        Const Offset As Short = 45
        Dim Entry As Short
        Dim Bits As Short
        Dim RetStr As String
        Dim LB As Single

        ' Row 45, bits 0-6: code n decodes to n * 0.05V, and code 0 is shown as None.
        Entry = Offset + PStart(PresetSelected)
        RetStr = ""
        Bits = 0
        LB = 0.0!
        For i As Short = 0 To 6
            If PresetData(Entry, i) Then LB += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        LB = (LB - 0.0!) * 0.05!
        Select Case True
            Case LB = 0.0!
                RetStr = "None"
            Case CBool(1)
                RetStr = Format(LB, "0.00V")

        End Select
        LoadCellOverVoltageText = RetStr
    End Function

    ''' <summary>
    ''' Same decoding for PNum; None comes back as 0.
    ''' </summary>
    Public Function LoadCellOverVoltageVal(ByVal PNum As Short) As Single
        'This function is used to load/save cell over voltage value
        Const Offset As Short = 45
        Dim Entry As Short
        Dim Bits As Short
        Entry = Offset + PStart(PNum)
        Dim RetVal As Single
        Bits = 0
        RetVal = 0.0!
        For i As Short = 0 To 6
            If PresetData(Entry, i) Then RetVal += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        RetVal = (RetVal - 0.0!) * 0.05!
        LoadCellOverVoltageVal = RetVal
    End Function

    Public Sub SaveCellOverVoltage(ByVal Str As String)
        'This procedure is used to save cell overvoltage
        Const Offset As Short = 45
        Dim Entry As Short
        Dim Val As Integer
        Dim Vals() As Boolean = New Boolean(16) {}
        Dim Index As Short
        Dim Bit As Short

        ' If RVal reads 4.4 from "4.40V", rounding the quotient gives code 88.
        Select Case True
            Case Str = "None"
                Val = 0
            Case CBool(1)
                Val = CType(RVal(Trim(Str)) / 0.05, Integer)
        End Select
        Vals = Inttobin(Val)
        Entry = Offset + PStart(PresetSelected)
        Bit = 0
        Index = 0
        For i As Short = 0 To 6

            PresetData(Entry, Bit) = Vals(Index)
            Index += 1
                Bit += 1
        Next i
    End Sub
    '===================================================================================================================================================
    Private Sub SetLowVoltRestoreMin()
        ' Per-chemistry lower bound of the restore list, indexed by the value LoadChemistryVal
        ' returns; an entry of 0 lets the list start at None.
        LowVoltRestoreMinChem(0) = 2.5!
        LowVoltRestoreMinChem(1) = 2.5!
        LowVoltRestoreMinChem(2) = 2.5!
        LowVoltRestoreMinChem(3) = 2.5!
        LowVoltRestoreMinChem(4) = 2.5!
        LowVoltRestoreMinChem(5) = 2.5!
        LowVoltRestoreMinChem(6) = 0.0!
        LowVoltRestoreMinChem(7) = 0.0!
        LowVoltRestoreMinChem(8) = 0.0!
        LowVoltRestoreMinChem(9) = 2.5!
        LowVoltRestoreMinChem(10) = 0.0!
        LowVoltRestoreMinChem(11) = 0.0!
        LowVoltRestoreMinChem(12) = 0.0!
        LowVoltRestoreMinChem(13) = 2.5!
        LowVoltRestoreMinChem(14) = 2.5!
        LowVoltRestoreMinChem(15) = 2.5!
    End Sub

    Private Sub SetLowVoltRestoreMax()
        ' Per-chemistry upper bound; LoadLowVoltRestoreRange raises values below 1.0 to 1.0, so an
        ' entry of 0 still gives a short list.
        LowVoltRestoreMaxChem(0) = 3.6!
        LowVoltRestoreMaxChem(1) = 3.6!
        LowVoltRestoreMaxChem(2) = 3.6!
        LowVoltRestoreMaxChem(3) = 3.3!
        LowVoltRestoreMaxChem(4) = 3.6!
        LowVoltRestoreMaxChem(5) = 3.6!
        LowVoltRestoreMaxChem(6) = 0.0!
        LowVoltRestoreMaxChem(7) = 0.0!
        LowVoltRestoreMaxChem(8) = 0.0!
        LowVoltRestoreMaxChem(9) = 3.3!
        LowVoltRestoreMaxChem(10) = 0.0!
        LowVoltRestoreMaxChem(11) = 0.0!
        LowVoltRestoreMaxChem(12) = 1.8!
        LowVoltRestoreMaxChem(13) = 3.6!
        LowVoltRestoreMaxChem(14) = 3.6!
        LowVoltRestoreMaxChem(15) = 3.6!
    End Sub

    Public Function LoadLowVoltRestoreRange(ByVal PNum As Short) As String()
        Dim i As Short
        Dim IntI As Short
        Dim Lb As Single
        Dim RetStr(2) As String
        Dim LowVoltLimit As Single
        Dim HighVoltLimit As Single

        Lb = 0
        ' Both limits come from the chemistry of preset PNum, so SetLowVoltRestoreMin and
        ' SetLowVoltRestoreMax must already have filled the arrays.
        LowVoltLimit = LowVoltRestoreMinChem(LoadChemistryVal(PNum))
        HighVoltLimit = LowVoltRestoreMaxChem(LoadChemistryVal(PNum))
        ' With limits 0 and 0 this floor gives None, then 0.15V to 0.90V; with 2.5 and 3.6 the
        ' list is 2.55V to 3.60V, codes 17 to 24.
        If HighVoltLimit < 1.0 Then HighVoltLimit = 1.0
        IntI = 0
        For i = 1 To 32
            ' The 0.001 margins absorb rounding from adding 0.15 as a Single up to 31 times.
            If Lb >= LowVoltLimit - 0.001 And Lb <= HighVoltLimit + 0.001 Then
                ReDim Preserve RetStr(IntI)
                If Lb = 0 Then
                    RetStr(IntI) = "None"
                Else
                    RetStr(IntI) = Format(Lb, "0.00V")
                End If
                IntI = IntI + 1
            End If
            Lb = Lb + LowVoltRestoreStp
        Next i
        LoadLowVoltRestoreRange = RetStr
    End Function

    Public Function LoadLowVoltRestoreText() As String
        'This function is used to load/save low voltage restore
        Const Offset As Short = 42
        Dim Entry As Short
        Dim Bits As Short
        Dim RetStr As String
        Dim LB As Single
        ' Bits 4-8 of row 42: code n decodes to n * 0.15V, and code 0 is shown as None.
        Entry = Offset + PStart(PresetSelected)
        RetStr = ""
        Bits = 0
        LB = 0.0!
        For i As Short = 4 To 8
            If PresetData(Entry, i) Then LB += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        LB = (LB - 0.0!) * LowVoltRestoreStp
        If LB = 0.0! Then
            RetStr = "None"
        Else
            RetStr = Format(LB, "0.00V")
        End If
        LoadLowVoltRestoreText = RetStr
    End Function

    ''' <summary>
    ''' Same decoding for PNum, returning volts, with None as 0.
    ''' </summary>
    Public Function LoadLowVoltRestoreVal(ByVal PNum As Short) As Single
        'This function is used to load/save low voltage restore value
        Const Offset As Short = 42
        Dim Entry As Short
        Dim Bits As Short
        Entry = Offset + PStart(PNum)
        Dim RetVal As Single
        Bits = 0
        RetVal = 0.0!
        For i As Short = 4 To 8
            If PresetData(Entry, i) Then RetVal += CType(2 ^ Bits, Single)
            Bits += 1
        Next i
        RetVal = (RetVal - 0.0!) * LowVoltRestoreStp
        LoadLowVoltRestoreVal = RetVal
    End Function

    Public Sub SaveLowVoltRestore(ByVal Str As String, ByVal None As Boolean)
        'This procedure is used to save low voltage restore
        Const Offset As Short = 42
        Dim Entry As Short
        Dim Val As Integer
        Dim Vals() As Boolean = New Boolean(16) {}
        Dim Index As Short
        Dim Bit As Short

        ' A True None argument forces code 0 whatever Str holds; otherwise, if RVal reads 2.55
        ' from "2.55V", the quotient rounds to 17, and the literal 0.15 equals LowVoltRestoreStp.
        Select Case True
            Case None = True
                Val = 0
            Case Str = "None"
                Val = 0
            Case CBool(1)
                Val = CType((RVal(Trim(Str))) / 0.15, Integer)
        End Select
        Vals = Inttobin(Val)
        Entry = Offset + PStart(PresetSelected)
        ' Columns 4-8 only; the rest of row 42 is unchanged.
        Bit = 4
        Index = 0
        For i As Short = 4 To 8
            PresetData(Entry, Bit) = Vals(Index)
            Index += 1
            Bit += 1
        Next i
    End Sub


End Class
