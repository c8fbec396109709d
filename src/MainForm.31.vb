' Keeps each charger preset as bit fields in the shared Boolean grid PresetData: row offsets from
' PStart(preset) and bit ranges in each row hold one setting as an unsigned integer with a fixed
' scale. Most settings come in groups: a Range function builds the choice list from the
' per-chemistry limit tables or fixed bounds, a Text function decodes the selected preset for
' display, a Val function decodes a given preset number to a number, and a Save function parses
' text back into the bits. Save parses the same strings the Range and Text functions produce. The
' Set subs must fill the chemistry tables before any voltage Range function reads them.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Display format for pack capacity; a stored count of 440 at 5 mAh per count shows as "2200
    ''' mAh".
    ''' </summary>
    Private Const PackCapacityFormat As String = "0 mAh"
    ''' <summary>
    ''' Used only by LoadCellsRange for counts of 2 and up; LoadCellsText builds matching text
    ''' itself, and the list entry for 1 is overwritten with the singular form.
    ''' </summary>
    Private Const CellsFormat As String = "0 Cells Only"
    ''' <summary>
    ''' Text for a stored cell count of 0; SaveCells compares against it exactly to write 0, so the
    ''' list and the decoded text must use this same constant.
    ''' </summary>
    Private Const Cells0Str As String = "Auto Detect"
    ''' <summary>
    ''' Each string's position in LoadTermModeRange equals the 4-bit code that SaveTermMode writes
    ''' and LoadTermModeText decodes, with "None" at code 0.
    ''' </summary>
    Private Const TermMode1Str As String = "Current C/? (Lithium)"
    Private Const TermMode2Str As String = "Voltage Fallback (NiCd)"
    Private Const TermMode3Str As String = "Reaches Charge Voltage"
    Private Const TermMode4Str As String = "Manual Current Setting"
    ''' <summary>
    ''' Volts per count for the 8-bit safety maximum field, so counts 0 to 255 span 0 to 5.10 V.
    ''' </summary>
    Private Const SafetyChgMaxStp As Single = 0.02 'I.E. Less>More min value.
    ''' <summary>
    ''' Upper charge voltage used for chemistry code 13 in SetChargeVoltsMax.
    ''' </summary>
    Private Const FuelTableMax As Single = 4.35

    ''' <summary>
    ''' Writes the number parsed from Str into bits 10 to 13 of the preset's row 1, which it shares
    ''' with the safety charge maximum in bits 0 to 7; only the low four bits are copied, so codes
    ''' above 15 keep just those bits.
    ''' </summary>
    Public Sub SaveMaxAutoChgRate(ByVal Str As String)
        Dim TmpArray(16) As Boolean
        Dim I, K, Q As Short
        Dim V As Integer
        ' The text "0.0C" maps straight to 0 without being parsed.
        Select Case True
            Case Str = "0.0C"
                V = 0
            Case Else
                V = RVal(Trim(Str)) / 1
        End Select
        TmpArray = Inttobin(V)
        Q = 1 + PStart(PresetSelected)
        K = 0
        For I = 10 To 13
            PresetData(Q, I) = TmpArray(K)
            K = K + 1
        Next I
    End Sub

    ''' <summary>
    ''' Fills the lower charge-voltage bound for each chemistry code 0 to 15 returned by
    ''' LoadChemistryVal; LoadChargeVoltsRange lists only values at or above it.
    ''' </summary>
    Private Sub SetChargeVoltsMin()
        ChargeVoltsMinChem(0) = 0.5 'Auto Detect
        ChargeVoltsMinChem(1) = 3.0 'Li-ion
        ChargeVoltsMinChem(2) = 3.0 'Lithium-Poly
        ChargeVoltsMinChem(3) = 3.0 'Lead-Acid
        ChargeVoltsMinChem(4) = 3.0 'A123M1
        ChargeVoltsMinChem(5) = 3.0 'LiFeO
        ChargeVoltsMinChem(6) = 0.0 'NiCd:LiOff
        ChargeVoltsMinChem(7) = 0.0 'NiMh:LiOff
        ChargeVoltsMinChem(8) = 2.0 'Eneloop
        ChargeVoltsMinChem(9) = 3.0 'Super-NiMh:LiOrange
        ChargeVoltsMinChem(10) = 0.0 'User-Defined
        ChargeVoltsMinChem(11) = 0.0 'SLA_800
        ChargeVoltsMinChem(12) = 1.5 'LiPm-3.8v
        ChargeVoltsMinChem(13) = 3.0 'LiNCM 4.35v
        ChargeVoltsMinChem(14) = 0.5 'NiZn
        ChargeVoltsMinChem(15) = 0.5 '16: NiFe
    End Sub
    ''' <summary>
    ''' Upper charge-voltage bound per chemistry code; LoadChargeVoltsRange raises any value below 1
    ''' to 1, so the 0.0 entries become 1 V.
    ''' </summary>
    Private Sub SetChargeVoltsMax()
        ChargeVoltsMaxChem(0) = 0.0 'Auto Detect
        ChargeVoltsMaxChem(1) = 4.3 'Li-ion
        ChargeVoltsMaxChem(2) = 4.3 'Lithium-Poly
        ChargeVoltsMaxChem(3) = 4.0 'Lead-Acid
        ChargeVoltsMaxChem(4) = 4.3 'A123M1
        ChargeVoltsMaxChem(5) = 4.3 'LiFeO
        ChargeVoltsMaxChem(6) = 0.0 'LiOff
        ChargeVoltsMaxChem(7) = 0.0 'LiOff
        ChargeVoltsMaxChem(8) = 2.75 'Eneloop
        ChargeVoltsMaxChem(9) = 4.0 'Super-NiMh:LiOrange
        ChargeVoltsMaxChem(10) = 0.0 'User-Defined
        ChargeVoltsMaxChem(11) = 4.0 'SLA_800
        ChargeVoltsMaxChem(12) = 2.0 'LiPm-3.8v
        ChargeVoltsMaxChem(13) = FuelTableMax '4.35 'LiNCM 4.35v
        ChargeVoltsMaxChem(14) = 0.0 'NiZn
        ChargeVoltsMaxChem(15) = 0.0 '16: NiFe
    End Sub

    ''' <summary>
    ''' Builds the charge-voltage choices for the preset's chemistry by walking every 10-bit code at
    ''' 0.005 V per code and keeping those inside the chemistry's min and max. For Li-ion, 3.000V to
    ''' 4.300V gives 261 entries.
    ''' </summary>
    Public Function LoadChargeVoltsRange(ByVal PNum As Short) As String()
        Dim I As Short
        Dim ChargeVoltsMax As Single
        Dim ChargeVoltsMin As Single
        Dim J As Short
        Dim ThisVal As Single
        LoadChargeVoltsRange = New String(2) {}
        ThisVal = 0
        ChargeVoltsMin = ChargeVoltsMinChem(LoadChemistryVal(PNum))
        ChargeVoltsMax = ChargeVoltsMaxChem(LoadChemistryVal(PNum))
        ' Keeps the list non-empty for chemistries with no maximum; Auto Detect (min 0.5, max 0)
        ' lists 0.500V to 1.000V.
        If ChargeVoltsMax < 1 Then ChargeVoltsMax = 1
        J = 0
        For I = 1 To (2 ^ 10)
            ' The 0.0001 V margin allows for error built up by adding 0.005 repeatedly to a
            ' Single, so the endpoints are not dropped.
            If ((ThisVal >= (ChargeVoltsMin - 0.0001)) And (ThisVal <= (ChargeVoltsMax + 0.0001))) Then
                ' The array grows by one slot per kept value; the initial three slots remain only
                ' if no code qualifies.
                ReDim Preserve LoadChargeVoltsRange(J)
                LoadChargeVoltsRange.SetValue(Format(ThisVal, "0.000V"), J)
                J = J + 1
            End If
            ThisVal = ThisVal + (100.0F / 20000.0F)
        Next
    End Function

    ''' <summary>
    ''' Decodes bits 0 to 9 of row 17 of the selected preset, weighting the first bit as 2^0, then
    ''' scales by 0.005 V; a raw value of 840 shows as "4.200V".
    ''' </summary>
    Public Function LoadChargeVoltsText() As String
        Dim ThisVal As Single
        Dim I, K As Short
        Dim Q As Short
        Q = 17 + PStart(PresetSelected)
        LoadChargeVoltsText = ""
        K = 0
        ThisVal = 0
        For I = 0 To 9
            If PresetData(Q, I) Then ThisVal = ThisVal + (2 ^ K)
            K = K + 1
        Next I
        ThisVal = ((ThisVal - (0)) * (100.0F / 20000.0F))
        LoadChargeVoltsText = Format(ThisVal, "0.000V")
    End Function

    ''' <summary>
    ''' Gives the same charge voltage as LoadChargeVoltsText, as a number, but for preset PNum
    ''' rather than the selected one.
    ''' </summary>
    Public Function LoadChargeVoltsVal(ByVal PNum As Short) As Single
        Dim I, K As Short
        Dim Q As Short
        Q = 17 + PStart(PNum)
        K = 0
        LoadChargeVoltsVal = 0
        For I = 0 To 9
            If PresetData(Q, I) Then LoadChargeVoltsVal = LoadChargeVoltsVal + (2 ^ K)
            K = K + 1
        Next I
        LoadChargeVoltsVal = ((LoadChargeVoltsVal - (0)) * (100.0F / 20000.0F))
    End Function

    ''' <summary>
    ''' Converts text such as "4.200V" to 840 counts; assigning the quotient to an Integer rounds
    ''' it, so a float result of 839.9999 still stores 840. The loads read the first copied bit as
    ''' 2^0, so round trips depend on Inttobin putting the least significant bit at index 0.
    ''' </summary>
    Public Sub SaveChargeVolts(ByVal Str As String)
        Dim TmpArray(16) As Boolean
        Dim I, K As Short
        Dim Q As Short
        Dim V As Integer
        V = RVal(Trim(Str)) / 0.005F
        TmpArray = Inttobin(V)
        Q = 17 + PStart(PresetSelected)
        K = 0
        For I = 0 To 9
            PresetData(Q, I) = TmpArray(K)
            K = K + 1
        Next I
    End Sub

    ''' <summary>
    ''' Lower discharge-voltage bound per chemistry code, read by LoadDischargeVoltsRange.
    ''' </summary>
    Private Sub SetDischargeVoltsMin()
        DischargeVoltsMinChem(0) = 0.5 'Auto Detect
        DischargeVoltsMinChem(1) = 2.5 'Li-ion
        DischargeVoltsMinChem(2) = 2.5 'Lithium-Poly
        DischargeVoltsMinChem(3) = 2.0 'Lead-Acid
        DischargeVoltsMinChem(4) = 2.5 'A123M1
        DischargeVoltsMinChem(5) = 2.5 'LiFeO
        DischargeVoltsMinChem(6) = 0.5 'NiCd:LiOff 
        DischargeVoltsMinChem(7) = 0.5 'NiMh:LiOff 
        DischargeVoltsMinChem(8) = 1.0 'NiMh-Low2A
        DischargeVoltsMinChem(9) = 2.0 'Super-NiMh:LiOrange
        DischargeVoltsMinChem(10) = 0.5 'User-Defined
        DischargeVoltsMinChem(11) = 0.5 'SLA_800computed default in sub
        DischargeVoltsMinChem(12) = 0.5 'LiPm-3.8v
        DischargeVoltsMinChem(13) = 2.5 'LiNCM 4.35v
        DischargeVoltsMinChem(14) = 0.5 'NiZn
        DischargeVoltsMinChem(15) = 0.5 '16: NiFe
    End Sub
    ''' <summary>
    ''' Upper discharge-voltage bound per chemistry code; the range function raises values below 1
    ''' to 1.
    ''' </summary>
    Private Sub SetDischargeVoltsMax()
        DischargeVoltsMaxChem(0) = 4.0 'Auto Detect
        DischargeVoltsMaxChem(1) = 4.0 'Li-ion
        DischargeVoltsMaxChem(2) = 4.0 'Lithium-Poly
        DischargeVoltsMaxChem(3) = 3.6 'Lead-Acid
        DischargeVoltsMaxChem(4) = 4.0 'A123M1
        DischargeVoltsMaxChem(5) = 4.0 'LiFeO
        DischargeVoltsMaxChem(6) = 1.2 'NiCd:LiOff 
        DischargeVoltsMaxChem(7) = 1.2 'NiMh:LiOff 
        DischargeVoltsMaxChem(8) = 2.0 'NiMh-Low2A
        DischargeVoltsMaxChem(9) = 4.0 'Super-NiMh:LiOrange
        DischargeVoltsMaxChem(10) = 4.0 'User-Defined
        DischargeVoltsMaxChem(11) = 4.0 'SLA_800computed default in sub
        DischargeVoltsMaxChem(12) = 1.7 'LiPm-3.8v
        DischargeVoltsMaxChem(13) = 4.0 'LiNCM 4.35v
        DischargeVoltsMaxChem(14) = 4.0 'NiZn
        DischargeVoltsMaxChem(15) = 4.0 '16: NiFe
    End Sub

    ''' <summary>
    ''' Lists discharge cut-off voltages in 0.01 V steps over all 512 codes of the 9-bit field,
    ''' keeping those within the chemistry's bounds; Li-ion gives 2.50V to 4.00V, 151 entries.
    ''' </summary>
    Public Function LoadDischargeVoltsRange(ByVal PNum As Short) As String()
        Dim DischargeVoltsMax As Single
        Dim DischargeVoltsMin As Single
        Dim I As Short
        Dim J As Short
        Dim ThisVal As Single
        LoadDischargeVoltsRange = New String(2) {}
        ThisVal = 0
        DischargeVoltsMax = DischargeVoltsMaxChem(LoadChemistryVal(PNum))
        DischargeVoltsMin = DischargeVoltsMinChem(LoadChemistryVal(PNum))
        If DischargeVoltsMax < 1 Then DischargeVoltsMax = 1
        J = 0
        For I = 1 To (2 ^ 9)
            If (ThisVal >= (DischargeVoltsMin - 0.0001)) And (ThisVal <= (DischargeVoltsMax + 0.0001)) Then
                ReDim Preserve LoadDischargeVoltsRange(J)
                LoadDischargeVoltsRange.SetValue(Format(ThisVal, "0.00V"), J)
                J = J + 1
            End If
            ThisVal = ThisVal + 0.01F
        Next I
    End Function

    ''' <summary>
    ''' Reads bits 6 to 14 of row 49 of the selected preset at 0.01 V per count; 300 shows as
    ''' "3.00V", and the field tops out at 5.11 V.
    ''' </summary>
    Public Function LoadDischargeVoltsText() As String
        Dim ThisVal As Single
        Dim I, K As Short
        Dim Q As Short
        Q = 49 + PStart(PresetSelected)
        LoadDischargeVoltsText = ""
        K = 0
        ThisVal = 0
        For I = 6 To 14
            If PresetData(Q, I) Then ThisVal = ThisVal + (2 ^ K)
            K = K + 1
        Next I
        ThisVal = ((ThisVal - (0)) * (1.0F / 100.0F))
        LoadDischargeVoltsText = Format(ThisVal, "0.00V")
    End Function

    ''' <summary>
    ''' Numeric form of the discharge cut-off for preset PNum, on the same bits and scale as
    ''' LoadDischargeVoltsText.
    ''' </summary>
    Public Function LoadDischargeVoltsVal(ByVal PNum As Short) As Single
        Dim I, K As Short
        Dim Q As Short
        Q = 49 + PStart(PNum)
        K = 0
        LoadDischargeVoltsVal = 0
        For I = 6 To 14
            If PresetData(Q, I) Then LoadDischargeVoltsVal = LoadDischargeVoltsVal + (2 ^ K)
            K = K + 1
        Next I
        LoadDischargeVoltsVal = (LoadDischargeVoltsVal - (0)) * (1.0F / 100.0F)
    End Function

    ''' <summary>
    ''' When None is True the field is cleared to 0 and Str is ignored; otherwise "3.00V" becomes
    ''' 300 counts.
    ''' </summary>
    Public Sub SaveDischargeVolts(ByVal Str As String, ByVal None As Boolean)
        Dim TmpArray(16) As Boolean
        Dim I, K As Short
        Dim Q As Short
        Dim V As Integer
        Select Case True
            Case None
                V = 0
            Case Else
                V = RVal(Trim(Str)) / 0.01F
        End Select
        TmpArray = Inttobin(V)
        Q = 49 + PStart(PresetSelected)
        K = 0
        For I = 6 To 14
            PresetData(Q, I) = TmpArray(K)
            K = K + 1
        Next I
    End Sub

    ''' <summary>
    ''' Writes a numeric cut-off to preset PNum instead of the selected preset, for callers that
    ''' already hold a value rather than list text; 2.5 becomes 250.
    ''' </summary>
    Public Sub SaveDischargeVoltsVal(ByVal PNum As Short, ByVal V As Single)
        Dim TmpArray(16) As Boolean
        Dim I, K As Short
        Dim Q As Short
        Dim VInt As Integer
        VInt = V / 0.01F
        TmpArray = Inttobin(VInt)
        Q = 49 + PStart(PNum)
        K = 0
        For I = 6 To 14
            PresetData(Q, I) = TmpArray(K)
            K = K + 1
        Next I
    End Sub

    ''' <summary>
    ''' Decodes the 14-bit capacity in row 18, bits 0 to 13, at 5 mAh per count, so the largest
    ''' value shown is 81915 mAh.
    ''' </summary>
    Public Function LoadPackCapacityText() As String
        Dim I, K As Short
        Dim Q As Short
        Dim ThisVal As Single
        Q = 18 + PStart(PresetSelected)
        LoadPackCapacityText = ""
        K = 0
        ThisVal = 0
        For I = 0 To 13
            If PresetData(Q, I) Then ThisVal = ThisVal + (2 ^ K)
            K = K + 1
        Next I
        ThisVal = ((ThisVal - (0)) * 5)
        LoadPackCapacityText = Format(ThisVal, PackCapacityFormat)
    End Function

    ''' <summary>
    ''' Returns the same 5 mAh-per-count capacity as LoadPackCapacityText, as a number, for preset
    ''' PNum.
    ''' </summary>
    Public Function LoadPackCapacityVal(ByVal PNum As Short) As Single
        Dim I, K As Short
        Dim Q As Short
        Q = 18 + PStart(PNum)
        K = 0
        LoadPackCapacityVal = 0
        For I = 0 To 13
            If PresetData(Q, I) Then LoadPackCapacityVal = LoadPackCapacityVal + (2 ^ K)
            K = K + 1
        Next I
        LoadPackCapacityVal = ((LoadPackCapacityVal - (0)) * 5)
    End Function

    Public Sub SavePackCapacity(ByVal Str As String)
        Dim TmpArray(16) As Boolean
        Dim I, K As Short
        Dim Q As Short
        Dim V As Integer
        ' "2200 mAh" parses to 2200 and stores 440 counts; values that are not a multiple of 5 are
        ' rounded to the nearest count.
        V = RVal(Trim(Str)) / 5
        TmpArray = Inttobin(V)
        Q = 18 + PStart(PresetSelected)
        K = 0
        For I = 0 To 13
            PresetData(Q, I) = TmpArray(K)
            K = K + 1
        Next I
    End Sub

    ''' <summary>
    ''' Builds the cell-count choices from 0 ("Auto Detect") up to the smaller of 21 and a limit K;
    ''' with K = 6 the list runs Auto Detect, 1 Cell Only, then 2 to 6 Cells Only.
    ''' </summary>
    Public Function LoadCellsRange(ByVal PNum As Short) As String()
        Dim I As Short
        LoadCellsRange = New String(2) {}
        Dim ThisVal As Single
        Dim K As Short
        Dim Q As Short
        Q = 0
        ThisVal = 0
        ' Presets for which LoadRequireNodesVal returns 1 get a fixed limit of 8; others use the
        ' preset's own unbalanced cell limit.
        If 1 = LoadRequireNodesVal(PNum) Then
            K = 8
        Else
            K = LoadUnbalCellLimitVal(PNum)
        End If
        For I = 1 To (2 ^ 6)
            If (ThisVal >= -0.0001) And (ThisVal <= (21 + 0.0001)) And (ThisVal <= K) Then
                ReDim Preserve LoadCellsRange(Q)
                If ThisVal = 0 Then
                    LoadCellsRange.SetValue(Cells0Str, Q)
                Else
                    LoadCellsRange.SetValue(Format(ThisVal, CellsFormat), Q)
                End If
                Q = Q + 1
            End If
            ThisVal = ThisVal + 1
        Next I
        ' Replaces the plural text at index 1 with the singular so it matches LoadCellsText and
        ' parses back to 1; this needs K of at least 1 so that index 1 exists.
        LoadCellsRange.SetValue("1 Cell Only", 1)
    End Function

    ''' <summary>
    ''' Decodes bits 0 to 5 of row 41 directly as a cell count, with no scale or offset, and chooses
    ''' the wording for 0, 1 and more.
    ''' </summary>
    Public Function LoadCellsText() As String
        Dim ThisVal As Single
        Dim I, K, Q As Short
        Q = 41 + PStart(PresetSelected)
        LoadCellsText = ""
        K = 0
        ThisVal = 0
        For I = 0 To 5
            If PresetData(Q, I) Then ThisVal = ThisVal + (2 ^ K)
            K = K + 1
        Next I
        ThisVal = ((ThisVal * 1) + 0)
        Select Case True
            Case ThisVal = 0 : LoadCellsText = Cells0Str
            Case ThisVal = 1 : LoadCellsText = Format(ThisVal, "0") & " Cell Only"
            Case Else : LoadCellsText = Format(ThisVal, "0") & " Cells Only"
        End Select
    End Function

    ''' <summary>
    ''' Raw cell count for preset PNum, where 0 means auto-detect.
    ''' </summary>
    Public Function LoadCellsVal(ByVal PNum As Short) As Integer
        Dim I, K, Q As Short
        Q = 41 + PStart(PNum)
        K = 0
        LoadCellsVal = 0
        For I = 0 To 5
            If PresetData(Q, I) Then LoadCellsVal = LoadCellsVal + (2 ^ K)
            K = K + 1
        Next I
        LoadCellsVal = ((LoadCellsVal * 1.0F) + 0.0F)
    End Function

    ''' <summary>
    ''' Stores 0 for the auto-detect text, otherwise the parsed count; only six bits are written, so
    ''' counts range 0 to 63.
    ''' </summary>
    Public Sub SaveCells(ByVal Str As String)
        Dim TmpArray(16) As Boolean
        Dim I, K As Short
        Dim Q As Short
        Dim V As Integer
        Select Case True
            Case Str = Cells0Str : V = 0
            Case Else : V = RVal(Trim(Str)) / 1 - 0
        End Select
        TmpArray = Inttobin(V)
        Q = 41 + PStart(PresetSelected)
        K = 0
        For I = 0 To 5
            PresetData(Q, I) = TmpArray(K)
            K = K + 1
        Next I
    End Sub

    ''' <summary>
    ''' Always returns eight entries, "None" and then 2P to 8P, matching every value the 3-bit field
    ''' can hold once the offset of 1 is added.
    ''' </summary>
    Public Function LoadStartPacksRange(ByVal PNum As Short) As String()
        Const Min As Single = 1
        Dim I As Short
        LoadStartPacksRange = New String(2) {}
        Dim ThisVal As Single
        Dim K, Q As Short
        Q = 0
        ThisVal = Min
        If 1 = LoadRequireNodesVal(PNum) Then
            K = 8
        Else
            K = LoadUnbalCellLimitVal(PNum)
        End If
        For I = 1 To (2 ^ 3)
            ReDim Preserve LoadStartPacksRange(Q)
            If ThisVal = 1 Then
                LoadStartPacksRange.SetValue("None", Q)
            Else
                LoadStartPacksRange.SetValue(Format(ThisVal, "0") & "P", Q)
            End If
            Q = Q + 1
            ThisVal = ThisVal + 1
        Next I
    End Function

    ''' <summary>
    ''' Reads bits 8 to 10 of row 26 and adds 1, so a raw 0 shows as "None" and a raw 2 shows as
    ''' "3P".
    ''' </summary>
    Public Function LoadStartPacksText(ByVal PNum As Short) As String
        Dim ThisVal As Single
        Dim I, K, Q As Short
        Q = 26 + PStart(PNum)
        LoadStartPacksText = ""
        K = 0
        ThisVal = 0
        For I = 8 To 10
            If PresetData(Q, I) Then ThisVal = ThisVal + (2 ^ K)
            K = K + 1
        Next I
        ThisVal = ((ThisVal * 1) + 1)
        Select Case True
            Case ThisVal = 1 : LoadStartPacksText = "None"
            Case Else : LoadStartPacksText = Format(ThisVal, "0") & "P"
        End Select
    End Function

    ''' <summary>
    ''' Returns the pack count with the offset applied, so 1 means none.
    ''' </summary>
    Public Function LoadStartPacksVal(ByVal PNum As Short) As Integer
        Dim I, K, Q As Short
        Q = 26 + PStart(PNum)
        K = 0
        LoadStartPacksVal = 0
        For I = 8 To 10
            If PresetData(Q, I) Then LoadStartPacksVal = LoadStartPacksVal + (2 ^ K)
            K = K + 1
        Next I
        LoadStartPacksVal = ((LoadStartPacksVal * 1.0F) + 1.0F)
    End Function

    ''' <summary>
    ''' Removes the offset of 1 before storing, so "3P" writes 2 and "None" writes 0, into preset
    ''' PNum rather than the selected one.
    ''' </summary>
    Public Sub SaveStartPacks(ByVal Str As String, ByVal PNum As Short)
        Dim TmpArray(16) As Boolean
        Dim I, K As Short
        Dim Q As Short
        Dim V As Integer
        Select Case True
            Case Str = "None" : V = 0
            Case Else : V = (RVal(Trim(Str)) / 1) - 1
        End Select
        TmpArray = Inttobin(V)
        Q = 26 + PStart(PNum)
        K = 0
        For I = 8 To 10
            PresetData(Q, I) = TmpArray(K)
            K = K + 1
        Next I
    End Sub

    ''' <summary>
    ''' Lists the five termination modes; each index is the code stored in bits 6 to 9 of row 19.
    ''' </summary>
    Public Function LoadTermModeRange() As String()
        LoadTermModeRange = New String(4) {}
        LoadTermModeRange(0) = "None"
        LoadTermModeRange(1) = TermMode1Str
        LoadTermModeRange(2) = TermMode2Str
        LoadTermModeRange(3) = TermMode3Str
        LoadTermModeRange(4) = TermMode4Str
    End Function

    ''' <summary>
    ''' Any decoded code above 4 shows as "Unknown" and also sets PresetErrorText, so reading a bad
    ''' preset reports the error.
    ''' </summary>
    Public Function LoadTermModeText() As String
        Dim ThisVal As Single
        Dim I, K, Q As Short
        Q = 19 + PStart(PresetSelected)
        LoadTermModeText = ""
        K = 0
        ThisVal = 0
        For I = 6 To 9
            If PresetData(Q, I) Then ThisVal = ThisVal + (2 ^ K)
            K = K + 1
        Next I
        Select Case True
            Case ThisVal = 0 : LoadTermModeText = "None"
            Case ThisVal = 1 : LoadTermModeText = TermMode1Str
            Case ThisVal = 2 : LoadTermModeText = TermMode2Str
            Case ThisVal = 3 : LoadTermModeText = TermMode3Str
            Case ThisVal = 4 : LoadTermModeText = TermMode4Str
            Case Else
                LoadTermModeText = "Unknown"
                PresetErrorText = "Unknown Termination Mode"
        End Select
    End Function

    ''' <summary>
    ''' Returns the raw 4-bit code (0 to 15) without checking it against the five known modes.
    ''' </summary>
    Public Function LoadTermModeVal(ByVal PNum As Short) As Integer
        Dim I, K, Q As Short
        Q = 19 + PStart(PNum)
        K = 0
        LoadTermModeVal = 0
        For I = 6 To 9
            If PresetData(Q, I) Then LoadTermModeVal = LoadTermModeVal + (2 ^ K)
            K = K + 1
        Next I
    End Function

    ''' <summary>
    ''' Unrecognised text stores 15 and sets PresetErrorText, so it later decodes as "Unknown" and
    ''' is reported again.
    ''' </summary>
    Public Sub SaveTermMode(ByVal Str As String)
        Dim TmpArray(16) As Boolean
        WriteLogBox("SaveTermMode " & Str)
        Dim I, K As Short
        Dim Q As Short
        Dim V As Integer
        Select Case True
            Case Str = "None" : V = 0
            Case Str = TermMode1Str : V = 1
            Case Str = TermMode2Str : V = 2
            Case Str = TermMode3Str : V = 3
            Case Str = TermMode4Str : V = 4
            Case Else : V = 15 : PresetErrorText = "Unknown Termination Mode"
        End Select
        TmpArray = Inttobin(V)
        Q = 19 + PStart(PresetSelected)
        K = 0
        For I = 6 To 9
            PresetData(Q, I) = TmpArray(K)
            K = K + 1
        Next I
    End Sub

    ''' <summary>
    ''' Lists safety maximum voltages from 0 to 3.90 V in 0.02 V steps, 196 entries, with 0 shown as
    ''' "None"; the stored field could hold up to 5.10 V.
    ''' </summary>
    Public Function LoadSafetyChgMaxRange() As String()
        Dim I, J As Short
        LoadSafetyChgMaxRange = New String(2) {}
        Dim ThisVal As Single
        J = 0
        ThisVal = 0.0
        For I = 1 To (2 ^ 8)
            If (ThisVal >= -0.0001) And (ThisVal <= (3.9F + 0.0001)) Then
                ReDim Preserve LoadSafetyChgMaxRange(J)
                If ThisVal = 0 Then
                    LoadSafetyChgMaxRange(J) = "None"
                Else
                    LoadSafetyChgMaxRange(J) = Format(ThisVal, "0.00V")
                End If
                J = J + 1
            End If
            ThisVal = ThisVal + SafetyChgMaxStp
        Next
    End Function

    ''' <summary>
    ''' Decodes bits 0 to 7 of row 1 at 0.02 V per count; 180 shows as "3.60V" and 0 as "None".
    ''' </summary>
    Public Function LoadSafetyChgMaxText() As String
        Dim ThisVal As Single
        Dim I, K As Short
        Dim Q As Short
        Q = 1 + PStart(PresetSelected)
        LoadSafetyChgMaxText = ""
        K = 0
        ThisVal = 0
        For I = 0 To 7
            If PresetData(Q, I) Then ThisVal = ThisVal + (2 ^ K)
            K = K + 1
        Next I
        ThisVal = ((ThisVal - (0)) * SafetyChgMaxStp)
        If ThisVal = 0 Then
            LoadSafetyChgMaxText = "None"
        Else
            LoadSafetyChgMaxText = Format(ThisVal, "0.00V")
        End If
    End Function

    ''' <summary>
    ''' Numeric safety maximum for preset PNum in volts, where 0 means no limit.
    ''' </summary>
    Public Function LoadSafetyChgMaxVal(ByVal PNum As Short) As Single
        Dim I, K As Short
        Dim Q As Short
        Q = 1 + PStart(PNum)
        K = 0
        LoadSafetyChgMaxVal = 0
        For I = 0 To 7
            If PresetData(Q, I) Then LoadSafetyChgMaxVal = LoadSafetyChgMaxVal + (2 ^ K)
            K = K + 1
        Next I
        LoadSafetyChgMaxVal = ((LoadSafetyChgMaxVal - (0)) * SafetyChgMaxStp)
    End Function

    ''' <summary>
    ''' The None flag or the text "None" stores 0; otherwise "3.60V" divided by 0.02 rounds to 180
    ''' counts.
    ''' </summary>
    Public Sub SaveSafetyChgMax(ByVal Str As String, ByVal None As Boolean)
        Dim TmpArray(16) As Boolean
        Dim I, K As Short
        Dim Q As Short
        Dim V As Integer
        Select Case True
            Case None : V = 0
            Case Str = "None" : V = 0
            Case Else : V = RVal(Trim(Str)) / SafetyChgMaxStp
        End Select
        TmpArray = Inttobin(V)
        Q = 1 + PStart(PresetSelected)
        K = 0
        For I = 0 To 7
            PresetData(Q, I) = TmpArray(K)
            K = K + 1
        Next I
    End Sub

    ''' <summary>
    ''' Lists cell-difference limits from 0 to 350 mV in 10 mV steps, 36 entries, although the 6-bit
    ''' field can hold up to 630 mV.
    ''' </summary>
    Public Function LoadSafetyChgDiffRange() As String()
        Dim I, J As Short
        Dim ThisVal As Single
        LoadSafetyChgDiffRange = New String(2) {}
        J = 0
        ThisVal = 0.0
        For I = 1 To (2 ^ 6)
            If (ThisVal >= -0.0001) And (ThisVal <= (350 + 0.0001)) Then
                ReDim Preserve LoadSafetyChgDiffRange(J)
                LoadSafetyChgDiffRange(J) = Format(ThisVal, "0mV")
                J = J + 1
            End If
            ThisVal = ThisVal + 10
        Next
    End Function
    ''' <summary>
    ''' Reads bits 10 to 15 of row 19, next to the termination mode in bits 6 to 9, at 10 mV per
    ''' count; 5 shows as "50mV".
    ''' </summary>
    Public Function LoadSafetyChgDiffText() As String
        Dim ThisVal As Single
        Dim I, K As Short
        Dim Q As Short
        Q = 19 + PStart(PresetSelected)
        LoadSafetyChgDiffText = ""
        K = 0
        ThisVal = 0
        For I = 10 To 15
            If PresetData(Q, I) Then ThisVal = ThisVal + (2 ^ K)
            K = K + 1
        Next I
        ThisVal = ((ThisVal - (0)) * 10)
        LoadSafetyChgDiffText = Format(ThisVal, "0mV")
    End Function

    ''' <summary>
    ''' Millivolt value of the same field for preset PNum.
    ''' </summary>
    Public Function LoadSafetyChgDiffVal(ByVal PNum As Short) As Single
        Dim I, K As Short
        Dim Q As Short
        Q = 19 + PStart(PNum)
        Dim CompStr As String = ""
        K = 0
        LoadSafetyChgDiffVal = 0
        For I = 10 To 15
            If PresetData(Q, I) Then LoadSafetyChgDiffVal = LoadSafetyChgDiffVal + (2 ^ K)
            K = K + 1
        Next I
        LoadSafetyChgDiffVal = ((LoadSafetyChgDiffVal - (0)) * 10)
    End Function

    ''' <summary>
    ''' When None is True the field is cleared to 0; otherwise "50mV" stores 5 counts.
    ''' </summary>
    Public Sub SaveSafetyChgDiff(ByVal Str As String, ByVal None As Boolean)
        Dim TmpArray(16) As Boolean
        Dim I, K As Short
        Dim Q As Short
        Dim V As Integer
        Select Case True
            Case None : V = 0
            Case Else : V = RVal(Trim(Str)) / 10
        End Select
        TmpArray = Inttobin(V)
        Q = 19 + PStart(PresetSelected)
        K = 0
        For I = 10 To 15
            PresetData(Q, I) = TmpArray(K)
            K = K + 1
        Next I
    End Sub

    ''' <summary>
    ''' Lists discharge currents from 10 mA up to 40 A, stopping before the next step would exceed
    ''' LoadMaxAmpsVal for the preset. Steps are 0.01 A (shown in mA) below 1 A and 0.25 A from
    ''' there on; with a 5 A maximum that gives 10mA to 990mA, then 1.00A to 5.00A.
    ''' </summary>
    Public Function LoadDischargeAmpsRange(ByVal PNum As Short) As String()
        Dim ThisVal As Single
        LoadDischargeAmpsRange = New String(2) {}
        Dim I, J As Short
        J = 0
        ThisVal = 0
        For I = 1 To (2 ^ 9)
            If (ThisVal >= 0.0099F) And (ThisVal <= 40.0001) Then
                ReDim Preserve LoadDischargeAmpsRange(J)
                If ThisVal < 0.99999 Then
                    LoadDischargeAmpsRange.SetValue(Format((ThisVal * 1000), "0mA"), J)
                Else
                    LoadDischargeAmpsRange.SetValue(Format(ThisVal, "0.00A"), J)
                End If
                J = J + 1
            End If
            ' The 0.99999 test allows for 0.01 summed 100 times landing just under 1, so the
            ' switch to 0.25 A steps and amp formatting happens at 1.00A.
            If ThisVal < 0.99999 Then
                If (ThisVal + 0.01F) > LoadMaxAmpsVal(PNum) Then Exit For
                ThisVal = ThisVal + 0.01F
            Else
                If (ThisVal + 0.25F) > LoadMaxAmpsVal(PNum) Then Exit For
                ThisVal = ThisVal + 0.25F
            End If
        Next
    End Function
    ''' <summary>
    ''' Decodes the 9-bit current in row 24 on two scales: raw values below 100 are 0.01 A each,
    ''' shown in mA (50 shows as "500mA"), and higher values are 1 A plus 0.25 A per count above 100
    ''' (104 shows as "2.00A"), up to 103.75 A at 511.
    ''' </summary>
    Public Function LoadDischargeAmpsText() As String
        Dim ThisVal As Single
        Dim I, K As Short
        Dim Q As Short
        Q = 24 + PStart(PresetSelected)
        LoadDischargeAmpsText = ""
        K = 0
        ThisVal = 0
        For I = 0 To 8
            If PresetData(Q, I) Then ThisVal = ThisVal + (2 ^ K)
            K = K + 1
        Next I
        If ThisVal < 100 Then
            ThisVal = (ThisVal - 0) * 0.01F
            LoadDischargeAmpsText = Format((ThisVal * 1000), "0mA")
        Else
            ThisVal = 1 + ((ThisVal - 100) * 0.25F)
            LoadDischargeAmpsText = Format(ThisVal, "0.00A")
        End If
    End Function

    ''' <summary>
    ''' Uses the same two-part scale for preset PNum; the boundary test is &lt;= 100 here but &lt;
    ''' 100 in the Text function, and raw 100 gives 1 A either way.
    ''' </summary>
    Public Function LoadDischargeAmpsVal(ByVal PNum As Short) As Single
        Dim I, K As Short
        Dim Q As Short
        Q = 24 + PStart(PNum)
        K = 0
        LoadDischargeAmpsVal = 0
        For I = 0 To 8
            If PresetData(Q, I) Then LoadDischargeAmpsVal = LoadDischargeAmpsVal + (2 ^ K)
            K = K + 1
        Next I
        If LoadDischargeAmpsVal <= 100 Then
            LoadDischargeAmpsVal = ((LoadDischargeAmpsVal - 0) * 0.01F)
        Else
            LoadDischargeAmpsVal = 1 + ((LoadDischargeAmpsVal - 100) * 0.25F)
        End If
    End Function
End Class
