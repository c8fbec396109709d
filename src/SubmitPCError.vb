''' <summary>
''' Editor for one PC error record, a PCErrorLog row. The caller fills IDNum and the boxes from
''' the row and calls UpdateAll. Upload writes the edited record alone to TempPCError and uploads
''' it to PCErrorLogURL as IDNum padded to nine digits, as SubmitError does for ErrorLog.
''' </summary>
Public Class SubmitPCError
    Public IDNum As Long
    Public TempPCError As String = Environment.CurrentDirectory + "\PCErrorLog.xml"
    ' ***** WEB SETTINGS WARNING *****
    Public PCErrorLogURL As String = "ftp://ftp.example/applications/PowerLab_8v2_PCErrors/"
    Public WebUsername As String = "YOUR_FTP_USERNAME"
    Public WebPassword As String = "YOUR_FTP_PASSWORD"
    ''' <summary>
    ''' Milliseconds, as in SubmitError.
    ''' </summary>
    Public WebTimeout As Integer = 5000

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Private Sub SubmitPCError_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
    End Sub
    Public Sub UpdateAll()
        IDOUT.Text = "PC Error " + Format(IDNum, "000000000")
    End Sub

    Private Sub CancelBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBut.Click
        Me.Hide()
        MainForm.BringToFront()
    End Sub

    Private Sub UploadBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadBut.Click
        Dim Record As DataSetLog.PCErrorLogRow
        Dim ErrRecord As DataSetLog.PCErrorLog2Row
        Dim FullError As Boolean = False
        Dim X As Exception

        Record = DirectCast(MainForm.DataSetLog.PCErrorLog.Rows.Find(IDNum), DataSetLog.PCErrorLogRow)
        Record.Comments = Trim(DescriptionBox.Text)
        Record.PossibleCause = Trim(PossibleCauseBox.Text)
        Record.Resolution = Trim(ResolutionBox.Text)
        MainForm.DataSetLog.PCErrorLog.AcceptChanges()

        ' Move every record to PCErrorLog2, so PCErrorLog holds the edited one alone when written
        MainForm.DataSetLog.PCErrorLog2.Clear()
        MainForm.DataSetLog.PCErrorLog2.AcceptChanges()
        For Each Record In MainForm.DataSetLog.PCErrorLog
            MainForm.DataSetLog.PCErrorLog2.ImportRow(Record)
        Next
        Try
            ' delete old XML errors so we don't have multiple needing upload
            System.IO.File.Delete(TempPCError)
        Catch X
        End Try
        MainForm.DataSetLog.PCErrorLog.Clear()
        MainForm.DataSetLog.PCErrorLog.AcceptChanges()
        Try
            MainForm.DataSetLog.PCErrorLog.ImportRow(MainForm.DataSetLog.PCErrorLog2.Rows.Find(IDNum))
            MainForm.DataSetLog.PCErrorLog.AcceptChanges()
            MainForm.DataSetLog.PCErrorLog.WriteXml(TempPCError)
        Catch X
            FullError = True
            MsgBox(X.Message, vbOKOnly, MainForm.Title)
        End Try
        ' Put the other records back
        For Each ErrRecord In MainForm.DataSetLog.PCErrorLog2
            If Not MainForm.DataSetLog.PCErrorLog.Rows.Contains(ErrRecord.IDNum) Then
                MainForm.DataSetLog.PCErrorLog.ImportRow(ErrRecord)
            End If
        Next
        MainForm.DataSetLog.PCErrorLog2.Clear()
        MainForm.DataSetLog.AcceptChanges()

        If Not FullError Then
            MainForm.WriteStatus("Uploading Record...")
            MainForm.PresetStatusSec = 0
            Try
                My.Computer.Network.UploadFile(TempPCError, PCErrorLogURL + Format(IDNum, "000000000") + ".xml", WebUsername, WebPassword, False, WebTimeout)
            Catch X
                Try
                    MainForm.WriteStatus("Attempt 2: Uploading Record...")
                    MainForm.PresetStatusSec = 0
                    My.Computer.Network.UploadFile(TempPCError, PCErrorLogURL + Format(IDNum, "000000000") + ".xml", WebUsername, WebPassword, False, WebTimeout)
                Catch X
                    FullError = True
                    MsgBox(X.Message + vbNewLine + vbNewLine + "Please check the internet connection.", vbOKOnly, MainForm.Title)
                End Try
            End Try
        End If

        If Not FullError Then
            Me.Hide()
            MainForm.BringToFront()
        End If
    End Sub

End Class
