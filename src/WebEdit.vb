' Shows one web preset for viewing and editing, and acts on it through the main form. Save writes
' the edited tested-by and description into the preset's row in MainForm.DataSetWeb.WebPresets. It
' then cuts that table down to the one row, writes it as XML to a temporary file and uploads it
' under a name built from CRC32, then restores the full table from WebPresets2. Copy loads
' PresetData into the main form's temporary buffer, checks it and overwrites the selected preset
' slot, while Delete and the graph buttons only set request fields on MainForm and bring it to the
' front. CRC32, PresetData, LCD1 and DownloadGraphName are read by these buttons, so they need to
' be set before the form is used.
Imports System.IO

Public Class WebEdit
    '------------------------- Constructor -------------------
    Public Sub New()
        InitializeComponent()
    End Sub 'New


    Private Sub START_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Close hides the form and returns focus to the main form; the public fields keep their
    ''' values.
    ''' </summary>
    Private Sub CancelBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseBut.Click
        Me.Hide()
        MainForm.BringToFront()
    End Sub
    ''' <summary>
    ''' Primary key of the preset's row in WebPresets, also used in the upload file name and as the
    ''' ID handed to MainForm for delete and graph requests.
    ''' </summary>
    Public CRC32 As Long
    ''' <summary>
    ''' TestedBy and Description are refreshed from the trimmed text boxes when Save finds the row.
    ''' </summary>
    Public TestedBy As String
    Public Description As String
    ''' <summary>
    ''' LCD1 is shown, trimmed and quoted, in the copy confirmation.
    ''' </summary>
    Public LCD1 As String
    Public LCD2 As String


    Private Sub SaveBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveBut.Click
        Dim ERROR0 As Boolean = False
        Dim PresetRow As DataSetWeb.WebPresetsRow = Nothing
        Dim PresetRow2 As DataSetWeb.WebPresets2Row = Nothing
        SaveBut.Enabled = False
        ' Rows.Contains and Rows.Find look up by the table's primary key, here CRC32.
        If MainForm.DataSetWeb.WebPresets.Rows.Contains(CRC32) Then
            PresetRow = MainForm.DataSetWeb.WebPresets.Rows.Find(CRC32)
            PresetRow.TestedBy = Trim(TestedByBox.Text)
            TestedBy = Trim(TestedByBox.Text)
            PresetRow.Description = Trim(DescriptionBox.Text)
            Description = Trim(DescriptionBox.Text)
        Else
            ERROR0 = True
            MsgBox("Could not find the row in WebPresets.", MsgBoxStyle.Information, MainForm.Title)
        End If
        'Create Temp and TempPreset and Upload
        If ERROR0 = False Then
            ' Every row is moved into WebPresets2 as a backup so WebPresets can hold just the
            ' edited row for the upload file.
            MainForm.DataSetWeb.WebPresets2.Clear()
            MainForm.DataSetWeb.WebPresets2.AcceptChanges()
            For Each PresetRow In MainForm.DataSetWeb.WebPresets
                MainForm.DataSetWeb.WebPresets2.ImportRow(PresetRow)
            Next PresetRow
            MainForm.DataSetWeb.WebPresets.Clear()
            MainForm.DataSetWeb.WebPresets.AcceptChanges()
        End If
        If ERROR0 = False Then
            ' The edited row is looked up in the backup because WebPresets was just emptied.
            If MainForm.DataSetWeb.WebPresets2.Rows.Contains(CRC32) Then
                PresetRow2 = MainForm.DataSetWeb.WebPresets2.Rows.Find(CRC32)
            Else
                ERROR0 = True
                MsgBox("Could not find the row in WebPresets2.", MsgBoxStyle.Information, MainForm.Title)
            End If
        End If
        If ERROR0 = False Then
            MainForm.DataSetWeb.WebPresets.ImportRow(PresetRow2)
        End If
        If ERROR0 = False Then
            Try
                ' Removes any old temp file first; a failed delete, such as when no file exists,
                ' is ignored.
                File.Delete(MainForm.WebSubmitWin.TempPreset)
            Catch ex As Exception
            End Try
            Try
                ' Commits the imported row before the one-row table is written to the temp file.
                MainForm.DataSetWeb.WebPresets.AcceptChanges()
                MainForm.DataSetWeb.WebPresets.WriteXml(MainForm.WebSubmitWin.TempPreset)
            Catch ex As Exception
                ERROR0 = True
                MsgBox(ex.Message, MsgBoxStyle.OkOnly, MainForm.Title)
            End Try
        End If
        ' WebTimeout is in milliseconds, so 30000 shows as 30 seconds; this message and the status
        ' reset run even after an earlier failure.
        MainForm.WriteStatus("Logging IN may take up to " & Format(MainForm.WebSubmitWin.WebTimeout / 1000, "0") & " seconds.")
        MainForm.PresetStatusSec = 0

        If ERROR0 = False Then
            Try
                ' The target is the preset URL plus CRC32 with no decimals plus .xml, so a key of
                ' 123456 ends in 123456.xml; False hides the progress dialog, and any failure gets
                ' one retry.
                My.Computer.Network.UploadFile(MainForm.WebSubmitWin.TempPreset, MainForm.WebSubmitWin.EnglishPresetURL & Format(CRC32, "0") & ".xml", MainForm.WebSubmitWin.WebUsername, MainForm.WebSubmitWin.WebPassword, False, MainForm.WebSubmitWin.WebTimeout)
            Catch ex As Exception
                Try
                    My.Computer.Network.UploadFile(MainForm.WebSubmitWin.TempPreset, MainForm.WebSubmitWin.EnglishPresetURL & Format(CRC32, "0") & ".xml", MainForm.WebSubmitWin.WebUsername, MainForm.WebSubmitWin.WebPassword, False, MainForm.WebSubmitWin.WebTimeout)
                Catch ex1 As Exception
                    ERROR0 = True
                    MsgBox(ex1.Message & vbCrLf & vbCrLf & "Please check the internet connection.", MsgBoxStyle.OkOnly, MainForm.Title)
                End Try

            End Try
        End If
        ' WebPresets gets its full row set back only on success; after a failure past the split it
        ' keeps just the one row.
        If ERROR0 = False Then
            MainForm.DataSetWeb.WebPresets.Clear()
            MainForm.DataSetWeb.WebPresets.AcceptChanges()
            For Each PresetRow2 In MainForm.DataSetWeb.WebPresets2
                MainForm.DataSetWeb.WebPresets.ImportRow(PresetRow2)
            Next PresetRow2
            MainForm.DataSetWeb.WebPresets2.Clear()
            MainForm.DataSetWeb.WebPresets2.AcceptChanges()
        End If
        ' Called on both outcomes, with the error flag passed on.
        MainForm.SaveAllWeb(ERROR0)

        ' The window stays open after an error so the user can try again.
        If ERROR0 = False Then
            Me.Hide()
            MainForm.BringToFront()
        End If
    End Sub 'SaveBut_Click

    ' An edit of either box allows Save; ShowWebPreset fills them before it disables Save.
    Private Sub EditBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TestedByBox.TextChanged, DescriptionBox.TextChanged
        SaveBut.Enabled = True
    End Sub

    Private Sub DeleteBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteBut.Click
        ' Allow1 is always True, so each test below just checks its condition; branches run in
        ' order and the first match wins.
        Dim Allow1 As Boolean = True
        ' Non-developers may delete only presets whose UserNameOUT equals the UserName stored in
        ' the application's saved settings.
        If Allow1 = ((MainForm.ShowWebDeveloper = False) And (UserNameOUT.Text <> GetSetting("CHGMPLC Viewer", "config", "UserName", ""))) Then
            MsgBox("Permission is needed to delete a preset that you didn't create.", MsgBoxStyle.Information, MainForm.Title)
        ElseIf Allow1 = ((MainForm.ShowWebDeveloper = False) And (TestedByBox.Text <> "")) Then
            MsgBox("Can not delete factory tested presets.", MsgBoxStyle.Information, MainForm.Title)
        ElseIf Allow1 Then
            ' Only Yes proceeds; No and Cancel leave everything unchanged.
            If MsgBox("Delete this preset from the web server?", MsgBoxStyle.YesNoCancel, MainForm.Title) = MsgBoxResult.Yes Then
                ' No deletion happens here; setting DeleteIDNum passes the request to the main
                ' form.
                MainForm.DeleteIDNum = Me.CRC32
                MainForm.BringToFront()
            End If
        End If
    End Sub 'DeleteBut_Click


    Private Sub CopyPresetBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyPresetBut.Click
        Dim Response As Boolean = False
        Dim MsgStr As String
        Dim Allow1 As Boolean = True
        ' A locked selected preset can be overwritten only when advanced properties are checked
        ' and developer mode is on.
        If Allow1 = (MainForm.LoadLockPresetVal(MainForm.PresetSelected) And Not (MainForm.AdvancedProperties.Checked And MainForm.ShowDeveloper)) Then
            MsgBox("Cannot edit or change a Locked Preset.", MsgBoxStyle.Information, MainForm.Title)
        ElseIf Allow1 = (ChargerOUT.Text <> MainForm.Title) Then
            MsgBox("This preset will only run on the " & ChargerOUT.Text & vbCrLf & vbCrLf & "It can not be copied to the " & MainForm.Title & ".", MsgBoxStyle.Information, MainForm.Title)
        ElseIf Allow1 Then
            ' Untested presets get an extra warning; any answer but Yes sets Response and stops
            ' the copy.
            If Trim(TestedByBox.Text) = "" Then
                MsgStr = "WARNING!  THIS PRESET HAS NOT BEEN FACTORY TESTED."
                MsgStr = MsgStr & vbCrLf & vbCrLf & "The PC software has automatically tested it for safety.  However, ZENVIVIA cannot anticipate every possible combination of settings that users will submit.  Just because this preset has passed the automatic PC based safety test, it doesn't mean that the preset is safe."
                MsgStr = MsgStr & "  Use this preset at your own risk!!!"
                MsgStr = MsgStr & "  You are probably already aware that ALL BATTERIES CAN CATCH ON FIRE. "
                MsgStr = MsgStr & "  Please charge on a non flammable area.  CHARGE AT YOUR OWN RISK!!!"
                MsgStr = MsgStr & vbCrLf & vbCrLf & "Most of all:  NEVER CHARGE UNATTENDED!"
                MsgStr = MsgStr & vbCrLf & vbCrLf & "Do you still want to copy this preset to your " & MainForm.Title & "?"
                If Not MsgBoxResult.Yes = MsgBox(MsgStr, MsgBoxStyle.YesNoCancel, MainForm.Title) Then
                    Response = True
                End If
            End If
            If Response = False Then
                MsgStr = "Copy  " & Chr(34) & Trim(LCD1)
                MsgStr = MsgStr & Chr(34) & " to " & MainForm.PresetNumText2(MainForm.PresetSelected) & "?"
                If MsgBoxResult.Yes = MsgBox(MsgStr, MsgBoxStyle.YesNoCancel, MainForm.Title) Then
                    ' Loads PresetData into the main form's temp buffer slot 1; False means the
                    ' bytes did not load.
                    If MainForm.LoadBytesToTemp(PresetData, 1) Then
                        Dim CheckSum As Boolean = True
                        ' CheckSum is True, so this branch runs when the checksum check fails.
                        If CheckSum = Not MainForm.ValidPresetChecksum(1, True) Then
                            MsgBox("The preset checksum does not add up." & vbCrLf & "Could not load preset from the Web", MsgBoxStyle.Critical, MainForm.Title)
                        ElseIf CheckSum Then
                            Dim StartPt As Short
                            Dim EndPt As Short
                            Dim RowCNT As Short
                            Dim ColCNT As Short
                            StartPt = PStart(MainForm.PresetSelected)
                            ' The slot is 51 rows of 16 columns; with StartPt 0, rows 0 to 50 are
                            ' filled from temp rows 0 to 50.
                            EndPt = CShort(StartPt + 51 - 1)
                            For RowCNT = StartPt To EndPt
                                For ColCNT = 0 To 15
                                    MainForm.PresetData(RowCNT, ColCNT) = MainForm.PresetTemp(CShort(RowCNT - StartPt), ColCNT)
                                Next ColCNT
                            Next RowCNT
                            ' Reloads the main form's presets after the slot has been overwritten.
                            MainForm.LoadAllPresets(False, False)
                            MainForm.WriteStatus(MainForm.PresetNumText2(MainForm.PresetSelected) & " Loaded")
                            MainForm.ChargerTabs.SelectTab("TabPresets")
                            MainForm.BringToFront()
                        End If
                    Else
                        MsgBox("The Web Preset did not read correctly." & vbCrLf & "It may be corrupted.", MsgBoxStyle.Critical, MainForm.Title)
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Raw preset bytes, indexes 0 to 101, handed to LoadBytesToTemp when copying.
    ''' </summary>
    Public PresetData(101) As Byte

    Private Sub ShowGraphBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowGraphBut.Click
        ' Selects the cell-voltage view before the shared download path; the statistics button
        ' selects statistics instead.
        MainForm.GraphsWin.CheckCellVolts()
        DownloadGraphNow()
    End Sub
    ''' <summary>
    ''' Copied to MainForm when a graph download is requested.
    ''' </summary>
    Public DownloadGraphName As String


    Private Sub ShowStatisticsBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowStatisticsBut.Click
        MainForm.GraphsWin.CheckStatistics()
        DownloadGraphNow()
    End Sub


    Private Sub DownloadGraphNow()
        Dim Allow1 As Boolean = True
        ' Counts as charging when NoDataCNT is below NoDataMAX and Mode(0) is nonzero.
        If Allow1 = ((MainForm.NoDataCNT < MainForm.NoDataMAX) And (MainForm.Mode(0) <> 0)) Then
            MsgBox("Do not download graphs while the " & MainForm.Title & " is charging.", MsgBoxStyle.Information, MainForm.Title)
        ElseIf Allow1 = ((MainForm.DataSetChg.Data.Rows.Count > 0) And _
                         MainForm.DataSetChg.HasChanges And _
                         (MainForm.DownloadedIDNum <> 0)) Then
            ' Unsaved downloaded data is offered for saving first; this click fetches no graph, so
            ' the user presses again afterwards.
            MainForm.SaveFile()
        ElseIf Allow1 = (MainForm.DownloadedIDNum = Me.CRC32) Then
            ' This preset's graph is already loaded, so it is shown without downloading.
            MainForm.GraphsWin.Show()
            MainForm.GraphsWin.WindowState = FormWindowState.Normal
            MainForm.GraphsWin.ShowGraphs()
            MainForm.GraphsWin.BringToFront()
        ElseIf Allow1 Then
            ' Otherwise the request is left in MainForm fields, with ErrorGraph cleared, for the
            ' main form to act on.
            MainForm.ErrorGraph = False
            MainForm.DownloadGraphIDNum = Me.CRC32
            MainForm.WebGraph = True
            MainForm.DownloadGraphName = Me.DownloadGraphName
            MainForm.BringToFront()
        End If
    End Sub
    Private Shared Sub OpenWebLink(ByVal Link As String)
        Dim Target As Uri = Nothing
        Dim LinkText As String = Trim(Link)
        If Not Uri.TryCreate(LinkText, UriKind.Absolute, Target) Then
            Uri.TryCreate("http://" & LinkText, UriKind.Absolute, Target)
        End If
        If Target IsNot Nothing AndAlso (Target.Scheme = Uri.UriSchemeHttp OrElse Target.Scheme = Uri.UriSchemeHttps) Then
            System.Diagnostics.Process.Start(Target.AbsoluteUri)
        End If
    End Sub

    Private Sub LinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ManLinkLabel.LinkClicked
        ' Any exception from starting the browser is swallowed, so a click does not raise.
        Try
            OpenWebLink(Me.ManLinkLabel.Text)
        Catch ex As Exception
        End Try 'Try
    End Sub

    Private Sub DistLinkLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles DistLinkLabel.LinkClicked
        Try
            ' Same silent handling for the text of DistLinkLabel.
            OpenWebLink(Me.DistLinkLabel.Text)
        Catch ex As Exception
        End Try 'Try
    End Sub
End Class
