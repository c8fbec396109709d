''' <summary>
''' A window that shows one text listing in List. MainForm keeps two of them: CalibrationWin for
''' the EEPROM listing (ShowCalibration) and VersionWin for the About text; each caller sets the
''' title and the text.
''' </summary>
Public Class Calibration

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Private Sub Calibration_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
    End Sub
End Class
