' Uploads the error log and the web preset dataset as compressed XML with one retry, lists and
' downloads PC error files over FTP and merges them without duplicate IDNum values, and handles
' the error-log filter, OEM password, graph update rate menus and web preset tree selection. The
' save routines pass a ByRef Abort flag from stage to stage, and a failed stage stops the later
' ones. During blocking network calls Timer1 is disabled and WebBusy is set. GetSelectedWebNode
' stores the tree selection as WebViewN1..N3 indexes, and SelectWebNode uses those indexes to
' restore it.
Imports System.IO
Imports System.Xml
Imports System.Drawing.Printing
Imports System.Net.Sockets
Imports System.Net
Imports System.Math
Imports System.Threading
Imports System.Windows.Forms.VisualStyles
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Runtime.InteropServices

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the "Latest Revision" filter loop, which leaves it at 122.
    ''' </summary>
    Public UpdateVersion As Short

    ''' <summary>
    ''' ActivateOEM_Click compares the trimmed input with these two values, and a match is stored in
    ''' the registry.
    ''' </summary>
    Private Const OEMPassword1 As String = "OEM_PASSWORD_1"
    Private Const OEMPassword2 As String = "OEM_PASSWORD_2"

    '+++++++++++++Web+++++++++++++++++++++++++++++++++


    Public Sub SaveAllErrors(ByRef Abort As Boolean)
        ' Removes any earlier uncompressed file and ignores failures such as the file not
        ' existing.
        Try
            System.IO.File.Delete(SubmitWin.UnCompressedError)
        Catch ex As Exception
        End Try

        ' Abort is ByRef, so the caller sees the final state. Each stage runs only if no earlier
        ' stage failed, and if Abort is already True on entry only the delete above happens.
        If Abort = False Then
            Try
                ' Commits pending edits before the table is written.
                DataSetLog.ErrorLog.AcceptChanges()
                DataSetLog.ErrorLog.WriteXml(SubmitWin.UnCompressedError)
            Catch ex As Exception
                Abort = True
                MsgBox(ex.Message, , Title)
            End Try
        End If

        If Abort = False Then
            ' CompressXML takes Abort by reference, so a compression failure skips the upload.
            CompressXML(SubmitWin.UnCompressedError, SubmitWin.TempError, Abort)
        End If

        If Abort = False Then
            WriteStatus("Uploading DataSet...")
            PresetStatusSec = 0 'countdown starts
            Try
                ' A first upload failure is retried once without a message. Only a second failure
                ' sets Abort and tells the user.
                My.Computer.Network.UploadFile(SubmitWin.TempError, SubmitWin.ErrorLogURL & "Errors.xml", SubmitWin.WebUsername, SubmitWin.WebPassword, False, SubmitWin.WebTimeout)
            Catch ex As Exception
                Try
                    WriteStatus("Attempt 2: Uploading DataSet...")
                    PresetStatusSec = 0 'countdown starts
                    My.Computer.Network.UploadFile(SubmitWin.TempError, SubmitWin.ErrorLogURL & "Errors.xml", SubmitWin.WebUsername, SubmitWin.WebPassword, False, SubmitWin.WebTimeout)
                Catch ex2 As Exception
                    Abort = True
                    MsgBox(ex2.Message & vbCrLf & vbCrLf & "Please check the internet connection.", , Title)

                End Try
            End Try

        End If

        If Abort = False Then
            ' Reached only when every stage succeeded.
            AppendStatus("Done")
        End If

    End Sub
    ''' <summary>
    ''' Runs the same delete, write, compress and upload pipeline as SaveAllErrors, but for the
    ''' whole DataSetWeb with the preset file names and credentials.
    ''' </summary>
    Public Sub SaveAllWeb(ByRef Abort As Boolean)
        Try
            System.IO.File.Delete(WebSubmitWin.UnCompressedPreset)
        Catch ex As Exception
        End Try

        ' WebPresets2 is emptied so its rows are not written into the XML. This happens even when
        ' Abort is already True.
        Me.DataSetWeb.WebPresets2.Clear()

        If Abort = False Then
            Try

                DataSetWeb.AcceptChanges()
                DataSetWeb.WriteXml(WebSubmitWin.UnCompressedPreset)
            Catch ex As Exception
                Abort = True
                MsgBox(ex.Message, , Title)
            End Try
        End If

        If Abort = False Then
            CompressXML(WebSubmitWin.UnCompressedPreset, WebSubmitWin.TempPreset, Abort)
        End If

        If Abort = False Then
            WriteStatus("Uploading DataSet...")
            PresetStatusSec = 0 'countdown starts
            Try
                ' Preset uploads get WebTimeoutLonger added to the usual timeout.
                My.Computer.Network.UploadFile(WebSubmitWin.TempPreset, WebSubmitWin.EnglishPresetURL & "WebPresets.xml", WebSubmitWin.WebUsername, WebSubmitWin.WebPassword, False, WebSubmitWin.WebTimeout + WebTimeoutLonger)
            Catch ex As Exception
                Try
                    WriteStatus("Attempt 2: Uploading DataSet...")
                    PresetStatusSec = 0 'countdown starts
                    My.Computer.Network.UploadFile(WebSubmitWin.TempPreset, WebSubmitWin.EnglishPresetURL & "WebPresets.xml", WebSubmitWin.WebUsername, WebSubmitWin.WebPassword, False, WebSubmitWin.WebTimeout + WebTimeoutLonger)
                Catch ex2 As Exception
                    Abort = True
                    MsgBox(ex2.Message & vbCrLf & vbCrLf & "Please check the internet connection.", , Title)
                End Try
            End Try

        End If

        If Abort = False Then
            AppendStatus("Done")
        End If

    End Sub

    ''' <summary>
    ''' Returns the FTP directory listing of .xml files in the error log folder, one entry per
    ''' CRLF-separated line.
    ''' </summary>
    Function GetErrorFileNames() As String()
        Dim FtpErr As Boolean = False
        Dim ErrFileNames, Response As String
        Dim inLine As Integer
        Dim request As System.Net.FtpWebRequest
        Dim sw As System.IO.StringWriter = Nothing
        Dim resp As System.Net.WebResponse = Nothing
        Dim responseStream As System.IO.Stream = Nothing

        ErrFileNames = ""
        inLine = 0

        request = Nothing
        sw = Nothing
        resp = Nothing
        responseStream = Nothing

        Try
            ' The URL comes from SubmitWin, but the credentials and timeout come from
            ' WebSubmitWin.
            request = CType(System.Net.WebRequest.Create(SubmitWin.ErrorLogURL & "*.xml"), System.Net.FtpWebRequest)
            request.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
            request.Credentials = New System.Net.NetworkCredential(WebSubmitWin.WebUsername, WebSubmitWin.WebPassword)
            request.Timeout = WebSubmitWin.WebTimeout
            resp = request.GetResponse()
            responseStream = resp.GetResponseStream()
        Catch ex As Exception
            ' On a failed request the read below is skipped, so the result is built from an empty
            ' string.
            FtpErr = True
        End Try

        If FtpErr = False Then
            Try
                ' Reads one byte at a time and turns each byte into a character with Chr. If the
                ' read fails partway, everything read so far is thrown away.
                While inLine <> -1
                    inLine = responseStream.ReadByte()
                    If inLine <> -1 Then
                        ErrFileNames = ErrFileNames & Chr(inLine)
                    End If
                End While
            Catch ex As Exception
                ErrFileNames = ""
            End Try
        End If

        ' If the request failed, responseStream and resp are Nothing and Close throws. The
        ' exception is caught here.
        Try
            responseStream.Close()
            resp.Close()
        Catch ex As Exception

        End Try

        Response = ErrFileNames

        ' Split always returns at least one element. An empty response gives a single empty
        ' string, which callers treat as a failure by checking Length <= 1. A listing "a.xml" CRLF
        ' "b.xml" CRLF gives {"a.xml", "b.xml", ""}.
        GetErrorFileNames = Split(Response, vbCrLf)

    End Function

    ''' <summary>
    ''' Does the same listing as GetErrorFileNames, but against the PC error log folder.
    ''' </summary>
    Function GetPCErrorFileNames() As String()
        Dim FtpErr As Boolean = False
        Dim ErrFileNames, Response As String
        Dim inLine As Integer
        Dim request As System.Net.FtpWebRequest
        Dim sw As System.IO.StringWriter = Nothing
        Dim resp As System.Net.WebResponse = Nothing
        Dim responseStream As System.IO.Stream = Nothing

        ErrFileNames = ""
        inLine = 0

        request = Nothing
        sw = Nothing
        resp = Nothing
        responseStream = Nothing

        Try
            request = CType(System.Net.WebRequest.Create(SubmitPCWin.PCErrorLogURL & "*.xml"), System.Net.FtpWebRequest)
            request.Method = System.Net.WebRequestMethods.Ftp.ListDirectory
            request.Credentials = New System.Net.NetworkCredential(WebSubmitWin.WebUsername, WebSubmitWin.WebPassword)
            request.Timeout = WebSubmitWin.WebTimeout
            resp = request.GetResponse()
            responseStream = resp.GetResponseStream()
        Catch ex As Exception
            FtpErr = True
        End Try

        If FtpErr = False Then
            Try
                While inLine <> -1
                    inLine = responseStream.ReadByte()
                    If inLine <> -1 Then
                        ErrFileNames = ErrFileNames & Chr(inLine)
                    End If
                End While
            Catch ex As Exception
                ErrFileNames = ""
            End Try
        End If

        Try
            responseStream.Close()
            resp.Close()
        Catch ex As Exception

        End Try

        Response = ErrFileNames

        GetPCErrorFileNames = Split(Response, vbCrLf)

    End Function


    'This will allow error filter code to set the combo box to null.
    Private Sub ErrorLogFilter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ErrorLogFilter.KeyPress
        ' Overwrites the typed character before the combo box processes it.
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Applies the chosen entry as a filter on ErrorLogBindingSource. If a filter is rejected, the
    ''' catch block clears the filter again.
    ''' </summary>
    Private Sub ErrorLogFilter_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles ErrorLogFilter.SelectionChangeCommitted
        Dim DaysBefore As System.TimeSpan
        Dim TodayDate As DateTime = Today.Date
        Dim N As Integer

        Try

            Select Case True
                ' "Filter Error Log" is the neutral entry and shows every row.
                Case ErrorLogFilter.SelectedItem.ToString = "Filter Error Log"
                    ErrorLogBindingSource.RemoveFilter()
                Case ErrorLogFilter.SelectedItem.ToString = "Last 7 Days"
                    DaysBefore = New TimeSpan(7, 0, 0, 0)
                    TodayDate = TodayDate.Subtract(DaysBefore)
                    ' Dates are written in invariant MM/dd/yyyy between # marks, the literal form
                    ' DataView filters expect. The test is strictly greater than midnight seven
                    ' days ago.
                    ErrorLogBindingSource.Filter = "DateTime > #" & TodayDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#"
                Case ErrorLogFilter.SelectedItem.ToString = "Last 30 Days"
                    ' The number of days comes from TrickleTimeout1Val, not from a literal 30.
                    DaysBefore = New TimeSpan(TrickleTimeout1Val, 0, 0, 0)
                    TodayDate = TodayDate.Subtract(DaysBefore)
                    ErrorLogBindingSource.Filter = "DateTime > #" & TodayDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "#"
                Case ErrorLogFilter.SelectedItem.ToString = "Latest Revision"
                    'Will show all records equal to the latest firmware revision.
                    N = 10000
                    ' Counts down from 10000 and leaves the loop at 122, so UpdateVersion and N
                    ' both end at 122. The filter then becomes "Firmware = 1.22" because 122 / 100
                    ' is formatted as 0.00. If 122 were never reached, N would end at 0 and no
                    ' filter would be set.
                    Do
                        UpdateVersion = N
                        If N = 122 Then 'This is the latest concensus.
                            Exit Do
                        End If
                        N -= 1
                    Loop While N >= 1

                    If N > 1 Then
                        ErrorLogBindingSource.Filter = "Firmware = " & (N / 100).ToString("0.00", System.Globalization.CultureInfo.InvariantCulture)
                    End If

                Case Else
                    ' Any other entry is used as a raw filter expression. An invalid one throws,
                    ' and the catch block below handles it.
                    ErrorLogBindingSource.Filter = ErrorLogFilter.SelectedItem.ToString
            End Select

        Catch ex As Exception
            MsgBox("Filter expression not accepted" & vbCrLf & vbCrLf & ex.Message, vbInformation, Title)
            ' Leaves the list unfiltered after a rejected expression.
            ErrorLogBindingSource.RemoveFilter()
        End Try

    End Sub

    'This will allow error filter code to set the combo box to null.
    Private Sub WebFilter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles WebFilter.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub WebFilter_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebFilter.SelectionChangeCommitted
        ' The web list filter is rebuilt by the shared FilterWebList routine.
        FilterWebList()
    End Sub
    Private Sub ActivateOEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivateOEM.Click
        ' The input box is prefilled with the password that is currently active.
        Dim PWin As String = OEMPassword
        PWin = Trim(InputBox("Enter the OEM Password.", Title, PWin))

        Select Case True
            Case PWin = OEMPassword1
                MsgBox("Activated " & PWin & ".", MsgBoxStyle.Information, Title)
            Case PWin = OEMPassword2
                MsgBox("Activated " & PWin & ".", MsgBoxStyle.Information, Title)
            Case Else
                ' Any text that is not one of the two constants becomes empty, which sends control
                ' to the branch that deletes the stored setting.
                PWin = ""
                MsgBox(Title & " is Consumer RC Version.", MsgBoxStyle.Information, Title)
        End Select

        If PWin = "" Then
            Try
                ' DeleteSetting raises an error when the setting does not exist. That error is
                ' ignored here.
                DeleteSetting(RegTitle, "config", "OEM Password")
            Catch ex As Exception

            End Try
        Else
            SaveSetting(RegTitle, "config", "OEM Password", PWin)
        End If
        ' The in-memory value is updated in both branches, so it matches what the registry now
        ' holds.
        OEMPassword = PWin

    End Sub
    Private Sub Update1Sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Update1Sec.Click
        ' The four rate menu items act as a radio group: each handler checks its own item and
        ' unchecks the other three.
        Update1Sec.Checked = True
        Update10Sec.Checked = False
        Update60Sec.Checked = False
        Update120Sec.Checked = False

        ' The check runs only when a graph is open, that is, when Info has rows. It only warns:
        ' the new rate is saved and stays checked even when it differs from the open graph's
        ' DataInterval.
        If DataSetChg.Info.Rows.Count > 0 Then
            If DataSetChg.Info(0).DataInterval <> GraphUpdateRate() Then
                MsgBox("The graph update rate can't be changed on an open graph." & vbCrLf & vbCrLf & "Only new graphs can have differnet rates.", MsgBoxStyle.Information, Title)
            End If
        End If
        SaveSetting(RegTitle, "config", "Graphing Update Rate", "1 Sec")

    End Sub

    ''' <summary>
    ''' Same pattern as Update1Sec_Click, for the 10 second rate.
    ''' </summary>
    Private Sub Update10Sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Update10Sec.Click
        Update1Sec.Checked = False
        Update10Sec.Checked = True
        Update60Sec.Checked = False
        Update120Sec.Checked = False
        If DataSetChg.Info.Rows.Count > 0 Then
            If DataSetChg.Info(0).DataInterval <> GraphUpdateRate() Then
                MsgBox("The graph update rate can't be changed on an open graph." & vbCrLf & vbCrLf & "Only new graphs can have differnet rates.", MsgBoxStyle.Information, Title)
            End If
        End If
        SaveSetting(RegTitle, "config", "Graphing Update Rate", "10 Sec")
    End Sub

    ''' <summary>
    ''' Same pattern as Update1Sec_Click, for the 60 second rate.
    ''' </summary>
    Private Sub Update60Sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Update60Sec.Click
        Update1Sec.Checked = False
        Update10Sec.Checked = False
        Update60Sec.Checked = True
        Update120Sec.Checked = False
        If DataSetChg.Info.Rows.Count > 0 Then
            If DataSetChg.Info(0).DataInterval <> GraphUpdateRate() Then
                MsgBox("The graph update rate can't be changed on an open graph." & vbCrLf & vbCrLf & "Only new graphs can have differnet rates.", MsgBoxStyle.Information, Title)
            End If
        End If
        SaveSetting(RegTitle, "config", "Graphing Update Rate", "60 Sec")
    End Sub

    ''' <summary>
    ''' Same pattern as Update1Sec_Click, for the 120 second rate.
    ''' </summary>
    Private Sub Update120Sec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Update120Sec.Click
        Update1Sec.Checked = False
        Update10Sec.Checked = False
        Update60Sec.Checked = False
        Update120Sec.Checked = True
        If DataSetChg.Info.Rows.Count > 0 Then
            If DataSetChg.Info(0).DataInterval <> GraphUpdateRate() Then
                MsgBox("The graph update rate can't be changed on an open graph." & vbCrLf & vbCrLf & "Only new graphs can have differnet rates.", MsgBoxStyle.Information, Title)
            End If
        End If
        SaveSetting(RegTitle, "config", "Graphing Update Rate", "120 Sec")

    End Sub

    ''' <summary>
    ''' Downloads every listed PC error file and merges their rows into PCErrorLog. A row whose
    ''' IDNum has already been seen is kept only once.
    ''' </summary>
    Private Sub DownloadPCErrorsBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadPCErrorsBut.Click
        Dim ConErr As Boolean = False
        ' Timer1 is disabled and WebBusy set around the blocking listing calls, then restored. The
        ' same thing is done again around the download loop.
        Timer1.Enabled = False
        WebBusy = True
        WriteStatus("Logging IN may take up to " & Format(SubmitPCWin.WebTimeout / 1000, "0") & " seconds.")
        PresetStatusSec = 0
        Dim ErrFileNames() As String = GetPCErrorFileNames()
        Dim NumErrors As Integer = 0

        ' A listing with one element or fewer counts as a failure and is retried once.
        If ErrFileNames.Length <= 1 Then
            WriteStatus("Attempt 2:  Logging IN may take up to " & Format(SubmitPCWin.WebTimeout / 1000, "0") & " seconds.")
            PresetStatusSec = 0
            ErrFileNames = GetPCErrorFileNames()
        End If
        Timer1.Enabled = True
        WebBusy = False

        If ErrFileNames.Length <= 1 Then
            ConErr = True
            MsgBox("Could not connect to the web server.", MsgBoxStyle.Information, Title)
        End If

        If ConErr = False Then
            Timer1.Enabled = False
            WebBusy = True

            ' Clearing the whole dataset also empties PCErrorLog2, which collects the merged rows.
            DataSetLog.Clear()
            DataSetLog.AcceptChanges()

            For Each ErrFileName As String In ErrFileNames
                WriteStatus("Downloading " & ErrFileName)
                PresetStatusSec = 0
                ' PCErrorLog holds only the rows of the file currently being read.
                DataSetLog.PCErrorLog.Clear()
                DataSetLog.PCErrorLog.AcceptChanges()

                Try
                    ' Removing the temp file keeps a skipped or failed download from re-reading
                    ' the previous file. In that case ReadXml fails and nothing is added.
                    System.IO.File.Delete(SubmitPCWin.TempPCError)
                Catch ex As Exception
                End Try

                ' Names of six characters or fewer are not downloaded, which includes the empty
                ' trailing entry Split produces.
                If Len(ErrFileName) > 6 Then
                    Try
                        My.Computer.Network.DownloadFile(SubmitPCWin.PCErrorLogURL & ErrFileName, SubmitPCWin.TempPCError, SubmitPCWin.WebUsername, SubmitPCWin.WebPassword, False, SubmitPCWin.WebTimeout, True)

                    Catch ex As Exception
                        ' Answering No or Cancel ends the loop. The rows gathered so far are still
                        ' merged back below.
                        If MsgBox("Lost the connection to the server. 3" & vbCrLf & vbCrLf & "Do you want to continue the download?", MsgBoxStyle.YesNoCancel, Title) <> MsgBoxResult.Yes Then
                            ConErr = True
                            Exit For
                        End If
                    End Try
                End If
                Try
                    ' Read errors are ignored, so a bad file adds no rows.
                    DataSetLog.PCErrorLog.ReadXml(SubmitPCWin.TempPCError)
                Catch ex As Exception

                End Try

                'find the unique items
                For Each ErrorRow As DataSetLog.PCErrorLogRow In DataSetLog.PCErrorLog
                    'Here it tests for membership in the current growing table, not the original one.
                    If DataSetLog.PCErrorLog2.Rows.Contains(ErrorRow.IDNum) = False Then
                        ' Contains looks up IDNum against PCErrorLog2's primary key. For example,
                        ' files with IDs {1,2} and {2,3} import three rows and NumErrors ends at
                        ' 3.
                        DataSetLog.PCErrorLog2.ImportRow(ErrorRow)
                        NumErrors += 1
                    End If
                Next
            Next
            ' Moves the merged rows back into PCErrorLog and leaves PCErrorLog2 empty.
            DataSetLog.PCErrorLog.Clear()
            DataSetLog.AcceptChanges()
            'Now restore the original table's contents.
            For Each ErrorRow As DataSetLog.PCErrorLog2Row In DataSetLog.PCErrorLog2
                DataSetLog.PCErrorLog.ImportRow(ErrorRow)
            Next
            DataSetLog.PCErrorLog2.Clear()
            DataSetLog.PCErrorLog2.AcceptChanges()

            WriteStatus("Downloaded " & Format(NumErrors, "0") & " PC Exceptions")
        End If
        Timer1.Enabled = True
        WebBusy = False

    End Sub
    Private Sub TreeViewWeb_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewWeb.AfterSelect
        ' Selections made while the tree is not focused are ignored, such as the ones
        ' SelectWebNode makes in code.
        If TreeViewWeb.Focused = False Then Exit Sub
        ColorTreeView()
        GetSelectedWebNode()
        FilterWebList()
        ' The preset is shown only when there are preset rows and the editor window is open.
        If DataSetWeb.WebPresets.Rows.Count > 0 And WebEditWin.Visible = True Then
            ShowWebPreset()
        End If
    End Sub

    ''' <summary>
    ''' Turns the selected node's depth into indexes. A child of a root node sets only N1. A node
    ''' two levels down sets N1 and N2, so the third child of the second child gives N1=1 and N2=2.
    ''' </summary>
    Private Sub GetSelectedWebNode()

        WebViewN1 = -1
        WebViewN2 = -1
        WebViewN3 = -1
        Select Case True
            Case TreeViewWeb.SelectedNode Is Nothing
                Exit Sub
            ' A root node, or no selection at all, leaves all three indexes at -1.
            Case TreeViewWeb.SelectedNode.Parent Is Nothing
                Exit Sub
            Case TreeViewWeb.SelectedNode.Parent.Parent Is Nothing
                WebViewN1 = TreeViewWeb.SelectedNode.Index
            Case TreeViewWeb.SelectedNode.Parent.Parent.Parent Is Nothing
                WebViewN1 = TreeViewWeb.SelectedNode.Parent.Index
                WebViewN2 = TreeViewWeb.SelectedNode.Index
            ' Three or more levels below the root: the node's own index and its two nearest
            ' ancestors' indexes are used.
            Case True
                WebViewN1 = TreeViewWeb.SelectedNode.Parent.Parent.Index
                WebViewN2 = TreeViewWeb.SelectedNode.Parent.Index
                WebViewN3 = TreeViewWeb.SelectedNode.Index
        End Select

    End Sub
    ''' <summary>
    ''' Reverses GetSelectedWebNode by walking down from the first root node using the stored
    ''' indexes.
    ''' </summary>
    Private Sub SelectWebNode()
        Try
            Select Case True
                Case WebViewN1 = -1 And WebViewN2 = -1 And WebViewN3 = -1
                    TreeViewWeb.SelectedNode = Nothing
                Case WebViewN2 = -1 And WebViewN3 = -1
                    TreeViewWeb.SelectedNode = TreeViewWeb.Nodes(0).Nodes(WebViewN1)
                Case WebViewN3 = -1
                    TreeViewWeb.SelectedNode = TreeViewWeb.Nodes(0).Nodes(WebViewN1).Nodes(WebViewN2)
                Case True
                    TreeViewWeb.SelectedNode = TreeViewWeb.Nodes(0).Nodes(WebViewN1).Nodes(WebViewN2).Nodes(WebViewN3)
            End Select
        Catch ex As Exception
            ' Indexes that no longer fit the tree, for example after it was rebuilt, throw. The
            ' selection is then cleared.
            TreeViewWeb.SelectedNode = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Resets the colors of nodes up to four levels deep, then gives the selected node the system
    ''' highlight colors.
    ''' </summary>
    Private Sub ColorTreeView()
        For Each ANode As TreeNode In Me.TreeViewWeb.Nodes
            ANode.BackColor = Color.Empty
            ANode.ForeColor = SystemColors.WindowText
            For Each BNode As TreeNode In ANode.Nodes
                BNode.BackColor = Color.Empty
                BNode.ForeColor = SystemColors.WindowText
                For Each CNode As TreeNode In BNode.Nodes
                    CNode.BackColor = Color.Empty
                    CNode.ForeColor = SystemColors.WindowText
                    For Each DNode As TreeNode In CNode.Nodes
                        DNode.BackColor = Color.Empty
                        DNode.ForeColor = SystemColors.WindowText
                    Next
                Next
            Next
        Next

        If Me.TreeViewWeb.SelectedNode Is Nothing = False Then
            Me.TreeViewWeb.SelectedNode.BackColor = SystemColors.Highlight
            Me.TreeViewWeb.SelectedNode.ForeColor = SystemColors.Window
        End If

    End Sub

End Class
