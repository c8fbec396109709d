' Holds the form's state (offset arrays, a level counter, graph names and notes text) and owns two
' pixel-sized fonts that are released when the form is disposed.
Imports System.Drawing.Printing
Imports System.ComponentModel
Partial Public Class Graphs
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each array holds 101 values, indexes 0 to 100, because a Visual Basic array declaration
    ''' gives the top index.
    ''' </summary>
    Dim MinXOff(100) As Single
    Dim MaxXOff(100) As Single
    Dim MinYOff(100) As Single
    Dim MaxYOff(100) As Single
    Dim ZoomLevel As Int16 = -1
    Dim GraphShown As String = ""
    Dim LastGraphShown As String = "Nothing"
    Dim ZoomBoxShowing As Boolean = False
    Public NotesTxt As String = "Enter Notes Here"
    Dim graph_font As New Font("Microsoft Sans Serif", 12, FontStyle.Regular, GraphicsUnit.Pixel)
    Dim stats_font As New Font("Courier New", 12, FontStyle.Regular, GraphicsUnit.Pixel)


    Public Sub New()
        MyBase.New()

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()

    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Fonts are freed only on explicit disposal, and Finally still runs the base cleanup
            ' if freeing one throws.
            If disposing Then
                graph_font.Dispose()
                stats_font.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
