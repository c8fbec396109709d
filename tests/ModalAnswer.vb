' Answers the program's modal windows while a test runs, as a user would: a file dialog gets the
' given path typed into its File name box and confirmed; any other modal window (a message box) is
' closed and its title kept in Closed, so a test fails on an unexpected message instead of hanging.
Friend Class ModalAnswer
    Implements IDisposable

    Public ReadOnly Closed As New List(Of String)
    Private ReadOnly FileName As String
    Private ReadOnly Ticker As New Timer With {.Interval = 200}

    Public Sub New(Optional ByVal FileName As String = "")
        Me.FileName = FileName
        AddHandler Ticker.Tick, AddressOf Answer
        Ticker.Start()
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each Box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not Box.Modal Then Continue For
            Dim Name = Box.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            Dim Ok = Box.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Open" Or b.Text = "Save")
            If Name IsNot Nothing And Ok IsNot Nothing And FileName <> "" Then
                Name.Text = FileName
                Ok.PerformClick()
            Else
                Closed.Add(Box.Text)
                Box.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ticker.Dispose()
    End Sub
End Class
