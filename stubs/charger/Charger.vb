' Stand-in for the charger (a Bump Controller / PowerLab on a USB serial port), for running and
' testing FENVOVO where no charger is attached; it is not part of the program. It opens the far
' end of a socat pty pair whose near end is the program's serial port (run.sh starts both) and
' answers each request as the program's callers read it: bootloader poll and firmware pages
' (MainForm.12/.13), "Ram"/"Ham" status frames (MainForm.14, laid out as ConvertData in .15
' decodes them), presets, options and the error log (.16), the Cal commands and memory dump (.25),
' "SelP" and "Se" (.59). Its memory and the charge it runs live only in this process; the
' checksums use the program's own CRC16Byte, Inttobin, bintoint and RollLeftC (src/Module1.vb).
' Usage: mono Charger.exe [FAR_END [FIRMWARE_VERSION [START [SPEED]]]]   (defaults /tmp/charger-pty, 410)
' START is a start letter as "Se" takes it (c, d, m, y, F; upper case on the bananas alone), as if
' pressed on the charger; SPEED (default 1) runs the charge that many times faster.
Imports System.IO
Imports System.Threading

Module Charger
    ' Full scales the frame is encoded with, as the program's Constants.vb decodes it: cell mV at
    ' 65536 (MAXCELLDEC), volts at 4095 for the cell ADC (BADCMult) and the supply/pack ADC (HADC).
    Const MAXCELLDEC As Double = 5000, BADCMult As Double = 5, HADC As Double = 45
    Const PackmAh As Double = 2200, SetChgA As Double = 5, SetDschA As Double = 2, SupplyV As Double = 24

    Dim PortIn, PortOut As FileStream
    Dim RX As New List(Of Byte)
    Dim Quiet As Stopwatch = Stopwatch.StartNew()
    Dim Clock As Stopwatch = Stopwatch.StartNew()
    Dim Latin1 As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)

    ' Bootloader: the running version and the image being received.
    Dim FirmVersion, CodePages, PagesIn As Integer
    Dim Trailer(3), Code() As Byte
    ' Memory: 3840 preset words (15 segments of 256, each ending in its checksum), 128 EEPROM words
    ' (0..62 calibration with its sum in 63, 64..92 options with their sum in 95, 94 save count),
    ' and the error log (at most 2 entries of 512 bytes, low byte first as in RAM).
    Dim PresetWords(3839), EEPROM(127) As Integer
    Dim ErrorLog As New List(Of Byte())
    ' The charge being run.
    Dim Mode, StartMode, Preset, CycleCNT, RXStatus, PWM, DschPWM As Integer
    Dim Cells As Integer = 4, Packs As Integer = 1
    Dim BP(7) As Byte
    Dim CDComplete, GenerateFuel, UseNodes, CVStarted, Emptied As Boolean
    Dim Speed As Double = 1
    Dim Fuel As Double = 300, StartFuel, Amps, AhIn, AhOut, RunSec, RunStart, LastUpdate As Double

    Sub Main(ByVal Args() As String)
        Dim FarEnd As String = If(Args.Length > 0, Args(0), "/tmp/charger-pty")
        FirmVersion = If(Args.Length > 1, CInt(Args(1)), 410)
        If Args.Length > 3 Then Speed = CDbl(Args(3))
        If Args.Length > 2 Then Button("l"c, Args(2)(0))
        For I = 0 To 14
            PresetWords(I * 256 + 255) = SegmentSum(I)
        Next
        SumWords(0, 62, 63)
        SumWords(64, 92, 95)
        PortIn = New FileStream(FarEnd, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        PortOut = New FileStream(FarEnd, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
        Dim Reader As New Thread(AddressOf ReadPort)
        Reader.IsBackground = True
        Reader.Start()
        Log("charger stand-in on " & FarEnd & ", firmware " & FirmVersion)
        Do
            Dim Req() As Byte = Nothing
            SyncLock RX
                Dim L As Integer = RequestLength()
                ' Bytes that start no request, or a request left unfinished for half a second, are
                ' dropped one at a time until a request starts.
                If L < 0 Or (L = 0 And RX.Count > 0 And Quiet.ElapsedMilliseconds > 500) Then
                    RX.RemoveAt(0)
                ElseIf L > 0 Then
                    Req = RX.GetRange(0, L).ToArray()
                    RX.RemoveRange(0, L)
                End If
            End SyncLock
            If Req Is Nothing Then Thread.Sleep(2) Else Answer(Req)
        Loop
    End Sub

    Sub ReadPort()
        Dim B(4095) As Byte
        Do
            Dim N As Integer = PortIn.Read(B, 0, B.Length)
            If N <= 0 Then Thread.Sleep(10) : Continue Do
            SyncLock RX
                For I = 0 To N - 1
                    RX.Add(B(I))
                Next
                Quiet.Restart()
            End SyncLock
        Loop
    End Sub

    ' Length of the request at the head of RX: 0 while it is still arriving, -1 if none starts there.
    Function RequestLength() As Integer
        Dim N As Integer = RX.Count
        If N = 0 Then Return 0
        If RX(0) = &H17 Then
            If N < 5 Then Return 0
            Dim L As Integer = 7 + RX(3) + RX(4) * 256
            If L > 300 Then Return -1
            Return If(N >= L, L, 0)
        End If
        If N < 4 Then Return If(InStr("RHPEWwCS", ChrW(RX(0))) > 0, 0, -1)
        Dim H As String = Latin1.GetString(RX.GetRange(0, 4).ToArray())
        Dim Need As Integer
        Select Case True
            Case H.StartsWith("Ram"), H.StartsWith("Ham")
                Need = If(InStr("DEM", H.Substring(3)) > 0, 5, 4)
            Case H = "Prst", H = "ErsP", H = "PrsI", H = "ErsC", H = "CalZ", H = "CalA"
                Need = 4
            Case H = "WrtP", H = "wrtP"
                Need = 4 + 7680
            Case H = "WrtC", H = "wrtC"
                Need = 4 + 64
            Case H = "SelP"
                Need = 5
            Case H = "Cals"
                ' The cell count follows as text with no end mark, so it ends where the digits do.
                Dim D As Integer = 0
                While 4 + D < N AndAlso Char.IsDigit(ChrW(RX(4 + D)))
                    D += 1
                End While
                If D = 0 Or (4 + D = N And Quiet.ElapsedMilliseconds < 30) Then Return 0
                Return 4 + D
            Case H.StartsWith("Cal")
                Need = 6
            Case H.StartsWith("Se")
                Need = 4
            Case Else
                Return -1
        End Select
        Return If(N >= Need, Need, 0)
    End Function

    Sub Answer(ByVal Req() As Byte)
        Dim H As String = Latin1.GetString(Req, 0, Math.Min(4, Req.Length))
        Dim R As New List(Of Byte)
        Dim I As Integer
        If Req(0) = &H17 Then
            Bootloader(Req)
            Return
        End If
        Update()
        Select Case True
            Case H = "RamD", H = "HamD"
                ' The reply always starts "RamD"; the two entries go out as words, high byte first.
                R.AddRange(Latin1.GetBytes("RamD")) : R.Add(Req(4))
                For E = 0 To 1
                    Dim Entry() As Byte = If(E < ErrorLog.Count, ErrorLog(E), New Byte(511) {})
                    For I = 0 To 511 Step 2
                        R.Add(Entry(I + 1)) : R.Add(Entry(I))
                    Next
                Next
                AddCRC(R, 926, 5)
            Case H = "RamE", H = "HamE"
                ErrorLog.Clear()
                R.AddRange(Req) : AddWord(R, 1538)
            Case H = "RamM", H = "HamM"
                ' A memory dump goes into the error log, where "RamD" reads it.
                If ErrorLog.Count = 2 Then ErrorLog.RemoveAt(0)
                ErrorLog.Add(LogEntry())
                R.AddRange(Req) : AddWord(R, &H1234)
            Case H.StartsWith("Ram"), H.StartsWith("Ham")
                If Req(3) = 0 Then R.AddRange(StatusFrame(Req)) Else R.AddRange(Req) 'no slaves here
            Case H = "Prst"
                R.AddRange(Req)
                For I = 0 To 3839
                    AddWord(R, PresetWords(I))
                Next
                AddCRC(R, 6372, 4)
            Case H = "ErsP"
                For I = 0 To 3839
                    PresetWords(I) = &HFFFF
                Next
                R.AddRange(Req) : AddWord(R, 8731)
            Case H = "WrtP", H = "wrtP"
                ' Words come low byte first; the reply reads them back the same way with their CRC.
                R.AddRange(Req.Take(4))
                For I = 0 To 3839
                    PresetWords(I) = Req(4 + I * 2) + Req(5 + I * 2) * 256
                    R.Add(PresetWords(I) And 255) : R.Add(PresetWords(I) >> 8)
                Next
                AddCRC(R, 1233, 4)
            Case H = "PrsI"
                R.AddRange(Req)
                For I = 0 To 127
                    AddWord(R, EEPROM(I))
                Next
                AddCRC(R, 834, 4)
            Case H = "ErsC"
                For I = 64 To 95
                    EEPROM(I) = &HFFFF
                Next
                R.AddRange(Req) : AddWord(R, 3332)
            Case H = "WrtC", H = "wrtC"
                R.AddRange(Req.Take(4))
                For I = 64 To 95
                    EEPROM(I) = Req(4 + (I - 64) * 2) + Req(5 + (I - 64) * 2) * 256
                    R.Add(EEPROM(I) And 255) : R.Add(EEPROM(I) >> 8)
                Next
                AddCRC(R, 245, 4)
            Case H = "SelP"
                Preset = Req(4)
                R.AddRange(Req) : AddWord(R, CRC(4372, Req(4)))
            Case H = "CalZ"
                Reset()
                R.AddRange(Req) : AddWord(R, &H50)
            Case H = "CalA"
                Mode = 30 'slave mode
                R.AddRange(Req) : AddWord(R, &H1234)
            Case H = "Cals"
                Cells = CInt(Latin1.GetString(Req, 4, Req.Length - 4))
                R.AddRange(Req.Take(4)) : R.Add(Cells And 255) : AddWord(R, CRC(&H4212, Cells And 255))
            Case H.StartsWith("Cal")
                Dim W As Integer = Req(4) * 256 + Req(5)
                Select Case ChrW(Req(3))
                    Case "X"c
                        If (W And 8) <> 0 Then CDComplete = True Else RXStatus = W
                    Case "P"c : PWM = W
                    Case "D"c : DschPWM = W
                    Case "1"c To "7"c
                        BP(Req(3) - Asc("1")) = Req(5) : BP(Req(3) - Asc("1") + 1) = Req(4)
                End Select
                R.AddRange(Req) : AddWord(R, CRC(443, Req(4), Req(5)))
            Case H.StartsWith("Se")
                Button(ChrW(Req(2)), ChrW(Req(3)))
                R.AddRange(Req) : AddWord(R, 1500)
        End Select
        Log(H.Replace(ChrW(0), "\0") & " (" & Req.Length & " bytes) -> " & R.Count & " bytes, mode " & Mode)
        Send(R)
    End Sub

    ' "Se" + pack letter ("l" = 1 pack .. "t" = 9) + start letter; upper case runs on the bananas
    ' alone, lower case with the balance nodes.
    Sub Button(ByVal PackChr As Char, ByVal StartChr As Char)
        Select Case Char.ToUpper(StartChr)
            Case "E"c
                Mode = 0 : Amps = 0
                Return
            Case "C"c : StartMode = 0
            Case "D"c : StartMode = 1
            Case "M"c : StartMode = 2
            Case "Y"c : StartMode = 3
            Case "F"c : StartMode = 3
            Case Else : Return
        End Select
        GenerateFuel = (StartChr = "F"c)
        UseNodes = Char.IsLower(StartChr)
        If PackChr >= "l"c And PackChr <= "t"c Then Packs = AscW(PackChr) - AscW("l"c) + 1
        Mode = 1 'detecting cells
        RunStart = Clock.Elapsed.TotalSeconds * Speed
        RunSec = 0 : AhIn = 0 : AhOut = 0 : CycleCNT = 0 : StartFuel = Fuel
        CDComplete = False : CVStarted = False : Emptied = False
    End Sub

    Sub Reset()
        Mode = 0 : Amps = 0 : RunSec = 0 : AhIn = 0 : AhOut = 0 : CycleCNT = 0
        PWM = 0 : DschPWM = 0 : RXStatus = 0
        Array.Clear(BP, 0, 8)
        CDComplete = False : CVStarted = False : GenerateFuel = False
    End Sub

    ' Moves the charge on by the time since the last request.
    Sub Update()
        Dim Now As Double = Clock.Elapsed.TotalSeconds * Speed
        Dim Dt As Double = Now - LastUpdate
        LastUpdate = Now
        Dim Step116 As Double = Dt / 3.6 / (PackmAh * Packs) * 1000 'fuel (0.1 %) per amp over Dt
        Amps = 0
        If Mode = 1 And Now - RunStart >= 2 Then Mode = If(StartMode = 1 Or StartMode = 3, 8, If(StartMode = 2, 9, 6))
        Select Case Mode
            Case 6
                If Not CDComplete Then
                    ' Constant current, then tapering over the last 15 % as the cells reach their volts.
                    Amps = ChgSetA() * Math.Min(1, (1000 - Fuel) / 150 + 0.05)
                    CVStarted = Fuel > 850
                    Fuel += Amps * Step116
                    AhIn += 600 * Amps * Dt
                    If Fuel >= 1000 Then
                        Fuel = 1000
                        ' A Generate Fuel run discharges once more between its two cycles.
                        If GenerateFuel And CycleCNT = 0 Then Mode = 8 : AhOut = 0 : CVStarted = False Else CDComplete = True
                    End If
                End If
            Case 8
                If Not CDComplete Then
                    Amps = DschSetA()
                    Fuel -= Amps * Step116
                    AhOut += 600 * Amps * Dt
                    If Fuel <= 0 Then
                        Fuel = 0
                        ' A cycle cools down for a minute before its charge.
                        If StartMode = 3 Then Mode = 11 : RunStart = Now Else CDComplete = True
                    End If
                End If
            Case 11
                If Now - RunStart >= 60 Then
                    ' The first discharge of a Generate Fuel run only empties the pack for cycle 1.
                    If Emptied Or Not GenerateFuel Then CycleCNT += 1
                    Mode = 6 : AhIn = 0 : Emptied = True
                End If
        End Select
        If Mode <> 0 And Not CDComplete Then RunSec += Dt
    End Sub

    ' A Generate Fuel run charges at 0.5C, then 1C, and discharges at about 2C.
    Function ChgSetA() As Double
        Return If(GenerateFuel And CycleCNT = 0, SetChgA / 2, SetChgA)
    End Function

    Function DschSetA() As Double
        Return If(GenerateFuel, SetChgA, SetDschA)
    End Function

    Function CellVolts(ByVal Cell As Integer) As Double
        Dim V As Double = 3.3 + 0.9 * Fuel / 1000 + Cell * 0.003
        If Mode = 6 Then V += 0.02 * Amps / Packs
        If Mode = 8 Then V -= 0.02 * Amps / Packs
        Return V
    End Function

    ' 153 bytes: the request's 4 bytes, 147 data bytes at the offsets ConvertData reads (words high
    ' byte first), and the CRC of the data from &H926.
    Function StatusFrame(ByVal Req() As Byte) As Byte()
        Dim F(152) As Byte
        Dim PackV As Double = 0, MaxV As Double = 0
        Array.Copy(Req, F, 4)
        Put(F, 0, FirmVersion)
        For I = 0 To Cells - 1
            If I < 8 Then Put(F, 2 + I * 2, CellVolts(I) * 1000 * 65536 / MAXCELLDEC)
            PackV += CellVolts(I)
            MaxV = Math.Max(MaxV, CellVolts(I))
        Next
        Dim Charging As Boolean = (Mode = 6 And Not CDComplete), Dsch As Boolean = (Mode = 8 And Not CDComplete)
        Put(F, 18, PWM)
        Put(F, 20, ChgSetA() * 600)
        Put(F, 22, SupplyV * 4095 * 16 / HADC)
        Put(F, 24, SupplyV * 4095 / HADC)
        Put(F, 26, 1760 + Amps * 10) 'CPU about 25 C, warming with the current
        Put(F, 28, Math.Min(RunSec, 64798))
        Put(F, 30, Amps * 600)
        Put(F, 32, PackV * 4095 / HADC)
        Put(F, 34, AhIn, 4)
        Put(F, 38, Fuel)
        Put(F, 40, StartFuel)
        Put(F, 42, Amps * 600)
        Put(F, 44, If(GenerateFuel, 32, 0) Or If(CDComplete, 256, 0))
        Put(F, 46, RXStatus Or If(Dsch, 2, 0) Or If(Charging, 64, 0) Or If(UseNodes, 256, 0))
        Put(F, 50, If(Mode >= 6, 4096, 0))
        Put(F, 70, MaxV * 4095 * 16 / BADCMult)
        Put(F, 72, MaxV * 4095 * 16 / BADCMult)
        Put(F, 74, MaxV * 4095 * 16 / BADCMult)
        Put(F, 76, If(CVStarted, 16, 0) Or 32 Or If(ErrorLog.Count > 0, 32768, 0))
        Put(F, 80, PackV * Amps / SupplyV / 0.9 * 150)
        Put(F, 82, PackV * 4095 * 16 / HADC)
        Put(F, 84, AhOut, 4)
        Put(F, 88, Amps * 600)
        Put(F, 92, DschSetA() * 600)
        Put(F, 94, DschPWM)
        Put(F, 102, 65535 - 4500 * Amps / SetChgA)
        Put(F, 104, SupplyV * 4095 / HADC)
        Put(F, 106, 512 * Amps / SetChgA)
        Put(F, 116, Amps * 600)
        Array.Copy(BP, 0, F, 4 + 124, 8)
        F(4 + 132) = Cells
        F(4 + 133) = Mode
        F(4 + 136) = Packs
        F(4 + 137) = Preset
        F(4 + 142) = CycleCNT
        F(4 + 144) = StartMode
        Dim C As Integer = &H926
        For I = 4 To 150
            CRC16Byte(F(I), C)
        Next
        F(151) = C >> 8 : F(152) = C And 255
        Return F
    End Function

    ' One error-log entry as SubmitError reads it: a 16-byte header (byte 0, the safety code, is 0
    ' for a dump), then RAM from &H200.
    Function LogEntry() As Byte()
        Dim E(511) As Byte
        E(1) = EEPROM(84) >> 8
        E(2) = EEPROM(64) And 255 : E(3) = EEPROM(64) >> 8
        E(4) = EEPROM(65) And 255 : E(5) = EEPROM(65) >> 8
        E(6) = EEPROM(85) And 255 : E(7) = EEPROM(85) >> 8
        E(8) = 96 'words below &H2C0
        E(10) = ErrorLog.Count + 1
        E(11) = FirmVersion And 255
        E(12) = EEPROM(94) And 255 : E(13) = EEPROM(94) >> 8
        Dim Status As Integer = RXStatus Or If(Mode = 8, 2, 0) Or If(Mode = 6, 64, 0) Or If(UseNodes, 256, 0)
        E(16) = Status And 255 : E(17) = Status >> 8
        E(16 + &H22) = Preset
        If Mode <> 0 And Not CDComplete Then E(16 + &H176) = 12345 And 255 : E(16 + &H177) = 12345 >> 8
        E(16 + &H19C) = Mode
        E(16 + &H1A0) = Preset
        Return E
    End Function

    Sub Bootloader(ByVal Req() As Byte)
        Dim L As Integer = Req.Length
        Dim C As Integer = If(Req(2) = 5, &HB5DA, &H5AD2)
        For I = 0 To L - 3
            CRC16Byte(Req(I), C)
        Next
        If Req(L - 2) + Req(L - 1) * 256 <> C Then
            Log("bootloader command " & Req(2) & ": bad CRC, ignored")
            Return
        End If
        Select Case Req(2)
            Case 1 'poll: answer with the running version
                SendFrame(2, 2, 0, FirmVersion And 255, FirmVersion >> 8)
                Log("bootloader poll -> version " & FirmVersion)
            Case 5 'start: page count and the image's 4 trailing bytes
                CodePages = Req(5) + Req(6) * 256
                Array.Copy(Req, 7, Trailer, 0, 4)
                PagesIn = 0
                Code = New Byte(CodePages * 256 - 1) {}
                SendFrame(&H17, 0, 0)
                Log("firmware download of " & CodePages & " pages started")
            Case 19 'one 256-byte page, in order
                Dim Page As Integer = Req(5) + Req(6) * 256
                If Page <> PagesIn Or PagesIn >= CodePages Then
                    Log("page " & Page & " out of order, ignored")
                    Return
                End If
                Array.Copy(Req, 7, Code, Page * 256, 256)
                PagesIn += 1
                If PagesIn = CodePages Then
                    ' The trailer holds the new version (lo, hi) and the 16-bit sum of the image (lo, hi).
                    Dim Sum As Integer = 0
                    For Each B As Byte In Code
                        Sum = (Sum + B) And &HFFFF
                    Next
                    If Sum = Trailer(2) + Trailer(3) * 256 Then
                        FirmVersion = Trailer(0) + Trailer(1) * 256
                        Log("all " & CodePages & " pages in, now version " & FirmVersion)
                    Else
                        Log("all " & CodePages & " pages in, image sum wrong, version kept")
                    End If
                End If
        End Select
    End Sub

    ' Bootloader reply: 17 04 cmd, the data, and the CRC from &H5AD2 low byte first.
    Sub SendFrame(ByVal ParamArray B() As Integer)
        Dim R As New List(Of Byte) From {&H17, 4}
        For Each X In B
            R.Add(X)
        Next
        Dim C As Integer = &H5AD2
        For Each X In R
            CRC16Byte(X, C)
        Next
        R.Add(C And 255) : R.Add(C >> 8)
        Send(R)
    End Sub

    Function CRC(ByVal Seed As Integer, ByVal ParamArray B() As Integer) As Integer
        For Each X In B
            CRC16Byte(X, Seed)
        Next
        Return Seed
    End Function

    ' Appends the CRC of R from byte From on, high byte first.
    Sub AddCRC(ByVal R As List(Of Byte), ByVal Seed As Integer, ByVal From As Integer)
        For I = From To R.Count - 1
            CRC16Byte(R(I), Seed)
        Next
        AddWord(R, Seed)
    End Sub

    Sub AddWord(ByVal R As List(Of Byte), ByVal W As Integer)
        R.Add((W >> 8) And 255) : R.Add(W And 255)
    End Sub

    ' Puts a value into the frame's data (after the 4-byte header), high byte first.
    Sub Put(ByVal F() As Byte, ByVal Offset As Integer, ByVal V As Double, Optional ByVal Size As Integer = 2)
        Dim X As Long = CLng(Math.Round(V))
        If Size = 2 Then X = Math.Max(-32768, Math.Min(65535, X)) And &HFFFF
        For I = Size - 1 To 0 Step -1
            F(4 + Offset + I) = X And 255
            X >>= 8
        Next
    End Sub

    ' Segment checksum as ReadPresetSegments checks it: from 200, add each word and roll left.
    Function SegmentSum(ByVal Segment As Integer) As Integer
        Dim Sum As Integer = 200
        For I = Segment * 256 To Segment * 256 + 254
            Sum += PresetWords(I)
            If Sum > 65535 Then Sum -= 65536
            Dim Bits() As Boolean = Inttobin(Sum)
            RollLeftC(Bits)
            Sum = bintoint(Bits)
        Next
        Return Sum
    End Function

    Sub SumWords(ByVal First As Integer, ByVal Last As Integer, ByVal Into As Integer)
        Dim Sum As Integer = 0
        For I = First To Last
            Sum = (Sum + EEPROM(I)) And &HFFFF
        Next
        EEPROM(Into) = Sum
    End Sub

    Sub Send(ByVal R As List(Of Byte))
        If R.Count = 0 Then Return
        PortOut.Write(R.ToArray(), 0, R.Count)
        PortOut.Flush()
    End Sub

    Sub Log(ByVal T As String)
        Console.WriteLine(Format(Now, "HH:mm:ss.fff") & "  " & T)
    End Sub
End Module
