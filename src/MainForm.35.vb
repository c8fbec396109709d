' Converts charger preset settings between display strings, numbers and bit fields packed into the
' shared Boolean grid PresetData. Each setting sits at a fixed row offset from PStart(preset) and
' a fixed run of columns, and the first column of the run is read as bit 0. A setting has up to
' four members. A Range function lists the choices for a picker, Text and Val functions decode the
' stored code, and a Save sub encodes a chosen string through Inttobin back into the same columns.
' Text and most Save members act on PresetSelected, while Val members, SaveVersion and
' SaveEndDischargeVal take an explicit preset number.
Option Strict Off
Option Explicit On
Partial Public Class MainForm
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Used below only as the Case label for cool-down code 14; its value is 14.0, so it matches
    ''' that code exactly.
    ''' </summary>
    Private Const B1MaxAmpsMax As Single = 14.0#

    ''' <summary>
    ''' Display strings shared by the Range, Text and Save members. Save compares against them by
    ''' exact string match, so editing one changes both what is shown and what is accepted.
    ''' </summary>
    Private Const AutoAmpsMode0Str As String = "Fuel Based"
    Private Const AutoAmpsMode1Str As String = "Fuel / I.R. Based"
    Private Const AutoAmpsMode2Str As String = "I.R. Based"
    Private Const EndDischarge0Str As String = "Charge"
    Private Const EndDischarge1Str As String = "Discharge"
    ''' <summary>
    ''' The number in each CoolDown constant name is the stored 4-bit code, not the minutes;
    ''' CoolDown11Str is code 11 and reads 15 min. Codes 3, 5 and 10 use inline literals instead.
    ''' </summary>
    Private Const CoolDown1Str As String = "1 min"
    Private Const CoolDown2Str As String = "2 min"
    Private Const CoolDown4Str As String = "4 min"
    Private Const CoolDown6Str As String = "6 min"
    Private Const CoolDown7Str As String = "7 min"
    Private Const CoolDown8Str As String = "8 min"
    Private Const CoolDown9Str As String = "9 min"
    Private Const CoolDown11Str As String = "15 min"
    Private Const CoolDown12Str As String = "30 min"
    Private Const CoolDown13Str As String = "60 min"
    Private Const CoolDown14Str As String = "120 min"
    Private Const CoolDown15Str As String = "180 min"

    ''' <summary>
    ''' Format pattern with a literal V prefix, so 1.05 formats as V1.05; SaveVersion strips that V
    ''' again when parsing.
    ''' </summary>
    Private Const VersionFormat As String = "V0.00"

#Region "Presets"

#Region "General"
#Region "Auto Amps Mode"
    ''' <summary>
    ''' Encodes the chosen mode string as code 0, 1 or 2 into columns 0 to 2 of row 43 of the
    ''' selected preset; an unknown string stores 0 and records an error.
    ''' </summary>
    Public Sub SaveAutoAmpsMode(ByVal Str As String)
        Dim Binary(16) As Boolean
        Dim Value As Integer
        Dim Row As Short
        Dim Col As Short

        Select Case Str
            Case AutoAmpsMode0Str
                Value = 0
            Case AutoAmpsMode1Str
                Value = 1
            Case AutoAmpsMode2Str
                Value = 2
            Case Else
                Value = 0
                ' Records the problem in the shared PresetErrorText; nothing in this class clears
                ' it.
                PresetErrorText = "Unknown Auto Amps"
        End Select
        ' Binary index 0 is written to the lowest column, matching the loaders below, which weight
        ' that column as 2^0; only indexes 0 to 2 are copied here.
        Binary = Inttobin(Value)

        ' Row 43 of a preset block is shared: columns 0-2 hold this mode, column 12 Zero Charge
        ' and column 13 Require Nodes. Each saver therefore writes only its own columns.
        Row = 43 + PStart(PresetSelected)
        Col = 0
        For JCol As Short = 0 To 2
            PresetData(Row, JCol) = Binary(Col)
            Col = Col + 1
        Next
    End Sub
