''' <summary>
''' The banana warning: the pack's main leads must be on the banana outputs, not only the node
''' wires. OK or closing only hides it; MainForm hides and restores it with its own window.
''' </summary>
Public Class BANANNA

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Private Sub BANANNA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
    End Sub
    Private Sub OKBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKBut.Click
        Me.Hide()
        MainForm.BringToFront()
    End Sub
End Class
