' Converts individual preset settings between the bit table PresetData and the strings and numbers
' the form shows or uses. Each setting occupies a fixed run of bits in one row, found by adding a
' per-setting offset (0, 1, 24 or 43) to PStart of a preset. The lowest bit of the run has weight
' 1 and each following bit doubles. Range functions list the allowed display strings. Text
' functions decode the stored code to one of those strings, Val functions decode it to a number
' for a given preset, and Save functions match a string back to a code and write its bits into the
' row of PresetSelected.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Used by LoadColdWeatherVoltsVal as the volts value for code 1, whose label is "100mV".
    ''' </summary>
    Private Const BalanceStartVoltsStp As Single = 0.1F
    ''' <summary>
    ''' Shared by the verify-cells range and text functions so that the strings they produce look
    ''' the same for the same number.
    ''' </summary>
    Private Const VerifyCellsMinutesFormat As String = "0 min"
    ''' <summary>
    ''' Shared by the trickle-timeout range, text and save functions; SaveTrickleTimeout matches it
    ''' exactly, so all three must keep using this constant.
    ''' </summary>
    Private Const TrickleTimeout0Str As String = "No Trickle Charge"
    ''' <summary>
    ''' Each constant equals its label's duration in minutes: "2 Hours" is 120, "12 Hours" is 720
    ''' and "3 Days" is 4320. LoadTrickleTimeoutVal returns them in place of the stored codes 3 to
    ''' 7.
    ''' </summary>
    Private Const TrickleTimeout3Val As Integer = 120
    Private Const TrickleTimeout4Val As Integer = 720
    Private Const TrickleTimeout5Val As Integer = 1440
    Private Const TrickleTimeout6Val As Integer = 2880
    Private Const TrickleTimeout7Val As Integer = 4320
    ''' <summary>
    ''' Used both to build the display strings and to match them in SaveColdWeatherTemp, so the
    ''' range, text and save functions always agree on the exact text, including the degree signs.
    ''' </summary>
    Private Const ColdWeatherTemp1Str As String = "32°F (0°C)"
    Private Const ColdWeatherTemp2Str As String = "41°F (5°C)"
    Private Const ColdWeatherTemp3Str As String = "50°F (10°C)"
    ''' <summary>
    ''' Codes 0 to 3 of the cold-weather volts setting map to these labels in order.
    ''' LoadColdWeatherVoltsVal returns the matching value in volts.
    ''' </summary>
    Private Const ColdWeatherVolts0Str As String = "50mV"
    Private Const ColdWeatherVolts1Str As String = "100mV"
    Private Const ColdWeatherVolts2Str As String = "150mV"
    Private Const ColdWeatherVolts3Str As String = "200mV"

    ''' <summary>
    ''' Reads bit 9 of row 24 for preset PNum and returns it as 0 or 1.
    ''' </summary>
    Public Function LoadCVBadPackVal(ByVal PNum As Short) As Integer
        Dim PDNum, i As Short
        Dim P As Short
        ' The row for this setting is 24 rows past the first row of the preset.
        PDNum = 24 + PStart(PNum)
        P = 0
        LoadCVBadPackVal = 0
        For i = 9 To 9
            ' P counts up from 0, so the first bit read adds 2^0. Multi-bit fields elsewhere in
            ' the file use the same scheme, which gives a code of 0 to 2^n − 1.
            If PresetData(PDNum, i) Then LoadCVBadPackVal = LoadCVBadPackVal + (2 ^ P)
            P = P + 1
        Next i
    End Function
    ''' <summary>
    ''' Decodes the same bit as LoadCVBadPackVal, but for PresetSelected, and returns "No" or "Yes".
    ''' Any other sum sets PresetErrorText and returns "Unknown".
    ''' </summary>
    Public Function LoadCVBadPackText() As String
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean

        PDNum = 24 + PStart(PresetSelected)
        LoadCVBadPackText = ""
        P = 0
        Dim LoadProduct As Single = 0.0F
        For i = 9 To 9
            If PresetData(PDNum, i) Then LoadProduct = LoadProduct + (2 ^ P)
            P = P + 1
        Next i
        ' Select Case True idiom: the first Case whose Boolean expression equals True runs, so the
        ' Case lines are checked in order like an If/ElseIf chain.
        SelCase = True
        Select Case SelCase
            Case (LoadProduct = 0)
                LoadCVBadPackText = "No"
            Case (LoadProduct = 1)
                LoadCVBadPackText = "Yes"
            Case Else
                LoadCVBadPackText = "Unknown"
                PresetErrorText = "Unknown CV Bad Pack"
        End Select
    End Function
    ''' <summary>
    ''' Writes "Yes" as 1 and "No" as 0 into bit 9 of row 24 of the selected preset.
    ''' </summary>
    Public Sub SaveCVBadPack(ByVal Str As String)
        Dim TBin(16) As Boolean
        Dim PDNum, P, i As Short
        Dim SaveVal As Integer
        Dim SelCase As Boolean

        SelCase = True
        Select Case SelCase
            Case (Str = "No")
                SaveVal = 0
            Case (Str = "Yes")
                SaveVal = 1
            ' Text that is not an exact, case-sensitive match stores 0 ("No") and records an error
            ' message instead of raising an exception.
            Case Else
                SaveVal = 0
                PresetErrorText = "Unknown CV Bad Pack"
        End Select

        ' Only elements of TBin starting at 0 are copied, one per bit in the field. Any element
        ' past the field width is ignored.
        TBin = Inttobin(SaveVal)
        PDNum = 24 + PStart(PresetSelected)
        P = 0
        For i = 9 To 9
            PresetData(PDNum, i) = TBin(P)
            P = P + 1
        Next i
    End Sub
    ''' <summary>
    ''' Builds the 16 choices "None", then the numbers 1 to 15 formatted with
    ''' VerifyCellsMinutesFormat. These codes 0 to 15 are exactly what the 4-bit field at row 43 can
    ''' hold.
    ''' </summary>
    Public Function LoadVerifyCellsMinutesRange() As String()
        Dim i As Short
        Dim RIndex As Short
        ' The array is resized again before each element is added, so this initial size is
        ' overwritten on the first pass. The result ends with RIndex − 1 as its top index.
        ReDim LoadVerifyCellsMinutesRange(1)
        RIndex = 0
        Dim L As Single = 0.0

        For i = 1 To 16
            ' L runs 0 to 15 as i runs 1 to 16, so this tolerance check accepts every value.
            ' Changing the bounds here narrows the list without touching the loop.
            If L >= -0.000001 And L <= 15.000001 Then
                'UPGRADE_WARNING: Preserve has been added to cause copy of the array content. This is not optimal and should be revised if performance is an issue. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A16C8773-1602-4AFC-B58C-100D7CB4C673"'
                ReDim Preserve LoadVerifyCellsMinutesRange(RIndex)
                ' Zero gets the word "None", which SaveVerifyCellsMinutes matches exactly before
                ' it tries to parse a number.
                If L = 0 Then
                    LoadVerifyCellsMinutesRange(RIndex) = "None"
                Else
                    'UPGRADE_WARNING: Rounding may occur, because the format argument includes "0" or "#" placeholders, yet doesn't use "," as a thousand separator. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="93B81D37-354E-4C89-BBFB-9D7450A4B9C2"'
                    LoadVerifyCellsMinutesRange(RIndex) = Format(L, VerifyCellsMinutesFormat)
                End If
                ' RIndex moves forward only when an entry is written, so the array has no gaps.
                RIndex = RIndex + 1
            End If
            L = L + 1
        Next i
    End Function
    ''' <summary>
    ''' Decodes bits 8 to 11 of row 43 for PresetSelected. For example, bits 8 and 10 set give 1 + 4
    ''' = 5, shown through VerifyCellsMinutesFormat. A code of 0 shows "None".
    ''' </summary>
    Public Function LoadVerifyCellsMinutesText() As String
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean

        PDNum = 43 + PStart(PresetSelected)
        LoadVerifyCellsMinutesText = ""
        P = 0
        Dim LoadProduct As Single = 0.0F
        For i = 8 To 11
            If PresetData(PDNum, i) Then LoadProduct = LoadProduct + (2 ^ P)
            P = P + 1
        Next i
        SelCase = True
        Select Case SelCase
            Case SelCase
                ' The scale of 1 and offset of 0 leave the stored code unchanged, so the code is
                ' the number of minutes.
                LoadProduct = LoadProduct * 1.0 + 0.0
                If LoadProduct = 0 Then
                    LoadVerifyCellsMinutesText = "None"
                Else
                    'UPGRADE_WARNING: Rounding may occur, because the format argument includes "0" or "#" placeholders, yet doesn't use "," as a thousand separator. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="93B81D37-354E-4C89-BBFB-9D7450A4B9C2"'
                    LoadVerifyCellsMinutesText = Format(LoadProduct, VerifyCellsMinutesFormat)
                End If
        End Select
    End Function
    ''' <summary>
    ''' Returns the raw 4-bit code, 0 to 15, for preset PNum. No "None" special case applies here: 0
    ''' is returned as 0.
    ''' </summary>
    Public Function LoadVerifyCellsMinutesVal(ByVal PNum As Short) As Integer
        Dim PDNum, i As Short
        Dim P As Short
        PDNum = 43 + PStart(PNum)
        P = 0
        LoadVerifyCellsMinutesVal = 0
        For i = 8 To 11
            If PresetData(PDNum, i) Then LoadVerifyCellsMinutesVal = LoadVerifyCellsMinutesVal + (2 ^ P)
            P = P + 1
        Next i
        LoadVerifyCellsMinutesVal = LoadVerifyCellsMinutesVal * 1.0 + 0.0
    End Function
    ''' <summary>
    ''' Stores "None" as 0. Any other string is parsed with RVal and the result is written into bits
    ''' 8 to 11 of row 43 of the selected preset.
    ''' </summary>
    Public Sub SaveVerifyCellsMinutes(ByVal Str As String)
        Dim TBin(16) As Boolean
        Dim PDNum, P, i As Short
        Dim SaveVal As Integer
        Dim SelCase As Boolean

        SelCase = True
        Select Case SelCase
            Case (Str = "None")
                SaveVal = 0
            ' SelCase is True, so this Case always matches once "None" has been ruled out. It acts
            ' as the default branch.
            Case SelCase
                ' CInt rounds the parsed value to the nearest integer, with halves going to the
                ' even neighbour.
                SaveVal = CInt((RVal(Trim(Str)) - 0) / 1)
        End Select

        TBin = Inttobin(SaveVal)
        PDNum = 43 + PStart(PresetSelected)
        P = 0
        ' Only four elements of TBin are stored, so only codes 0 to 15 fit in the field.
        For i = 8 To 11
            PresetData(PDNum, i) = TBin(P)
            P = P + 1
        Next i
    End Sub
    ''' <summary>
    ''' The index of each string equals the stored code: "No" is 0 and "Yes" is 1.
    ''' </summary>
    Public Function LoadStopCellsChangeRange() As String()
        ReDim LoadStopCellsChangeRange(1)
        LoadStopCellsChangeRange(0) = "No"
        LoadStopCellsChangeRange(1) = "Yes"
    End Function
    ''' <summary>
    ''' Decodes bit 1 of row 0 for PresetSelected into "No" or "Yes".
    ''' </summary>
    Public Function LoadStopCellsChangeText() As String
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean

        PDNum = 0 + PStart(PresetSelected)
        LoadStopCellsChangeText = ""
        P = 0
        Dim LoadProduct As Single = 0.0F
        For i = 1 To 1
            If PresetData(PDNum, i) Then LoadProduct = LoadProduct + (2 ^ P)
            P = P + 1
        Next i
        SelCase = True
        Select Case SelCase
            Case (LoadProduct = 0)
                LoadStopCellsChangeText = "No"
            Case (LoadProduct = 1)
                LoadStopCellsChangeText = "Yes"
            Case Else
                LoadStopCellsChangeText = "Unknown"
                PresetErrorText = "Unknown Ramp UP"
        End Select
    End Function
    ''' <summary>
    ''' Returns bit 1 of row 0 for preset PNum as 0 or 1.
    ''' </summary>
    Public Function LoadStopCellsChangeVal(ByVal PNum As Short) As Integer
        Dim PDNum, i As Short
        Dim P As Short
        PDNum = 0 + PStart(PNum)
        P = 0
        LoadStopCellsChangeVal = 0
        For i = 1 To 1
            If PresetData(PDNum, i) Then LoadStopCellsChangeVal = LoadStopCellsChangeVal + (2 ^ P)
            P = P + 1
        Next i
    End Function
    ''' <summary>
    ''' Stores "Yes" as 1 and anything else as 0 in bit 1 of row 0. A string other than "No" or
    ''' "Yes" also sets PresetErrorText.
    ''' </summary>
    Public Sub SaveStopCellsChange(ByVal Str As String)
        Dim TBin(16) As Boolean
        Dim PDNum, P, i As Short
        Dim SaveVal As Integer
        Dim SelCase As Boolean

        SelCase = True
        Select Case SelCase
            Case (Str = "No")
                SaveVal = 0
            Case (Str = "Yes")
                SaveVal = 1
            Case Else
                SaveVal = 0
                PresetErrorText = "Unknown Require Balance Done"
        End Select

        TBin = Inttobin(SaveVal)
        PDNum = 0 + PStart(PresetSelected)
        P = 0
        For i = 1 To 1
            PresetData(PDNum, i) = TBin(P)
            P = P + 1
        Next i
    End Sub
    ''' <summary>
    ''' The array index of each label equals the 3-bit code that SaveTrickleTimeout stores for it,
    ''' so the order must match the Case lists in the text and save functions.
    ''' </summary>
    Public Function LoadTrickleTimeoutRange() As String()
        ReDim LoadTrickleTimeoutRange(7)
        LoadTrickleTimeoutRange(0) = TrickleTimeout0Str
        LoadTrickleTimeoutRange(1) = "30 Min"
        LoadTrickleTimeoutRange(2) = "1 Hour"
        LoadTrickleTimeoutRange(3) = "2 Hours"
        LoadTrickleTimeoutRange(4) = "12 Hours"
        LoadTrickleTimeoutRange(5) = "1 Day"
        LoadTrickleTimeoutRange(6) = "2 Days"
        LoadTrickleTimeoutRange(7) = "3 Days"
    End Function
    ''' <summary>
    ''' Decodes bits 2 to 4 of row 0 for PresetSelected. For example, bits 2 and 4 set give 1 + 4 =
    ''' 5, which is "1 Day".
    ''' </summary>
    Public Function LoadTrickleTimeoutText() As String
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean

        PDNum = 0 + PStart(PresetSelected)
        LoadTrickleTimeoutText = ""
        P = 0
        Dim LoadProduct As Single = 0.0F
        For i = 2 To 4
            If PresetData(PDNum, i) Then LoadProduct = LoadProduct + (2 ^ P)
            P = P + 1
        Next i
        SelCase = True
        Select Case SelCase
            Case (LoadProduct = 0)
                LoadTrickleTimeoutText = TrickleTimeout0Str
            Case (LoadProduct = 1)
                LoadTrickleTimeoutText = "30 Min"
            Case (LoadProduct = 2)
                LoadTrickleTimeoutText = "1 Hour"
            Case (LoadProduct = 3)
                LoadTrickleTimeoutText = "2 Hours"
            Case (LoadProduct = 4)
                LoadTrickleTimeoutText = "12 Hours"
            Case (LoadProduct = 5)
                LoadTrickleTimeoutText = "1 Day"
            Case (LoadProduct = 6)
                LoadTrickleTimeoutText = "2 Days"
            Case (LoadProduct = 7)
                LoadTrickleTimeoutText = "3 Days"
            Case Else
                LoadTrickleTimeoutText = "Unkown"
                PresetErrorText = "Unknown Trickle Timeout"
        End Select
    End Function
    ''' <summary>
    ''' Decodes the same three bits for preset PNum. Codes 1 to 7 are replaced by the matching
    ''' timeout constant, and code 0 is returned as 0.
    ''' </summary>
    Public Function LoadTrickleTimeoutVal(ByVal PNum As Short) As Integer
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean
        PDNum = 0 + PStart(PNum)
        P = 0
        LoadTrickleTimeoutVal = 0
        For i = 2 To 4
            If PresetData(PDNum, i) Then LoadTrickleTimeoutVal = LoadTrickleTimeoutVal + (2 ^ P)
            P = P + 1
        Next i
        SelCase = True
        ' The result variable is both tested and overwritten inside this Select. The test value is
        ' fixed when the Select starts, and the first matching Case ends the block, so each code
        ' is replaced only once.
        Select Case SelCase
            Case LoadTrickleTimeoutVal = 1 : LoadTrickleTimeoutVal = TrickleTimeout1Val
            Case LoadTrickleTimeoutVal = 2 : LoadTrickleTimeoutVal = TrickleTimeout2Val
            Case LoadTrickleTimeoutVal = 3 : LoadTrickleTimeoutVal = TrickleTimeout3Val
            Case LoadTrickleTimeoutVal = 4 : LoadTrickleTimeoutVal = TrickleTimeout4Val
            Case LoadTrickleTimeoutVal = 5 : LoadTrickleTimeoutVal = TrickleTimeout5Val
            Case LoadTrickleTimeoutVal = 6 : LoadTrickleTimeoutVal = TrickleTimeout6Val
            Case LoadTrickleTimeoutVal = 7 : LoadTrickleTimeoutVal = TrickleTimeout7Val
        End Select
    End Function
    ''' <summary>
    ''' When None is True, code 0 (TrickleTimeout0Str) is stored whatever Str holds. Otherwise Str
    ''' must match a label exactly.
    ''' </summary>
    Public Sub SaveTrickleTimeout(ByVal Str As String, ByVal None As Boolean)
        Dim TBin(16) As Boolean
        Dim PDNum, P, i As Short
        Dim SaveVal As Integer
        Dim SelCase As Boolean

        SelCase = True
        Select Case SelCase
            ' This Case comes first, so the None flag takes priority over any label in Str.
            Case (None = True)
                SaveVal = 0
            Case (Str = TrickleTimeout0Str)
                SaveVal = 0
            Case (Str = "30 Min")
                SaveVal = 1
            Case (Str = "1 Hour")
                SaveVal = 2
            Case (Str = "2 Hours")
                SaveVal = 3
            Case (Str = "12 Hours")
                SaveVal = 4
            Case (Str = "1 Day")
                SaveVal = 5
            Case (Str = "2 Days")
                SaveVal = 6
            Case (Str = "3 Days")
                SaveVal = 7
            ' Unmatched text stores code 0, the no-trickle setting, and sets PresetErrorText.
            Case Else
                SaveVal = 0
                PresetErrorText = "Unknown Trickle Timeout"
        End Select

        TBin = Inttobin(SaveVal)
        PDNum = 0 + PStart(PresetSelected)
        P = 0
        For i = 2 To 4
            PresetData(PDNum, i) = TBin(P)
            P = P + 1
        Next i
    End Sub
    Public Function LoadTrickleOnlyRange() As String()
        ReDim LoadTrickleOnlyRange(1)
        LoadTrickleOnlyRange(0) = "No"
        LoadTrickleOnlyRange(1) = "Yes"
    End Function
    ''' <summary>
    ''' Decodes bit 5 of row 0 for PresetSelected into "No" or "Yes".
    ''' </summary>
    Public Function LoadTrickleOnlyText() As String
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean

        PDNum = 0 + PStart(PresetSelected)
        LoadTrickleOnlyText = ""
        P = 0
        Dim LoadProduct As Single = 0.0F
        For i = 5 To 5
            If PresetData(PDNum, i) Then LoadProduct = LoadProduct + (2 ^ P)
            P = P + 1
        Next i
        SelCase = True
        Select Case SelCase
            Case (LoadProduct = 0)
                LoadTrickleOnlyText = "No"
            Case (LoadProduct = 1)
                LoadTrickleOnlyText = "Yes"
            Case Else
                LoadTrickleOnlyText = "Unknown"
                PresetErrorText = "Unknown Balance Charge"
        End Select
    End Function
    ''' <summary>
    ''' Returns bit 5 of row 0 for preset PNum as 0 or 1.
    ''' </summary>
    Public Function LoadTrickleOnlyVal(ByVal PNum As Short) As Integer
        Dim PDNum, i As Short
        Dim P As Short
        PDNum = 0 + PStart(PNum)
        P = 0
        LoadTrickleOnlyVal = 0
        For i = 5 To 5
            If PresetData(PDNum, i) Then LoadTrickleOnlyVal = LoadTrickleOnlyVal + (2 ^ P)
            P = P + 1
        Next i
    End Function
    ''' <summary>
    ''' Writes bit 5 of row 0. None = True or "No" stores 0, "Yes" stores 1, and anything else
    ''' stores 0 and sets PresetErrorText.
    ''' </summary>
    Public Sub SaveTrickleOnly(ByVal Str As String, ByVal None As Boolean)
        Dim TBin(16) As Boolean
        Dim PDNum, P, i As Short
        Dim SaveVal As Integer
        Dim SelCase As Boolean

        SelCase = True
        Select Case SelCase
            Case (None = True)
                SaveVal = 0
            Case (Str = "No")
                SaveVal = 0
            Case (Str = "Yes")
                SaveVal = 1
            Case Else
                SaveVal = 0
                PresetErrorText = "Unknown Balance Charge"
        End Select

        TBin = Inttobin(SaveVal)
        PDNum = 0 + PStart(PresetSelected)
        P = 0
        For i = 5 To 5
            PresetData(PDNum, i) = TBin(P)
            P = P + 1
        Next i
    End Sub
    Public Function LoadAutoTrickleRange() As String()
        ReDim LoadAutoTrickleRange(1)
        LoadAutoTrickleRange(0) = "No"
        LoadAutoTrickleRange(1) = "Yes"
    End Function
    ''' <summary>
    ''' Uses row 1 of the preset rather than row 0. The setting is bit 14 of that row.
    ''' </summary>
    Public Function LoadAutoTrickleText() As String
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean

        PDNum = 1 + PStart(PresetSelected)
        LoadAutoTrickleText = ""
        P = 0
        Dim LoadProduct As Single = 0.0F
        For i = 14 To 14
            If PresetData(PDNum, i) Then LoadProduct = LoadProduct + (2 ^ P)
            P = P + 1
        Next i
        SelCase = True
        Select Case SelCase
            Case (LoadProduct = 0)
                LoadAutoTrickleText = "No"
            Case (LoadProduct = 1)
                LoadAutoTrickleText = "Yes"
            Case Else
                LoadAutoTrickleText = "Unknown"
                PresetErrorText = "Unknown Auto Trickle"
        End Select
    End Function
    ''' <summary>
    ''' Returns bit 14 of row 1 for preset PNum as 0 or 1.
    ''' </summary>
    Public Function LoadAutoTrickleVal(ByVal PNum As Short) As Integer
        Dim PDNum, i As Short
        Dim P As Short
        PDNum = 1 + PStart(PNum)
        P = 0
        LoadAutoTrickleVal = 0
        For i = 14 To 14
            If PresetData(PDNum, i) Then LoadAutoTrickleVal = LoadAutoTrickleVal + (2 ^ P)
            P = P + 1
        Next i
    End Function
    ''' <summary>
    ''' Writes bit 14 of row 1 for the selected preset, with the None flag checked before the
    ''' string.
    ''' </summary>
    Public Sub SaveAutoTrickle(ByVal Str As String, ByVal None As Boolean)
        Dim TBin(16) As Boolean
        Dim PDNum, P, i As Short
        Dim SaveVal As Integer
        Dim SelCase As Boolean

        SelCase = True
        Select Case SelCase
            Case (None = True)
                SaveVal = 0
            Case (Str = "No")
                SaveVal = 0
            Case (Str = "Yes")
                SaveVal = 1
            Case Else
                SaveVal = 0
                PresetErrorText = "Unknown Auto Trickle"
        End Select

        TBin = Inttobin(SaveVal)
        PDNum = 1 + PStart(PresetSelected)
        P = 0
        For i = 14 To 14
            PresetData(PDNum, i) = TBin(P)
            P = P + 1
        Next i
    End Sub
    Public Function LoadFastAvgChgRange() As String()
        ReDim LoadFastAvgChgRange(1)
        LoadFastAvgChgRange(0) = "No"
        LoadFastAvgChgRange(1) = "Yes"
    End Function
    ''' <summary>
    ''' Decodes bit 8 of row 1 for PresetSelected. No Val function for this bit appears here, so
    ''' only the text and save functions read or write it.
    ''' </summary>
    Public Function LoadFastAvgChgText() As String
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean

        PDNum = 1 + PStart(PresetSelected)
        LoadFastAvgChgText = ""
        P = 0
        Dim LoadProduct As Single = 0.0F
        For i = 8 To 8
            If PresetData(PDNum, i) Then LoadProduct = LoadProduct + (2 ^ P)
            P = P + 1
        Next i
        SelCase = True
        Select Case SelCase
            Case (LoadProduct = 0)
                LoadFastAvgChgText = "No"
            Case (LoadProduct = 1)
                LoadFastAvgChgText = "Yes"
            Case Else
                LoadFastAvgChgText = "Unknown"
                PresetErrorText = "Unknown Fast Average Charge"
        End Select
    End Function
    ''' <summary>
    ''' Writes bit 8 of row 1. None = True forces 0, and unmatched text stores 0 and sets
    ''' PresetErrorText.
    ''' </summary>
    Public Sub SaveFastAvgChg(ByVal Str As String, ByVal None As Boolean)
        Dim TBin(16) As Boolean
        Dim PDNum, P, i As Short
        Dim SaveVal As Integer
        Dim SelCase As Boolean

        SelCase = True
        Select Case SelCase
            Case (None = True)
                SaveVal = 0
            Case (Str = "No")
                SaveVal = 0
            Case (Str = "Yes")
                SaveVal = 1
            Case Else
                SaveVal = 0
                PresetErrorText = "Unknown Fast Average Charge"
        End Select

        TBin = Inttobin(SaveVal)
        PDNum = 1 + PStart(PresetSelected)
        P = 0
        For i = 8 To 8
            PresetData(PDNum, i) = TBin(P)
            P = P + 1
        Next i
    End Sub
    Public Function LoadFastAvgDschRange() As String()
        ReDim LoadFastAvgDschRange(1)
        LoadFastAvgDschRange(0) = "No"
        LoadFastAvgDschRange(1) = "Yes"
    End Function
    ''' <summary>
    ''' Decodes bit 9 of row 1, next to the bit used by LoadFastAvgChgText.
    ''' </summary>
    Public Function LoadFastAvgDschText() As String
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean

        PDNum = 1 + PStart(PresetSelected)
        LoadFastAvgDschText = ""
        P = 0
        Dim LoadProduct As Single = 0.0F
        For i = 9 To 9
            If PresetData(PDNum, i) Then LoadProduct = LoadProduct + (2 ^ P)
            P = P + 1
        Next i
        SelCase = True
        Select Case SelCase
            Case (LoadProduct = 0)
                LoadFastAvgDschText = "No"
            Case (LoadProduct = 1)
                LoadFastAvgDschText = "Yes"
            Case Else
                LoadFastAvgDschText = "Unknown"
                PresetErrorText = "Unknown Fast Average Discharge"
        End Select
    End Function
    ''' <summary>
    ''' Writes bit 9 of row 1 for the selected preset, using the same string rules as
    ''' SaveFastAvgChg.
    ''' </summary>
    Public Sub SaveFastAvgDsch(ByVal Str As String, ByVal None As Boolean)
        Dim TBin(16) As Boolean
        Dim PDNum, P, i As Short
        Dim SaveVal As Integer
        Dim SelCase As Boolean

        SelCase = True
        Select Case SelCase
            Case (None = True)
                SaveVal = 0
            Case (Str = "No")
                SaveVal = 0
            Case (Str = "Yes")
                SaveVal = 1
            Case Else
                SaveVal = 0
                PresetErrorText = "Unknown Fast Average Discharge"
        End Select

        TBin = Inttobin(SaveVal)
        PDNum = 1 + PStart(PresetSelected)
        P = 0
        For i = 9 To 9
            PresetData(PDNum, i) = TBin(P)
            P = P + 1
        Next i
    End Sub
    ''' <summary>
    ''' Index 0 is "None" and indexes 1 to 3 are the temperature labels. Each index matches the
    ''' 2-bit code stored in bits 6 and 7 of row 0.
    ''' </summary>
    Public Function LoadColdWeatherTempRange() As String()
        ReDim LoadColdWeatherTempRange(3)
        LoadColdWeatherTempRange(0) = "None"
        LoadColdWeatherTempRange(1) = ColdWeatherTemp1Str
        LoadColdWeatherTempRange(2) = ColdWeatherTemp2Str
        LoadColdWeatherTempRange(3) = ColdWeatherTemp3Str
    End Function
    ''' <summary>
    ''' Returns the raw code 0 to 3 from bits 6 and 7 of row 0 for preset PNum as a Single, not a
    ''' temperature.
    ''' </summary>
    Public Function LoadColdWeatherTempVal(ByVal PNum As Short) As Single
        Dim Str As String
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean
        PDNum = 0 + PStart(PNum)
        Str = ""
        P = 0
        LoadColdWeatherTempVal = 0
        For i = 6 To 7
            If PresetData(PDNum, i) Then LoadColdWeatherTempVal = LoadColdWeatherTempVal + (2 ^ P)
            P = P + 1
        Next i
    End Function
    ''' <summary>
    ''' Unlike most text functions in this file, this one takes the preset number as a parameter
    ''' instead of reading PresetSelected.
    ''' </summary>
    Public Function LoadColdWeatherTempText(ByVal PNum As Short) As String
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean

        PDNum = 0 + PStart(PNum)
        LoadColdWeatherTempText = ""
        P = 0
        Dim LoadProduct As Single = 0.0F
        For i = 6 To 7
            If PresetData(PDNum, i) Then LoadProduct = LoadProduct + (2 ^ P)
            P = P + 1
        Next i
        SelCase = True
        Select Case SelCase
            Case (LoadProduct = 0)
                LoadColdWeatherTempText = "None"
            Case (LoadProduct = 1)
                LoadColdWeatherTempText = ColdWeatherTemp1Str
            Case (LoadProduct = 2)
                LoadColdWeatherTempText = ColdWeatherTemp2Str
            Case (LoadProduct = 3)
                LoadColdWeatherTempText = ColdWeatherTemp3Str
            Case Else
                LoadColdWeatherTempText = "Unknown"
                PresetErrorText = "Unknown Discharge Mode"
        End Select
    End Function
    ''' <summary>
    ''' Matches "None" or one of the three temperature labels to codes 0 to 3 and writes them into
    ''' bits 6 and 7 of row 0 of the selected preset.
    ''' </summary>
    Public Sub SaveColdWeatherTemp(ByVal Str As String, ByVal None As Boolean)
        Dim TBin(16) As Boolean
        Dim PDNum, P, i As Short
        Dim SaveVal As Integer
        Dim SelCase As Boolean

        SelCase = True
        Select Case SelCase
            Case (None = True)
                SaveVal = 0
            Case (Str = "None")
                SaveVal = 0
            Case (Str = ColdWeatherTemp1Str)
                SaveVal = 1
            Case (Str = ColdWeatherTemp2Str)
                SaveVal = 2
            Case (Str = ColdWeatherTemp3Str)
                SaveVal = 3
            Case Else
                ' Only TBin(0) and TBin(1) are stored below, so only those two elements of the
                ' value 15 reach the preset.
                SaveVal = 15
                PresetErrorText = "Unknown Discharge Mode"
        End Select

        TBin = Inttobin(SaveVal)
        PDNum = 0 + PStart(PresetSelected)
        P = 0
        For i = 6 To 7
            PresetData(PDNum, i) = TBin(P)
            P = P + 1
        Next i
    End Sub
    ''' <summary>
    ''' Unlike the temperature range, this list has no "None" entry: code 0 means the 50mV setting.
    ''' </summary>
    Public Function LoadColdWeatherVoltsRange() As String()
        ReDim LoadColdWeatherVoltsRange(3)
        LoadColdWeatherVoltsRange(0) = ColdWeatherVolts0Str
        LoadColdWeatherVoltsRange(1) = ColdWeatherVolts1Str
        LoadColdWeatherVoltsRange(2) = ColdWeatherVolts2Str
        LoadColdWeatherVoltsRange(3) = ColdWeatherVolts3Str
    End Function
    ''' <summary>
    ''' Decodes bits 8 and 9 of row 0 for preset PNum. For example, only bit 9 set gives 2, which
    ''' shows ColdWeatherVolts2Str.
    ''' </summary>
    Public Function LoadColdWeatherVoltsText(ByVal PNum As Short) As String
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean

        PDNum = 0 + PStart(PNum)
        LoadColdWeatherVoltsText = ""
        P = 0
        Dim LoadProduct As Single = 0.0F
        For i = 8 To 9
            If PresetData(PDNum, i) Then LoadProduct = LoadProduct + (2 ^ P)
            P = P + 1
        Next i
        SelCase = True
        Select Case SelCase
            Case (LoadProduct = 0)
                LoadColdWeatherVoltsText = ColdWeatherVolts0Str
            Case (LoadProduct = 1)
                LoadColdWeatherVoltsText = ColdWeatherVolts1Str
            Case (LoadProduct = 2)
                LoadColdWeatherVoltsText = ColdWeatherVolts2Str
            Case (LoadProduct = 3)
                LoadColdWeatherVoltsText = ColdWeatherVolts3Str
            Case Else
                LoadColdWeatherVoltsText = "Unknown"
                PresetErrorText = "Unknown Discharge Mode"
        End Select
    End Function
    ''' <summary>
    ''' LoadProduct is an Integer here, and Option Strict Off lets the Double result of 2 ^ P be
    ''' assigned to it.
    ''' </summary>
    Public Function LoadColdWeatherVoltsVal(ByVal PNum As Short) As Single
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean
        PDNum = 0 + PStart(PNum)
        P = 0
        Dim LoadProduct As Integer = 0
        For i = 8 To 9
            If PresetData(PDNum, i) Then LoadProduct = LoadProduct + (2 ^ P)
            P = P + 1
        Next i
        ' Code 0 keeps this default of 0.05 volts, matching the "50mV" label. Any code not matched
        ' below also keeps it.
        LoadColdWeatherVoltsVal = 0.05
        SelCase = True
        Select Case SelCase
            Case (LoadProduct = 1)
                LoadColdWeatherVoltsVal = BalanceStartVoltsStp
            Case (LoadProduct = 2)
                LoadColdWeatherVoltsVal = LowVoltRestoreStp
            Case (LoadProduct = 3)
                ' Code 3 returns 0.2 volts for the "200mV" label.
                LoadColdWeatherVoltsVal = 0.2
        End Select
    End Function
    ''' <summary>
    ''' Has no None parameter, so every call must pass one of the four volt labels. Unmatched text
    ''' sets PresetErrorText and stores the low two elements of 15.
    ''' </summary>
    Public Sub SaveColdWeatherVolts(ByVal Str As String)
        Dim TBin(16) As Boolean
        Dim PDNum, P, i As Short
        Dim SaveVal As Integer
        Dim SelCase As Boolean

        SelCase = True
        Select Case SelCase
            Case (Str = ColdWeatherVolts0Str)
                SaveVal = 0
            Case (Str = ColdWeatherVolts1Str)
                SaveVal = 1
            Case (Str = ColdWeatherVolts2Str)
                SaveVal = 2
            Case (Str = ColdWeatherVolts3Str)
                SaveVal = 3
            Case Else
                SaveVal = 15
                PresetErrorText = "Unknown Discharge Mode"
        End Select

        TBin = Inttobin(SaveVal)
        PDNum = 0 + PStart(PresetSelected)
        P = 0
        For i = 8 To 9
            PresetData(PDNum, i) = TBin(P)
            P = P + 1
        Next i
    End Sub
    Public Function LoadUseFuelRange() As String()
        ReDim LoadUseFuelRange(1)
        LoadUseFuelRange(0) = "No"
        LoadUseFuelRange(1) = "Yes"
    End Function
    ''' <summary>
    ''' Decodes bit 10 of row 0 for PresetSelected into "No" or "Yes".
    ''' </summary>
    Public Function LoadUseFuelText() As String
        Dim PDNum, i As Short
        Dim P As Short
        Dim SelCase As Boolean

        PDNum = 0 + PStart(PresetSelected)
        LoadUseFuelText = ""
        P = 0
        Dim LoadProduct As Single = 0.0F
        For i = 10 To 10
            If PresetData(PDNum, i) Then LoadProduct = LoadProduct + (2 ^ P)
            P = P + 1
        Next i
        SelCase = True
        Select Case SelCase
            Case (LoadProduct = 0)
                LoadUseFuelText = "No"
            Case (LoadProduct = 1)
                LoadUseFuelText = "Yes"
            Case Else
                LoadUseFuelText = "Unknown"
                PresetErrorText = "Unknown Use Fuel Table"
        End Select
    End Function
    ''' <summary>
    ''' Returns bit 10 of row 0 for preset PNum as 0 or 1.
    ''' </summary>
    Public Function LoadUseFuelVal(ByVal PNum As Short) As Integer
        Dim PDNum, i As Short
        Dim P As Short
        Dim Str, TStr As String
        PDNum = 0 + PStart(PNum)
        Str = ""
        P = 0
        LoadUseFuelVal = 0
        For i = 10 To 10
            If PresetData(PDNum, i) Then LoadUseFuelVal = LoadUseFuelVal + (2 ^ P)
            P = P + 1
        Next i
    End Function
    ''' <summary>
    ''' Writes bit 10 of row 0 for the selected preset: "Yes" stores 1, and any other text stores 0,
    ''' with PresetErrorText set if the text is not "No".
    ''' </summary>
    Public Sub SaveUseFuel(ByVal Str As String)
        Dim TBin(16) As Boolean
        Dim PDNum, P, i As Short
        Dim SaveVal As Integer
        Dim SelCase As Boolean

        SelCase = True
        Select Case SelCase
            Case (Str = "No")
                SaveVal = 0
            Case (Str = "Yes")
                SaveVal = 1
            Case Else
                SaveVal = 0
                PresetErrorText = "Unknown Use Fuel Table"
        End Select

        TBin = Inttobin(SaveVal)
        PDNum = 0 + PStart(PresetSelected)
        P = 0
        For i = 10 To 10
            PresetData(PDNum, i) = TBin(P)
            P = P + 1
        Next i
    End Sub
End Class
