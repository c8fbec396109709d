' Answers the program's modal windows while a test runs, as a user would: a file dialog gets the
' given answer typed into its File name box and confirmed, an input box gets it typed and OK; any
' other modal window (a message box) is closed and its title kept in Closed, so a test fails on an
' unexpected message instead of hanging.
Friend Class ModalAnswer
    Implements IDisposable

    Public ReadOnly Closed As New List(Of String)
    Private ReadOnly Answer As String
    Private ReadOnly Ticker As New Timer With {.Interval = 200}

    Public Sub New(Optional ByVal Answer As String = "")
        Me.Answer = Answer
        AddHandler Ticker.Tick, AddressOf Respond
        Ticker.Start()
    End Sub

    Private Sub Respond(ByVal sender As Object, ByVal e As EventArgs)
        For Each Box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not Box.Modal Then Continue For
            Dim Entry As Control = Box.Controls.OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
            If Entry Is Nothing Then Entry = Box.Controls.OfType(Of TextBox).FirstOrDefault()
            Dim Ok = Box.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Open" Or b.Text = "Save" Or b.Text = "OK")
            If Entry IsNot Nothing And Ok IsNot Nothing And Answer <> "" Then
                Entry.Text = Answer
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
