' Exchanges presets, option words and safety-code logs with a device over SerialPort1, and formats
' status, log and timer text for the form. Each transfer sends a short ASCII command, sleeps,
' reads a fixed-length reply into a zeroed buffer, and accepts the data only if the header and a
' CRC16 built with CRC16Byte match. Writes first send an erase command and go on only if its reply
' carries the expected value. The transfer routines set the shared PresetBusy flag while they run
' and report through WriteStatus, AppendStatus and WriteLogBox.
Imports System.IO.Ports
Imports System.Threading
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the last status text, even when SendCode stopped the label from being updated.
    ''' </summary>
    Private PresetStatusVar As String
    ''' <summary>
    ''' Set back to 5 by every status write.
    ''' </summary>
    Public Shared PresetStatusSec As Short
    Public Shared PresetBusy As Boolean
    ''' <summary>
    ''' When checked, the lowercase "w" write prefix and the "Ham" log commands are used instead of
    ''' "W" and "Ram".
    ''' </summary>
    Friend WithEvents SelreDex As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Used by TimerText as the number of seconds in a minute.
    ''' </summary>
    Private Const TrickleTimeout2Val As Integer = 60

    ''' <summary>
    ''' Codes 0 to 4 have fixed texts and any other code gives "UNKNOWN TERMINATION". Code 2 depends
    ''' on CheckingPeek for the slave, and code 4 embeds the manual text for that slave's preset.
    ''' </summary>
    Public Function TermModeText(ByVal TM As Short, ByVal SlaveNum As Short) As String
        Dim tstr As String = "UNKNOWN TERMINATION"
        Select Case TM
            Case 0
                tstr = "ERROR TERMINATION"
            Case 1
                tstr = "LITHIUM TERMINATION"
            Case 2
                If CheckingPeek(SlaveNum) Then
                    tstr = "FALLBACK TERMINATION"
                Else
                    tstr = "FALLBACK DELAYED"
                End If
            Case 3
                tstr = "V.SETPOINT TERMINATION"
            Case 4
                tstr = "MANUAL " & LoadManualTermText(Preset(SlaveNum)) & " TERMINATION"
        End Select
        Return (tstr)

    End Function
    ''' <summary>
    ''' Returns True only when the device echoes a CRC equal to the one computed over the sent
    ''' preset bytes. It returns False if the port is closed, if the erase reply is wrong, or if the
    ''' CRC differs.
    ''' </summary>
    Function SavePresetSegments() As Boolean
        Dim cnt As Short
        Dim I2 As Short
        SavePresetSegments = False
        ' Large enough for the 7686-byte reply, so the indices 7684 and 7685 are always in range.
        Dim Dx(7730) As Byte
        Dim Tx(7730) As Byte
        PresetBusy = True
        WriteStatus("Saving Presets...")
        If SerialPort1.IsOpen Then
            Try
            Catch ex As Exception

            End Try

            Thread.Sleep(50)
            If SelreDex.Checked Then
                Tx(0) = Asc("w")
            Else
                Tx(0) = Asc("W")
            End If
            Tx(1) = Asc("r")
            Tx(2) = Asc("t")
            Tx(3) = Asc("P")
            ' The first four bytes are the command header, so the data starts at index 4 and the
            ' CRC covers only the data bytes.
            cnt = 4
            Dim TXCRC16 As Integer = 1233
            ' Packs 3840 rows of 16 flags into two bytes per row. Flags 0 to 7 go into the first
            ' byte and flags 8 to 15 into the second, each flag worth 2^bit. For example, flags 0
            ' and 3 set give 1 + 8 = 9.
            For I = 0 To 3839
                Tx(cnt) = 0
                Tx(cnt + 1) = 0

                For I2 = 0 To 7
                    If PresetData(I, I2) Then Tx(cnt) += 2 ^ I2
                    If PresetData(I, I2 + 8) Then Tx(cnt + 1) += 2 ^ I2
                Next
                CRC16Byte(Tx(cnt), TXCRC16)
                CRC16Byte(Tx(cnt + 1), TXCRC16)
                cnt += 2
            Next I

            Try
                Thread.Sleep(50)
                RXThresholdNum(6)
                ' The erase must be acknowledged before the data is sent; its 6-byte reply is
                ' checked in bytes 4 and 5.
                SerialPort1.Write("ErsP")
            Catch ex As Exception

            End Try
            WaitRXData(15)
            For I = 0 To 10
                Dx(I) = 0
            Next
            Try
                SerialPort1.Read(Dx, 0, 6)
            Catch ex As Exception

            End Try

            ' The buffer was zeroed first, so a short or missing reply reads as 0 and takes the
            ' error branch.
            If Dx(4) * 256 + Dx(5) <> 8731 Then
                AppendStatus("Error")
                WriteLogBox("ErsP Error")
            Else
                Try
                    Thread.Sleep(50)
                    RXThresholdNum(7686)
                    ' 4 header bytes plus 3840 × 2 data bytes gives 7684. The reply is 2 bytes
                    ' longer, and those last two hold the device's CRC.
                    SerialPort1.Write(Tx, 0, 7684)
                Catch ex As Exception
                    WriteLogBox("ERROR Aborting Save")
                End Try

                WaitRXData(20)
                Thread.Sleep(250)

                For I = 0 To 7730
                    Dx(I) = 0
                Next
                Try
                    SerialPort1.Read(Dx, 0, 7686)
                Catch ex As Exception
                    WriteLogBox("ERROR SavePresetSegments Read")
                End Try

                If TXCRC16 = Dx(7684) * 256 + Dx(7685) Then
                    SavePresetSegments = True
                    AppendStatus("Done")
                    WriteLogBox("Presets Saved TXCRC16=" & Format(TXCRC16, "0") & "  InBts=" & Format(Dx(7684) * 256 + Dx(7685), "0"))
                Else
                    WriteLogBox("ERROR Saving TXCRC16=" & Format(TXCRC16, "0") & "  InBts=" & Format(Dx(7684) * 256 + Dx(7685), "0"))
                    WriteStatus("Save CRC Errors Found")
                End If
            End If
        End If
        PresetBusy = False

    End Function
    ''' <summary>
    ''' Only one attempt is made, since rereadcnt runs from 1 to 1. On success PresetData and
    ''' InitPresetData are both loaded with the same flags. On any failure neither is changed and
    ''' False is returned.
    ''' </summary>
    Function ReadPresetSegments() As Boolean
        Dim I As Short
        Dim J As Short
        Dim Dx(7730) As Byte
        Dim tbin(16) As Boolean
        Dim valid As Boolean = False
        Dim reload As Boolean = False
        Dim myWatch As Stopwatch = New Stopwatch()
        myWatch.Start()
        PresetBusy = True
        Dim CRC16 As Integer
        For rereadcnt = 1 To 1
            ' With rereadcnt = 1 the text shows Int(5 - 0.333) = 4 seconds remaining.
            WriteStatus("Loading Presets " & Format(Int(5 - (rereadcnt / 3)), "0") & " Sec Remain")
            If SerialPort1.IsOpen Then
                Try
                Catch ex As Exception

                End Try
                Thread.Sleep(50)

                Try
                    RXThresholdNum(7686)
                    SerialPort1.Write("Prst")
                Catch ex As Exception

                End Try
                ' Waits 15 × 290 = 4350 ms for the reply. At J = 3, 6, 9, 12 and 15 the countdown
                ' shows 4, 3, 2, 1 and 0.
                For J = 1 To 15
                    Thread.Sleep(290)
                    If J / 3 = Int(J / 3) Then WriteStatus("Loading Presets " & Format(Int(5 - (J / 3)), "0") & " Sec Remain")
                Next J
                WaitRXData(10)

                For J = 0 To 7730
                    Dx(J) = 0
                Next

                Try
                    SerialPort1.Read(Dx, 0, 7686)
                Catch ex As Exception

                End Try
                Thread.Sleep(100)
                ' The reply must begin with "Prst", then 7680 data bytes, then a big-endian CRC16
                ' at bytes 7684 and 7685.
                If Dx(0) = Asc("P") And Dx(1) = Asc("r") And Dx(2) = Asc("s") And Dx(3) = Asc("t") Then
                    CRC16 = 6372 '6372 = CRC16Byte4(80, 114, 115, 116)

                    For J = 4 To 7683
                        CRC16Byte(Dx(J), CRC16)
                    Next
                    If Dx(7684) * 256 + Dx(7685) = CRC16 Then
                        ' Second check per segment: 15 segments of 256 words cover all 3840 words.
                        ' Each segment's first 255 words are summed from a seed of 200, wrapped
                        ' below 65536, and rotated by RollLeftC after each word.
                        For I = 0 To 14
                            CRC16 = 200
                            For J = I * 256 To I * 256 + 254
                                CRC16 += Dx(J * 2 + 4) * 256 + Dx(J * 2 + 5)
                                If CRC16 > 65535 Then CRC16 -= 65536
                                tbin = Inttobin(CRC16)
                                RollLeftC(tbin)
                                CRC16 = bintoint(tbin)
                            Next
                            ' When the inner loop ends, J is I*256+255, so the running value is
                            ' compared with the last word of the segment. Any mismatch blocks the
                            ' whole load.
                            If CRC16 <> Dx(J * 2 + 4) * 256 + Dx(J * 2 + 5) Then
                                reload = True
                            End If
                        Next
                        If reload = False Then
                            ' Clears both tables before filling them so that every flag comes only
                            ' from this reply.
                            For I = 0 To 3840 - 1
                                For J = 0 To 15
                                    PresetData(I, J) = False
                                    InitPresetData(I, J) = False
                                Next
                            Next
                            For I = 0 To 3840 - 1
                                ' Each word is read high byte first and split into 16 flags by
                                ' Inttobin.
                                tbin = Inttobin(Dx(I * 2 + 4) * 256 + Dx(I * 2 + 5))
                                PresetData(I, 0) = tbin(0)
                                PresetData(I, 1) = tbin(1)
                                PresetData(I, 2) = tbin(2)
                                PresetData(I, 3) = tbin(3)
                                PresetData(I, 4) = tbin(4)
                                PresetData(I, 5) = tbin(5)
                                PresetData(I, 6) = tbin(6)
                                PresetData(I, 7) = tbin(7)
                                PresetData(I, 8) = tbin(8)
                                PresetData(I, 9) = tbin(9)
                                PresetData(I, 10) = tbin(10)
                                PresetData(I, 11) = tbin(11)
                                PresetData(I, 12) = tbin(12)
                                PresetData(I, 13) = tbin(13)
                                PresetData(I, 14) = tbin(14)
                                PresetData(I, 15) = tbin(15)

                                InitPresetData(I, 0) = tbin(0)
                                InitPresetData(I, 1) = tbin(1)
                                InitPresetData(I, 2) = tbin(2)
                                InitPresetData(I, 3) = tbin(3)
                                InitPresetData(I, 4) = tbin(4)
                                InitPresetData(I, 5) = tbin(5)
                                InitPresetData(I, 6) = tbin(6)
                                InitPresetData(I, 7) = tbin(7)
                                InitPresetData(I, 8) = tbin(8)
                                InitPresetData(I, 9) = tbin(9)
                                InitPresetData(I, 10) = tbin(10)
                                InitPresetData(I, 11) = tbin(11)
                                InitPresetData(I, 12) = tbin(12)
                                InitPresetData(I, 13) = tbin(13)
                                InitPresetData(I, 14) = tbin(14)
                                InitPresetData(I, 15) = tbin(15)
                            Next
                            WriteStatus("Loading Presets Done")
                            ' Both error flags are cleared only after a fully verified load.
                            SegmentCRCErrorsFound = False
                            PresetCRCErrorsFound = False
                            valid = True


                        Else
                            SegmentCRCErrorsFound = True
                            WriteStatus("Preset CRC Errors Found")
                        End If
                    Else
                        PresetCRCErrorsFound = True
                        WriteStatus("Error Loading Presets")
                    End If
                End If
            End If
        Next rereadcnt
        myWatch.Stop()
        WriteLogBox("******ReadPresetSegments " & myWatch.ElapsedMilliseconds.ToString & "mS ******")
        PresetBusy = False
        Return (valid)
    End Function
    ''' <summary>
    ''' Messages are dropped while LogBox is hidden, and any exception from the box is swallowed.
    ''' </summary>
    Sub WriteLogBox(ByVal Tstr As String)
        ' DoWork logs from its own thread; the box is written on the form's thread.
        If LogBox.InvokeRequired Then
            LogBox.BeginInvoke(New Action(Of String)(AddressOf WriteLogBox), Tstr)
            Exit Sub
        End If
        Try
            If LogBox.Visible Then
                LogBox.Text += vbCrLf & Tstr
                ' Moving the caret to the end and scrolling keeps the newest line in view.
                LogBox.SelectionStart = Len(LogBox.Text)
                LogBox.ScrollToCaret()
                LogBox.Refresh()

            End If
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Same as WriteStatus without forcing a repaint. The label is left alone when SendCode is set
    ''' or the text is unchanged, but PresetStatusVar and the 5-second counter are always updated.
    ''' </summary>
    Sub WriteStatusNoRefresh(ByVal Tstr As String)
        If SendCode = False And PresetStatus.Text <> Tstr Then
            Try
                PresetStatus.Text = Tstr
            Catch ex As Exception

            End Try

        End If
        PresetStatusVar = Tstr
        PresetStatusSec = 5

    End Sub

    ''' <summary>
    ''' The forced refreshes paint the label immediately, because the calling transfer routines then
    ''' block the form's thread with Thread.Sleep.
    ''' </summary>
    Sub WriteStatus(ByVal Tstr As String)
        If SendCode = False And PresetStatus.Text <> Tstr Then
            Try
                PresetStatus.Text = Tstr
                PresetStatus.Refresh()
                Me.Refresh()

            Catch ex As Exception

            End Try

        End If
        PresetStatusVar = Tstr
        PresetStatusSec = 5

    End Sub
    ''' <summary>
    ''' Unlike WriteStatus, this appends even while SendCode is set. It is used to add "Done" or
    ''' "Error" to the text set by WriteStatus.
    ''' </summary>
    Sub AppendStatus(ByVal Tstr As String)
        Try
            PresetStatus.Text = PresetStatus.Text & Tstr
            PresetStatus.Refresh()
            Me.Refresh()
        Catch ex As Exception

        End Try
        PresetStatusVar = PresetStatusVar & Tstr
        PresetStatusSec = 5

    End Sub
    ''' <summary>
    ''' Writes option words 64 to 95 (32 words) to the device using the same sequence as
    ''' SavePresetSegments: an acknowledged erase, then the data frame, then a CRC echo check.
    ''' </summary>
    Function SaveInfoSegmentC() As Boolean
        Dim cnt As Short
        Dim Dx(100) As Byte
        Dim Tx(100) As Byte
        Dim valid As Boolean = False
        PresetBusy = True
        WriteStatus("Saving Options...")
        If SerialPort1.IsOpen Then
            Try
            Catch ex As Exception

            End Try

            Thread.Sleep(50)
            If SelreDex.Checked Then
                Tx(0) = Asc("w")
            Else
                Tx(0) = Asc("W")
            End If
            Tx(1) = Asc("r")
            Tx(2) = Asc("t")
            Tx(3) = Asc("C")
            cnt = 4
            Dim TXCRC16 As Integer = 245
            For I = 64 To 95
                ' Each word is sent low byte first. This gives 64 data bytes plus the 4-byte
                ' header, which is 68 bytes.
                Tx(cnt) = EEPROMlsb(I)
                Tx(cnt + 1) = EEPROMmsb(I)
                CRC16Byte(Tx(cnt), TXCRC16)
                CRC16Byte(Tx(cnt + 1), TXCRC16)
                cnt += 2
            Next I

            Try
                RXThresholdNum(6)
                SerialPort1.Write("ErsC")
            Catch ex As Exception

            End Try
            WaitRXData(10)
            For I = 0 To 10
                Dx(I) = 0
            Next
            Try
                SerialPort1.Read(Dx, 0, 6)
            Catch ex As Exception

            End Try

            ' The erase acknowledgement is read from bytes 4 and 5 of the 6-byte reply.
            If Dx(4) * 256 + Dx(5) <> 3332 Then
                AppendStatus("Error")
            Else
                Try
                    RXThresholdNum(70)
                    SerialPort1.Write(Tx, 0, 68)
                Catch ex As Exception

                End Try
                WaitRXData(10)
                For I = 0 To 100
                    Dx(I) = 0
                Next
                Try
                    SerialPort1.Read(Dx, 0, 70)
                Catch ex As Exception

                End Try

                ' The device's CRC sits in the two bytes after the 68 echoed bytes.
                If TXCRC16 = Dx(68) * 256 + Dx(69) Then
                    AppendStatus("Done")
                    valid = True
                Else
                    AppendStatus("Error")
                End If
            End If
        End If
        PresetBusy = False
        Return (valid)
    End Function
    ''' <summary>
    ''' The EEPROM arrays are cleared before the request, so after any failure they hold zeros. The
    ''' reply is "PrsI", 128 big-endian words, and a CRC16 at bytes 260 and 261.
    ''' </summary>
    Function ReadInfoSegments() As Boolean
        Dim Dx(3100) As Byte
        Dim tbin(16) As Boolean
        Dim valid As Boolean = False
        For I = 0 To 300
            EEPROM(I) = 0
            EEPROMmsb(I) = 0
            EEPROMlsb(I) = 0
        Next
        PresetBusy = True
        Dim CRC16 As Integer
        WriteStatus("Reading Options")
        If SerialPort1.IsOpen = True Then
            Try
                ' Leftover input is flushed so the fixed-offset header check reads this reply and
                ' not stale bytes.
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
                SerialPort1.ReadExisting()
            Catch ex As Exception

            End Try

            Thread.Sleep(50)

            Try
                RXThresholdNum(262)
                SerialPort1.Write("PrsI")
            Catch ex As Exception

            End Try
            WaitRXData(10)
            Thread.Sleep(500)

            For J = 0 To 3100
                Dx(J) = 0
            Next

            Try
                SerialPort1.Read(Dx, 0, 262)
            Catch ex As Exception
            End Try


            If Dx(0) = Asc("P") And Dx(1) = Asc("r") And Dx(2) = Asc("s") And Dx(3) = Asc("I") Then
                CRC16 = 834 '834 = CRC16Byte5(80, 114, 115, 73)

                For J = 4 To 259
                    CRC16Byte(Dx(J), CRC16)
                Next
                If Dx(260) * 256 + Dx(261) = CRC16 Then
                    For I = 0 To 127
                        ' Each word is kept both whole and as separate high and low bytes.
                        EEPROM(I) = Dx(I * 2 + 4) * 256 + Dx(I * 2 + 5)
                        EEPROMmsb(I) = Dx(I * 2 + 4)
                        EEPROMlsb(I) = Dx(I * 2 + 5)
                    Next

                    WriteStatus("Reading Options Done")
                    valid = True
                Else

                    WriteStatus("Error Reading Options 1")

                End If
            Else
                WriteStatus("Error Reading Options 2")
            End If
        End If

        PresetBusy = False
        Return (valid)
    End Function
    ''' <summary>
    ''' The function's own return variable serves as an error flag. A write or read exception, or a
    ''' wrong acknowledgement in bytes 5 and 6 of the 7-byte reply, sets it, and the result is its
    ''' negation.
    ''' </summary>
    Function DeleteErrorLogs(ByVal SlaveNum As Short) As Boolean
        Dim Dx(10) As Byte
        DeleteErrorLogs = False
        WriteStatus("Clearing Log...")
        Try
            RXThresholdNum(7)

            If SelreDex.Checked Then
                ' The slave number is sent as one character after the four-letter command.
                SerialPort1.Write("HamE" & Chr(SlaveNum))
            Else
                SerialPort1.Write("RamE" & Chr(SlaveNum))
            End If
        Catch ex As Exception
            DeleteErrorLogs = True
        End Try
        WaitRXData(10)
        For I = 0 To 10
            Dx(I) = 0
        Next


        Try
            SerialPort1.Read(Dx, 0, 7)
        Catch ex As Exception
            DeleteErrorLogs = True
        End Try

        If Dx(5) * 256 + Dx(6) <> 1538 Then
            AppendStatus("Error")
            DeleteErrorLogs = True
        Else
            AppendStatus("Done")
        End If
        Return (Not DeleteErrorLogs)
    End Function
    ''' <summary>
    ''' Requests the slave's log as a 1031-byte reply: a 5-byte header with the slave number, 1024
    ''' data bytes, then a CRC16 at bytes 1029 and 1030.
    ''' </summary>
    Function ReadErrorLogs(ByVal SlaveNum As Short) As Boolean
        Dim Dx(3100) As Byte
        Dim tbin(16) As Boolean
        Dim valid As Boolean = False
        PresetBusy = True
        WriteStatus("Reading Safety Codes")
        If SerialPort1.IsOpen = True Then
            Try
                SerialPort1.DiscardInBuffer()
                SerialPort1.DiscardOutBuffer()
                SerialPort1.ReadExisting()
            Catch ex As Exception
            End Try

            Thread.Sleep(50)

            Try
                RXThresholdNum(1031)
                If SelreDex.Checked Then
                    SerialPort1.Write("HamD" & Chr(SlaveNum))
                Else
                    SerialPort1.Write("RamD" & Chr(SlaveNum))
                End If
            Catch ex As Exception

            End Try
            WaitRXData(10)
            Thread.Sleep(500)
            For I = 0 To 3100
                Dx(I) = 0
            Next

            Try
                SerialPort1.Read(Dx, 0, 1031)
            Catch ex As Exception
            End Try

            ' The header test expects "RamD" whichever command prefix was sent.
            If Dx(0) = Asc("R") And Dx(1) = Asc("a") And Dx(2) = Asc("m") And Dx(3) = Asc("D") And Dx(4) = SlaveNum Then
                Dim CRC16 As Integer = 926 '926 = CRC16Byte6(82, 97, 109, 68, 0)
                For J = 5 To 1028
                    CRC16Byte(Dx(J), CRC16)
                Next
                If Dx(1029) * 256 + Dx(1030) = CRC16 Then
                    ' Splits the 1024 bytes into two columns of 512 and swaps each byte pair. For
                    ' example, Dx(6) goes to MemoryDump(0,0) and Dx(5) to MemoryDump(1,0).
                    For J = 0 To 511 Step 2
                        MemoryDump(J, 0) = Dx(J + 6)
                        MemoryDump(J + 1, 0) = Dx(J + 5)
                        MemoryDump(J, 1) = Dx(J + 512 + 6)
                        MemoryDump(J + 1, 1) = Dx(J + 512 + 5)
                    Next

                    WriteStatus("Reading Safety Codes Done")
                    valid = True
                Else
                    WriteStatus("Error Reading Safety Codes 1")
                End If
            Else
                WriteStatus("Error Reading Safety Codes 2")
            End If
        End If
        PresetBusy = False
        Return (valid)
    End Function
    ''' <summary>
    ''' Uses four decimals when Show4Decimals is checked, otherwise three.
    ''' </summary>
    Function PrintCell(ByVal X As Single) As String
        If Show4Decimals.Checked Then
            PrintCell = Format(X, "0.0000")
        Else
            PrintCell = Format(X, "0.000")
        End If
    End Function
    ''' <summary>
    ''' Pads a single character with a leading zero: 7 becomes "07". Longer results such as -5 are
    ''' left unchanged.
    ''' </summary>
    Function PrtZero(ByVal X As Integer) As String
        PrtZero = ""
        PrtZero = Format(X, "0")
        If Len(PrtZero) = 1 Then PrtZero = "0" & PrtZero
    End Function
    ''' <summary>
    ''' Splits the seconds into days, hours, minutes and seconds. For example, 90061 gives 1 day
    ''' with 3661 left, then 1 hour with 61 left, then 1 minute with 1 left, which is "1D 01:01:01".
    ''' Days appear only when nonzero, and hours only when hours or days are nonzero.
    ''' </summary>
    Function TimerText(ByVal Sec As Integer) As String
        TimerText = ""
        Dim Days, Hours, Minutes As Integer
        Days = Int(Sec / (3600 * 24))
        Sec -= Days * 24 * 3600
        Hours = Int(Sec / 3600)
        Sec = Sec - Hours * 3600
        Minutes = Int(Sec / 60)
        Sec -= Minutes * TrickleTimeout2Val
        If Days > 0 Then TimerText += Format(Days, "0") & "D "
        If Hours > 0 Or Days > 0 Then TimerText += PrtZero(Hours) & ":"
        TimerText += PrtZero(Minutes) & ":" & PrtZero(Sec)
    End Function


End Class
