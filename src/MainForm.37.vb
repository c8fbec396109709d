' Converts preset settings between display text or numbers and bit fields packed into the shared
' PresetData table of Boolean bits. Each setting lives at a fixed row offset added to PStart for a
' preset, in a fixed run of bit columns, read with the first column worth 1 and the next worth 2
' and so on. Range functions supply the option lists, Text and Val loaders decode a field, and
' Save routines encode chosen text into it. Text loaders and most savers act on PresetSelected, so
' it must be set first, while Val loaders take the preset number. Unrecognised text or codes leave
' a message in PresetErrorText.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Display text and amp value pairs for the nonzero low-voltage restore codes 1 to 5; codes 0,
    ''' 6 and 7 use literals in the methods below.
    ''' </summary>
    Private Const LowVoltRestoreA1Str As String = "8mA"
    Private Const LowVoltRestoreA1Val As Single = 0.008
    Private Const LowVoltRestoreA2Str As String = "16mA"
    Private Const LowVoltRestoreA2Val As Single = 0.016
    Private Const LowVoltRestoreA3Str As String = "31mA"
    Private Const LowVoltRestoreA3Val As Single = 0.031
    Private Const LowVoltRestoreA4Str As String = "60mA"
    Private Const LowVoltRestoreA4Val As Single = 0.06
    Private Const LowVoltRestoreA5Str As String = "125mA"
    Private Const LowVoltRestoreA5Val As Single = 0.125
    ''' <summary>
    ''' Chemistry labels whose number N is the code stored for them, as LoadChemistryText and
    ''' SaveChemistry map it; the option list shows them in a different order.
    ''' </summary>
    Private Const Chemistry1Str As String = "LiPo"
    Private Const Chemistry2Str As String = "Lith Ion"
    Private Const Chemistry3Str As String = "A123"
    Private Const Chemistry4Str As String = "LiMn"
    Private Const Chemistry5Str As String = "LiCo"
    Private Const Chemistry6Str As String = "NiCd"
    Private Const Chemistry7Str As String = "NiMH"
    Private Const Chemistry8Str As String = "Pb"
    Private Const Chemistry9Str As String = "LiFe (Chinese A123)"
    Private Const Chemistry10Str As String = "Primary (Dsch Only)"
    Private Const Chemistry11Str As String = "Supply (Low Voltage)"
    Private Const Chemistry12Str As String = "NiZn"
    Private Const Chemistry13Str As String = "LiHV"


    ''' <summary>
    ''' Writes a number parsed from the text into bits 0 to 5 of row 19 of the selected preset, so
    ''' only values 0 to 63 survive the write.
    ''' </summary>
    Public Sub SaveBalDeadBand(ByVal Str As String)
        Dim Temp(16) As Boolean
        Dim Dummy As Integer
        Dim Dummy1 As Integer
        Dim Dummy2 As Integer
        ' Dividing by 1 and CInt rounds the parsed value to a whole number before it is split into
        ' bits.
        Dummy = CInt(RVal(Trim(Str)) / 1)
        Temp = Inttobin(Dummy)
        Dummy1 = 19 + PStart(PresetSelected)
        Dummy2 = 0
        For Dummy3 As Short = 0 To 5
            PresetData(Dummy1, Dummy3) = Temp(Dummy2)
            Dummy2 = Dummy2 + 1
        Next
    End Sub
    ''' <summary>
    ''' Builds the option list "0" to "15", one entry per loop pass, growing the array as entries
    ''' are added.
    ''' </summary>
    Public Function LoadVGain2PRange() As String()
        Dim VG2PRange() As String
        Dim Temp As Single
        Dim Current As Short
        ReDim VG2PRange(2)
        Temp = 0
        Current = 0
        For Dummy As Short = 1 To 16
            ' The small tolerance keeps float steps near the ends of 0 to 15 from being dropped;
            ' every value from 0 to 15 passes.
            If Temp >= -0.0001 And Temp <= 15.0001 Then
                ReDim Preserve VG2PRange(Current)
                VG2PRange(Current) = Format(Temp, "0")
                Current = Current + 1
            End If
            Temp = Temp + 1
        Next
        Return VG2PRange
    End Function
    ''' <summary>
    ''' Decodes the 4-bit field in bits 0 to 3 of row 42 for the selected preset into text; bits 0
    ''' and 2 set give 1 + 4 = "5".
    ''' </summary>
    Public Function LoadVGain2PText() As String
        Dim Dummy, Dummy1 As Short
        Dim Temp As String
        Dim Data As Single
        Dim Offset As Short

        Offset = 42 + PStart(PresetSelected)
        Temp = ""
        Dummy1 = 0
        Data = 0
        For Dummy = 0 To 3
            ' Dummy1 counts from 0 as the bit column advances, so the first column read adds 1,
            ' the next 2, then 4 and 8.
            If PresetData(Offset, Dummy) = True Then Data = Data + (2 ^ Dummy1)
            Dummy1 = Dummy1 + 1
        Next
        Data = (Data - 0) * 1
        Temp = Format(Data, "0")
        Return Temp
    End Function
    ''' <summary>
    ''' Same decode as LoadVGain2PText for preset PNum, returned as a number from 0 to 15.
    ''' </summary>
    Public Function LoadVGain2PVal(ByVal PNum As Short) As Integer
        Dim Dummy, Dummy1 As Short
        Dim Offset As Short
        Dim Data As Integer

        Offset = 42 + PStart(PNum)
        Dummy1 = 0
        Data = 0
        For Dummy = 0 To 3
            If PresetData(Offset, Dummy) = True Then Data = CInt(Data + (2 ^ Dummy1))
            Dummy1 = Dummy1 + 1
        Next
        Data = CInt((Data - 0) * 1)
        Return Data
    End Function
    ''' <summary>
    ''' Inverse of the two loaders above: the parsed number is rounded, split by Inttobin, and its
    ''' first four elements fill bits 0 to 3 of row 42.
    ''' </summary>
    Public Sub SaveVGain2P(ByVal Str As String)
        Dim Temp(16) As Boolean
        Dim Dummy As Integer
        Dim Dummy1 As Integer
        Dim Dummy2 As Integer
        Dummy = CInt(RVal(Trim(Str)) / 1)
        Temp = Inttobin(Dummy)
        Dummy1 = 42 + PStart(PresetSelected)
        Dummy2 = 0
        For Dummy3 As Short = 0 To 3
            ' Element 0 goes to the first bit column, matching the loaders, which count that
            ' column as worth 1.
            PresetData(Dummy1, Dummy3) = Temp(Dummy2)
            Dummy2 = Dummy2 + 1
        Next
    End Sub

    ''' <summary>
    ''' Only the first two of the four codes the loader and saver handle appear here.
    ''' </summary>
    Public Function LoadLowVoltTimeRange() As String()
        Dim DRange(1) As String

        DRange(0) = "None (Flag Bad Pack)"
        DRange(1) = "3 min"
        Return DRange
    End Function
    ''' <summary>
    ''' Reads the 2-bit field in bits 14 and 15 of row 43 for preset PNum; bit 14 alone gives 1 ("3
    ''' min") and both bits give 3 ("10 min").
    ''' </summary>
    Public Function LoadLowVoltTimeText(ByVal PNum As Short) As String
        Dim Dummy, Dummy1 As Short
        Dim Temp As String
        Dim Data As Single
        Dim Offset As Short

        Offset = 43 + PStart(PNum)
        Temp = ""
        Dummy1 = 0
        Data = 0
        For Dummy = 14 To 15
            If PresetData(Offset, Dummy) = True Then Data = Data + (2 ^ Dummy1)
            Dummy1 = Dummy1 + 1
        Next
        Select Case Data
            Case 0
                Temp = "None (Flag Bad Pack)"
            Case 1
                Temp = "3 min"
            Case 2
                Temp = "5 min"
            Case 3
                Temp = "10 min"
            Case Else
                Temp = "Unknown"
                PresetErrorText = "Unknown Discharge Mode"
        End Select
        Return Temp
    End Function
    ''' <summary>
    ''' Returns the raw code from 0 to 3 in the same field, not minutes.
    ''' </summary>
    Public Function LoadLowVoltTimeVal(ByVal PNum As Short) As Integer
        Dim Dummy, Dummy1 As Short
        Dim Offset As Short
        Dim Data As Integer

        Offset = 43 + PStart(PNum)
        Dummy1 = 0
        Data = 0
        For Dummy = 14 To 15
            If PresetData(Offset, Dummy) = True Then Data = CInt(Data + (2 ^ Dummy1))
            Dummy1 = Dummy1 + 1
        Next
        Return Data
    End Function
    ''' <summary>
    ''' Encodes a time label into bits 14 and 15 of row 43 for the selected preset; when None is
    ''' True the field is cleared whatever the text.
    ''' </summary>
    Public Sub SaveLowVoltTime(ByVal Str As String, ByVal None As Boolean)
        Dim Temp(16) As Boolean
        Dim Dummy As Integer
        Dim Dummy1 As Integer
        Dim Dummy2 As Integer

        ' Select Case True takes the first case that is true, so the None flag is tested before
        ' any text match.
        Select Case True
            Case None
                Dummy = 0
            Case Str = "None (Flag Bad Pack)"
                Dummy = 0
            Case Str = "3 min"
                Dummy = 1
            Case Str = "5 min"
                Dummy = 2
            Case Str = "10 min"
                Dummy = 3
            Case Else
                Dummy = 15
                PresetErrorText = "Unknown Discharge Mode"
        End Select
        Temp = Inttobin(Dummy)
        Dummy1 = 43 + PStart(PresetSelected)
        Dummy2 = 0
        For Dummy3 As Short = 14 To 15
            PresetData(Dummy1, Dummy3) = Temp(Dummy2)
            Dummy2 = Dummy2 + 1
        Next

    End Sub

    ''' <summary>
    ''' Index in this list equals the stored code, so index 3 is "31mA" and code 3.
    ''' </summary>
    Public Function LoadLowVoltRestoreARange() As String()
        Dim DRange(7) As String

        DRange(0) = "0mA"
        DRange(1) = LowVoltRestoreA1Str
        DRange(2) = LowVoltRestoreA2Str
        DRange(3) = LowVoltRestoreA3Str
        DRange(4) = LowVoltRestoreA4Str
        DRange(5) = LowVoltRestoreA5Str
        DRange(6) = "250mA"
        DRange(7) = "500mA"
        Return DRange
    End Function
    ''' <summary>
    ''' Decodes the 3-bit field in bits 13 to 15 of row 44 of the selected preset; bits 13 and 15
    ''' set give 1 + 4 = 5, shown as "125mA".
    ''' </summary>
    Public Function LoadLowVoltRestoreAText() As String
        Dim Dummy, Dummy1 As Short
        Dim Temp As String
        Dim Data As Single
        Dim Offset As Short

        Offset = 44 + PStart(PresetSelected)
        Temp = ""
        Dummy1 = 0
        Data = 0
        For Dummy = 13 To 15
            If PresetData(Offset, Dummy) = True Then Data = Data + (2 ^ Dummy1)
            Dummy1 = Dummy1 + 1
        Next
        Select Case Data
            Case 0
                Temp = "0mA"
            Case 1
                Temp = LowVoltRestoreA1Str
            Case 2
                Temp = LowVoltRestoreA2Str
            Case 3
                Temp = LowVoltRestoreA3Str
            Case 4
                Temp = LowVoltRestoreA4Str
            Case 5
                Temp = LowVoltRestoreA5Str
            Case 6
                Temp = "250mA"
            Case 7
                Temp = "500mA"
            Case Else
                Temp = "Unknown"
                PresetErrorText = "Unknown LV Restore Amps Mode"
        End Select
        Return Temp
    End Function
    ''' <summary>
    ''' Same field as LoadLowVoltRestoreAText for preset PNum, returned in amps; code 3 returns
    ''' 0.031 and code 7 returns 0.5.
    ''' </summary>
    Public Function LoadLowVoltRestoreAVal(ByVal PNum As Short) As Single
        Dim Dummy, Dummy1 As Short
        Dim Offset As Short
        Dim Str As Single
        Dim Data As Single

        Offset = 44 + PStart(PNum)
        Str = 0
        Dummy1 = 0
        Data = 0
        For Dummy = 13 To 15
            If PresetData(Offset, Dummy) = True Then Data = Data + (2 ^ Dummy1)
            Dummy1 = Dummy1 + 1
        Next
        ' A 3-bit field can only hold 0 to 7, and each of those has a case here.
        Select Case Data
            Case 0
                Str = 0.0
            Case 1
                Str = LowVoltRestoreA1Val
            Case 2
                Str = LowVoltRestoreA2Val
            Case 3
                Str = LowVoltRestoreA3Val
            Case 4
                Str = LowVoltRestoreA4Val
            Case 5
                Str = LowVoltRestoreA5Val
            Case 6
                Str = 0.25
            Case 7
                Str = 0.5
        End Select
        Return Str
    End Function
    ''' <summary>
    ''' Maps a restore-current label to its code and writes it into bits 13 to 15 of row 44; the
    ''' None flag forces code 0 ahead of any text match.
    ''' </summary>
    Public Sub SaveLowVoltRestoreA(ByVal Str As String, ByVal None As Boolean)
        Dim Temp(16) As Boolean
        Dim Dummy As Integer
        Dim Dummy1 As Integer
        Dim Dummy2 As Integer

        Select Case True
            Case None
                Dummy = 0
            Case Str = "0mA"
                Dummy = 0
            Case Str = LowVoltRestoreA1Str
                Dummy = 1
            Case Str = LowVoltRestoreA2Str
                Dummy = 2
            Case Str = LowVoltRestoreA3Str
                Dummy = 3
            Case Str = LowVoltRestoreA4Str
                Dummy = 4
            Case Str = LowVoltRestoreA5Str
                Dummy = 5
            Case Str = "250mA"
                Dummy = 6
            Case Str = "500mA"
                Dummy = 7
            Case Else
                Dummy = 15
                PresetErrorText = "Unknown LV Restore Amps Mode"
        End Select
        Temp = Inttobin(Dummy)
        Dummy1 = 44 + PStart(PresetSelected)
        Dummy2 = 0
        For Dummy3 As Short = 13 To 15
            PresetData(Dummy1, Dummy3) = Temp(Dummy2)
            Dummy2 = Dummy2 + 1
        Next
    End Sub

    ''' <summary>
    ''' Lists safety charge currents in 50mA steps from 0 up to the preset's maximum current, with 0
    ''' shown as "None (Flag Bad Pack)".
    ''' </summary>
    Public Function LoadSafetyChgAmpsRange(ByVal PNum As Short) As String()
        Dim DRange() As String
        Dim UpTo As Single
        Dim Temp As Single
        Dim Current As Short

        ReDim DRange(1)
        Temp = 0
        ' LoadMaxAmpsVal is scaled by 1000 and held between 100 and 750; a value of 0.3 gives 300,
        ' so the list runs None, 50mA and up to 300mA, seven entries.
        UpTo = LoadMaxAmpsVal(PNum) * 1000
        If UpTo > 750 Then UpTo = 750
        If UpTo < 100 Then UpTo = 100
        Current = 0
        For Dummy As Short = 1 To 16
            ' The loop makes 16 passes from 0 to 750, so at 750 every step passes; the minimum of
            ' 100 always leaves at least three entries.
            If Temp >= -0.000001 And Temp <= UpTo + 0.000001 Then
                ReDim Preserve DRange(Current)
                ' The zero step gets the bad-pack label, which SaveSafetyChgAmps and
                ' LoadSafetyChgAmpsText map to and from code 0.
                If Temp = 0 Then
                    DRange(Current) = "None (Flag Bad Pack)"
                Else
                    ' In the custom format "0mA" the letters m and A are copied as plain text
                    ' after the number, so 150 shows as "150mA".
                    DRange(Current) = Format(Temp, "0mA")
                End If
                Current = Current + 1
            End If
            Temp = Temp + 50
        Next
        Return DRange
    End Function
    ''' <summary>
    ''' Decodes bits 0 to 3 of row 27 of the selected preset as a count of 50mA steps; code 3 shows
    ''' "150mA" and code 0 shows the bad-pack label.
    ''' </summary>
    Public Function LoadSafetyChgAmpsText() As String
        Dim Dummy, Dummy1 As Short
        Dim Temp As String
        Dim Data As Single
        Dim Offset As Short

        Offset = 27 + PStart(PresetSelected)
        Temp = ""
        Dummy1 = 0
        Data = 0
        For Dummy = 0 To 3
            If PresetData(Offset, Dummy) = True Then Data = Data + (2 ^ Dummy1)
            Dummy1 = Dummy1 + 1
        Next
        ' Four bits allow codes 0 to 15, so the result lies between 0 and 750 in steps of 50,
        ' matching the upper limit of the option list.
        Data = (Data - 0) * 50

        If Data = 0 Then
            Temp = "None (Flag Bad Pack)"
        Else
            Temp = Format(Data, "0mA")
        End If
        Return Temp
    End Function
    ''' <summary>
    ''' Same decode for preset PNum, returned in the same units as the list labels: code 3 gives
    ''' 150.
    ''' </summary>
    Public Function LoadSafetyChgAmpsVal(ByVal PNum As Short) As Single
        Dim Dummy, Dummy1 As Short
        Dim Offset As Short
        Dim Data As Single

        Offset = 27 + PStart(PNum)
        Dummy1 = 0
        Data = 0
        For Dummy = 0 To 3
            If PresetData(Offset, Dummy) = True Then Data = Data + (2 ^ Dummy1)
            Dummy1 = Dummy1 + 1
        Next
        Data = (Data - 0) * 50
        Return Data
    End Function
    ''' <summary>
    ''' Turns a current label back into its step count and stores it in bits 0 to 3 of row 27 of the
    ''' selected preset.
    ''' </summary>
    Public Sub SaveSafetyChgAmps(ByVal Str As String)
        Dim Temp(16) As Boolean
        Dim Dummy As Integer
        Dim Dummy1 As Integer
        Dim Dummy2 As Integer
        Dim Dummy3 As Integer

        Select Case True
            Case Str = "None (Flag Bad Pack)"
                Dummy2 = 0
            Case Else
                ' The value from RVal is divided by 50 and rounded with CInt, so a value of 150
                ' becomes code 3.
                Dummy2 = CInt(RVal(Trim(Str)) / 50)
        End Select
        Temp = Inttobin(Dummy2)
        Dummy = 27 + PStart(PresetSelected)
        Dummy1 = 0
        For Dummy3 = 0 To 3
            PresetData(Dummy, Dummy3) = Temp(Dummy1)
            Dummy1 = Dummy1 + 1
        Next
    End Sub

    ''' <summary>
    ''' Option list for the chemistry field; the list position is not the stored code.
    ''' </summary>
    Public Function LoadChemistryRange() As String()
        Dim DRange(13) As String

        DRange(0) = "Empty"
        DRange(1) = Chemistry1Str
        DRange(2) = Chemistry2Str
        DRange(3) = Chemistry3Str
        ' Chemistry9Str sits at index 4 here yet is stored as code 9, since SaveChemistry matches
        ' by text and not by position.
        DRange(4) = Chemistry9Str
        DRange(5) = Chemistry4Str
        DRange(6) = Chemistry5Str
        DRange(7) = Chemistry6Str
        DRange(8) = Chemistry7Str
        DRange(9) = Chemistry8Str
        DRange(10) = Chemistry10Str
        DRange(11) = Chemistry11Str
        DRange(12) = Chemistry12Str
        DRange(13) = Chemistry13Str
        Return DRange
    End Function
    ''' <summary>
    ''' Decodes the 5-bit field in bits 6 to 10 of row 29 for preset PNum; bits 6 and 9 set give 1 +
    ''' 8 = 9, the label in Chemistry9Str.
    ''' </summary>
    Public Function LoadChemistryText(ByVal PNum As Short) As String
        Dim Dummy, Dummy1 As Short
        Dim Temp As String
        Dim Data As Single
        Dim Offset As Short

        Offset = 29 + PStart(PNum)
        Temp = ""
        Dummy1 = 0
        Data = 0
        ' Five bits allow codes 0 to 31; those from 14 to 31 have no label and fall to "Unknown".
        For Dummy = 6 To 10
            If PresetData(Offset, Dummy) = True Then Data = Data + (2 ^ Dummy1)
            Dummy1 = Dummy1 + 1
        Next
        Select Case Data
            Case 0
                Temp = "Empty"
            Case 1
                Temp = Chemistry1Str
            Case 2
                Temp = Chemistry2Str
            Case 3
                Temp = Chemistry3Str
            Case 4
                Temp = Chemistry4Str
            Case 5
                Temp = Chemistry5Str
            Case 6
                Temp = Chemistry6Str
            Case 7
                Temp = Chemistry7Str
            Case 8
                Temp = Chemistry8Str
            Case 9
                Temp = Chemistry9Str
            Case 10
                Temp = Chemistry10Str
            Case 11
                Temp = Chemistry11Str
            Case 12
                Temp = Chemistry12Str
            Case 13
                Temp = Chemistry13Str
            Case Else
                Temp = "Unknown"
                PresetErrorText = "Unknown Discharge Mode"
        End Select
        Return Temp
    End Function
    ''' <summary>
    ''' Returns the raw chemistry code in the same field, from 0 to 31.
    ''' </summary>
    Public Function LoadChemistryVal(ByVal PNum As Short) As Integer
        Dim Dummy, Dummy1 As Short
        Dim Offset As Short
        Dim Data As Integer

        Offset = 29 + PStart(PNum)
        Dummy1 = 0
        Data = 0
        For Dummy = 6 To 10
            If PresetData(Offset, Dummy) = True Then Data = CInt(Data + (2 ^ Dummy1))
            Dummy1 = Dummy1 + 1
        Next
        Return Data
    End Function
    ''' <summary>
    ''' Maps a chemistry label to its code and writes it into bits 6 to 10 of row 29 of the selected
    ''' preset; "Empty" stores 0.
    ''' </summary>
    Public Sub SaveChemistry(ByVal Str As String)
        Dim Temp(16) As Boolean
        Dim Dummy As Integer
        Dim Dummy1 As Integer
        Dim Dummy2 As Integer

        Select Case True
            Case Str = "Empty"
                Dummy = 0
            Case Str = Chemistry1Str
                Dummy = 1
            Case Str = Chemistry2Str
                Dummy = 2
            Case Str = Chemistry3Str
                Dummy = 3
            Case Str = Chemistry4Str
                Dummy = 4
            Case Str = Chemistry5Str
                Dummy = 5
            Case Str = Chemistry6Str
                Dummy = 6
            Case Str = Chemistry7Str
                Dummy = 7
            Case Str = Chemistry8Str
                Dummy = 8
            Case Str = Chemistry9Str
                Dummy = 9
            Case Str = Chemistry10Str
                Dummy = 10
            Case Str = Chemistry11Str
                Dummy = 11
            Case Str = Chemistry12Str
                Dummy = 12
            Case Str = Chemistry13Str
                Dummy = 13

            Case Else
                Dummy = 15
                PresetErrorText = "Unknown Discharge Mode"
        End Select
        Temp = Inttobin(Dummy)
        Dummy1 = 29 + PStart(PresetSelected)
        Dummy2 = 0
        For Dummy3 As Short = 6 To 10
            PresetData(Dummy1, Dummy3) = Temp(Dummy2)
            Dummy2 = Dummy2 + 1
        Next
    End Sub

    ''' <summary>
    ''' Reads all 16 bits of row 50 for preset PNum as one word and shows it in hex with an "h"
    ''' suffix.
    ''' </summary>
    Public Function LoadChecksumText(ByVal PNum As Short) As String
        Dim Dummy, Dummy1 As Short
        Dim Temp As String
        Dim Data As Single
        Dim Offset As Short

        Offset = 50 + PStart(PNum)
        Temp = ""
        Dummy1 = 0
        Data = 0
        For Dummy = 0 To 15
            If PresetData(Offset, Dummy) = True Then Data = Data + (2 ^ Dummy1)
            Dummy1 = Dummy1 + 1
        Next
        ' The sum of 16 bit weights tops out at 65535, which a Single holds exactly, so CInt gets
        ' the exact word.
        Temp = InttoHex(CInt(Data)) + "h"
        Return Temp
    End Function
    ''' <summary>
    ''' Reads the same 16-bit word from either PresetTemp or PresetData, chosen by UseTemp, using
    ''' the same row and column layout for both tables.
    ''' </summary>
    Public Function LoadChecksumVal(ByVal PNum As Short, ByVal UseTemp As Boolean) As Integer
        Dim Dummy, Dummy1, Dummy2 As Short
        Dim Data As Integer = 0

        Dummy2 = 50 + PStart(PNum)
        Dummy1 = 0
        Data = 0
        For Dummy = 0 To 15
            If UseTemp Then
                If PresetTemp(Dummy2, Dummy) = True Then Data = CInt(Data + (2 ^ Dummy1))
            Else
                If PresetData(Dummy2, Dummy) = True Then Data = CInt(Data + (2 ^ Dummy1))
            End If
            Dummy1 = Dummy1 + 1
        Next
        Return Data
    End Function
    ''' <summary>
    ''' Takes the preset number as a parameter instead of PresetSelected, so any preset's checksum
    ''' can be written; element 0 of the Inttobin result goes to bit 0 of row 50.
    ''' </summary>
    Public Sub SaveChecksum(ByVal PNum As Short, ByVal CRC As Integer)
        Dim Temp(16) As Boolean
        Dim Dummy As Integer
        Dim Dummy1 As Integer

        Temp = Inttobin(CRC)
        Dummy = 50 + PStart(PNum)
        Dummy1 = 0
        For Dummy2 As Short = 0 To 15
            PresetData(Dummy, Dummy2) = Temp(Dummy1)
            Dummy1 = Dummy1 + 1
        Next
    End Sub

    ''' <summary>
    ''' Index equals the stored bit: 0 for "No", 1 for "Yes".
    ''' </summary>
    Public Function LoadRequireBalanceDoneRange() As String()
        Dim DRange(1) As String
        DRange(0) = "No"
        DRange(1) = "Yes"
        Return DRange
    End Function
    ''' <summary>
    ''' Reads bit 0 of row 0 of the selected preset as a No or Yes setting.
    ''' </summary>
    Public Function LoadRequireBalanceDoneText() As String
        Dim Dummy, Dummy1 As Short
        Dim Temp As String
        Dim Data As Single
        Dim Offset As Short

        Offset = 0 + PStart(PresetSelected)
        Temp = ""
        Dummy1 = 0
        Data = 0
        For Dummy = 0 To 0
            If PresetData(Offset, Dummy) = True Then Data = Data + (2 ^ Dummy1)
            Dummy1 = Dummy1 + 1
        Next
        Select Case Data
            Case 0
                Temp = "No"
            Case 1
                Temp = "Yes"
            Case Else
                Temp = "Unknown"
                PresetErrorText = "Unknown Ramp UP"
        End Select
        Return Temp
    End Function
    ''' <summary>
    ''' Writes bit 0 of row 0 of the selected preset; bit 11 of the same row holds RequireChgVolts,
    ''' and each saver touches only its own column.
    ''' </summary>
    Public Sub SaveRequireBalanceDone(ByVal Str As String)
        Dim Temp(16) As Boolean
        Dim Dummy As Integer
        Dim Dummy1 As Integer
        Dim Dummy2 As Integer

        Select Case True
            Case Str = "No"
                Dummy = 0
            Case Str = "Yes"
                Dummy = 1

            ' Any text other than "No" or "Yes" is stored as 0, which reads back as "No", and sets
            ' PresetErrorText.
            Case Else
                Dummy = 0
                PresetErrorText = "Unknown Require Balance Done"
        End Select
        Temp = Inttobin(Dummy)
        Dummy1 = 0 + PStart(PresetSelected)
        Dummy2 = 0
        For Dummy3 As Short = 0 To 0
            PresetData(Dummy1, Dummy3) = Temp(Dummy2)
            Dummy2 = Dummy2 + 1
        Next
    End Sub

    ''' <summary>
    ''' Index equals the stored bit: 0 for "No", 1 for "Yes".
    ''' </summary>
    Public Function LoadSafetyChgStopRange() As String()
        Dim DRange(1) As String
        DRange(0) = "No"
        DRange(1) = "Yes"
        Return DRange
    End Function
    ''' <summary>
    ''' Reads bit 15 of row 45 of the selected preset as a No or Yes setting.
    ''' </summary>
    Public Function LoadSafetyChgStopText() As String
        Dim Dummy, Dummy1 As Short
        Dim Temp As String
        Dim Data As Single
        Dim Offset As Short

        Offset = 45 + PStart(PresetSelected)
        Temp = ""
        Dummy1 = 0
        Data = 0
        For Dummy = 15 To 15
            If PresetData(Offset, Dummy) = True Then Data = Data + (2 ^ Dummy1)
            Dummy1 = Dummy1 + 1
        Next
        Select Case Data
            Case 0
                Temp = "No"
            Case 1
                Temp = "Yes"

            Case Else
                Temp = "Unknown"
                PresetErrorText = "Unknown Safety Charge Stop"
        End Select
        Return Temp
    End Function
    ''' <summary>
    ''' Writes bit 15 of row 45 of the selected preset; unmatched text stores 0 and sets
    ''' PresetErrorText.
    ''' </summary>
    Public Sub SaveSafetyChgStop(ByVal Str As String)
        Dim Temp(16) As Boolean
        Dim Dummy As Integer
        Dim Dummy1 As Integer
        Dim Dummy2 As Integer

        Select Case True
            Case Str = "No"
                Dummy = 0
            Case Str = "Yes"
                Dummy = 1

            Case Else
                Dummy = 0
                PresetErrorText = "Unknown Safety Charge Stop"
        End Select
        Temp = Inttobin(Dummy)
        Dummy1 = 45 + PStart(PresetSelected)
        Dummy2 = 0
        For Dummy3 As Short = 15 To 15
            PresetData(Dummy1, Dummy3) = Temp(Dummy2)
            Dummy2 = Dummy2 + 1
        Next
    End Sub

    ''' <summary>
    ''' Index equals the stored bit: 0 for "No", 1 for "Yes".
    ''' </summary>
    Public Function LoadReduceFallbackRange() As String()
        Dim DRange(1) As String
        DRange(0) = "No"
        DRange(1) = "Yes"
        Return DRange
    End Function
    ''' <summary>
    ''' Reads bit 13 of row 47 of the selected preset as a No or Yes setting.
    ''' </summary>
    Public Function LoadReduceFallbackText() As String
        Dim Dummy, Dummy1 As Short
        Dim Temp As String
        Dim Data As Single
        Dim Offset As Short

        Offset = 47 + PStart(PresetSelected)
        Temp = ""
        Dummy1 = 0
        Data = 0
        For Dummy = 13 To 13
            If PresetData(Offset, Dummy) = True Then Data = Data + (2 ^ Dummy1)
            Dummy1 = Dummy1 + 1
        Next
        Select Case Data
            Case 0
                Temp = "No"
            Case 1
                Temp = "Yes"

            Case Else
                Temp = "Unknown"
                PresetErrorText = "Unknown Reduce Fallback"
        End Select
        Return Temp
    End Function
    ''' <summary>
    ''' Writes bit 13 of row 47 of the selected preset; unmatched text stores 0 and sets
    ''' PresetErrorText.
    ''' </summary>
    Public Sub SaveReduceFallback(ByVal Str As String)
        Dim Temp(16) As Boolean
        Dim Dummy As Integer
        Dim Dummy1 As Integer
        Dim Dummy2 As Integer

        Select Case True
            Case Str = "No"
                Dummy = 0
            Case Str = "Yes"
                Dummy = 1

            Case Else
                Dummy = 0
                PresetErrorText = "Unknown Reduce Fallback"
        End Select
        Temp = Inttobin(Dummy)
        Dummy1 = 47 + PStart(PresetSelected)
        Dummy2 = 0
        For Dummy3 As Short = 13 To 13
            PresetData(Dummy1, Dummy3) = Temp(Dummy2)
            Dummy2 = Dummy2 + 1
        Next
    End Sub

    ''' <summary>
    ''' Index equals the stored bit: 0 for "No", 1 for "Yes".
    ''' </summary>
    Public Function LoadRequireChgVoltsRange() As String()
        Dim DRange(1) As String
        DRange(0) = "No"
        DRange(1) = "Yes"
        Return DRange
    End Function
    ''' <summary>
    ''' Returns bit 11 of row 0 for preset PNum as 0 or 1.
    ''' </summary>
    Public Function LoadRequireChgVoltsVal(ByVal PNum As Short) As Integer
        Dim Dummy, Dummy1 As Short
        Dim Offset As Short
        Dim Data As Integer

        Offset = 0 + PStart(PNum)
        Dummy1 = 0
        Data = 0
        For Dummy = 11 To 11
            If PresetData(Offset, Dummy) = True Then Data = CInt(Data + (2 ^ Dummy1))
            Dummy1 = Dummy1 + 1
        Next
        Return Data
    End Function
    ''' <summary>
    ''' Text form of the same bit for the selected preset.
    ''' </summary>
    Public Function LoadRequireChgVoltsText() As String
        Dim Dummy, Dummy1 As Short
        Dim Temp As String
        Dim Data As Single
        Dim Offset As Short

        Offset = 0 + PStart(PresetSelected)
        Temp = ""
        Dummy1 = 0
        Data = 0
        For Dummy = 11 To 11
            If PresetData(Offset, Dummy) = True Then Data = Data + (2 ^ Dummy1)
            Dummy1 = Dummy1 + 1
        Next
        Select Case Data
            Case 0
                Temp = "No"
            Case 1
                Temp = "Yes"
            Case Else
                Temp = "Unknown"
                PresetErrorText = "Unknown Ramp UP"
        End Select
        Return Temp
    End Function
    ''' <summary>
    ''' Writes bit 11 of row 0 of the selected preset, beside the RequireBalanceDone bit in column
    ''' 0; unmatched text stores 0 and sets PresetErrorText.
    ''' </summary>
    Public Sub SaveRequireChgVolts(ByVal Str As String)
        Dim Temp(16) As Boolean
        Dim Dummy As Integer
        Dim Dummy1 As Integer
        Dim Dummy2 As Integer

        Select Case True
            Case Str = "No"
                Dummy = 0
            Case Str = "Yes"
                Dummy = 1
            Case Else
                Dummy = 0
                PresetErrorText = "Unknown Require Balance Done"
        End Select
        Temp = Inttobin(Dummy)
        Dummy1 = 0 + PStart(PresetSelected)
        Dummy2 = 0
        For Dummy3 As Short = 11 To 11
            PresetData(Dummy1, Dummy3) = Temp(Dummy2)
            Dummy2 = Dummy2 + 1
        Next

    End Sub


    ''' <summary>
    ''' Option list of the same No and Yes form as the other single-bit settings.
    ''' </summary>
    Public Function LoadCVBadPackRange() As String()
        Dim DRange(1) As String
        DRange(0) = "No"
        DRange(1) = "Yes"
        Return DRange
    End Function

End Class
