Imports System.IO
Imports System.Reflection

' The web jobs against the stand-in FTP server (stubs/ftp/run.sh, root $FTP_ROOT, default
' /tmp/ftp-root, host names in /etc/hosts) and the reader stand-in (stubs/bin on PATH, $STUB_LOG).
Public Class WebTests
    ''' <summary>
    ''' If with two arguments falls back to /tmp/ftp-root only when FTP_ROOT is not set at all, and
    ''' the folders below are built under whichever root results.
    ''' </summary>
    Private Shared ReadOnly Root As String = If(Environment.GetEnvironmentVariable("FTP_ROOT"), "/tmp/ftp-root")
    Private Shared ReadOnly PresetDir As String = Path.Combine(Root, "applications/PowerLab_Presets_(English)")
    Private Shared ReadOnly ErrorDir As String = Path.Combine(Root, "applications/PowerLab_8v2_Errors")

    ''' <summary>
    ''' Every test works on the one default MainForm instance, so its datasets carry over between
    ''' tests, which is why each test clears the tables it checks before filling them.
    ''' </summary>
    Private Shared Function Win() As FENVOVO.MainForm
        Return FENVOVO.My.MyProject.Forms.MainForm
    End Function

    <Fact>
    Public Sub WebPresetAndGraphUploadListDownloadAndDelete()
        Dim f = Win()
        ' The same number is the row key, the file name 305419896.xml and the DeleteIDNum below,
        ' so the literal names in the asserts must change with it.
        Const CRC As Long = 305419896
        f.DataSetWeb.Clear()
        Dim row = f.DataSetWeb.WebPresets.NewWebPresetsRow()
        row.CRC32 = CRC
        row.DateTime = Now
        row.UserName = "tester"
        row.Chemistry = "LiPo"
        row.BrandName = "Test Cells"
        row.RatedCapacity = "2200mAh"
        row.TestedBy = ""
        row.LCD1 = "LiPo 2S"
        row.LCD2 = "Test"
        f.DataSetWeb.WebPresets.AddWebPresetsRow(row)
        ' The row is committed before Save, so what Save uploads sees it as an existing, unchanged
        ' row.
        f.DataSetWeb.AcceptChanges()

        ' WebEdit's Save uploads the preset as <CRC32>.xml and the whole list as WebPresets.xml.
        f.WebEditWin.CRC32 = CRC
        f.WebEditWin.DescriptionBox.Text = "Uploaded by a test"
        Run(f.WebEditWin, "SaveBut_Click", Nothing, EventArgs.Empty)
        Assert.True(File.Exists(Path.Combine(PresetDir, "305419896.xml")))
        Assert.True(File.Exists(Path.Combine(PresetDir, "WebPresets.xml")))

        ' GetTempFileName creates an empty file, and the small XML written into it is enough for
        ' UploadWebFile to place it under Graphs.
        Dim graph = Path.GetTempFileName()
        File.WriteAllText(graph, "<graph/>")
        Assert.True(f.UploadWebFile(f.WebSubmitWin.EnglishGraphURL & "305419896.xml", graph))
        Assert.True(File.Exists(Path.Combine(PresetDir, "Graphs/305419896.xml")))

        ' Download Presets lists the folder and reads the presets back into the grid's table.
        f.DataSetWeb.Clear()
        ' The table was just cleared, so finding the description again proves it was read back
        ' from the server folder and is not the local copy.
        f.DownloadAllWeb(False)
        Assert.Equal("Uploaded by a test", f.DataSetWeb.WebPresets.FindByCRC32(CRC).Description)

        ' DeleteWebPreset takes no argument and reads the ID from this shared field, so the field
        ' must be set first; the asserts then check that the preset file, its graph and its row
        ' are all gone.
        FENVOVO.MainForm.DeleteIDNum = CRC
        Run(f, "DeleteWebPreset")
        Assert.False(File.Exists(Path.Combine(PresetDir, "305419896.xml")))
        Assert.False(File.Exists(Path.Combine(PresetDir, "Graphs/305419896.xml")))
        Assert.False(f.DataSetWeb.WebPresets.Rows.Contains(CRC))
    End Sub

    <Fact>
    Public Sub ErrorLogUploadedFromSubmitErrorDownloadsBack()
        Dim f = Win()
        f.DataSetLog.ErrorLog.Clear()
        Dim row = f.DataSetLog.ErrorLog.NewRow()
        ' The ID is zero-padded to nine digits in the uploaded name, so 42 becomes 000000042.xml.
        row("IDNum") = 42
        row("DateTime") = Now
        f.DataSetLog.ErrorLog.Rows.Add(row)
        f.DataSetLog.AcceptChanges()

        ' SubmitError's Upload of an edited report: the record as 000000042.xml, then Errors.xml.
        f.SubmitWin.IDNum = 42
        f.SubmitWin.NewError = False
        f.SubmitWin.UserNameBox.Text = "tester"
        f.SubmitWin.DescriptionBox.Text = "Safety code seen in a test"
        Run(f.SubmitWin, "UploadBut_Click", Nothing, EventArgs.Empty)

        Assert.Contains("000000042.xml", f.GetErrorFileNames())
        Assert.True(File.Exists(Path.Combine(ErrorDir, "Errors.xml")))

        ' Download Errors (behind its password) merges Errors.xml with the entry files, one row an ID.
        f.DataSetLog.ErrorLog.Clear()
        ' ModalAnswer types the answer into the password prompt and presses OK; an empty Closed
        ' list means no message box appeared during the download.
        Using Answer As New ModalAnswer("PASSWORD_PLACEHOLDER")
            Run(f, "DownloadErrorsBut_Click", Nothing, EventArgs.Empty)
            Assert.Empty(Answer.Closed)
        End Using
        ' A count of exactly one shows the row from Errors.xml and the one from 000000042.xml were
        ' merged by ID instead of added twice.
        Assert.Equal(1, f.DataSetLog.ErrorLog.Rows.Count)
        Assert.Equal("Safety code seen in a test", CStr(f.DataSetLog.ErrorLog.Rows.Find(42)("Comments")))
    End Sub

    <Fact>
    Public Sub PCErrorLogOnServerDownloadsOnPCErrorLogTab()
        Dim f = Win()
        f.DataSetLog.PCErrorLog.Clear()
        Dim row = f.DataSetLog.PCErrorLog.NewRow()
        row("IDNum") = 7
        f.DataSetLog.PCErrorLog.Rows.Add(row)
        f.DataSetLog.AcceptChanges()

        ' SubmitPCError's Upload puts the edited record on the server as 000000007.xml.
        f.SubmitPCWin.IDNum = 7
        f.SubmitPCWin.DescriptionBox.Text = "PC error seen in a test"
        Run(f.SubmitPCWin, "UploadBut_Click", Nothing, EventArgs.Empty)
        Assert.True(File.Exists(Path.Combine(Root, "applications/PowerLab_8v2_PCErrors/000000007.xml")))

        ' The whole log dataset is cleared, so the comment found afterwards can only have come
        ' from the download.
        f.DataSetLog.Clear()
        Run(f, "DownloadPCErrorsBut_Click", Nothing, EventArgs.Empty)
        Assert.Equal("PC error seen in a test", CStr(f.DataSetLog.PCErrorLog.Rows.Find(7)("Comments")))
    End Sub

    <Fact>
    Public Sub HelpButtonOpensTheGuideInTheReader()
        Dim log = Path.GetTempFileName()
        ' The reader found on PATH writes its command line to the file named by STUB_LOG, and a
        ' fresh, empty temp file makes any text in it come from this click.
        Environment.SetEnvironmentVariable("STUB_LOG", log)
        Run(Win(), "HelpView_Click", Nothing, EventArgs.Empty)
        Dim t = Stopwatch.StartNew()
        ' The reader runs as a separate process, so the log is polled every 100 ms for up to 5
        ' seconds; if it is still empty, the asserts below fail.
        Do While File.ReadAllText(log) = "" AndAlso t.ElapsedMilliseconds < 5000
            Threading.Thread.Sleep(100)
        Loop
        Assert.Contains("AcroRd32.exe /n/a page=1&", File.ReadAllText(log))
        Assert.Contains("Bump_Controller_Users_Guide.pdf", File.ReadAllText(log))
    End Sub
End Class
