''' <summary>
''' Shows one safety-code report decoded from three raw byte dumps and lets the user upload it as an
''' XML log file over FTP, edit an existing report, or delete it from the server. UpdateAll reads
''' the dumps, so MemoryDump, EEPROMDump, PresetsDump, SlaveNum, IDNum and NewError must be set
''' before it runs. UpdateAll decodes the header and RAM words into the public fields, and
''' UploadBut_Click later writes those fields into a log row. Hex RAM addresses map into MemoryDump
''' by subtracting 512 and adding 16, so bytes 0 to 15 are a header and address 0200 sits at index
''' 16. GetTelemetry, GetEEPROM and ShowCoreDump fill shared arrays on MainForm, and the flags set
''' there (DeleteErrorLog, ErrorGraph, PopulateOptions) are left for MainForm to act on.
''' </summary>
Public Class SubmitError
    ''' <summary>
    ''' 7680 bytes, unpacked in ShowCoreDump as 3840 little-endian 16-bit words, low byte first.
    ''' </summary>
    Public PresetsDump(7679) As Byte
    ''' <summary>
    ''' 192 bytes, read as 96 little-endian words in ShowCoreDump; only the first 128 feed the
    ''' serial-number CRC.
    ''' </summary>
    Public EEPROMDump(191) As Byte
    ''' <summary>
    ''' Bytes 0 to 15 are a header (error code, EEPROM bytes, 8-bit start, error count, version,
    ''' save count); bytes 16 to 511 hold RAM from address 0200 up to 03EF.
    ''' </summary>
    Public MemoryDump(511) As Byte
    Public SlaveNum As Short
    Public ErrorCode As Short
    Public ErrorCNT As Short
    Public PresetNum As Short
    Public Version As Single
    ''' <summary>
    ''' Primary key of the ErrorLog row and the upload file name, zero-padded to nine digits, so 42
    ''' becomes 000000042.xml.
    ''' </summary>
    Public IDNum As Long
    Public Chem As String
    Public SaveCNT As Integer
    ''' <summary>
    ''' Set to -1 while a new report is being uploaded and back to 0 when that branch ends.
    ''' </summary>
    Public Busy As Integer
    Public Mode As Short
    Public Running As Boolean
    ''' <summary>
    ''' Chooses the UploadBut_Click branch: True adds a new row, False edits the row found by IDNum.
    ''' It also hides the cause, resolution and graph controls.
    ''' </summary>
    Public NewError As Boolean
    Public SerialNumber As Integer
    ''' <summary>
    ''' First RAM address read as single bytes; addresses below it are 16-bit words. Derived in
    ''' UpdateAll as header byte 8 times 2 plus 512.
    ''' </summary>
    Public Start8Bit As Short
    ''' <summary>
    ''' Scratch XML file that holds only the single row being uploaded; it is deleted and rewritten
    ''' on each upload.
    ''' </summary>
    Public TempError As String = Environment.CurrentDirectory + "\ErrorLog.xml"
    Public UnCompressedError As String = Environment.CurrentDirectory + "\UnCompressedErrorLog.xml"
    Public TempGraph As String = Environment.CurrentDirectory + "\Graph.xml"
    ' ***** WEB SETTINGS WARNING *****
    Public ErrorLogURL As String = "ftp://ftp.example/applications/PowerLab_8v2_Errors/"
    Public ErrorGraphURL As String = "ftp://ftp.example/applications/PowerLab_8v2_Errors/Graphs/"
    Public WebUsername As String = "YOUR_FTP_USERNAME"
    Public WebPassword As String = "YOUR_FTP_PASSWORD"
    ''' <summary>
    ''' Milliseconds, used for FTP uploads and the delete request; the status text divides it by
    ''' 1000, so 5000 shows as 5 seconds.
    ''' </summary>
    Public WebTimeout As Integer = 5000

    ''' <summary>
    ''' Four-digit hex RAM addresses; valhex4 converts them, then -512+16 gives the MemoryDump
    ''' index, e.g. 039C is 924, which gives index 428.
    ''' </summary>
    Private Const Chem8Address As String = "039A"
    Private Const Preset8Address As String = "03A0"
    Private Const ModeAddress As String = "039C"

    Private Const Preset16Address As String = "0222"
    Private Const RunPass16Address As String = "0376"
    Private Const StatusAddress As String = "0200"
    ''' <summary>
    ''' Space-separated entries of four hex digits each, read in steps of five characters by
    ''' GetTelemetry. Their order fixes the byte layout of the telemetry record, and a repeated
    ''' address is emitted again each time it appears.
    ''' </summary>
    Private Const TelemList As String = "0360 0362 0364 0366 0368 036a 036c 036e 0208 0310 02ec 02ea 0308 032c 02fa 02f2 0320 031e 032a 0326 030a 0200 0206 035a 020a 02aa 02ac 02ae 02b0 02b2 02b4 02b6 02b8 02da 02e0 02e2 02de 0212 0330 030e 02f4 0324 0322 0300 02fe 0312 0318 02f6 02f8 02f0 0304 02ee 0306 035c 035e 035e 0378 030c 037a 0378 037c 040c 040d 040e 040f 0410 0411 0412 0413 039b 039c 039d 039a 039a 03a0 03be 038a 03c4 03b7 03b8 0386 03b2 03c6 0386"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub START_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
        ' Unchecking here means the next check fires CheckedChanged again, so the dumps are
        ' reloaded for whichever report is shown then.
        ShowCoreDump.Checked = False
    End Sub
    ''' <summary>
    ''' Decodes the dumps into fields and controls. It must run before UploadBut_Click, which writes
    ''' these fields into the log row, and before the combo box lists are built, because both lists
    ''' depend on Start8Bit.
    ''' </summary>
    Public Sub UpdateAll()
        Dim MBinary(0 To 16) As Boolean
        Dim I As Short

        ErrorCode = MemoryDump(0)
        ErrorOUT.Text = "SAFETY CODE " + Format(ErrorCode, "0") + ":  " + MainForm.ErrorTXT(ErrorCode, SlaveNum)
        ErrorCNT = MemoryDump(10)
        ' The version byte wraps: values under 100 get 256 added, so byte 44 gives 3.00 while byte
        ' 150 gives 1.50.
        If MemoryDump(11) < 100 Then
            Version = (MemoryDump(11) + 256) / 100
        Else
            Version = MemoryDump(11) / 100
        End If
        Chem = MainForm.Chem4(MemoryDump(valhex4(UCase(Chem8Address)) - 512 + 16))
        ' Header bytes 12 and 13 form a little-endian count, e.g. 16 and 1 give 16 + 256 = 272.
        SaveCNT = MemoryDump(12) + 256 * MemoryDump(13)
        ' The stored preset index is zero-based; adding 1 makes it the one-based number used by
        ' PStart in ShowCoreDump.
        PresetNum = MemoryDump(valhex4(UCase(Preset8Address)) - 512 + 16) + 1
        ' A header byte of 100 puts the 8-bit region at 100*2+512 = 712, so words run from 0200 up
        ' to 02C6.
        Start8Bit = MemoryDump(8) * 2 + 512
        ' The status word at 0200 is bytes 16 and 17, low byte first, split into bits by Inttobin.
        MBinary = Inttobin(MemoryDump(valhex4(UCase(StatusAddress)) - 512 + 16) + 256 * MemoryDump(valhex4(UCase(StatusAddress)) - 512 + 16 + 1))
        ' Running needs both the word at 0376 (index 390) to equal 12345 and bit 8 of the status
        ' word to be clear.
        If MemoryDump(valhex4(UCase(RunPass16Address)) - 512 + 16) + 256 * MemoryDump(valhex4(UCase(RunPass16Address)) - 512 + 16 + 1) = 12345 And Not MBinary(8) Then
            Running = True
        Else
            Running = False
        End If
        Mode = MemoryDump(valhex4(UCase(ModeAddress)) - 512 + 16)

        ' Extra Info hides for a new error
        GraphAttached.Visible = Not NewError
        PossibleCauseBox.Visible = Not NewError
        PossibleCauseLabel.Visible = Not NewError
        ResolutionBox.Visible = Not NewError
        ResolutionLabel.Visible = Not NewError

        ' For compatibility, hide tech stuff if set to hide
        If MainForm.ShowTechnical Then
            ' The lists are built only once, while empty, so a later report with a different
            ' Start8Bit keeps the first report's address ranges.
            If RAM16ComboBox.Items.Count = 0 Then
                RAM16ComboBox.Items.Clear()
                RAM16ComboBox.Items.AddRange(LoadRAM16Range)
                RAM16ComboBox.Text = "0200"
            End If
            PrintRAM16()
            RAM16Label.Visible = True
            RAM16ComboBox.Visible = True
            RAM16OUT.Visible = True
            DeleteBut.Visible = True
            ShowCoreDump.Visible = True

            If Ram8ComboBox.Items.Count = 0 Then
                Ram8ComboBox.Items.Clear()
                Ram8ComboBox.Items.AddRange(LoadRAM8Range)
                Ram8ComboBox.Text = Ram8ComboBox.Items(0)
            End If
            PrintRAM8()
            RAM8Label.Visible = True
            Ram8ComboBox.Visible = True
            RAM8OUT.Visible = True
        Else
            RAM16Label.Visible = False
            RAM16ComboBox.Visible = False
            RAM16OUT.Visible = False
            RAM8Label.Visible = False
            Ram8ComboBox.Visible = False
            RAM8OUT.Visible = False
            DeleteBut.Visible = False
            ShowCoreDump.Visible = False
        End If

        ' Generate CRC for serial number
        SerialNumber = 1000
        For I = 0 To 127
            CRC16Byte(EEPROMDump(I), SerialNumber)
        Next

    End Sub
    ''' <summary>
    ''' Shows the little-endian word at the selected address. Indexes outside 16 to 511, or odd
    ''' ones, show only "=" so the read never passes the array or splits a word.
    ''' </summary>
    Private Sub PrintRAM16()

        Dim TempAddr4 As Integer
        TempAddr4 = valhex4(RAM16ComboBox.SelectedItem.ToString)

        ' SCALE AND ROUNDING CHECK

        TempAddr4 = TempAddr4 - 512 + 16
        ' Each case is tested in order and the first True wins, so the bounds checks run before
        ' any array read.
        Select Case True
            Case TempAddr4 < 16
                RAM16OUT.Text = "="
            Case TempAddr4 > 511
                RAM16OUT.Text = "="
            Case TempAddr4 Mod 2 <> 0
                RAM16OUT.Text = "="
            Case Else
                RAM16OUT.Text = "= " + CStr(Format((MemoryDump(TempAddr4) + 256 * MemoryDump(TempAddr4 + 1)), "0"))
        End Select

    End Sub
    ''' <summary>
    ''' Same mapping as PrintRAM16 but reads one byte and has no even-address rule; addresses above
    ''' 03EF map past index 511 and show "=".
    ''' </summary>
    Private Sub PrintRAM8()

        Dim TempAddr8 As Integer
        TempAddr8 = valhex4(Ram8ComboBox.SelectedItem.ToString)

        ' SCALE AND ROUNDING CHECK

        TempAddr8 = TempAddr8 - 512 + 16
        Select Case True
            Case TempAddr8 < 16
                RAM8OUT.Text = "="
            Case TempAddr8 > 511
                RAM8OUT.Text = "="
            Case Else
                RAM8OUT.Text = "= " + CStr(Format(MemoryDump(TempAddr8), "0"))
        End Select

    End Sub

    ''' <summary>
    ''' Lists every even address from 0200 up to Start8Bit minus 2 as hex text. If Start8Bit is not
    ''' above 512, the loop never runs and the list holds only "0200".
    ''' </summary>
    Private Function LoadRAM16Range() As String()

        Dim I As Short
        Dim Index As Short
        Dim MyList(0) As String
        MyList(0) = "0200"
        Index = 0
        For I = 512 To Start8Bit - 1 Step 2
            ' The array grows by one slot per address; ReDim Preserve keeps the entries already
            ' written.
            ReDim Preserve MyList(Index)
            MyList(Index) = InttoHex(I)
            Index = Index + 1
        Next
        LoadRAM16Range = MyList

    End Function

    ''' <summary>
    ''' Lists every byte address from Start8Bit through 1023. If Start8Bit were above 1023, the
    ''' preset "0200" entry would be the only item.
    ''' </summary>
    Private Function LoadRAM8Range() As String()

        Dim I As Short
        Dim Index As Short
        Dim MyList(0) As String
        MyList(0) = "0200"
        Index = 0
        For I = Start8Bit To 1023
            ReDim Preserve MyList(Index)
            MyList(Index) = InttoHex(I)
            Index = Index + 1
        Next
        LoadRAM8Range = MyList

    End Function

    ''' <summary>
    ''' Builds telemetry row 0 of MainForm.MSInBytes: slots 0 to 147 are zeroed, then two version
    ''' bytes, then one entry per TelemList address, two bytes for words and one for bytes, in list
    ''' order.
    ''' </summary>
    Public Sub GetTelemetry()
        Dim TempAddr4 As Integer
        Dim Pos As Short
        Dim J As Short
        Pos = 0
        For J = 0 To 147
            MainForm.MSInBytes(0, J) = 0
        Next
        ' Version 3.00 gives 300, which Const16bit stores as 1 then 44, high byte first.
        Const16bit(Version * 100, 0)   ' First bytes in log are version * 100
        Pos = Pos + 2
        For J = 1 To Len(TelemList) Step 5
            ' Mid is one-based, so J = 1, 6, 11... picks out each four-digit address and skips the
            ' separating space.
            TempAddr4 = valhex4(UCase(Mid(TelemList, J, 4)))
            If TempAddr4 < Start8Bit Then
                Var16bit(TempAddr4, Pos)
                Pos = Pos + 2
            Else
                Var8bit(TempAddr4, Pos)
                Pos = Pos + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Copies header bytes 1 to 7 and 12 to 13 into fixed MainForm EEPROM slots and recomputes each
    ''' combined value. Slot 84 takes its high byte from byte 1 and keeps its current low byte.
    ''' </summary>
    Public Sub GetEEPROM()
        MainForm.EEPROMmsb(84) = MemoryDump(1)
        MainForm.EEPROM(84) = MainForm.EEPROMlsb(84) + 256 * MainForm.EEPROMmsb(84)
        MainForm.EEPROMlsb(64) = MemoryDump(2)
        MainForm.EEPROMmsb(64) = MemoryDump(3)
        MainForm.EEPROM(64) = MainForm.EEPROMlsb(64) + 256 * MainForm.EEPROMmsb(64)
        MainForm.EEPROMlsb(65) = MemoryDump(4)
        MainForm.EEPROMmsb(65) = MemoryDump(5)
        MainForm.EEPROM(65) = MainForm.EEPROMlsb(65) + 256 * MainForm.EEPROMmsb(65)
        MainForm.EEPROMlsb(85) = MemoryDump(6)
        MainForm.EEPROMmsb(85) = MemoryDump(7)
        MainForm.EEPROM(85) = MainForm.EEPROMlsb(85) + 256 * MainForm.EEPROMmsb(85)
        MainForm.EEPROMlsb(94) = MemoryDump(12)
        MainForm.EEPROMmsb(94) = MemoryDump(13)
        MainForm.EEPROM(94) = MainForm.EEPROMlsb(94) + 256 * MainForm.EEPROMmsb(94)
    End Sub
    ''' <summary>
    ''' Splits X into high and low bytes stored high first; X = 300 gives Int(300/256) = 1 and 300 -
    ''' 256 = 44.
    ''' </summary>
    Private Sub Const16bit(ByVal X As Integer, ByVal Pos As Short)
        Dim MSByte As Integer
        Dim LSByte As Integer
        MSByte = Int(X / 256)
        LSByte = X - MSByte * 256
        MainForm.MSInBytes(0, Pos) = MSByte
        MainForm.MSInBytes(0, Pos + 1) = LSByte
    End Sub
    ''' <summary>
    ''' Swaps the dump's little-endian word into high-first order. Out-of-range or odd indexes write
    ''' two zero bytes, so later positions stay aligned.
    ''' </summary>
    Private Sub Var16bit(ByVal Addr As Integer, ByVal Pos As Short)
        Addr = Addr - 512 + 16
        Select Case True
            Case Addr < 16
                MainForm.MSInBytes(0, Pos) = 0
                MainForm.MSInBytes(0, Pos + 1) = 0
            Case Addr > 511
                MainForm.MSInBytes(0, Pos) = 0
                MainForm.MSInBytes(0, Pos + 1) = 0
            Case Addr Mod 2 <> 0
                MainForm.MSInBytes(0, Pos) = 0
                MainForm.MSInBytes(0, Pos + 1) = 0
            Case Else
                MainForm.MSInBytes(0, Pos) = MemoryDump(Addr + 1)
                MainForm.MSInBytes(0, Pos + 1) = MemoryDump(Addr)
        End Select
    End Sub
    ''' <summary>
    ''' Writes one byte, or zero when the address maps below the header end or past the upper bound.
    ''' </summary>
    Private Sub Var8bit(ByVal Addr As Integer, ByVal Pos As Short)
        Addr = Addr - 512 + 16
        Select Case True
            Case Addr < 16
                MainForm.MSInBytes(0, Pos) = 0
            Case Addr > 512
                MainForm.MSInBytes(0, Pos) = 0
            Case Else
                MainForm.MSInBytes(0, Pos) = MemoryDump(Addr)
        End Select
    End Sub

    ''' <summary>
    ''' Cancelling a new report still flags the charger's log for deletion, and resetting
    ''' DeleteLogCNT restarts MainForm's delete count for this slave.
    ''' </summary>
    Private Sub CancelBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBut.Click
        Me.Hide()
        MainForm.BringToFront()
        ShowCoreDump.Checked = False
        If NewError Then
            MainForm.DeleteErrorLog(SlaveNum) = True
        End If
        ' Reset the counter so we start again
        MainForm.DeleteLogCNT(SlaveNum) = 0
    End Sub

    ''' <summary>
    ''' Both branches use the same sequence: copy every row into ErrorLog2, empty ErrorLog, put back
    ''' only the target row, write it alone to TempError, restore the other rows, then upload. The
    ''' XML file therefore holds one record, while ErrorLog ends up with all rows again.
    ''' </summary>
    Private Sub UploadBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadBut.Click
        Dim Record As DataSetLog.ErrorLogRow
        Dim ErrRecord As DataSetLog.ErrorLog2Row
        Dim FullError As Boolean
        Dim X As Exception

        FullError = False
        ShowCoreDump.Checked = False
        If Not NewError Then
            ' Find uses the table's primary key, so IDNum must match an existing row for the edit
            ' to proceed.
            Record = DirectCast(MainForm.DataSetLog.ErrorLog.Rows.Find(IDNum), DataSetLog.ErrorLogRow)
            Record.UserName = Trim(UserNameBox.Text)
            Record.BrandName = Trim(BrandBox.Text)
            Record.PossibleCause = Trim(PossibleCauseBox.Text)
            Record.Comments = Trim(DescriptionBox.Text)
            Record.ContactInfo = Trim(ContactInfoBox.Text)
            Record.Resolution = Trim(ResolutionBox.Text)
            ' AcceptChanges commits the edits, so ImportRow below copies them as unchanged rows.
            MainForm.DataSetLog.ErrorLog.AcceptChanges()

            ' Now move the edited record from ErrorLog to ErrorLog2
            MainForm.DataSetLog.ErrorLog2.Clear()
            MainForm.DataSetLog.ErrorLog2.AcceptChanges()
            For Each Record In MainForm.DataSetLog.ErrorLog
                ' add all other records
                MainForm.DataSetLog.ErrorLog2.ImportRow(Record)
            Next
            Try
                ' delete old XML errors so we don't have multiple needing upload
                System.IO.File.Delete(TempError)
            Catch X
            End Try
            MainForm.DataSetLog.ErrorLog.Clear()
            MainForm.DataSetLog.ErrorLog.AcceptChanges()
            Try
                ' If the row is not found, the exception marks FullError and the write and upload
                ' steps are skipped.
                MainForm.DataSetLog.ErrorLog.ImportRow(MainForm.DataSetLog.ErrorLog2.Rows.Find(IDNum))
            Catch X
                FullError = True
                MsgBox(X.Message, vbOKOnly, MainForm.Title)
            End Try
            If Not FullError Then
                Try
                    MainForm.DataSetLog.ErrorLog.AcceptChanges()
                    MainForm.DataSetLog.ErrorLog.WriteXml(TempError)
                Catch X
                    FullError = True
                    MsgBox(X.Message, vbOKOnly, MainForm.Title)
                End Try
            End If
            ' Rows.Contains stops the edited row, already imported above, from being added twice.
            For Each ErrRecord In MainForm.DataSetLog.ErrorLog2
                ' add all other records
                If Not MainForm.DataSetLog.ErrorLog.Rows.Contains(ErrRecord.IDNum) Then
                    MainForm.DataSetLog.ErrorLog.ImportRow(ErrRecord)
                End If
            Next
            If Not FullError Then
                MainForm.WriteStatus("Uploading Record...")
                MainForm.PresetStatusSec = 0
                Try
                    ' A failed upload gets one retry with the same arguments; only a second
                    ' failure sets FullError and keeps the form open.
                    My.Computer.Network.UploadFile(TempError, ErrorLogURL + Format(IDNum, "000000000") + ".xml", WebUsername, WebPassword, False, WebTimeout)
                Catch X
                    Try
                        MainForm.WriteStatus("Attempt 2: Uploading Record...")
                        MainForm.PresetStatusSec = 0
                        My.Computer.Network.UploadFile(TempError, ErrorLogURL + Format(IDNum, "000000000") + ".xml", WebUsername, WebPassword, False, WebTimeout)
                    Catch X
                        FullError = True
                        MsgBox(X.Message + vbNewLine + vbNewLine + "Please check the internet connection.", vbOKOnly, MainForm.Title)
                    End Try
                End Try
            End If

            ' Don't delete the error from the server if editing, just save the files
            If Not FullError Then
                ' Save all errors
                MainForm.SaveAllErrors(FullError)
            End If
            If Not FullError Then
                Me.Hide()
                MainForm.BringToFront()
                ShowCoreDump.Checked = False
            Else
                ' On any failure the form stays visible so the user can press Upload again.
                Me.Show()
            End If
        ElseIf NewError Then ' New Error Reporting
            Busy = -1   ' TURN Busy flag ON
            ' Update the ErrorLog2 Dataset Record and write it to the XML file
            ' Disable the Upload Button during upload
            UploadBut.Enabled = False
            ' The form hides during upload and is shown again only when a step fails.
            Me.Hide()
            MainForm.WriteStatus("Logging IN may take up to " + Format(WebTimeout / 1000, "0") + " seconds.")
            MainForm.PresetStatusSec = 0
            ' Now move the edited record from ErrorLog to ErrorLog2
            MainForm.DataSetLog.ErrorLog2.Clear()
            MainForm.DataSetLog.ErrorLog2.AcceptChanges()
            For Each Record In MainForm.DataSetLog.ErrorLog
                ' add all other records
                MainForm.DataSetLog.ErrorLog2.ImportRow(Record)
            Next
            Try
                ' delete old XML errors so we don't have multiple needing upload
                System.IO.File.Delete(TempError)
            Catch X
            End Try
            MainForm.DataSetLog.ErrorLog.Clear()
            MainForm.DataSetLog.ErrorLog.AcceptChanges()
            If Not Trim(UserNameBox.Text) = "" And NewError Then
                ' SaveUserName
                SaveSetting("CHGMPLC Viewer", "config", "UserName", UserNameBox.Text)
            End If
            If Not Trim(ContactInfoBox.Text) = "" And NewError Then
                ' SaveContactInfo
                SaveSetting("CHGMPLC Viewer", "config", "ContactInfo", ContactInfoBox.Text)
            End If
            Dim today As Date = Date.Now
            Dim Acknowledged As Boolean = False, SaveSuccess As Boolean = False
            Try
                ' The new row also stores all three dumps, so the uploaded XML can be decoded
                ' again later without the charger.
                MainForm.DataSetLog.ErrorLog.AddErrorLogRow(IDNum, today, SerialNumber, Trim(UserNameBox.Text), Trim(ContactInfoBox.Text), Acknowledged, Version, ErrorCode, MainForm.ErrorTXT(ErrorCode, SlaveNum), GraphAttached.Checked, ErrorCNT, Trim(DescriptionBox.Text), Trim(BrandBox.Text), Trim(PossibleCauseBox.Text), Trim(ResolutionBox.Text), SaveCNT, Chem, Mode, Running, PresetNum, SaveSuccess, MemoryDump, EEPROMDump, PresetsDump)
            Catch X
                FullError = True
                MsgBox("Could not add the record.", vbOKOnly, MainForm.Title)
            End Try
            If Not FullError Then
                Try
                    MainForm.DataSetLog.ErrorLog.AcceptChanges()
                    MainForm.DataSetLog.ErrorLog.WriteXml(TempError)
                Catch X
                    FullError = True
                    MsgBox(X.Message, vbOKOnly, MainForm.Title)
                End Try
            End If
            For Each ErrRecord In MainForm.DataSetLog.ErrorLog2
                ' add all other records
                If Not MainForm.DataSetLog.ErrorLog.Rows.Contains(ErrRecord.IDNum) Then
                    MainForm.DataSetLog.ErrorLog.ImportRow(ErrRecord)
                End If
            Next
            If Not FullError Then
                MainForm.WriteStatus("Uploading Record...")
                MainForm.PresetStatusSec = 0
                ' Start Uploads
                Try
                    My.Computer.Network.UploadFile(TempError, ErrorLogURL + Format(IDNum, "000000000") + ".xml", WebUsername, WebPassword, False, WebTimeout)
                Catch X
                    Try
                        MainForm.WriteStatus("Attempt 2: Uploading Record...")
                        MainForm.PresetStatusSec = 0
                        My.Computer.Network.UploadFile(TempError, ErrorLogURL + Format(IDNum, "000000000") + ".xml", WebUsername, WebPassword, False, WebTimeout)
                    Catch X
                        FullError = True
                        MsgBox(X.Message + vbNewLine + vbNewLine + "Please check the internet connection.", vbOKOnly, MainForm.Title)
                    End Try
                End Try
            End If

            ' Delete the error from the charger once uploaded
            If Not FullError Then
                ' Only after a confirmed upload are MainForm's flags set to delete the log from
                ' the charger and to upload the graph under this IDNum.
                MainForm.DeleteErrorLog(SlaveNum) = True
                MainForm.DeleteLogCNT(SlaveNum) = 0
                MainForm.RecordingCNT = 0
                If GraphAttached.Checked Then
                    MainForm.ErrorGraph = True
                    MainForm.UploadGraphIDNum = IDNum
                End If
                MainForm.BringToFront()
                MsgBox("New Safety Code Successfully Uploaded!", vbOKOnly, MainForm.Title)
            Else
                Me.Show()
            End If

            ' The button is re-enabled and Busy cleared on both success and failure, so a retry is
            ' possible.
            UploadBut.Enabled = True
            If Not FullError Then
                ShowCoreDump.Checked = False
                Me.Hide()
                MainForm.BringToFront()
            End If
            Busy = 0    ' TURN busy FLAG OFF
        End If
    End Sub

    ''' <summary>
    ''' Only a check loads data; unchecking does nothing. It fills MainForm's preset bits and EEPROM
    ''' words from the dumps, then overlays the active preset from RAM.
    ''' </summary>
    Private Sub ShowCoreDump_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowCoreDump.CheckedChanged
        Dim MBinary(0 To 16) As Boolean
        Dim I As Short
        If ShowCoreDump.Checked Then

            ' Each of 3840 words, taken from byte pairs low byte first, becomes one row of 16 bits
            ' in PresetData.
            For I = 0 To 3840 - 1
                MBinary = Inttobin(PresetsDump(I * 2) + 256 * PresetsDump(I * 2 + 1))
                MainForm.PresetData(I, 0) = MBinary(0)
                MainForm.PresetData(I, 1) = MBinary(1)
                MainForm.PresetData(I, 2) = MBinary(2)
                MainForm.PresetData(I, 3) = MBinary(3)
                MainForm.PresetData(I, 4) = MBinary(4)
                MainForm.PresetData(I, 5) = MBinary(5)
                MainForm.PresetData(I, 6) = MBinary(6)
                MainForm.PresetData(I, 7) = MBinary(7)
                MainForm.PresetData(I, 8) = MBinary(8)
                MainForm.PresetData(I, 9) = MBinary(9)
                MainForm.PresetData(I, 10) = MBinary(10)
                MainForm.PresetData(I, 11) = MBinary(11)
                MainForm.PresetData(I, 12) = MBinary(12)
                MainForm.PresetData(I, 13) = MBinary(13)
                MainForm.PresetData(I, 14) = MBinary(14)
                MainForm.PresetData(I, 15) = MBinary(15)
            Next
            ' 96 words from the 192 EEPROM bytes fill the lsb, msb and combined arrays.
            For I = 0 To 95
                MainForm.EEPROMlsb(I) = EEPROMDump(I * 2)
                MainForm.EEPROMmsb(I) = EEPROMDump(I * 2 + 1)
                MainForm.EEPROM(I) = MainForm.EEPROMlsb(I) + 256 * MainForm.EEPROMmsb(I)
            Next

            ' Next update loaded presets
            Dim StartPST As Short
            Dim PSTemp As Short
            Dim PSTemp4 As Short
            Dim PSTempEnd As Short
            ' These rows are written after the stored presets, so the 51 RAM words of the loaded
            ' preset replace that preset's stored copy.
            StartPST = PStart(PresetNum)

            ' 0222 is 546, giving index 50; the 51 words run through index 151, two bytes per
            ' step.
            PSTemp4 = valhex4(UCase(Preset16Address)) - 512 + 16
            PSTempEnd = StartPST + 51 - 1
            For PSTemp = StartPST To PSTempEnd
                MBinary = Inttobin(MemoryDump(PSTemp4) + 256 * MemoryDump(PSTemp4 + 1))
                MainForm.PresetData(PSTemp, 0) = MBinary(0)
                MainForm.PresetData(PSTemp, 1) = MBinary(1)
                MainForm.PresetData(PSTemp, 2) = MBinary(2)
                MainForm.PresetData(PSTemp, 3) = MBinary(3)
                MainForm.PresetData(PSTemp, 4) = MBinary(4)
                MainForm.PresetData(PSTemp, 5) = MBinary(5)
                MainForm.PresetData(PSTemp, 6) = MBinary(6)
                MainForm.PresetData(PSTemp, 7) = MBinary(7)
                MainForm.PresetData(PSTemp, 8) = MBinary(8)
                MainForm.PresetData(PSTemp, 9) = MBinary(9)
                MainForm.PresetData(PSTemp, 10) = MBinary(10)
                MainForm.PresetData(PSTemp, 11) = MBinary(11)
                MainForm.PresetData(PSTemp, 12) = MBinary(12)
                MainForm.PresetData(PSTemp, 13) = MBinary(13)
                MainForm.PresetData(PSTemp, 14) = MBinary(14)
                MainForm.PresetData(PSTemp, 15) = MBinary(15)
                PSTemp4 = PSTemp4 + 2
            Next
            MainForm.PopulateOptions = True
            MainForm.PopulateLoadedPresets = True
            ' Only an existing report with a graph asks MainForm to fetch that graph from the web
            ' server under this IDNum.
            If Not NewError And GraphAttached.Checked Then
                ' LOAD GRAPH FROM VIEWER
                MainForm.ErrorGraph = True
                MainForm.DownloadGraphIDNum = IDNum
                MainForm.WebGraph = True  ' Get graph from web server
                MainForm.DownloadGraphName = "Memory Dump Graph.CP8"
            End If
        End If
    End Sub

    Private Sub RAM16ComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles RAM16ComboBox.SelectionChangeCommitted
        PrintRAM16()
    End Sub
    Private Sub RAM8ComboBox_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ram8ComboBox.SelectionChangeCommitted
        PrintRAM8()
    End Sub
    ''' <summary>
    ''' Only a Yes answer sends an FTP delete for this report's file; No and Cancel do nothing.
    ''' </summary>
    Private Sub DeleteBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteBut.Click
        Dim FullError As Boolean = False
        Dim objFTPRequest As System.Net.FtpWebRequest = Nothing
        Dim objResponse As System.Net.WebResponse = Nothing
        Dim objFTPStream As System.IO.Stream = Nothing
        Dim strmR As System.IO.StringWriter = Nothing
        If MsgBox("Delete this error from the web server?", vbYesNoCancel, MainForm.Title) = vbYes Then
            Try
                objFTPRequest = DirectCast(System.Net.WebRequest.Create(ErrorLogURL + Format(IDNum, "000000000") + ".xml"), System.Net.FtpWebRequest)
                objFTPRequest.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
                objFTPRequest.Credentials = New System.Net.NetworkCredential("YOUR_FTP_DELETE_USERNAME", "YOUR_FTP_DELETE_PASSWORD")
                objFTPRequest.Timeout = WebTimeout
                objResponse = objFTPRequest.GetResponse()
                objFTPStream = objResponse.GetResponseStream()
            Catch X As Exception
                FullError = True
                MsgBox(X.Message + vbNewLine + vbNewLine + "Please check the internet connection.", vbOKOnly, MainForm.Title)
            End Try
            ' Closing sits in its own Try because the stream and response stay Nothing if the
            ' request failed, and any close error is ignored.
            Try
                objFTPStream.Close()
                objResponse.Close()
            Catch Y As Exception
            End Try
            If FullError Then
                MsgBox("Could not delete the error.", vbInformation, MainForm.Title)
            Else
                ' The local row is removed only after the server delete succeeds, so both stay in
                ' step.
                MainForm.DataSetLog.ErrorLog.Rows.Find(IDNum).Delete()
                MainForm.DataSetLog.ErrorLog.AcceptChanges()
                Me.Hide()
                MainForm.BringToFront()
            End If
        End If

    End Sub

End Class