#End Region
#Region "Zero Charge"
    ''' <summary>
    ''' The list index equals the stored code, so the picker position and the bit value agree.
    ''' </summary>
    Public Function LoadZeroChargeRange() As String()
        ReDim Preserve LoadZeroChargeRange(1)

        LoadZeroChargeRange(0) = "No"
        LoadZeroChargeRange(1) = "Yes"
    End Function
    ''' <summary>
    ''' Decodes the Zero Charge flag from column 12 of row 43 of the selected preset. With a single
    ''' column Work can only be 0 or 1, so the Unknown branch is reached only if the column range is
    ''' widened.
    ''' </summary>
    Public Function LoadZeroChargeText() As String
        Dim IRow As Short
        Dim Col As Short
        Dim Work As Single

        IRow = 43 + PStart(PresetSelected)
        LoadZeroChargeText = ""
        Col = 0
        Work = 0
        ' One-column loop in the same shape as the multi-bit decoders; Col stays 0, so the bit
        ' weighs 2^0 = 1.
        For JCol As Short = 12 To 12
            If PresetData(IRow, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next

        Select Case Work
            Case 0
                LoadZeroChargeText = "No"
            Case 1
                LoadZeroChargeText = "Yes"
            Case Else
                LoadZeroChargeText = "Unknown"
                PresetErrorText = "Unknown Zero Charge"
        End Select
    End Function
    ''' <summary>
    ''' Same decode as LoadZeroChargeText but for any preset PNum, returning 0 or 1 instead of text.
    ''' </summary>
    Public Function LoadZeroChargeVal(ByVal PNum As Short) As Integer
        Dim Row As Short
        Dim Col As Short

        Row = 43 + PStart(PNum)
        Col = 0
        LoadZeroChargeVal = 0
        For JCol As Short = 12 To 12
            If PresetData(Row, JCol) = True Then _
                LoadZeroChargeVal = LoadZeroChargeVal + 2 ^ Col
            Col = Col + 1
        Next
    End Function
    ''' <summary>
    ''' Writes 1 for Yes and 0 for No or any other string into column 12 of row 43; only Binary(0)
    ''' is copied.
    ''' </summary>
    Public Sub SaveZeroCharge(ByVal Str As String)
        Dim Binary(16) As Boolean
        Dim Value As Integer
        Dim Row As Short
        Dim Col As Short

        Select Case Str
            Case "No"
                Value = 0
            Case "Yes"
                Value = 1
            Case Else
                Value = 0
                PresetErrorText = "Unknown Zero Charge"
        End Select
        Binary = Inttobin(Value)

        Row = 43 + PStart(PresetSelected)
        Col = 0
        For JCol As Short = 12 To 12
            PresetData(Row, JCol) = Binary(Col)
            Col = Col + 1
        Next
    End Sub
#End Region
#Region "Max Amps"
    Public Function LoadMaxAutoAmpsRange(ByVal PNum As Short) As String()
        Dim ICnt As Short
        Dim Max As Single
        Dim Work As Single
        ReDim Preserve LoadMaxAutoAmpsRange(1)

        Work = 0.0#
        Max = LoadMaxAmpsVal(PNum)
        ' Clamping to 1 keeps 250mA, 500mA and 1A in the list, so the initial two-element ReDim is
        ' always overwritten.
        If Max < 1 Then Max = 1
        ICnt = 0
        For I As Short = 0 To 31
            Select Case I
                Case 0
                    Work = 0.25
                Case 1
                    Work = 0.5
                Case Else
                    Work = 0 + (I - 1) * 1
            End Select
            ' The 0.000001 margin absorbs Single rounding so a value equal to Max is still kept.
            If Work >= -0.000001 And Work <= Max + 0.000001 Then
                ReDim Preserve LoadMaxAutoAmpsRange(ICnt)
                ' Sub-amp values are shown in milliamps, 0.5 * 1000 giving 500mA, matching the
                ' strings SaveMaxAutoAmps recognises.
                If Work < 1 Then
                    LoadMaxAutoAmpsRange.SetValue(Format(Work * 1000, "0mA"), ICnt)
                Else
                    LoadMaxAutoAmpsRange.SetValue(Format(Work, "0A"), ICnt)
                End If
                ICnt = ICnt + 1
            End If
        Next I
    End Function
    ''' <summary>
    ''' Decodes bits 0-4 of row 44 of the selected preset: code 0 is 250mA, 1 is 500mA, and any
    ''' higher code n is n - 1 amps. So code 6 reads 5A and code 31 reads 30A.
    ''' </summary>
    Public Function LoadMaxAutoAmpsText() As String
        Dim IRow As Short
        Dim Col As Short
        Dim Work As Single

        IRow = 44 + PStart(PresetSelected)
        LoadMaxAutoAmpsText = ""
        Col = 0
        Work = 0
        For JCol As Short = 0 To 4
            If PresetData(IRow, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next

        Select Case Work
            Case 0
                LoadMaxAutoAmpsText = "250mA"
            Case 1
                LoadMaxAutoAmpsText = "500mA"
            Case Else
                ' Subtracts the two milliamp codes so code 2 becomes 1A; the zero offset and the
                ' 1.0 step leave the value unchanged.
                Work = Work - 1 - 0
                Work = Work * 1.0#
                LoadMaxAutoAmpsText = Format(Work, "0A")
        End Select
    End Function
    ''' <summary>
    ''' Numeric twin of LoadMaxAutoAmpsText for preset PNum, returning amps as a Single; code 0
    ''' gives 0.25 and code 11 gives 10.
    ''' </summary>
    Public Function LoadMaxAutoAmpsVal(ByVal PNum As Short) As Single
        Dim Row As Short
        Dim Col As Short
        Dim Work As Single

        Row = 44 + PStart(PNum)
        Col = 0
        LoadMaxAutoAmpsVal = 0.0#
        Work = 0.0#
        For JCol As Short = 0 To 4
            If PresetData(Row, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next

        Select Case Work
            Case 0
                LoadMaxAutoAmpsVal = 0.25
            Case 1
                LoadMaxAutoAmpsVal = 0.5
            Case Else
                LoadMaxAutoAmpsVal = (Work - 1 - 0) * 1.0#
        End Select
    End Function
    ''' <summary>
    ''' Inverse of LoadMaxAutoAmpsText: the two milliamp strings map to codes 0 and 1, and any other
    ''' string is taken as whole amps plus 1, so 5A is stored as 6.
    ''' </summary>
    Public Sub SaveMaxAutoAmps(ByVal Str As String, ByVal None As Boolean)
        Dim Binary(16) As Boolean
        Dim Value As Integer
        Dim Row As Short
        Dim Col As Short

        Select Case Str
            Case "250mA"
                Value = 0
            Case "500mA"
                Value = 1
            Case Else
                ' With Option Strict Off, assigning this Double to an Integer rounds it. Only
                ' Binary(0) to Binary(4) are then written, the field's 5-bit width.
                Value = RVal(Trim(Str)) / 1# + 1#
        End Select
        Binary = Inttobin(Value)

        Row = 44 + PStart(PresetSelected)
        Col = 0
        For JCol As Short = 0 To 4
            PresetData(Row, JCol) = Binary(Col)
            Col = Col + 1
        Next
    End Sub
#End Region
#Region "Version"
    ''' <summary>
    ''' Lists versions V1.00 to V1.31 in steps of 0.01, one per 5-bit code, so the list index equals
    ''' the stored code.
    ''' </summary>
    Public Function LoadVersionRange() As String()
        Dim Work As Single
        Dim ICnt As Short
        ReDim Preserve LoadVersionRange(1)

        Work = 1
        ICnt = 0
        For I As Short = 1 To 32
            ' Work is accumulated in Single steps, so both bounds carry a 0.000001 margin to keep
            ' the first and last values.
            If Work >= 1 - 0.000001 And Work <= 1.31! + 0.000001 Then
                ReDim Preserve LoadVersionRange(ICnt)
                LoadVersionRange(ICnt) = Format(Work, VersionFormat)
                ICnt = ICnt + 1
            End If
            Work = Work + 0.01!
        Next
    End Function
    ''' <summary>
    ''' Returns 1 plus 0.01 times the 5-bit code from row 46, columns 0-4, of preset PNum; code 5
    ''' gives 1.05.
    ''' </summary>
    Public Function LoadVersionVal(ByVal PNum As Short) As Single
        Dim IRow As Short
        Dim Col As Short
        Dim Work As Single

        IRow = 46 + PStart(PNum)
        LoadVersionVal = 0.0#
        Col = 0
        Work = 0
        For JCol As Short = 0 To 4
            If PresetData(IRow, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next
        LoadVersionVal = 1.0! + Work * 0.01!
    End Function
    ''' <summary>
    ''' Same decode as LoadVersionVal, formatted with VersionFormat, so code 5 gives V1.05.
    ''' </summary>
    Public Function LoadVersionText(ByVal PNum As Short) As String
        Dim IRow As Short
        Dim Col As Short
        Dim Work As Single

        IRow = 46 + PStart(PNum)
        LoadVersionText = ""
        Col = 0
        Work = 0
        For JCol As Short = 0 To 4
            If PresetData(IRow, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next
        Work = 1.0! + Work * 0.01!
        LoadVersionText = Format(Work, VersionFormat)
    End Function
    ''' <summary>
    ''' Parses a version string into its 5-bit code for preset PNum; None forces code 0, which
    ''' LoadVersionVal reads as 1.00.
    ''' </summary>
    Public Sub SaveVersion(ByVal Str As String, ByVal PNum As Short, ByVal None As Boolean)
        Dim Binary(16) As Boolean
        Dim Value As Integer
        Dim Row As Short
        Dim Col As Short

        ' Select Case True takes the first branch whose expression is True, so None wins over any
        ' string.
        Select Case True
            Case None
                Value = 0
            ' Without a V (compared case-insensitively) the whole string is parsed, since Mid(Str,
            ' 1) returns the full string.
            Case InStr(Str, "V", CompareMethod.Text) = 0
                Value = (RVal(Mid(Str, 1)) - 1) / 0.01!
            Case True
                ' With a V, the text from the second character is parsed, which relies on the V
                ' being first. V1.05 yields 1.05, and (1.05 - 1) / 0.01 is about 5, rounded to 5
                ' on assignment to Integer.
                Value = (RVal(Mid(Str, 2)) - 1) / 0.01!
        End Select
        Binary = Inttobin(Value)

        Row = 46 + PStart(PNum)
        Col = 0
        For JCol As Short = 0 To 4
            PresetData(Row, JCol) = Binary(Col)
            Col = Col + 1
        Next
    End Sub
#End Region
#End Region
#Region "Charge"
#Region "Start Auto Amps"
    Public Function LoadStartAutoAmpsRange(ByVal PNum As Short) As String()
        Dim ICnt As Short
        Dim Max As Single
        Dim Work As Single
        ReDim Preserve LoadStartAutoAmpsRange(1)

        ' Max falls back to 1 when the preset's max amps is below 1, so 1A is always within range.
        Max = LoadMaxAmpsVal(PNum) : If Max < 1 Then Max = 1
        ICnt = 0
        For I As Short = 1 To 32
            Select Case True
                Case I = 1
                    Work = 0.05
                Case I = 2
                    Work = BalanceStartVoltsStp
                Case I = 3
                    Work = 0.25
                Case I = 4
                    Work = 0.5
                Case Else
                    Work = 0 + (I - 4) * 1
            End Select
            If Work >= -0.000001 And Work <= Max + 0.000001 Then
                ReDim Preserve LoadStartAutoAmpsRange(ICnt)
                If Work < 1 Then
                    LoadStartAutoAmpsRange.SetValue(Format(Work * 1000, "0mA"), ICnt)
                Else
                    LoadStartAutoAmpsRange.SetValue(Format(Work, "0A"), ICnt)
                End If
                ICnt = ICnt + 1
            End If
        Next I


    End Function
    ''' <summary>
    ''' Decodes bits 5-9 of row 44, which share the row with max auto amps in bits 0-4. Codes 0 to 3
    ''' are fixed milliamp strings and code n above 3 is n - 3 amps, so code 5 reads 2A and code 31
    ''' reads 28A.
    ''' </summary>
    Public Function LoadStartAutoAmpsText() As String
        Dim IRow As Short
        Dim Col As Short
        Dim Work As Single


        IRow = 44 + PStart(PresetSelected)
        LoadStartAutoAmpsText = ""
        Col = 0
        Work = 0
        ' Col restarts at 0, so JCol 5 is bit 0 of this field and JCol 9 is bit 4.
        For JCol As Short = 5 To 9
            If PresetData(IRow, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next

        Select Case Work
            Case 0
                LoadStartAutoAmpsText = "50mA"
            Case 1
                LoadStartAutoAmpsText = "100mA"
            Case 2
                LoadStartAutoAmpsText = "250mA"
            Case 3
                LoadStartAutoAmpsText = "500mA"
            Case Else
                Work = Work - 3 - 0
                Work = Work * 1.0#
                LoadStartAutoAmpsText = Format(Work, "0A")
        End Select

    End Function
    ''' <summary>
    ''' Numeric twin of LoadStartAutoAmpsText for preset PNum. Code 1 returns BalanceStartVoltsStp,
    ''' the same value LoadStartAutoAmpsRange uses for its second entry.
    ''' </summary>
    Public Function LoadStartAutoAmpsVal(ByVal PNum As Short) As Single
        Dim Row As Short
        Dim Col As Short
        Dim Work As Single


        Row = 44 + PStart(PNum)
        Col = 0
        LoadStartAutoAmpsVal = 0.0#
        Work = 0.0#
        For JCol As Short = 5 To 9
            If PresetData(Row, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next

        Select Case Work
            Case 0
                LoadStartAutoAmpsVal = 0.05
            Case 1
                LoadStartAutoAmpsVal = BalanceStartVoltsStp
            Case 2
                LoadStartAutoAmpsVal = 0.25
            Case 3
                LoadStartAutoAmpsVal = 0.5
            Case Else
                ' Code n above 3 gives n - 3 amps, so code 4 is 1A, following 500mA at code 3.
                LoadStartAutoAmpsVal = (Work - 3 - 0) * 1.0#
        End Select

    End Function
    ''' <summary>
    ''' Inverse of LoadStartAutoAmpsText, writing columns 5-9 of row 44 of the selected preset. None
    ''' or 50mA gives 0, and whole amps are stored as amps plus 3, so 2A becomes 5.
    ''' </summary>
    Public Sub SaveStartAutoAmps(ByVal Str As String, ByVal None As Boolean)
        Dim Binary(16) As Boolean
        Dim Value As Integer
        Dim Row As Short
        Dim Col As Short


        Select Case True
            Case None
                Value = 0
            Case Str = "50mA"
                Value = 0
            Case Str = "100mA"
                Value = 1
            Case Str = "250mA"
                Value = 2
            Case Str = "500mA"
                Value = 3
            Case Else
                Value = RVal(Trim(Str)) / 1# + 3#
        End Select
        Binary = Inttobin(Value)

        Row = 44 + PStart(PresetSelected)
        Col = 0
        ' Writing only columns 5 to 9 leaves the max auto amps bits in columns 0 to 4 of the same
        ' row intact.
        For JCol As Short = 5 To 9
            PresetData(Row, JCol) = Binary(Col)
            Col = Col + 1
        Next

    End Sub
#End Region
#Region "Require Nodes"
    Public Function LoadRequireNodesRange() As String()
        ReDim Preserve LoadRequireNodesRange(1)

        LoadRequireNodesRange(0) = "No"
        LoadRequireNodesRange(1) = "Yes"
    End Function
    ''' <summary>
    ''' Decodes the Require Nodes flag from column 13 of row 43 of the selected preset, next to Zero
    ''' Charge in column 12.
    ''' </summary>
    Public Function LoadRequireNodesText() As String
        Dim IRow As Short
        Dim Col As Short
        Dim Work As Single

        IRow = 43 + PStart(PresetSelected)
        LoadRequireNodesText = ""
        Col = 0
        Work = 0
        For JCol As Short = 13 To 13
            If PresetData(IRow, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next

        Select Case Work
            Case 0
                LoadRequireNodesText = "No"
            Case 1
                LoadRequireNodesText = "Yes"
            Case Else
                LoadRequireNodesText = "Unknown"
                PresetErrorText = "Unknown Require Nodes"
        End Select
    End Function
    ''' <summary>
    ''' PNum is declared ByRef but only read, so the caller's value is not changed; the result is 0
    ''' or 1.
    ''' </summary>
    Public Function LoadRequireNodesVal(ByRef PNum As Short) As Single
        Dim Row As Short
        Dim Col As Short

        Row = 43 + PStart(PNum)
        Col = 0
        LoadRequireNodesVal = 0.0#
        For JCol As Short = 13 To 13
            If PresetData(Row, JCol) = True Then _
                LoadRequireNodesVal = LoadRequireNodesVal + 2 ^ Col
            Col = Col + 1
        Next
    End Function
    ''' <summary>
    ''' Writes Yes as 1 and anything else as 0 to column 13 of row 43, leaving column 12 alone.
    ''' </summary>
    Public Sub SaveRequireNodes(ByVal Str As String)
        Dim Binary(16) As Boolean
        Dim Value As Integer
        Dim Row As Short
        Dim Col As Short

        Select Case Str
            Case "No"
                Value = 0
            Case "Yes"
                Value = 1
            Case Else
                Value = 0
                PresetErrorText = "Unknown Require Nodes"
        End Select
        Binary = Inttobin(Value)

        Row = 43 + PStart(PresetSelected)
        Col = 0
        For JCol As Short = 13 To 13
            PresetData(Row, JCol) = Binary(Col)
            Col = Col + 1
        Next
    End Sub
#End Region
#Region "Store Chg/Dsch"
    Public Function LoadStoreChgDschRange() As String()
        ReDim Preserve LoadStoreChgDschRange(1)

        LoadStoreChgDschRange(0) = "No"
        LoadStoreChgDschRange(1) = "Yes"
    End Function
    ''' <summary>
    ''' Decodes column 12 of row 23 of the selected preset; row 23 also holds End with Discharge in
    ''' column 14.
    ''' </summary>
    Public Function LoadStoreChgDschText() As String
        Dim IRow As Short
        Dim Col As Short
        Dim Work As Single

        IRow = 23 + PStart(PresetSelected)
        LoadStoreChgDschText = ""
        Col = 0
        Work = 0
        For JCol As Short = 12 To 12
            If PresetData(IRow, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next

        Select Case Work
            Case 0
                LoadStoreChgDschText = "No"
            Case 1
                LoadStoreChgDschText = "Yes"
            Case Else
                LoadStoreChgDschText = "Unknown"
                PresetErrorText = "Unknown Store Chg/Dsch"
        End Select
    End Function
    ''' <summary>
    ''' Returns the column 12 bit of row 23 for preset PNum as 0 or 1 in a Single.
    ''' </summary>
    Public Function LoadStoreChgDschVal(ByRef PNum As Short) As Single
        Dim Row As Short
        Dim Col As Short

        Row = 23 + PStart(PNum)
        Col = 0
        LoadStoreChgDschVal = 0.0#
        For JCol As Short = 12 To 12
            If PresetData(Row, JCol) = True Then _
                LoadStoreChgDschVal = LoadStoreChgDschVal + 2 ^ Col
            Col = Col + 1
        Next
    End Function
    ''' <summary>
    ''' Stores Yes as 1, otherwise 0, in column 12 of row 23, and records an error for strings other
    ''' than Yes and No.
    ''' </summary>
    Public Sub SaveStoreChgDsch(ByVal Str As String)
        Dim Binary(16) As Boolean
        Dim Value As Integer
        Dim Row As Short
        Dim Col As Short

        Select Case Str
            Case "No"
                Value = 0
            Case "Yes"
                Value = 1
            Case Else
                Value = 0
                PresetErrorText = "Unknown Store Chg/Dsch"
        End Select
        Binary = Inttobin(Value)

        Row = 23 + PStart(PresetSelected)
        Col = 0
        For JCol As Short = 12 To 12
            PresetData(Row, JCol) = Binary(Col)
            Col = Col + 1
        Next
    End Sub
#End Region
#Region "CCCV Dsch"
    Public Function LoadCCCVDschRange() As String()
        ReDim Preserve LoadCCCVDschRange(1)

        LoadCCCVDschRange(0) = "No"
        LoadCCCVDschRange(1) = "Yes"
    End Function
    ''' <summary>
    ''' Decodes the CCCV discharge flag held alone in column 15 of row 1 of the selected preset.
    ''' </summary>
    Public Function LoadCCCVDschText() As String
        Dim IRow As Short
        Dim Col As Short
        Dim Work As Single

        IRow = 1 + PStart(PresetSelected)
        LoadCCCVDschText = ""
        Col = 0
        Work = 0
        For JCol As Short = 15 To 15
            If PresetData(IRow, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next

        Select Case Work
            Case 0
                LoadCCCVDschText = "No"
            Case 1
                LoadCCCVDschText = "Yes"
            Case Else
                LoadCCCVDschText = "Unknown"
                PresetErrorText = "Unknown CCCV Discharge"
        End Select
    End Function
    ''' <summary>
    ''' Returns the column 15 bit of row 1 for preset PNum as 0 or 1.
    ''' </summary>
    Public Function LoadCCCVDschVal(ByRef PNum As Short) As Single
        Dim Row As Short
        Dim Col As Short

        Row = 1 + PStart(PNum)
        Col = 0
        LoadCCCVDschVal = 0.0#
        For JCol As Short = 15 To 15
            If PresetData(Row, JCol) = True Then _
                LoadCCCVDschVal = LoadCCCVDschVal + 2 ^ Col
            Col = Col + 1
        Next
    End Function
    ''' <summary>
    ''' Yes stores 1; No and unrecognised strings store 0, and an unrecognised string also sets
    ''' PresetErrorText.
    ''' </summary>
    Public Sub SaveCCCVDsch(ByVal Str As String)
        Dim Binary(16) As Boolean
        Dim Value As Integer
        Dim Row As Short
        Dim Col As Short

        Select Case Str
            Case "No"
                Value = 0
            Case "Yes"
                Value = 1
            Case Else
                Value = 0
                PresetErrorText = "Unknown CCCV Discharge"
        End Select
        Binary = Inttobin(Value)

        Row = 1 + PStart(PresetSelected)
        Col = 0
        For JCol As Short = 15 To 15
            PresetData(Row, JCol) = Binary(Col)
            Col = Col + 1
        Next
    End Sub
#End Region
#End Region
#Region "Discharge"

#Region "End with Dsch"
    ''' <summary>
    ''' The list index equals the stored bit: 0 is Charge, 1 is Discharge.
    ''' </summary>
    Public Function LoadEndDischargeRange() As String()
        ReDim Preserve LoadEndDischargeRange(1)

        LoadEndDischargeRange(0) = EndDischarge0Str
        LoadEndDischargeRange(1) = EndDischarge1Str
    End Function
    ''' <summary>
    ''' Decodes column 14 of row 23 of the selected preset into EndDischarge0Str or
    ''' EndDischarge1Str.
    ''' </summary>
    Public Function LoadEndDischargeText() As String
        Dim IRow As Short
        Dim Col As Short
        Dim Work As Single

        IRow = 23 + PStart(PresetSelected)
        LoadEndDischargeText = ""
        Col = 0
        Work = 0
        For JCol As Short = 14 To 14
            If PresetData(IRow, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next

        Select Case Work
            Case 0
                LoadEndDischargeText = EndDischarge0Str
            Case 1
                LoadEndDischargeText = EndDischarge1Str
            Case Else
                LoadEndDischargeText = "Unknown"
                PresetErrorText = "Unknown End with Discharge"
        End Select
    End Function
    ''' <summary>
    ''' Returns the column 14 bit of row 23 for preset PNum; SaveEndDischargeVal writes the same bit
    ''' back numerically.
    ''' </summary>
    Public Function LoadEndDischargeVal(ByRef PNum As Short) As Single
        Dim Row As Short
        Dim Col As Short

        Row = 23 + PStart(PNum)
        Col = 0
        LoadEndDischargeVal = 0.0#
        For JCol As Short = 14 To 14
            If PresetData(Row, JCol) = True Then _
                LoadEndDischargeVal = LoadEndDischargeVal + 2 ^ Col
            Col = Col + 1
        Next
    End Function
    ''' <summary>
    ''' Writes a raw code for any preset without string parsing; only Binary(0) reaches column 14,
    ''' so a single bit of X is stored.
    ''' </summary>
    Public Sub SaveEndDischargeVal(ByVal PNum As Short, ByVal X As Integer)
        Dim Binary(16) As Boolean
        Dim Row As Short
        Dim Col As Short


        Binary = Inttobin(X)

        Row = 23 + PStart(PNum)
        Col = 0
        For JCol As Short = 14 To 14
            PresetData(Row, JCol) = Binary(Col)
            Col = Col + 1
        Next

    End Sub
    ''' <summary>
    ''' String form of the same field for the selected preset. Anything other than the two
    ''' EndDischarge strings stores 0 (Charge) and records an error.
    ''' </summary>
    Public Sub SaveEndDischarge(ByVal Str As String)
        Dim Binary(16) As Boolean
        Dim Value As Integer
        Dim Row As Short
        Dim Col As Short

        Select Case Str
            Case EndDischarge0Str
                Value = 0
            Case EndDischarge1Str
                Value = 1
            Case Else
                Value = 0
                PresetErrorText = "Unknown End with Discharge"
        End Select
        Binary = Inttobin(Value)

        Row = 23 + PStart(PresetSelected)
        Col = 0
        For JCol As Short = 14 To 14
            PresetData(Row, JCol) = Binary(Col)
            Col = Col + 1
        Next
    End Sub
#End Region
#Region "Cool Down"
    ''' <summary>
    ''' Sixteen entries, one per 4-bit code, with the list index equal to the stored code so the
    ''' picker and LoadCoolDownText stay aligned.
    ''' </summary>
    Public Function LoadCoolDownRange() As String()
        ReDim Preserve LoadCoolDownRange(15)

        LoadCoolDownRange(0) = "None"
        LoadCoolDownRange(1) = CoolDown1Str
        LoadCoolDownRange(2) = CoolDown2Str
        LoadCoolDownRange(3) = "3 min"
        LoadCoolDownRange(4) = CoolDown4Str
        LoadCoolDownRange(5) = "5 min"
        LoadCoolDownRange(6) = CoolDown6Str
        LoadCoolDownRange(7) = CoolDown7Str
        LoadCoolDownRange(8) = CoolDown8Str
        LoadCoolDownRange(9) = CoolDown9Str
        LoadCoolDownRange(10) = "10 min"
        LoadCoolDownRange(11) = CoolDown11Str
        LoadCoolDownRange(12) = CoolDown12Str
        LoadCoolDownRange(13) = CoolDown13Str
        LoadCoolDownRange(14) = CoolDown14Str
        LoadCoolDownRange(15) = CoolDown15Str
    End Function
    ''' <summary>
    ''' Decodes bits 10-13 of row 24 of the selected preset into a cool-down label.
    ''' </summary>
    Public Function LoadCoolDownText() As String
        Dim IRow As Short
        Dim Col As Short
        Dim Work As Single

        IRow = 24 + PStart(PresetSelected)
        LoadCoolDownText = ""
        Col = 0
        Work = 0
        For JCol As Short = 10 To 13
            If PresetData(IRow, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next


        ' Four bits give codes 0 to 15 and each has a Case, so the Unknown branch is reached only
        ' if the column range changes.
        Select Case Work
            Case 0
                LoadCoolDownText = "None"
            Case 1
                LoadCoolDownText = CoolDown1Str
            Case 2
                LoadCoolDownText = CoolDown2Str
            Case 3
                LoadCoolDownText = "3 min"
            Case 4
                LoadCoolDownText = CoolDown4Str
            Case 5
                LoadCoolDownText = "5 min"
            Case 6
                LoadCoolDownText = CoolDown6Str
            Case 7
                LoadCoolDownText = CoolDown7Str
            Case 8
                LoadCoolDownText = CoolDown8Str
            Case 9
                LoadCoolDownText = CoolDown9Str
            Case 10
                LoadCoolDownText = "10 min"
            Case 11
                LoadCoolDownText = CoolDown11Str
            Case 12
                LoadCoolDownText = CoolDown12Str
            Case 13
                LoadCoolDownText = CoolDown13Str
            ' Matches code 14 through B1MaxAmpsMax, whose value is 14.0.
            Case B1MaxAmpsMax
                LoadCoolDownText = CoolDown14Str
            Case 15
                LoadCoolDownText = CoolDown15Str
            Case Else
                LoadCoolDownText = "Unknown"
                PresetErrorText = "Unknown Cool Down"
        End Select

    End Function
    ''' <summary>
    ''' Returns the cool-down time for preset PNum in seconds, minutes times 60; code 11 (15 min)
    ''' gives 900 and code 15 gives 10800. Codes 2, 4 and 8 take their values from the CVTimeout
    ''' constants.
    ''' </summary>
    Public Function LoadCoolDownVal(ByRef PNum As Short) As Single
        Dim Row As Short
        Dim Col As Short
        Dim Work As Single

        LoadCoolDownVal = 0.0#
        Row = 24 + PStart(PNum)
        Col = 0
        Work = 0
        For JCol As Short = 10 To 13
            If PresetData(Row, JCol) = True Then _
                Work = Work + 2 ^ Col
            Col = Col + 1
        Next


        Select Case Work
            Case 0
                LoadCoolDownVal = 0.0#
            Case 1
                LoadCoolDownVal = 60.0#
            Case 2
                LoadCoolDownVal = CVTimeout5Val
            Case 3
                LoadCoolDownVal = 180.0#
            Case 4
                LoadCoolDownVal = CVTimeout6Val
            Case 5
                LoadCoolDownVal = 300.0#
            Case 6
                LoadCoolDownVal = 360.0#
            Case 7
                LoadCoolDownVal = 420.0#
            Case 8
                LoadCoolDownVal = CVTimeout7Val
            Case 9
                LoadCoolDownVal = 540.0#
            Case 10
                LoadCoolDownVal = 600.0#
            Case 11
                LoadCoolDownVal = 60.0# * 15
            Case 12
                LoadCoolDownVal = 60.0# * 30
            Case 13
                LoadCoolDownVal = 60.0# * 60
            Case B1MaxAmpsMax
                LoadCoolDownVal = 60.0# * 120
            Case 15
                LoadCoolDownVal = 60.0# * 180
            ' Cannot be reached with four bits, and returns 0, the same as None.
            Case Else
                LoadCoolDownVal = 0.0#
        End Select

    End Function
#End Region
#End Region
#End Region
End Class
