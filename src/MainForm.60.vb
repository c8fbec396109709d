' Moves charger presets and error logs between the form and a web server, and fills the submit
' window with the values of a single preset. Web presets come from an FTP listing of XML files: a
' base WebPresets.xml is decompressed and read, then each numbered file not already present is
' downloaded and merged. The merge works through a second table keyed by CRC32, and the error log
' download follows the same pattern keyed by IDNum. Timer1 is disabled and WebBusy set for the
' length of each download, and both are restored at the end on every path. A chosen web preset is
' turned back into preset bits through PresetTemp, checked and then copied into PresetData.
Imports System.Net
Imports System.IO

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Extra milliseconds added to WebSubmitWin.WebTimeout for the preset listing and per-file
    ''' downloads; it starts at 0 and becomes 50000 after the listing fails twice, so every later
    ''' attempt waits 50 seconds longer.
    ''' </summary>
    Private WebTimeoutLonger As Integer

#Region "Preset Variables"

#End Region

    ''' <summary>
    ''' With FromGraph True every value comes from the recorded run in DataSetChg.Info(0); with
    ''' False the preset data, version, names and voltages come from the stored preset at
    ''' PresetSelected. Both branches end by setting the same two-line summary and PresetNum.
    ''' </summary>
    Private Sub WebSubmitCopyPreset(ByVal FromGraph As Boolean)
        WriteStatus("Copying Preset...")
        ' PresetStatusSec is reset together with each new status message, as every step in this
        ' file does.
        PresetStatusSec = 0

        If FromGraph = True Then
            WebSubmitWin.PresetFromGraph.Visible = True
            WebSubmitWin.PresetData = DataSetChg.Info(0).PresetData
            WebSubmitWin.Version = DataSetChg.Info(0).PersetVer
            WebSubmitWin.LCD1 = DataSetChg.Info(0).LCD1
            WebSubmitWin.LCD2 = DataSetChg.Info(0).LCD2
            WebSubmitWin.ChgVolts = DataSetChg.Info(0).ChgVolts
            WebSubmitWin.DschVolts = DataSetChg.Info(0).DschVolts
            ' The cycle 2 average wins whenever it is positive; a value of 0 falls back to cycle
            ' 1, so Cyc2 0 and Cyc1 3.61 gives "3.610V".
            If DataSetChg.Info(0).AvgDschVoltsCyc2 > 0 Then 'use second cycle voltsage in case of molicel "buffer" cycle
                WebSubmitWin.AvgDschVolts = DataSetChg.Info(0).AvgDschVoltsCyc2
            Else
                WebSubmitWin.AvgDschVolts = DataSetChg.Info(0).AvgDschVoltsCyc1
            End If
            ' A charge voltage of zero or below shows "n/a"; otherwise 4.2 V at 0.5C reads "4.200V
            ' @ 0.5C".
            If DataSetChg.Info(0).ChgVolts > 0 Then
                WebSubmitWin.ChgVoltsOUT.Text = Format(DataSetChg.Info(0).ChgVolts, "0.000V") & " @ " & Format(DataSetChg.Info(0).ChgC, "0.0C")
            Else
                WebSubmitWin.ChgVoltsOUT.Text = "n/a"
            End If
            WebSubmitWin.DschVoltsOUT.Text = Format(DataSetChg.Info(0).DschVolts, "0.00V") & " @ " & Format(DataSetChg.Info(0).DschC, "0.0C")
            WebSubmitWin.AvgDschVoltsOUT.Text = Format(WebSubmitWin.AvgDschVolts, "0.000V") & " @ " & Format(DataSetChg.Info(0).DschC, "0.0C")
            WebSubmitWin.PresetSummary.Text = WebSubmitWin.LCD1 & vbNewLine & WebSubmitWin.LCD2
            WebSubmitWin.PresetNum = PresetSelected
        Else
            WebSubmitWin.PresetFromGraph.Visible = False
            ' Serializes the selected preset into WebSubmitWin.PresetData, starting at offset 0.
            PresetToBytes(PresetSelected, WebSubmitWin.PresetData, 0)

            WebSubmitWin.Version = LoadVersionVal(PresetSelected)
            WebSubmitWin.LCD1 = RemoveSpaces(PresetChem4(PresetSelected) & PresetNameL1Text(PresetSelected))
            WebSubmitWin.LCD2 = PresetNameL2AutoText(PresetSelected)
            WebSubmitWin.ChgVolts = LoadChargeVoltsVal(PresetSelected)
            WebSubmitWin.DschVolts = LoadDischargeVoltsVal(PresetSelected)
            ' Even for a stored preset, the average discharge voltage still comes from the charge
            ' dataset, using the same cycle 2 over cycle 1 rule.
            If DataSetChg.Info(0).AvgDschVoltsCyc2 > 0 Then 'use second cycle voltsage in case of molicel "buffer" cycle
                WebSubmitWin.AvgDschVolts = DataSetChg.Info(0).AvgDschVoltsCyc2
            Else
                WebSubmitWin.AvgDschVolts = DataSetChg.Info(0).AvgDschVoltsCyc1
            End If
            If WebSubmitWin.ChgVolts > 0 Then
                ' No rate is taken from a stored preset, so the rate part is formatted from 0 and
                ' always reads "@ 0.0C".
                WebSubmitWin.ChgVoltsOUT.Text = Format(WebSubmitWin.ChgVolts, "0.000V") & " @ " & Format(0, "0.0C")
            Else
                WebSubmitWin.ChgVoltsOUT.Text = "n/a"
            End If
            WebSubmitWin.DschVoltsOUT.Text = Format(WebSubmitWin.DschVolts, "0.00V") & " @ " & Format(0, "0.0C")
            WebSubmitWin.AvgDschVoltsOUT.Text = Format(WebSubmitWin.AvgDschVolts, "0.000V") & " @ " & Format(DataSetChg.Info(0).DschC, "0.0C")
            WebSubmitWin.PresetSummary.Text = WebSubmitWin.LCD1 & vbNewLine & WebSubmitWin.LCD2
            WebSubmitWin.PresetNum = PresetSelected
        End If

        AppendStatus("Done")
    End Sub

    ''' <summary>
    ''' Copying runs only when web rows exist, the current row has a non-blank TestedBy cell, the
    ''' user answers Yes and the preset checksum is valid. The bytes are staged in PresetTemp first,
    ''' so PresetData is written only after every check has passed.
    ''' </summary>
    Private Sub CopyWebtoPreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Msg As String = ""
        Dim q As Short

        If DataSetWeb.WebPresets.Rows.Count = 0 = True Then
            MsgBox("There are no Web presets to copy.", MsgBoxStyle.Critical, Title)
        ElseIf Trim(DataGridWeb.CurrentRow.Cells("TestedByDataGridViewTextBoxColumn").Value) = "" = True Then
            MsgBox("The preset has not been factory tested yet.", MsgBoxStyle.Critical, Title)
        ElseIf True = True Then
            Msg = "Copy   " & DataGridWeb.CurrentRow.Cells("LCD1DataGridViewTextBoxColumn").Value.ToString & "  " & DataGridWeb.CurrentRow.Cells("LCD2DataGridViewTextBoxColumn").Value.ToString
            Msg = Msg & "   to " & PresetNumText2(PresetSelected) & "?"

            If MsgBox(Msg, MsgBoxStyle.YesNoCancel, Title) = MsgBoxResult.Yes = True Then
                ' The image column holds the raw preset bytes; they are unpacked into PresetTemp
                ' before ValidPresetChecksum inspects them.
                If LoadBytesToTemp(DataGridWeb.CurrentRow.Cells("DataDataGridViewImageColumn").Value, 1) = True Then
                    If ValidPresetChecksum(1, True) = False Then
                        MsgBox("The preset checksum does not add up." & vbNewLine & "Could not load preset from the Web", MsgBoxStyle.Critical, Title)
                    ElseIf True = True Then
                        Dim Pest As Short
                        Dim j As Short

                        ' Copies 51 rows of 16 bits each, from temp rows 0 to 50 into PresetData
                        ' starting at the selected preset's first row.
                        Pest = PStart(PresetSelected)

                        For q = Pest To Pest + 51 - 1
                            For j = 0 To 15
                                PresetData(q, j) = PresetTemp(q - Pest, j)
                            Next
                        Next

                        ' Reloads all presets after the raw bits change, so the preset views
                        ' reflect the new data before the Presets tab is shown.
                        LoadAllPresets(False, False)
                        WriteStatus(PresetNumText2(PresetSelected) & " Loaded")

                        ChargerTabs.SelectTab("TabPresets")
                    End If
                Else
                    MsgBox("File " & OpenDialog.FileName & " did not read correctly." & vbNewLine & "The file may be corrupted.", MsgBoxStyle.Critical, Title)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unpacks a byte array into PresetTemp as rows of 16 booleans, writing one row per 16-bit word
    ''' starting at row PStart(PStartNum).
    ''' </summary>
    Function LoadBytesToTemp(ByVal Data() As Byte, ByVal PStartNum As Short) As Boolean
        Dim Abort As Boolean = False
        Dim QuesTemp(15) As Boolean
        Dim q, r, k As Short
        Dim i As Integer = 0

        ' Clears every temp row up to PStart(76), so no bits from an earlier load survive beside
        ' the new data.
        For q = 0 To PStart(76) 'clear the temp preset
            For k = 0 To 15
                PresetTemp(q, k) = False
            Next
        Next

        q = PStart(PStartNum)
        ' r runs 0, 2, ..., 100, which is 51 words, so Data must hold at least 102 bytes. Each
        ' word is low byte first: bytes 52 and 18 give 52 + 18 * 256 = 4660.
        For r = 0 To 101 Step 2
            QuesTemp = Inttobin(Data(r) + Data(r + 1) * 256)
            For k = 0 To 15
                PresetTemp(q, k) = QuesTemp(k)
            Next
            q = q + 1
        Next r

        Return Not (Abort)
    End Function

    ''' <summary>
    ''' Asks for a password, lists the error files and downloads Errors.xml. It then merges each
    ''' numbered file whose ID is not yet loaded and reports how many safety codes were gathered.
    ''' </summary>
    Private Sub DownloadErrorsBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadErrorsBut.Click
        Dim Abort As Boolean = False
        Dim filenames() As String
        Dim i As Integer
        Dim AbortErrorNums As Boolean = False

        Timer1.Enabled = False
        WebBusy = True

        ' A mismatch only sets Abort; the filter reset and the file listing below still run, but
        ' nothing is downloaded.
        If Trim(InputBox("Enter the Password.", Title)) <> "PASSWORD_PLACEHOLDER" Then
            Abort = True
        End If

        ' Removes any filter, so the merged log is shown in full.
        ErrorLogBindingSource.RemoveFilter()
        ErrorLogFilter.Text = "Filter Error Log"

        WriteStatus("Logging IN may take up to " & Format(SubmitWin.WebTimeout / 1000, "0") & " seconds.")
        PresetStatusSec = 0

        filenames = GetErrorFileNames()
        i = 0

        ' A length of 1 or less counts as failure, because an empty listing still splits into one
        ' empty element. The listing is retried once before giving up.
        If filenames.Length <= 1 Then
            WriteStatus("Attempt 2:  Logging IN may take up to " & Format(SubmitWin.WebTimeout / 1000, "0") & " seconds.")
            PresetStatusSec = 0
            filenames = GetErrorFileNames()
        End If
        If filenames.Length <= 1 Then
            Abort = True
            MsgBox("Could not connect to the web server.", MsgBoxStyle.Information, Title)
        End If

        If Abort = False Then
            Timer1.Enabled = False
            WebBusy = True

            DataSetLog.Clear()
            DataSetLog.AcceptChanges()
            WriteStatus("Downloading DataSet")
            PresetStatusSec = 0

            DataSetLog.ErrorLog.Clear()
            DataSetLog.ErrorLog.AcceptChanges()

            ' Old temp files are removed first, so a failed download cannot leave stale XML behind
            ' for ReadXml to pick up.
            Try
                File.Delete(SubmitWin.UnCompressedError)
            Catch ex As Exception
            End Try
            Try
                File.Delete(SubmitWin.TempError)
            Catch ex As Exception
            End Try
            Try
                My.Computer.Network.DownloadFile(SubmitWin.ErrorLogURL & "Errors.xml", SubmitWin.UnCompressedError, SubmitWin.WebUsername, SubmitWin.WebPassword, False, SubmitWin.WebTimeout, True)
            Catch ex As Exception
                Abort = True

                ' Answering Yes keeps going with the numbered files only; AbortErrorNums then
                ' skips decompressing the missing base file.
                If MsgBox("Could not download the DataSet." & vbNewLine & vbNewLine & "Do you want to continue the download?", MsgBoxStyle.YesNoCancel, Title) = MsgBoxResult.Yes Then
                    Abort = False
                    AbortErrorNums = True
                End If
            End Try
        End If

        If Abort = False And AbortErrorNums = False Then
            UnCompressXML(SubmitWin.UnCompressedError, SubmitWin.TempError, Abort)
        End If

        If Abort = False Then
            Try
                DataSetLog.ErrorLog.ReadXml(SubmitWin.TempError)
            Catch ex As Exception
            End Try

            Me.DataSetLog.ErrorLog2.Clear()
            Me.DataSetLog.ErrorLog2.AcceptChanges()

            ' ErrorLog2 gathers rows that are unique by IDNum; Rows.Contains relies on that table
            ' having a primary key.
            For Each Logrow As DataSetLog.ErrorLogRow In DataSetLog.ErrorLog
                If Me.DataSetLog.ErrorLog2.Rows.Contains(Logrow.IDNum) = False Then
                    Me.DataSetLog.ErrorLog2.ImportRow(Logrow)
                    i = i + 1
                End If
            Next

            ' The count restarts at the number of rows in the base file, and each new row from a
            ' numbered file adds one.
            i = DataSetLog.ErrorLog.Rows.Count

            Dim filename As String
            Dim FileNumLng As Long
            Dim SkipFile As Boolean = False

            For Each filename In filenames
                FileNumLng = 0
                SkipFile = False

                ' A name must be longer than 10 characters, so "Errors.xml" (exactly 10) is
                ' skipped here. "1234567890.xml" gives FileNumLng 1234567890, and the file is
                ' skipped if that ID is already merged.
                If Len(filename) > 10 Then

                    If Mid(filename, Len(filename) - 3, 4) = ".xml" Then FileNumLng = Val(Mid(filename, 1, Len(filename) - 4))

                Else
                    SkipFile = True
                End If

                If FileNumLng > 0 Then
                    If Me.DataSetLog.ErrorLog2.Rows.Contains(FileNumLng) Then SkipFile = True
                End If

                If SkipFile = False Then
                    WriteStatus("Downloading " & filename)
                    PresetStatusSec = 0

                    ' ErrorLog is emptied before each file, so only that file's rows go through
                    ' the merge loop.
                    DataSetLog.ErrorLog.Clear()
                    DataSetLog.ErrorLog.AcceptChanges()
                    Try
                        File.Delete(SubmitWin.TempError)
                    Catch ex As Exception
                    End Try

                    If Len(filename) > 6 Then
                        Try
                            My.Computer.Network.DownloadFile(SubmitWin.ErrorLogURL & filename, SubmitWin.TempError, SubmitWin.WebUsername, SubmitWin.WebPassword, False, SubmitWin.WebTimeout, True)
                        Catch ex As Exception
                        End Try
                    End If

                    Try
                        DataSetLog.ErrorLog.ReadXml(SubmitWin.TempError)
                    Catch ex As Exception
                    End Try

                    For Each Logrow As DataSetLog.ErrorLogRow In DataSetLog.ErrorLog
                        If Me.DataSetLog.ErrorLog2.Rows.Contains(Logrow.IDNum) = False Then
                            Me.DataSetLog.ErrorLog2.ImportRow(Logrow)
                            i = i + 1
                        End If
                    Next

                End If
            Next

            ' The merged rows are moved back into ErrorLog, which the form displays, and the
            ' staging table is emptied.
            DataSetLog.ErrorLog.Clear()
            DataSetLog.AcceptChanges()

            For Each Logrow2 As DataSetLog.ErrorLog2Row In DataSetLog.ErrorLog2
                DataSetLog.ErrorLog.ImportRow(Logrow2)
            Next

            DataSetLog.ErrorLog2.Clear()
            DataSetLog.ErrorLog2.AcceptChanges()

            WriteStatus("Downloaded " & Format(i, "0") & " Safety Codes")
        End If

        Timer1.Enabled = True
        WebBusy = False
    End Sub

    Private Sub DownloadPresetsBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadPresetsBut.Click
        DownloadAllWeb(False)
    End Sub

    ''' <summary>
    ''' Even when called with Abort True, it still lists the files and shows the login status, but
    ''' it downloads nothing. It merges the base WebPresets.xml with every numbered preset file
    ''' whose CRC32 is not yet present, then rebuilds and filters the web tree.
    ''' </summary>
    Sub DownloadAllWeb(ByVal Abort As Boolean)
        Dim filenames() As String
        Dim i As Integer
        Dim AbortPresetNums As Boolean = False


        Timer1.Enabled = False
        WebBusy = True
        DownloadInstruction.Visible = False

        ' The wait shown is (WebTimeout + WebTimeoutLonger) / 1000, so after one failure it reads
        ' 50 seconds more than before.
        WriteStatus("Logging IN may take up to " & Format((WebSubmitWin.WebTimeout + WebTimeoutLonger) / 1000, "0") & " seconds.")
        PresetStatusSec = 0

        filenames = GetPresetFileNames()
        i = 0

        If filenames.Length <= 1 Then
            WriteStatus("Attempt 2:  Logging IN may take up to " & Format((WebSubmitWin.WebTimeout + WebTimeoutLonger) / 1000, "0") & " seconds.")
            PresetStatusSec = 0
            filenames = GetPresetFileNames()
        End If
        If filenames.Length <= 1 Then
            Abort = True
            MsgBox("Could not connect to the web server.", MsgBoxStyle.Information, Title)
            ' Lengthens every later listing and download timeout by 50 seconds.
            WebTimeoutLonger = 50000

        End If

        If Abort = False Then
            Timer1.Enabled = False
            WebBusy = True

            DataSetWeb.Clear()
            DataSetWeb.AcceptChanges()
            WriteStatus("Downloading Presets")
            PresetStatusSec = 0

            DataSetWeb.Clear()
            DataSetWeb.AcceptChanges()
            Try
                File.Delete(WebSubmitWin.UnCompressedPreset)
            Catch ex As Exception
            End Try
            Try
                File.Delete(WebSubmitWin.TempPreset)
            Catch ex As Exception
            End Try

            ' DownloadWebFile reports success as True, which is inverted into Abort.
            Abort = Not DownloadWebFile(WebSubmitWin.EnglishPresetURL & "WebPresets.xml", WebSubmitWin.UnCompressedPreset)

            If Abort = True Then
                If MsgBox("Could not download the Presets." & vbNewLine & vbNewLine & "Do you want to continue the download?", MsgBoxStyle.YesNoCancel, Title) = MsgBoxResult.Yes Then
                    Abort = False
                    AbortPresetNums = True
                End If
            End If
        End If

        ' The base file is decompressed into TempPreset only when it was downloaded; after a Yes
        ' answer this step is skipped and only numbered files are merged.
        If Abort = False And AbortPresetNums = False Then
            UnCompressXML(WebSubmitWin.UnCompressedPreset, WebSubmitWin.TempPreset, Abort)
        End If

        If Abort = False Then
            Try
                DataSetWeb.ReadXml(WebSubmitWin.TempPreset)
            Catch ex As Exception
            End Try

            Me.DataSetWeb.WebPresets2.Clear()
            Me.DataSetWeb.WebPresets2.AcceptChanges()

            For Each Logrow As DataSetWeb.WebPresetsRow In DataSetWeb.WebPresets
                ' WebPresets2 is keyed by CRC32, so a preset that appears in more than one file is
                ' kept once.
                If Me.DataSetWeb.WebPresets2.Rows.Contains(Logrow.CRC32) = False Then
                    Me.DataSetWeb.WebPresets2.ImportRow(Logrow)
                    i = i + 1
                End If
            Next

            i = DataSetWeb.WebPresets.Rows.Count

            Dim filename As String
            Dim FileNumLng As Long
            Dim SkipFile As Boolean = False

            For Each filename In filenames
                FileNumLng = 0
                SkipFile = False

                If Len(filename) > 10 Then

                    ' "WebPresets.xml" is 14 characters and passes the length test, while Val of
                    ' its name is 0, so it needs the explicit skip below.
                    If Mid(filename, Len(filename) - 3, 4) = ".xml" Then FileNumLng = Val(Mid(filename, 1, Len(filename) - 4))

                Else
                    SkipFile = True
                End If

                If filename = "WebPresets.xml" Then SkipFile = True

                If FileNumLng > 0 Then
                    If Me.DataSetWeb.WebPresets2.Rows.Contains(FileNumLng) Then SkipFile = True
                End If

                If SkipFile = False Then
                    WriteStatus("Downloading " & filename)
                    PresetStatusSec = 0

                    DataSetWeb.WebPresets.Clear()
                    DataSetWeb.WebPresets.AcceptChanges()
                    Try
                        File.Delete(WebSubmitWin.TempPreset)
                    Catch ex As Exception
                    End Try

                    If Len(filename) > 6 Then
                        Try
                            My.Computer.Network.DownloadFile(WebSubmitWin.EnglishPresetURL & filename, WebSubmitWin.TempPreset, WebSubmitWin.WebUsername, WebSubmitWin.WebPassword, False, (WebSubmitWin.WebTimeout + WebTimeoutLonger), True)
                        Catch ex As Exception
                            ' No or Cancel leaves the loop, yet the code after it still runs, so
                            ' rows already merged are kept and shown.
                            If MsgBox("Lost the connection to the server. 2" & vbNewLine & vbNewLine & "Do you want to continue the download?", MsgBoxStyle.YesNoCancel, Title) <> MsgBoxResult.Yes Then
                                Abort = True
                                Exit For
                            End If
                        End Try
                    End If

                    Try
                        DataSetWeb.WebPresets.ReadXml(WebSubmitWin.TempPreset)
                    Catch ex As Exception
                    End Try

                    For Each Logrow As DataSetWeb.WebPresetsRow In DataSetWeb.WebPresets
                        If Me.DataSetWeb.WebPresets2.Rows.Contains(Logrow.CRC32) = False Then
                            Me.DataSetWeb.WebPresets2.ImportRow(Logrow)
                            i = i + 1
                        End If
                    Next

                End If
            Next filename

            ' The merged rows go back into WebPresets, and the tree, selection, filter and colours
            ' are rebuilt from them.
            DataSetWeb.WebPresets.Clear()
            DataSetWeb.AcceptChanges()

            For Each Webrow2 As DataSetWeb.WebPresets2Row In DataSetWeb.WebPresets2
                DataSetWeb.WebPresets.ImportRow(Webrow2)
            Next

            DataSetWeb.WebPresets2.Clear()
            DataSetWeb.WebPresets2.AcceptChanges()
            PopulateWebTree()
            SelectWebNode()
            TreeViewWeb.Focus()
            FilterWebList()
            ColorTreeView()

            WriteStatus("Downloaded " & Format(i, "0") & " Presets")
        End If

        Timer1.Enabled = True
        WebBusy = False
    End Sub

    ''' <summary>
    ''' Asks the FTP server for the bare names of the *.xml files under the preset URL, and returns
    ''' them split on line breaks. Any failure gives an empty string, which splits into a
    ''' one-element array; callers treat that as a lost connection.
    ''' </summary>
    Function GetPresetFileNames() As String()
        Dim Abort As Boolean = False
        Dim streamchar As Integer = 0
        Dim list As String = ""
        Dim request As FtpWebRequest = Nothing
        Dim reader As StringWriter = Nothing
        Dim response As WebResponse = Nothing
        Dim responseStream As Stream = Nothing

        Try
            request = CType(System.Net.FtpWebRequest.Create(WebSubmitWin.EnglishPresetURL & "*.xml"), System.Net.FtpWebRequest)
            request.Method = "NLST"
            request.Credentials = New System.Net.NetworkCredential(WebSubmitWin.WebUsername, WebSubmitWin.WebPassword)
            ' Uses the same lengthened timeout as the downloads, so a retry after WebTimeoutLonger
            ' is set also waits longer for the listing.
            request.Timeout = WebSubmitWin.WebTimeout + WebTimeoutLonger
            response = request.GetResponse()
            responseStream = response.GetResponseStream()
        Catch ex As Exception
            Abort = True
        End Try


        If Abort = False Then
            Try
                Do
                    ' Reads one byte at a time and maps each byte to one character, until ReadByte
                    ' returns -1 at the end of the stream.
                    streamchar = responseStream.ReadByte()
                    If streamchar <> (-1) Then list = list + Chr(streamchar)
                Loop While streamchar <> (-1)
            Catch ex As Exception
                ' A read error discards any partial listing, so callers never receive a truncated
                ' list of names.
                list = ""
            End Try
        End If

        ' Closing sits in its own Try because a failed request leaves responseStream and response
        ' as Nothing.
        Try
            responseStream.Close()
            response.Close()
        Catch ex As Exception
        End Try

        ' A listing that ends with a line break leaves an empty last element; it is shorter than
        ' 10 characters, so the callers skip it.
        Return Split(list, vbNewLine)
    End Function
End Class
