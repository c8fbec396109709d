' Renders the device's calibration and option EEPROM image as an assembler-style listing, formats
' amps, mAh and watts for display, builds the expansion-channel pick list, and keeps three channel
' selectors in step. ShowCalibration reads words 0 to 95 through EEPROM, EEPROMlsb and EEPROMmsb,
' formats them with PrintCal, PrintCalW or PrintCalU, and recomputes two 16-bit checksums. It
' writes the result to CalibrationWin.List only when the text differs from what is already shown.
' LoadSlavesRange turns the bitmask in SlavesFound(0) into list labels. The three
' SelectionChangeCommitted handlers copy a user's choice into the other two boxes.
Option Strict On
Option Explicit On
Imports System.IO.Ports
Imports System.Math
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Words 0 to 44 form fifteen three-word groups (C1 to C8 and LC1 to LC7). The first two words
    ''' of a group print as signed 16-bit values. The third word is split into a low byte (B1) and a
    ''' high byte (M2), and each byte prints as a signed 8-bit value.
    ''' </summary>
    Sub ShowCalibration()
        Dim Bits(16) As Boolean
        Dim OutStr As String, I As Short, B As Short
        Dim SigTemp As Short, Sum As Integer

        OutStr = ""
        ' PrintCalW treats anything above 32767 as negative, so a stored 65535 is shown as -1.
        OutStr &= vbNewLine & "F_C1M1            DW    " & PrintCalW(EEPROM(0)) & "    //0"
        OutStr &= vbNewLine & "F_C1B2            DW    " & PrintCalW(EEPROM(1)) & "    //1"
        ' PrintCal reinterprets a byte as signed, so a low byte of 200 is shown as -56.
        OutStr &= vbNewLine & "F_C1B1M2          DB    " & PrintCal(EEPROMlsb(2)) & "    //2  B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(2)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_LC1M1           DW    " & PrintCalW(EEPROM(3)) & "    //3"
        OutStr &= vbNewLine & "F_LC1B2           DW    " & PrintCalW(EEPROM(4)) & "    //4"
        OutStr &= vbNewLine & "F_LC1B1M2         DB    " & PrintCal(EEPROMlsb(5)) & "    //5  B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(5)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_C2M1            DW    " & PrintCalW(EEPROM(6)) & "    //6"
        OutStr &= vbNewLine & "F_C2B2            DW    " & PrintCalW(EEPROM(7)) & "    //7"
        OutStr &= vbNewLine & "F_C2B1M2          DB    " & PrintCal(EEPROMlsb(8)) & "    //8  B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(8)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_LC2M1           DW    " & PrintCalW(EEPROM(9)) & "    //9"
        OutStr &= vbNewLine & "F_LC2B2           DW    " & PrintCalW(EEPROM(10)) & "    //10"
        OutStr &= vbNewLine & "F_LC2B1M2         DB    " & PrintCal(EEPROMlsb(11)) & "    //11 B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(11)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_C3M1            DW    " & PrintCalW(EEPROM(12)) & "    //12"
        OutStr &= vbNewLine & "F_C3B2            DW    " & PrintCalW(EEPROM(13)) & "    //13"
        OutStr &= vbNewLine & "F_C3B1M2          DB    " & PrintCal(EEPROMlsb(14)) & "    //14 B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(14)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_LC3M1           DW    " & PrintCalW(EEPROM(15)) & "    //15"
        OutStr &= vbNewLine & "F_LC3B2           DW    " & PrintCalW(EEPROM(16)) & "    //16"
        OutStr &= vbNewLine & "F_LC3B1M2         DB    " & PrintCal(EEPROMlsb(17)) & "    //17 B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(17)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_C4M1            DW    " & PrintCalW(EEPROM(18)) & "    //18"
        OutStr &= vbNewLine & "F_C4B2            DW    " & PrintCalW(EEPROM(19)) & "    //19"
        OutStr &= vbNewLine & "F_C4B1M2          DB    " & PrintCal(EEPROMlsb(20)) & "    //20 B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(20)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_LC4M1           DW    " & PrintCalW(EEPROM(21)) & "    //21"
        OutStr &= vbNewLine & "F_LC4B2           DW    " & PrintCalW(EEPROM(22)) & "    //22"
        OutStr &= vbNewLine & "F_LC4B1M2         DB    " & PrintCal(EEPROMlsb(23)) & "    //23 B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(23)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_C5M1            DW    " & PrintCalW(EEPROM(24)) & "    //24"
        OutStr &= vbNewLine & "F_C5B2            DW    " & PrintCalW(EEPROM(25)) & "    //25"
        OutStr &= vbNewLine & "F_C5B1M2          DB    " & PrintCal(EEPROMlsb(26)) & "    //26 B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(26)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_LC5M1           DW    " & PrintCalW(EEPROM(27)) & "    //27"
        OutStr &= vbNewLine & "F_LC5B2           DW    " & PrintCalW(EEPROM(28)) & "    //28"
        OutStr &= vbNewLine & "F_LC5B1M2         DB    " & PrintCal(EEPROMlsb(29)) & "    //29 B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(29)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_C6M1            DW    " & PrintCalW(EEPROM(TrickleTimeout1Val)) & "    //30"
        OutStr &= vbNewLine & "F_C6B2            DW    " & PrintCalW(EEPROM(31)) & "    //31"
        OutStr &= vbNewLine & "F_C6B1M2          DB    " & PrintCal(EEPROMlsb(32)) & "    //32 B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(32)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_LC6M1           DW    " & PrintCalW(EEPROM(33)) & "    //33"
        OutStr &= vbNewLine & "F_LC6B2           DW    " & PrintCalW(EEPROM(34)) & "    //34"
        OutStr &= vbNewLine & "F_LC6B1M2         DB    " & PrintCal(EEPROMlsb(35)) & "    //35 B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(35)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_C7M1            DW    " & PrintCalW(EEPROM(36)) & "    //36"
        OutStr &= vbNewLine & "F_C7B2            DW    " & PrintCalW(EEPROM(37)) & "    //37"
        OutStr &= vbNewLine & "F_C7B1M2          DB    " & PrintCal(EEPROMlsb(38)) & "    //38 B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(38)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_LC7M1           DW    " & PrintCalW(EEPROM(39)) & "    //39"
        OutStr &= vbNewLine & "F_LC7B2           DW    " & PrintCalW(EEPROM(40)) & "    //40"
        OutStr &= vbNewLine & "F_LC7B1M2         DB    " & PrintCal(EEPROMlsb(41)) & "    //41 B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(41)) & "    //   M2 (MSB)"
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_C8M1            DW    " & PrintCalW(EEPROM(42)) & "    //42"
        OutStr &= vbNewLine & "F_C8B2            DW    " & PrintCalW(EEPROM(43)) & "    //43"
        OutStr &= vbNewLine & "F_C8B1M2          DB    " & PrintCal(EEPROMlsb(44)) & "    //44 B1 (LSB)"
        OutStr &= vbNewLine & "                  DB    " & PrintCal(EEPROMmsb(44)) & "    //   M2 (MSB)"

        OutStr &= vbNewLine
        ' Words 45 to 53 are printed unsigned, with no sign conversion.
        OutStr &= vbNewLine & "F_LOWAMPSZERO     DW    " & PrintCalU(EEPROM(45)) & "    //45"
        OutStr &= vbNewLine & "F_HIAMPSZERO      DW    " & PrintCalU(EEPROM(46)) & "    //46"
        OutStr &= vbNewLine & "F_BATTPOSCAL      DW    " & PrintCalU(EEPROM(47)) & "    //47"
        OutStr &= vbNewLine & "F_AMPSCALLOW      DW    " & PrintCalU(EEPROM(48)) & "    //48"
        OutStr &= vbNewLine & "F_AMPSCALHI       DW    " & PrintCalU(EEPROM(49)) & "    //49"
        OutStr &= vbNewLine & "F_DSCHAMPSZERO    DW    " & PrintCalU(EEPROM(50)) & "    //50"
        OutStr &= vbNewLine & "F_AMPSCALDSCH     DW    " & PrintCalU(EEPROM(51)) & "    //51"
        OutStr &= vbNewLine & "F_MICA            DW    " & PrintCalU(EEPROM(52)) & "    //52"
        OutStr &= vbNewLine & "F_SUPPLYCAL       DW    " & PrintCalU(EEPROM(53)) & "    //53"
        ' The low byte of word 54 is a signed offset, so 250 becomes -6. The comment column shows
        ' the difference between CPUTempF at raw reading 1750 plus the offset and CPUTempF at
        ' 1750, formatted to one decimal place. Because SigTemp is already signed, PrintCalU
        ' prints negative offsets with their minus sign.
        SigTemp = EEPROMlsb(54)
        If SigTemp > 127 Then SigTemp -= 256S
        OutStr &= vbNewLine & "F_TEMPCAL         DB    " & PrintCalU(CShort(SigTemp)) & "    //54   " & Format(CPUTempF(1750 + SigTemp) - CPUTempF(1750), "0.0F")
        OutStr &= vbNewLine & "                  DB    " & PrintCalU(EEPROMmsb(54))

        OutStr &= vbNewLine
        ' Words 55 to 62 have no label and are listed only with their index.
        For B = 55 To 62
            OutStr &= vbNewLine & "                  DW    " & PrintCalU(EEPROM(B)) & "    //" & Format(B, "0")
        Next
        OutStr &= vbNewLine
        OutStr &= vbNewLine & "F_CALCHECKSUM     DW    " & PrintCalU(EEPROM(63)) & "    //63"
        ' Sums words 0 to 62 modulo 65536. For example, 65000 + 1000 = 66000, which wraps to 464.
        ' One subtraction is enough as long as every word is at most 65535. The correct checksum
        ' is appended only when word 63 disagrees.
        Sum = 0
        For B = 0 To 62
            Sum += EEPROM(B)
            If Sum > 65535 Then Sum = Sum - 65536
        Next
        If EEPROM(63) <> Sum Then OutStr &= vbNewLine & "  //Correct Checksum is " & Format(Sum, "0")
        OutStr &= vbNewLine
        OutStr &= vbNewLine

        ' Prints the status word as 16 binary digits, taking Bits from index 15 down to 0 so the
        ' highest index appears leftmost.
        OutStr &= vbNewLine & "F_STATUS          DW    "
        Bits = Inttobin(EEPROM(64))
        For I = 15 To 0 Step -1
            If Bits(I) Then OutStr &= "1" Else OutStr &= "0"
        Next
        OutStr &= "b    //64" & vbNewLine 'bb76543210
        OutStr &= vbNewLine & "F_REGENMAXAMPS    DB    " & PrintCalU(EEPROMlsb(65)) & "    //65"
        OutStr &= vbNewLine & "F_REGENVSET       DB    " & PrintCalU(EEPROMmsb(65))
        ' The greeting occupies words 66 to 81. It prints as raw byte numbers, low byte before
        ' high byte, with eight words (sixteen bytes) per line.
        OutStr &= vbNewLine & "F_GREETING        DB   " 'greeting message
        For B = 66 To 73
            OutStr &= " " & Format(EEPROMlsb(B), "0") & " " & Format(EEPROMmsb(B), "0")
        Next
        OutStr &= vbNewLine & "                  DB   "
        For B = 74 To 81
            OutStr &= " " & Format(EEPROMlsb(B), "0") & " " & Format(EEPROMmsb(B), "0")
        Next
        OutStr &= vbNewLine & "F_SCROLLSPD       DB    " & PrintCalU(EEPROMlsb(82)) & "    //82" 'name scroll speed in msec, bb may be display spd too
        OutStr &= vbNewLine & "F_SCROLLDELAY1    DB    " & PrintCalU(EEPROMmsb(82)) 'seconds pause before starting [was end] scroll) 
        OutStr &= vbNewLine & "F_SCROLLDELAY2    DB    " & PrintCalU(EEPROMlsb(83)) & "    //83" 'seconds pause [was before starting] scroll)
        OutStr &= vbNewLine & "F_NAMEL2SEC       DB    " & PrintCalU(EEPROMmsb(83))
        OutStr &= vbNewLine & "F_SUPPLYMAXAMPS   DB    " & PrintCalU(EEPROMlsb(84)) & "    //84"
        OutStr &= vbNewLine & "F_SUPPLYCUTOFF    DB    " & PrintCalU(EEPROMmsb(84))
        ' Second status word, printed bit by bit in the same highest-index-first order as word 64.
        OutStr &= vbNewLine & "F_STATUS2         DW    "
        Bits = Inttobin(EEPROM(85))
        For I = 15 To 0 Step -1
            If Bits(I) Then OutStr &= "1" Else OutStr &= "0"
        Next
        OutStr &= "b    //85" & vbNewLine 'bb0010
        OutStr &= vbNewLine & "F_DONEBEEPS       DB    " & PrintCalU(EEPROMlsb(86)) & "    //86"
        OutStr &= vbNewLine & "                  DB    " & PrintCalU(EEPROMmsb(86))
        OutStr &= vbNewLine & "F_BATTERYMAXAMPS  DB    " & PrintCalU(EEPROMlsb(87)) & "    //87"
        OutStr &= vbNewLine & "F_BATTERYCUTOFF   DB    " & PrintCalU(EEPROMmsb(87))
        OutStr &= vbNewLine & "F_BATTERYTYPE     DB    " & PrintCalU(EEPROMlsb(88)) & "    //88"
        ' Words 89 to 92 are unlabeled but are still included in the option checksum below.
        For B = 89 To 92
            OutStr &= vbNewLine & "                  DW    " & PrintCalU(EEPROM(B)) & "    //" & Format(B, "0")
        Next
        OutStr &= vbNewLine & "F_SLAVENUM        DW    " & PrintCalU(EEPROM(93)) & "    //93"
        OutStr &= vbNewLine & "F_SAVECNT         DW    " & PrintCalU(EEPROM(94)) & "    //94"
        OutStr &= vbNewLine & "F_OPTCHECKSUM     DW    " & PrintCalU(EEPROM(95)) & "    //95"
        ' The option checksum covers words 64 to 92 with the same modulo-65536 wrap. It leaves out
        ' word 93 (slave number), word 94 (save count) and the checksum itself, word 95.
        Sum = 0
        For B = 64 To 92
            Sum += EEPROM(B)
            If Sum > 65535 Then Sum = Sum - 65536
        Next
        If EEPROM(95) <> Sum Then OutStr &= vbNewLine & "  //Correct Checksum is " & Format(Sum, "0")
        OutStr &= vbNewLine
        OutStr &= vbNewLine
        ' Lists words 64 to 95 as CalEE(n) = &H assignments, built with InttoHex.
        For B = 64 To 95
            OutStr &= vbNewLine & "CalEE(" & Format(B, "0") & ") = &H" & InttoHex(EEPROM(B))
        Next
        ' Skips replacing the box text when nothing has changed, so repeated refreshes with the
        ' same data do not rewrite the control.
        If CalibrationWin.List.Text <> OutStr Then CalibrationWin.List.Text = OutStr
    End Sub


    ''' <summary>
    ''' Values whose magnitude is below 1.01 are shown in milliamps: 0.5 gives "500mA" and -0.25
    ''' gives "-250mA". From 1.01 upward the value is shown in amps with two decimals, so 1.01 gives
    ''' "1.01A".
    ''' </summary>
    Public Function PrintAmps(ByVal Num As Single) As String
        PrintAmps = ""
        If Abs(Num) < 1.01 Then PrintAmps = Format(Num * 1000, "0") & "mA" Else PrintAmps = Format(Num, "0.00") & "A"
    End Function

    ''' <summary>
    ''' Divides by 2160 to get the displayed figure. Inputs above 216000, which give a result above
    ''' 100, drop the decimal: 432000 shows "200", while 4320 shows "2.0".
    ''' </summary>
    Public Function PrintmAh(ByVal Num As Single) As String
        PrintmAh = ""
        If Num > 216000 Then PrintmAh = Format(Num / 2160, "0") Else PrintmAh = Format(Num / 2160, "0.0")
    End Function


    ''' <summary>
    ''' Select Case True takes the first branch whose condition holds. For example, 750 gives "0.75
    ''' KW", 25 gives "25 Watts" and 3.14 gives "3.1 Watts". The final Case True catches every
    ''' remaining value, including zero and negatives.
    ''' </summary>
    Private Function PrintWatts(ByVal Num As Single) As String

        PrintWatts = ""
        Select Case True
            Case Num > 500
                PrintWatts = Format(Num / 1000, "0.00 KW")
            Case Num > 10
                PrintWatts = Format(Num, "0 Watts")
            Case True
                PrintWatts = Format(Num, "0.0 Watts")
        End Select
    End Function

    ''' <summary>
    ''' Maps 128 to 255 onto -128 to -1. The result is right-padded with spaces to at least five
    ''' characters so the comment column lines up. Longer numbers are not truncated.
    ''' </summary>
    Private Function PrintCal(ByVal Num As Integer) As String
        If Num > 127 Then Num = Num - 256
        PrintCal = Format(Num, "0")
        If Len(PrintCal) < 5 Then PrintCal &= Space(5 - Len(PrintCal))
    End Function

    ''' <summary>
    ''' Same as PrintCal but for 16-bit words: 32768 to 65535 map onto -32768 to -1, padded to five
    ''' characters.
    ''' </summary>
    Private Function PrintCalW(ByVal Num As Integer) As String
        If Num > 32767 Then Num = Num - 65536
        PrintCalW = Format(Num, "0")
        If Len(PrintCalW) < 5 Then PrintCalW &= Space(5 - Len(PrintCalW))
    End Function

    ''' <summary>
    ''' Prints the value as given, with no sign reinterpretation, padded to five characters.
    ''' </summary>
    Private Function PrintCalU(ByVal Num As Integer) As String
        PrintCalU = Format(Num, "0")
        If Len(PrintCalU) < 5 Then PrintCalU &= Space(5 - Len(PrintCalU))
    End Function


    'Builds the list of the Master and the Expansion channels found,
    'optionally with an Auto Scroll entry when more than one is shown

    Public Function LoadSlavesRange(ByVal ShowMaster As Boolean, ByVal ShowAuto As Boolean) As String()
        ' B counts the filled entries, and O starts with one slot. When ShowMaster is False, O(0)
        ' holds the placeholder and B stays 0, so the first channel found overwrites it. The
        ' placeholder therefore survives only when no channel is found.
        Dim I As Short, B As Short
        Dim O(0 To 0) As String
        Dim Bits(16) As Boolean
        I = 0S
        B = 0S
        If ShowMaster Then
            O(0) = "MASTER"
            B += 1S
        Else
            O(0) = "No Expansion Ch."
        End If
        ' Only a positive mask is decoded. Index 0 is never listed; indexes 1 to 15 become channel
        ' numbers. For example, a mask of 6 with ShowMaster True gives MASTER, Expansion Ch. 1,
        ' Expansion Ch. 2, Auto Scroll All.
        If SlavesFound(0) > 0 Then
            Bits = Inttobin(SlavesFound(0))
            For I = 1S To 15S
                If Bits(I) Then
                    ReDim Preserve O(0 To B)
                    O(B) = "Expansion Ch. " & Format(I, "")
                    B += 1S
                End If
            Next
            ' The auto entry needs at least two entries already present, counting MASTER. So
            ' MASTER plus a single channel does qualify, but a single channel without MASTER does
            ' not.
            If ShowAuto And B > 1 Then ' Automatic 
                ReDim Preserve O(0 To B)
                O(B) = "Auto Scroll All"
                B += 1S
            End If
        End If
        Return O
    End Function


    ''' <summary>
    ''' The three handlers keep every slave selector on the same channel. WinForms raises
    ''' SelectionChangeCommitted only for user changes, so setting Text here does not trigger the
    ''' other handlers in a loop.
    ''' </summary>
    Private Sub SupplySlaveNumBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles SupplySlaveNumBox.SelectionChangeCommitted
        CellsSlaveNumBox.Text = SupplySlaveNumBox.Text
        IRSlaveNumBox.Text = SupplySlaveNumBox.Text
    End Sub

    Private Sub CellsSlaveNumBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CellsSlaveNumBox.SelectionChangeCommitted
        SupplySlaveNumBox.Text = CellsSlaveNumBox.Text
        IRSlaveNumBox.Text = CellsSlaveNumBox.Text
    End Sub

    Private Sub IRSlaveNumBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles IRSlaveNumBox.SelectionChangeCommitted
        SupplySlaveNumBox.Text = IRSlaveNumBox.Text
        CellsSlaveNumBox.Text = IRSlaveNumBox.Text
    End Sub

End Class
