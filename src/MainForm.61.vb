' Manages presets, graphs and error logs stored on an FTP server, and fills the editor windows
' from the rows clicked in the error, PC-error and web-preset grids. Other code sets the shared ID
' and flag fields below, then calls the private routines, which read each ID once and reset it to
' 0. Every FTP call takes its credentials and timeout from WebSubmitWin. Graph uploads and
' downloads go through UploadWebFile and DownloadWebFile, and DownloadWebFile calls GetFileSize
' first to check the remote file. WebBusy is set while work runs and cleared at the end.
Option Explicit On
Imports System.IO
Imports System.Net
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ID of the graph that UploadErrorGraph sends next. It is read once, then reset to 0.
    ''' </summary>
    Public Shared UploadGraphIDNum As Int64
    ''' <summary>
    ''' ID of the graph that DownloadErrorGraph fetches next. It is read once, then reset to 0.
    ''' </summary>
    Public Shared DownloadGraphIDNum As Int64
    ''' <summary>
    ''' When True, a successful graph upload refreshes the web data through DownloadAllWeb. The flag
    ''' is cleared after every upload attempt, whether it succeeds or fails.
    ''' </summary>
    Public Shared UploadingWebGraph As Boolean
    Public Shared DownloadGraphName As String
    ''' <summary>
    ''' Chooses the remote folder for graph transfers: SubmitWin.ErrorGraphURL when True,
    ''' WebSubmitWin.EnglishGraphURL when False.
    ''' </summary>
    Public Shared ErrorGraph As Boolean
    ''' <summary>
    ''' Key of the web preset that DeleteWebPreset removes. It is reset to 0 when the routine ends,
    ''' whether the delete worked or not.
    ''' </summary>
    Public Shared DeleteIDNum As Int64

    ''' <summary>
    ''' Gates the Delete and Save buttons and the editable text boxes that ShowWebPreset sets up in
    ''' WebEditWin.
    ''' </summary>
    Public Shared ShowWebDeveloper As Boolean

    ''' <summary>
    ''' Deletes the preset file for DeleteIDNum on the server, then its graph file, then the
    ''' matching WebPresets row. It then uploads the web database through SaveAllWeb and hides
    ''' WebEditWin. Only a failure of the first delete stops the row from being removed.
    ''' </summary>
    Private Sub DeleteWebPreset()
        Dim ErrorFound As Boolean = False
        Dim reqFTP As FtpWebRequest = Nothing
        Dim response As WebResponse = Nothing
        Dim ftpStream As Stream = Nothing
        WriteStatus("Deleting Web Preset...")
        ' Resets the status timer counter so the new status message starts its display time from
        ' zero.
        PresetStatusSec = 0
        WebBusy = True
        'delete preset
        Try
            'Create FtpWebRequest object from the server path
            reqFTP = DirectCast(WebRequest.Create(WebSubmitWin.EnglishPresetURL & Format(DeleteIDNum, "0") & ".xml"), FtpWebRequest)
            reqFTP.Method = WebRequestMethods.Ftp.DeleteFile

            'Enter FTP Server credentials
            reqFTP.Credentials = New Net.NetworkCredential(WebSubmitWin.WebUsername, WebSubmitWin.WebPassword)

            ' WebTimeoutLonger is added to the base timeout for every FTP request in this file.
            reqFTP.Timeout = WebSubmitWin.WebTimeout + WebTimeoutLonger
            response = reqFTP.GetResponse()

            ftpStream = response.GetResponseStream()

        Catch ex As Exception
            ErrorFound = True
            WebBusy = False
            ' Shows the server message followed by a connection hint. The general "Could not
            ' delete" box further down is also shown.
            MsgBox(ex.Message & vbNewLine & vbNewLine & "Please check the internet connection.", , Title)
        End Try
        If Not ErrorFound Then
            ' Closes the handles from the preset delete before the variables are reused for the
            ' graph delete.
            Try
                ftpStream.Close()
                response.Close()
            Catch ex As Exception

            End Try
            ' Deletes the graph file, padded to nine digits: ID 42 becomes "000000042.xml". A
            ' preset may have no graph, so any failure here is ignored and the row is still
            ' removed.
            Try
                'Create FtpWebRequest object from the server path
                reqFTP = DirectCast(WebRequest.Create(WebSubmitWin.EnglishGraphURL & Format(DeleteIDNum, "000000000") & ".xml"), FtpWebRequest)
                reqFTP.Method = WebRequestMethods.Ftp.DeleteFile

                'Enter FTP Server credentials
                reqFTP.Credentials = New Net.NetworkCredential(WebSubmitWin.WebUsername, WebSubmitWin.WebPassword)
                reqFTP.Timeout = WebSubmitWin.WebTimeout + WebTimeoutLonger
                response = reqFTP.GetResponse()

                ftpStream = response.GetResponseStream()
            Catch ex As Exception

            End Try
        End If
        ' Close errors are swallowed, including the case where a failed request left the stream or
        ' response unset.
        Try
            ftpStream.Close()
            response.Close()
        Catch ex As Exception

        End Try
        If ErrorFound Then
            WebBusy = False
            MsgBox("Could not delete the web preset.", MsgBoxStyle.Information, Title)
        Else
            'remove preset from website
            Me.DataSetWeb.WebPresets.Rows.Find(DeleteIDNum).Delete()
            Me.DataSetWeb.WebPresets.AcceptChanges()
            'save the database file to the web site
            SaveAllWeb(ErrorFound)
            'done
            WebEditWin.Hide()
        End If
        DeleteIDNum = 0
        WebBusy = False
    End Sub
    ''' <summary>
    ''' Writes DataSetChg to an XML file, compresses it into SubmitWin.TempGraph, and uploads that
    ''' file under the graph ID. Each step runs only if the one before it succeeded. Errors in the
    ''' first step are shown in a message box; the later steps report failure only in the status
    ''' line.
    ''' </summary>
    Private Sub UploadErrorGraph()
        Dim ErrorFound As Boolean = False
        ' Takes a copy of the requested ID and clears the shared field, so each request is used
        ' once.
        Dim IDNum As Int64 = UploadGraphIDNum
        UploadGraphIDNum = 0
        WriteStatus("Uploading Graph...")
        PresetStatusSec = 0
        WebBusy = True
        If Me.DataSetChg.Info.Rows.Count > 0 Then
            ' Copies the notes into the first Info row only when they differ from the NotesTxt
            ' placeholder. This keeps the placeholder text out of the uploaded graph.
            If Trim(GraphsWin.Notes.Text) <> GraphsWin.NotesTxt Then
                Me.DataSetChg.Info.Item(0).Notes = Trim(GraphsWin.Notes.Text)
            End If
        End If

        'save the graph file
        Try
            ' Deletes any previous uncompressed file first. A missing file is not an error.
            File.Delete(UnCompressedGraph)
        Catch ex As Exception

        End Try
        Try
            ' Timer1 is switched off around each file write, compression, decompression and read
            ' in this file. It is always switched back on afterwards, including in the Catch
            ' blocks.
            Me.Timer1.Enabled = False
            Me.DataSetChg.WriteXml(UnCompressedGraph)
            Me.Timer1.Enabled = True
        Catch ex As Exception
            Me.Timer1.Enabled = True
            ErrorFound = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, Title)
        End Try
        If Not ErrorFound Then
            Me.Timer1.Enabled = False
            CompressXML(UnCompressedGraph, SubmitWin.TempGraph, ErrorFound)
            Me.Timer1.Enabled = True
        End If
        If Not ErrorFound Then
            If ErrorGraph Then
                ' Both targets use the nine-digit padded name: ID 1234 becomes "000001234.xml".
                ErrorFound = Not UploadWebFile(SubmitWin.ErrorGraphURL & Format(IDNum, "000000000") & ".xml", SubmitWin.TempGraph)
            Else
                ErrorFound = Not UploadWebFile(WebSubmitWin.EnglishGraphURL & Format(IDNum, "000000000") & ".xml", SubmitWin.TempGraph)
            End If
        End If
        If Not ErrorFound Then
            WriteStatus("Graph Uploaded to the Web")
            If UploadingWebGraph Then
                UploadingWebGraph = False
                DownloadAllWeb(False)
            End If
        Else
            UploadingWebGraph = False
            WriteStatus("Could not upload graph")
        End If


        WebBusy = False
    End Sub
    ''' <summary>
    ''' Uploads the local file LFN to the FTP path RFN in 2048-byte chunks and shows the bytes still
    ''' to send about once a second. It returns True only if the local file exists, both streams
    ''' open, every chunk is written and the server accepts the upload. On every exit path it turns
    ''' Timer1 back on and sets WebBusy to False, so WebBusy is also False for a caller that had set
    ''' it.
    ''' </summary>
    Public Function UploadWebFile(ByVal RFN As String, ByVal LFN As String) As Boolean
        Dim ErrorFound As Boolean
        Me.Timer1.Enabled = False
        WebBusy = True
        If File.Exists(LFN) = False Then
            ErrorFound = True
        End If
        If Not ErrorFound Then
            'setup the file upload
            Dim reqFTP As FtpWebRequest
            reqFTP = DirectCast(WebRequest.Create(RFN), FtpWebRequest)
            reqFTP.Credentials = New Net.NetworkCredential(WebSubmitWin.WebUsername, WebSubmitWin.WebPassword)
            ' Binary mode sends the bytes unchanged. KeepAlive False closes the control connection
            ' after this one transfer.
            reqFTP.KeepAlive = False
            reqFTP.UseBinary = True
            reqFTP.Timeout = WebSubmitWin.WebTimeout + WebTimeoutLonger
            reqFTP.Method = WebRequestMethods.Ftp.UploadFile
            Dim ftpStream As Stream = Nothing
            Dim Fs As FileStream = Nothing
            Try
                ftpStream = reqFTP.GetRequestStream()
                Fs = New FileStream(LFN, FileMode.Open, FileAccess.Read)
            Catch ex As Exception
                ' If the remote or local stream cannot be opened, the request is aborted and the
                ' function returns early, with the timer and busy flag already restored.
                reqFTP.Abort()
                Me.Timer1.Enabled = True
                WebBusy = False
                Return False
            End Try
            ' Buffer for the uploaded data
            Dim byteBuffer(2047) As Byte
            Dim bytesSoFar As Integer
            Dim Temp As String
            Dim TotalDownloaded As Int64
            Dim FSize As Int64
            Temp = ""
            TotalDownloaded = 0
            FSize = Fs.Length()

            ' Loop through the buffer until the buffer is empty
            Dim StopWatch As New Stopwatch
            StopWatch.Reset()
            StopWatch.Start()

            Do
                Try
                    ' The final Read returns 0, and writing 0 bytes does nothing. Read returns 0
                    ' only at end of file, and that ends the loop.
                    bytesSoFar = Fs.Read(byteBuffer, 0, byteBuffer.Length)
                    TotalDownloaded = TotalDownloaded + bytesSoFar
                    ftpStream.Write(byteBuffer, 0, bytesSoFar)
                Catch ex As Exception
                    ErrorFound = True
                    Exit Do
                End Try
                If StopWatch.ElapsedMilliseconds > 1000 Then
                    StopWatch.Reset()
                    StopWatch.Start()
                    ' Shows the remainder in KB. For example, FSize 307200 with 102400 sent gives
                    ' 204800 / 1024 = 200, shown as "200 KB".
                    Temp = "Uploading...  ( " & Format((FSize - TotalDownloaded) / 1024, "0 KB") & " Remain )"
                    WriteStatus(Temp)
                End If
            Loop Until bytesSoFar = 0

            Try
                ftpStream.Close()
                ftpStream.Dispose()
                ' Closing the request stream finishes sending. GetResponse then waits for the
                ' server's final reply, and a failed transfer raises an exception here, so the
                ' upload counts as failed.
                reqFTP.GetResponse().Close()
            Catch ex As Exception
                ErrorFound = True
            End Try
            Try
                Fs.Flush()
            Catch ex As Exception

            End Try
            Try
                Fs.Close()
            Catch ex As Exception

            End Try
        End If
        Me.Timer1.Enabled = True
        WebBusy = False
        Return Not ErrorFound
    End Function
    ''' <summary>
    ''' Asks the FTP server for the size of the file at url and returns it as ContentLength. It
    ''' returns -1 on any exception, such as a missing file, a failed login or a timeout.
    ''' </summary>
    Public Function GetFileSize(ByVal url As String) As Long
        Dim request As FtpWebRequest = Nothing
        Dim response As WebResponse = Nothing
        Try

            request = DirectCast(WebRequest.Create(url), FtpWebRequest)
            request.Method = WebRequestMethods.Ftp.GetFileSize
            request.Credentials = New Net.NetworkCredential(WebSubmitWin.WebUsername, WebSubmitWin.WebPassword)
            request.Timeout = WebSubmitWin.WebTimeout + WebTimeoutLonger
            Dim ContLen As Long
            response = request.GetResponse()
            ContLen = response.ContentLength
            response.Close()
            Return ContLen

        Catch ex As Exception

            Return -1

        End Try
    End Function
    ''' <summary>
    ''' Downloads the FTP file RFN to the local path LFN in 2048-byte chunks and shows the amount
    ''' left to receive about once a second. It first calls GetFileSize, and a result of 0 or less
    ''' counts as an error, so an empty remote file also makes the function return False. Like
    ''' UploadWebFile, it turns Timer1 back on and clears WebBusy before it returns.
    ''' </summary>
    Public Function DownloadWebFile(ByVal RFN As String, ByVal LFN As String) As Boolean
        Dim ErrorFound As Boolean
        Dim FileSize As Int64
        Dim reqFTP As FtpWebRequest
        Me.Timer1.Enabled = False
        WebBusy = True
        FileSize = GetFileSize(RFN)
        If FileSize <= 0 Then
            ErrorFound = True
        End If
        If ErrorFound = False Then
            'setup the file download
            reqFTP = DirectCast(WebRequest.Create(RFN), FtpWebRequest)
            reqFTP.Credentials = New Net.NetworkCredential(WebSubmitWin.WebUsername, WebSubmitWin.WebPassword)
            reqFTP.KeepAlive = False
            reqFTP.UseBinary = True
            reqFTP.Timeout = WebSubmitWin.WebTimeout + WebTimeoutLonger
            reqFTP.Method = WebRequestMethods.Ftp.DownloadFile
            ' Removes any old local copy before the download. FileMode.Create would overwrite the
            ' file anyway, and a failed delete is ignored.
            If File.Exists(LFN) Then
                Try
                    File.Delete(LFN)
                Catch ex As Exception

                End Try
            End If
            'setup the file stream
            Try
            ' The nested Using blocks dispose the response, the network stream and the file even
            ' when an exception leaves the loop early. The outer Try turns such an exception into
            ' a False result.
            Using response As FtpWebResponse = DirectCast(reqFTP.GetResponse(), FtpWebResponse)
                Using ftpStream As Stream = response.GetResponseStream()
                    Dim ContLen As String = CStr(response.ContentLength)
                    'prepare to write to disk
                    Using fileStream As FileStream = New FileStream(LFN, FileMode.Create)
                        With fileStream
                            ' Buffer for the downloaded data
                            Dim byteBuffer(2047) As Byte
                            Dim bytesSoFar As Integer
                            Dim Temp As String
                            Dim TotalDownloaded As Int64
                            Temp = ""
                            TotalDownloaded = 0

                            ' Loop through the buffer until the buffer is empty
                            Dim StopWatch As New Stopwatch
                            StopWatch.Reset()
                            StopWatch.Start()

                            Do
                                Try
                                    ' A Read that returns 0 marks the end of the remote data and
                                    ' ends the loop.
                                    bytesSoFar = ftpStream.Read(byteBuffer, 0, byteBuffer.Length)
                                    TotalDownloaded = TotalDownloaded + bytesSoFar
                                    fileStream.Write(byteBuffer, 0, bytesSoFar)
                                Catch ex As Exception
                                    ErrorFound = True
                                    Exit Do
                                End Try

                                If StopWatch.ElapsedMilliseconds > 1000 Then
                                    StopWatch.Reset()
                                    StopWatch.Start()
                                    ' The remaining amount uses the size from GetFileSize. For
                                    ' example, FileSize 51200 with 20480 received gives 30 KB
                                    ' remaining.
                                    Temp = "Downloading...  ( " & Format((FileSize - TotalDownloaded) / 1024, "0 KB") & " Remain )"
                                    WriteStatus(Temp)
                                End If
                            Loop Until bytesSoFar = 0
                            Try
                                ftpStream.Close()
                            Catch ex As Exception

                            End Try
                            Try
                                fileStream.Flush()
                            Catch ex As Exception

                            End Try
                            Try
                                fileStream.Close()
                            Catch ex As Exception

                            End Try
                        End With
                    End Using 'filestream
                    ' The stream was already closed inside the With block, and closing it again
                    ' here has no effect.
                    ftpStream.Close()
                End Using 'ftpstream
            End Using 'response
            Catch ex As Exception
                ErrorFound = True
            End Try
        End If
        Me.Timer1.Enabled = True
        WebBusy = False
        Return Not ErrorFound
    End Function
    ''' <summary>
    ''' Downloads the graph for DownloadGraphIDNum into SubmitWin.TempGraph and decompresses it. It
    ''' loads the result into DataSetChg and shows it in GraphsWin. DataSetChg is cleared even when
    ''' the download fails, so the earlier graph is gone in that case too.
    ''' </summary>
    Private Sub DownloadErrorGraph()
        Dim ErrorFound As Boolean = False
        Dim Interval As Short = 10
        Dim IDNum As Int64 = DownloadGraphIDNum
        DownloadGraphIDNum = 0
        PresetStatusSec = 0
        WebBusy = True
        WriteStatus("Downloading Graph...")
        Try
            File.Delete(SubmitWin.TempGraph)
        Catch ex As Exception

        End Try
        If ErrorGraph Then
            ' The remote folder depends on ErrorGraph, the same rule UploadErrorGraph uses. File
            ' names are padded to nine digits.
            ErrorFound = Not DownloadWebFile(SubmitWin.ErrorGraphURL & Format(IDNum, "000000000") & ".xml", SubmitWin.TempGraph)
        Else
            ErrorFound = Not DownloadWebFile(WebSubmitWin.EnglishGraphURL & Format(IDNum, "000000000") & ".xml", SubmitWin.TempGraph)
        End If
        If ErrorFound Then
            MsgBox("Please check the internet connection.", MsgBoxStyle.Information, Title)
        End If
        Me.DataSetChg.Clear()
        Me.DataSetChg.AcceptChanges()
        If Not ErrorFound Then
            WriteStatus("Reading Graph...")
            Me.Timer1.Enabled = False
            ' UnCompressXML sets ErrorFound when it fails, and that skips reading the data.
            UnCompressXML(SubmitWin.TempGraph, UnCompressedGraph, ErrorFound)
            Me.Timer1.Enabled = True
        End If
        If Not ErrorFound Then
            Try
                'make sure the schema matches the xml files
                Me.DataSetChg.ReadXmlSchema(LibraryDirectory & "\ChgSchema.xml")
            Catch ex As Exception

            End Try
            Try
                Me.Timer1.Enabled = False
                Me.DataSetChg.ReadXml(UnCompressedGraph)
                Me.Timer1.Enabled = True
            Catch ex As Exception
                ErrorFound = True
                Me.Timer1.Enabled = True
                MsgBox(ex.Message, MsgBoxStyle.Critical, Title)
            End Try
        End If
        If Not ErrorFound Then
            ' Commits the loaded rows so they do not show as pending changes.
            Me.DataSetChg.AcceptChanges()
            If Me.DataSetChg.Info.Rows.Count > 0 Then
                ' Shows the notes from the first Info row. When the graph has no Info row, the
                ' placeholder text is shown instead.
                GraphsWin.Notes.Text = Me.DataSetChg.Info(0).Notes
            Else
                GraphsWin.Notes.Text = GraphsWin.NotesTxt
            End If
            ' GetAllMinMax is called before ShowGraphs, and the window is made visible before
            ' ShowGraphs draws into it.
            GetAllMinMax(True)
            If Not GraphsWin.Visible Then
                GraphsWin.Show()
                GraphsWin.WindowState = FormWindowState.Normal
                GraphsWin.BringToFront()
            End If
            GraphsWin.ShowGraphs()

            If Me.DataSetChg.Info.Rows.Count > 0 Then
                Interval = Me.DataSetChg.Info(0).DataInterval
            End If

            GraphsWin.WindowState = FormWindowState.Normal
            GraphsWin.BringToFront()
        End If

        WebBusy = False
        If ErrorFound Then
            WriteStatus("Could not download graph")
        Else
            ' Records the file name and ID of the downloaded graph only on success.
            DFile = DownloadGraphName
            DownloadedIDNum = IDNum
            AppendStatus("Done")
        End If
    End Sub

    ''' <summary>
    ''' Opens SubmitWin with the error-log row that was clicked. It copies the three dumps and the
    ''' text fields and marks the entry as an existing error rather than a new one.
    ''' </summary>
    Private Sub DataGridErrors_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridErrors.CellClick
        Dim ErrorFound As Boolean = False
        Dim MemoryAddress As Short
        Dim ErrorRowDesc As DataSetLog.ErrorLogRow = Nothing
        Dim SerialNumber As Int64

        ' A negative RowIndex means the header row was clicked.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If Me.DataSetLog.ErrorLog.Rows.Count = 0 Then
            MsgBox("There are no errors to edit.", MsgBoxStyle.Information, Title)
            Exit Sub
        End If

        'get the serial number from the first column
        SerialNumber = CType(DataGridErrors.Rows(e.RowIndex).Cells("IDNumDataGridViewTextBoxColumn").Value, Int64)
        ' Comparing an Int64 with Nothing tests for 0, so a row whose ID is 0 or empty does
        ' nothing.
        If SerialNumber = Nothing Then
            ErrorFound = True
        End If
        If Not ErrorFound Then
            If Not Me.DataSetLog.ErrorLog.Rows.Contains(SerialNumber) Then
                ErrorFound = True
            End If
        End If
        If Not ErrorFound Then
            ErrorRowDesc = CType(Me.DataSetLog.ErrorLog.Rows.Find(SerialNumber), DataSetLog.ErrorLogRow)
            ' Copies the dumps element by element: 512 memory values, 7680 preset values and 192
            ' values from FlashDump into EEPROMDump. A stored array shorter than these counts
            ' would throw.
            For MemoryAddress = 0 To 511
                SubmitWin.MemoryDump(MemoryAddress) = ErrorRowDesc.MemoryDump(MemoryAddress)
            Next
            For MemoryAddress = 0 To 7679
                SubmitWin.PresetsDump(MemoryAddress) = ErrorRowDesc.PresetsDump(MemoryAddress)
            Next
            For MemoryAddress = 0 To 191
                SubmitWin.EEPROMDump(MemoryAddress) = ErrorRowDesc.FlashDump(MemoryAddress)
            Next
            SubmitWin.IDNum = ErrorRowDesc.IDNum
            SubmitWin.SlaveNum = 0
            SubmitWin.UserNameBox.Text = ErrorRowDesc.UserName
            SubmitWin.ContactInfoBox.Text = ErrorRowDesc.ContactInfo
            SubmitWin.DescriptionBox.Text = ErrorRowDesc.Comments
            SubmitWin.BrandBox.Text = ErrorRowDesc.BrandName
            SubmitWin.PossibleCauseBox.Text = ErrorRowDesc.PossibleCause
            SubmitWin.NewError = False
            SubmitWin.ResolutionBox.Text = ErrorRowDesc.Resolution
            SubmitWin.ShowCoreDump.Checked = False
            SubmitWin.GraphAttached.Checked = ErrorRowDesc.HasGraph
            ' UpdateAll is called after every field is set, and before the window is shown.
            SubmitWin.UpdateAll()
            SubmitWin.Show()
            SubmitWin.BringToFront()
            SubmitWin.Instructions.SelectionLength = 0
        End If
    End Sub

    ''' <summary>
    ''' Opens the clicked web-preset row in WebEditWin through ShowWebPreset. The header row and an
    ''' empty table are ignored.
    ''' </summary>
    Private Sub DataGridWeb_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridWeb.CellClick
        Dim ErrorFound As Boolean = False
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If Me.DataSetWeb.WebPresets.Rows.Count = 0 Then
            MsgBox("There are no web listing to show/edit.", MsgBoxStyle.Information, Title)
            Exit Sub
        End If
        If Not ErrorFound Then
            ' ShowWebPreset reads CurrentRow, which Mono moves only after CellClick.
            DataGridWeb.CurrentCell = DataGridWeb.Rows(e.RowIndex).Cells(e.ColumnIndex)
            ShowWebPreset()
        End If
    End Sub
    ''' <summary>
    ''' Finds the WebPresets row by the CRC32 key in the current grid row and copies its values into
    ''' WebEditWin. Optional columns are checked against DBNull through Item before the typed
    ''' property is read, because the typed property throws on DBNull. Empty values are shown as
    ''' "n/a".
    ''' </summary>
    Private Sub ShowWebPreset()
        Dim ErrorFound As Boolean = False
        Dim CRC32 As Int64
        CRC32 = CType(DataGridWeb.CurrentRow.Cells("CRC32DataGridViewTextBoxColumn").Value, Int64)
        ' A CRC32 of 0 or an empty cell is treated as no selection, the same way the error grids
        ' treat an ID of 0.
        If CRC32 = Nothing Then
            ErrorFound = True
        End If

        If Not ErrorFound Then
            If Not Me.DataSetWeb.WebPresets.Rows.Contains(CRC32) Then
                ErrorFound = True
            End If
        End If
        If Not ErrorFound Then
            Dim WebPresetRow As DataSetWeb.WebPresetsRow
            WebPresetRow = CType(Me.DataSetWeb.WebPresets.Rows.Find(CRC32), DataSetWeb.WebPresetsRow)
            WebEditWin.CRC32 = WebPresetRow.CRC32
            WebEditWin.CustomFuel.Checked = WebPresetRow.CustomFuel
            If Not DBNull.Value.Equals(WebPresetRow.Item("ChgVolts")) Then
                ' Charge volts use three decimals and discharge volts two. A C-rate is added only
                ' when volts are present: 4.2 at 1 gives "4.200V @ 1.0C".
                WebEditWin.ChgVoltsOUT.Text = Format(WebPresetRow.ChgVolts, "0.000V")
                If Not DBNull.Value.Equals(WebPresetRow.Item("ChargeCRate")) Then
                    WebEditWin.ChgVoltsOUT.Text = WebEditWin.ChgVoltsOUT.Text & " @ " & Format(WebPresetRow.ChargeCRate, "0.0C")
                End If
            Else
                WebEditWin.ChgVoltsOUT.Text = "n/a"
            End If
            If Not DBNull.Value.Equals(WebPresetRow.Item("DschVolts")) Then
                WebEditWin.DschVoltsOUT.Text = Format(WebPresetRow.DschVolts, "0.00V")
                If Not DBNull.Value.Equals(WebPresetRow.Item("DschCRate")) Then
                    WebEditWin.DschVoltsOUT.Text = WebEditWin.DschVoltsOUT.Text & " @ " & Format(WebPresetRow.DschCRate, "0.0C")
                End If
            Else
                WebEditWin.DschVoltsOUT.Text = "n/a"
            End If
            If Not DBNull.Value.Equals(WebPresetRow.Item("AvgDschVolts")) Then
                WebEditWin.AvgDschVoltsOUT.Text = WebPresetRow.AvgDschVolts
            Else
                WebEditWin.AvgDschVoltsOUT.Text = "n/a"
            End If
            WebEditWin.PresetSummary.Text = WebPresetRow.LCD1 & vbNewLine & WebPresetRow.LCD2
            WebEditWin.LCD1 = WebPresetRow.LCD1
            WebEditWin.LCD2 = WebPresetRow.LCD2
            WebEditWin.PresetData = WebPresetRow.PresetData
            WebEditWin.TestedByBox.Text = WebPresetRow.TestedBy
            WebEditWin.TestedBy = WebPresetRow.TestedBy
            WebEditWin.ChargerOUT.Text = WebPresetRow.Charger
            If Not DBNull.Value.Equals(WebPresetRow.Item("CostPerWh")) Then
                WebEditWin.CostPerWhOUT.Text = "$" & Format(WebPresetRow.CostPerWh, "0.00")
            Else
                WebEditWin.CostPerWhOUT.Text = "n/a"
            End If
            WebEditWin.NodeInfoOUT.Text = WebPresetRow.Chemistry & " \ " & WebPresetRow.BrandName & " \ " & WebPresetRow.RatedCapacity
            ' The download file name is the brand and capacity, joined by two spaces and passed
            ' through ValidDOSName, with ".CP8" added.
            WebEditWin.DownloadGraphName = ValidDOSName(WebPresetRow.BrandName & "  " & WebPresetRow.RatedCapacity) & ".CP8"
            WebEditWin.ManLinkLabel.Text = WebPresetRow.ManufacturerLink
            WebEditWin.DistLinkLabel.Text = WebPresetRow.DistributorLink
            If Not DBNull.Value.Equals(WebPresetRow.Item("RatedDschC")) Then
                ' A rated discharge value that converts to 0 or less through RVal is shown as
                ' "n/a", the same as a missing value.
                If RVal(CType(WebPresetRow.RatedDschC, String)) > 0 Then
                    WebEditWin.RatedDschCOUT.Text = WebPresetRow.RatedDschC
                Else
                    WebEditWin.RatedDschCOUT.Text = "n/a"

                End If
            Else
                WebEditWin.RatedDschCOUT.Text = "n/a"
            End If
            WebEditWin.TemperatureOUT.Text = WebPresetRow.TempTested
            If Not DBNull.Value.Equals(WebPresetRow.Item("CycleLife80")) Then
                WebEditWin.CycleLife80OUT.Text = CType(WebPresetRow.CycleLife80, String)
                ' The cycles-tested count is shown only when CycleLife80 is present. Otherwise
                ' both fields show "n/a".
                If Not DBNull.Value.Equals(WebPresetRow.Item("CyclesTested")) Then
                    WebEditWin.CyclesTestedOUT.Text = CType(WebPresetRow.CyclesTested, String)
                Else
                    WebEditWin.CyclesTestedOUT.Text = "n/a"

                End If
            Else
                WebEditWin.CycleLife80OUT.Text = "n/a"
                WebEditWin.CyclesTestedOUT.Text = "n/a"
            End If
            WebEditWin.DateOUT.Text = Format(WebPresetRow.DateTime.Date, "")
            WebEditWin.UserNameOUT.Text = WebPresetRow.UserName
            WebEditWin.DescriptionBox.Text = WebPresetRow.Description
            WebEditWin.Description = WebPresetRow.Description
            ' Copy is enabled only for rows that hold a preset. Graph and statistics are enabled
            ' only for rows marked HasGraph. Save starts disabled.
            WebEditWin.CopyPresetBut.Enabled = WebPresetRow.HasPreset
            WebEditWin.ShowStatisticsBut.Enabled = WebPresetRow.HasGraph
            WebEditWin.ShowGraphBut.Enabled = WebPresetRow.HasGraph
            WebEditWin.SaveBut.Enabled = False
            WebEditWin.DeleteBut.Enabled = ShowWebDeveloper
            WebEditWin.DeleteBut.Visible = ShowWebDeveloper
            WebEditWin.SaveBut.Visible = ShowWebDeveloper
            ' Without ShowWebDeveloper, Delete and Save are hidden and the two text boxes are
            ' read-only.
            If ShowWebDeveloper Then
                WebEditWin.TestedByBox.ReadOnly = False
                WebEditWin.DescriptionBox.ReadOnly = False

            Else
                WebEditWin.TestedByBox.ReadOnly = True
                WebEditWin.DescriptionBox.ReadOnly = True


            End If

            WebEditWin.Show()
            WebEditWin.BringToFront()
            ' Puts the focus on the summary and clears the selection so the text is not shown
            ' highlighted.
            WebEditWin.PresetSummary.Focus()
            WebEditWin.PresetSummary.SelectionLength = 0
        End If

    End Sub


    ''' <summary>
    ''' Opens SubmitPCWin with the PC-error row that was clicked. It follows the same checks as the
    ''' device-error grid: header clicks, an empty table, an ID of 0 and unknown keys are all
    ''' ignored.
    ''' </summary>
    Private Sub DataGridPCErrors_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridPCErrors.CellClick
        Dim ErrorFound As Boolean = False
        Dim PCErrorRowDesc As DataSetLog.PCErrorLogRow = Nothing
        Dim SerialNumber As Int64

        If e.RowIndex < 0 Then
            Exit Sub
        End If
        If Me.DataSetLog.PCErrorLog.Rows.Count = 0 Then
            MsgBox("There are no PC errors to edit.", MsgBoxStyle.Information, Title)
            Exit Sub
        End If

        'get the serial number from the first column
        SerialNumber = CType(DataGridPCErrors.Rows(e.RowIndex).Cells("IDNumDataGridViewTextBoxColumn1").Value, Int64)
        If SerialNumber = Nothing Then
            ErrorFound = True
        End If
        If Not ErrorFound Then
            If Not Me.DataSetLog.PCErrorLog.Rows.Contains(SerialNumber) Then
                ErrorFound = True
            End If
        End If
        If Not ErrorFound Then
            PCErrorRowDesc = CType(Me.DataSetLog.PCErrorLog.Rows.Find(SerialNumber), DataSetLog.PCErrorLogRow)
            SubmitPCWin.IDNum = PCErrorRowDesc.IDNum
            SubmitPCWin.DescriptionBox.Text = PCErrorRowDesc.Comments
            SubmitPCWin.PossibleCauseBox.Text = PCErrorRowDesc.PossibleCause
            SubmitPCWin.ResolutionBox.Text = PCErrorRowDesc.Resolution
            SubmitPCWin.ExceptionOUT.Text = PCErrorRowDesc.Exception
            SubmitPCWin.UpdateAll()
            SubmitPCWin.Show()
            SubmitPCWin.BringToFront()
            SubmitPCWin.ExceptionOUT.SelectionLength = 0
        End If
    End Sub

    ''' <summary>
    ''' Uploads the whole web database through SaveAllWeb. Local changes are accepted only when
    ''' SaveAllWeb reports no error, so failed edits stay pending.
    ''' </summary>
    Private Sub SaveWebBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveWebBut.Click
        Dim ErrorFound As Boolean = False
        WebBusy = True
        SaveAllWeb(ErrorFound)
        WebBusy = False
        If Not ErrorFound Then
            Me.DataSetWeb.AcceptChanges()
            MsgBox("All Web Presets Successfully Uploaded!", , Title)
        End If
    End Sub

    ''' <summary>
    ''' Uploads the error logs through SaveAllErrors. As with the web save, changes are accepted
    ''' only when it reports no error.
    ''' </summary>
    Private Sub SaveErrorsBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveErrorBut.Click
        Dim ErrorFound As Boolean = False
        WebBusy = True
        SaveAllErrors(ErrorFound)
        WebBusy = False
        If Not ErrorFound Then
            Me.DataSetLog.AcceptChanges()
            MsgBox("All Safety Codes Successfully Uploaded!", , Title)
        End If
    End Sub
    ''' <summary>
    ''' Counts the rows of the error grid and counts how often the serial number changes from one
    ''' row to the next. The unique count matches the number of distinct serials only when equal
    ''' serials sit next to each other. For example, serials 5,5,7,5 give 3.
    ''' </summary>
    Private Sub CountErrorBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountErrorBut.Click

        Dim RowValue As DataGridViewRow
        Dim PreviousValue As Integer = 0
        ' Starts at 0, so a first row whose serial is 0 does not add to the unique count.
        Dim CurSerialNumber As Integer = 0
        Dim TextOut As String = ""
        Dim UniqueSerialNumber As Integer = 0
        Dim TotalNumberErrors As Integer = 0

        For Each RowValue In DataGridErrors.Rows
            CurSerialNumber = CType(RowValue.Cells("SerialNumberDataGridViewTextBoxColumn").Value, Integer)
            TotalNumberErrors += 1
            If CurSerialNumber <> PreviousValue Then
                PreviousValue = CurSerialNumber
                UniqueSerialNumber += 1
            End If
        Next

        TextOut = "Counted " + TotalNumberErrors.ToString() + " total errors."
        TextOut &= vbNewLine
        TextOut &= vbNewLine & "Counted " + UniqueSerialNumber.ToString() + " unique serial numbers."
        MsgBox(TextOut, MsgBoxStyle.Information, Title)
    End Sub


End Class
