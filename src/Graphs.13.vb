Imports System.Drawing.Printing
Partial Public Class Graphs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the chart of the checked View item onto the form, at the form's height and width as
    ''' FileSaveAs does. A change of chart (GraphShown) drops the zoom, since the other chart's
    ''' axes differ.
    ''' </summary>
    Public Sub ShowGraphs()
        Dim D As Bitmap = Nothing
        If GraphShown <> LastGraphShown Then
            ZoomMax()
            LastGraphShown = GraphShown
        End If
        DrawGraph(True, Me.Height, Me.Width, D)
        If D Is Nothing Then Exit Sub
        FormImage = D
        Drawn_Height = Me.Height
        Drawn_Width = Me.Width
        ' A redraw wipes any zoom box, and a new drag counts its moves from 0 again.
        ZoomBoxShowing = False
        ZoomBoxCNT = 0
        ' The notes and the logo stay under the chart when the window is resized.
        Notes.Top = Me.ClientSize.Height - 58
        Logo.Top = Notes.Top
        Logo.Left = Me.ClientSize.Width - 105
        If Me.Visible Then
            Dim G As Graphics = Me.CreateGraphics
            G.DrawImage(FormImage, 0, 0)
            G.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The first checked View item picks the chart routine, in the order FileSaveAs uses.
    ''' </summary>
    Private Sub DrawGraph(ByVal OnScreen As Boolean, ByVal PageH As Integer, ByVal PageW As Integer, ByRef D As Bitmap)
        Select Case True
            Case ViewCellVolts.Checked : ShowCellVoltsGraph(OnScreen, PageH, PageW, D)
            Case ViewPack.Checked : ShowPackGraph(OnScreen, PageH, PageW, D)
            Case ViewSupply.Checked : ShowSupplyGraph(OnScreen, PageH, PageW, D)
            Case ViewSAmps.Checked : ShowSupplyAmpsGraph(OnScreen, PageH, PageW, D)
            Case ViewFallBack.Checked : ShowFallBackGraph(OnScreen, PageH, PageW, D)
            Case ViewCapacity.Checked : ShowAmpHoursGraph(OnScreen, PageH, PageW, D)
            Case ViewIR.Checked : ShowIRGraph(OnScreen, PageH, PageW, D)
            Case ViewAmps.Checked : ShowAmpsGraph(OnScreen, PageH, PageW, D)
            Case ViewFuel.Checked : ShowFuelGraph(OnScreen, PageH, PageW, D)
            Case ViewStatistics.Checked : ShowStatistics(OnScreen, PageH, PageW, D)
            Case ViewCellvsAhr.Checked : ShowCellVoltsvsAhrGraph(OnScreen, PageH, PageW, D)
        End Select
    End Sub

    ''' <summary>
    ''' Checks Item alone among the View items and makes it the chart shown.
    ''' </summary>
    Private Sub CheckView(ByVal Item As MenuItem)
        For Each M As MenuItem In MenuView.MenuItems
            If M.MenuItems.Count = 0 Then M.Checked = M Is Item
        Next
        GraphShown = Item.Text
    End Sub

    Public Sub CheckCellVolts()
        CheckView(ViewCellVolts)
    End Sub

    Public Sub CheckStatistics()
        CheckView(ViewStatistics)
    End Sub

    Private Sub View_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewAmps.Click, ViewCapacity.Click, ViewCellVolts.Click, ViewCellvsAhr.Click, ViewFallBack.Click, ViewFuel.Click, ViewIR.Click, ViewPack.Click, ViewSAmps.Click, ViewStatistics.Click, ViewSupply.Click
        CheckView(sender)
        ShowGraphs()
    End Sub

    ''' <summary>
    ''' Info rows are one per module, in SlaveNum order; Nothing when none is loaded.
    ''' </summary>
    Public Function GetInfoRow(ByVal RowNum As Short) As DataSetChg.InfoRow
        GetInfoRow = Nothing
        If RowNum >= 0 And RowNum < MainForm.DataSetChg.Info.Rows.Count Then GetInfoRow = MainForm.DataSetChg.Info(RowNum)
    End Function

    ''' <summary>
    ''' Cell colours 1 to 16 come from the Cell ColorDialogs; higher numbers (the expansion
    ''' modules' cells) wrap round to them.
    ''' </summary>
    Private Function CellColor(ByVal Cell As Short) As Color
        Dim Dialogs() As ColorDialog = {Cell1ColorDialog, Cell2ColorDialog, Cell3ColorDialog, Cell4ColorDialog, Cell5ColorDialog, Cell6ColorDialog, Cell7ColorDialog, Cell8ColorDialog, _
                                        Cell9ColorDialog, Cell10ColorDialog, Cell11ColorDialog, Cell12ColorDialog, Cell13ColorDialog, Cell14ColorDialog, Cell15ColorDialog, Cell16ColorDialog}
        Return Dialogs((Cell - 1) Mod 16).Color
    End Function

    Public Function CellPen(ByVal Cell As Short) As Pen
        Return New Pen(CellColor(Cell), 1)
    End Function

    Public Function CellBrush(ByVal Cell As Short) As SolidBrush
        Return ColorBrush(CellColor(Cell))
    End Function

#Region "Zoom"
    ''' <summary>
    ''' Back to the full view: the zoom stack is emptied and the offsets cleared.
    ''' </summary>
    Public Sub ZoomMax()
        ZoomLevel = -1
        MinXOffset = 0
        MaxXOffset = 0
        MinYOffset = 0
        MaxYOffset = 0
    End Sub

    ''' <summary>
    ''' The zoom box is drawn straight on the form, so the chart image is put back over it. With no
    ''' box showing, the mouse is not dragging, and the drag count starts again.
    ''' </summary>
    Public Sub ClearZoomBox()
        If ZoomBoxShowing Then
            If FormImage IsNot Nothing Then
                Dim G As Graphics = Me.CreateGraphics
                G.DrawImage(FormImage, 0, 0)
                G.Dispose()
            End If
            ZoomBoxShowing = False
        Else
            ZoomBoxCNT = 0
        End If
    End Sub

    Private Sub ZoomFull_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomFull.Click
        ZoomMax()
        ShowGraphs()
    End Sub

    ''' <summary>
    ''' Steps back one level of the stack MouseUp pushes; below the first level is the full view.
    ''' </summary>
    Private Sub ZoomUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomUndo.Click
        If ZoomLevel > 0 Then
            ZoomLevel -= 1
            MinXOffset = MinXOff(ZoomLevel)
            MaxXOffset = MaxXOff(ZoomLevel)
            MinYOffset = MinYOff(ZoomLevel)
            MaxYOffset = MaxYOff(ZoomLevel)
        Else
            ZoomMax()
        End If
        ShowGraphs()
    End Sub
#End Region

    Private Sub Graphs_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' A new size (or the first paint after Load) needs a new chart; else the last one is put back.
        If FormImage Is Nothing Or Drawn_Height <> Me.Height Or Drawn_Width <> Me.Width Then
            ShowGraphs()
        Else
            e.Graphics.DrawImage(FormImage, 0, 0)
        End If
    End Sub

    Private Sub Graphs_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        e.Cancel = True
        Me.Hide()
    End Sub

    Private Sub FilePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilePrint.Click
        PrintDialog1.Document = PrintDocument1
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            Try
                PrintDocument1.Print()
            Catch ex As Exception
                MsgBox(ex.Message, vbInformation, MainForm.Title)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Prints the chart drawn at the form's size with OnScreen False, so DrawStats adds the file
    ''' name and the notes, scaled to fit the page margins.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim D As Bitmap = Nothing
        Dim Scale As Single
        DrawGraph(False, Me.Height, Me.Width, D)
        If D Is Nothing Then Exit Sub
        Scale = Math.Min(e.MarginBounds.Width / D.Width, e.MarginBounds.Height / D.Height)
        e.Graphics.DrawImage(D, e.MarginBounds.Left, e.MarginBounds.Top, D.Width * Scale, D.Height * Scale)
    End Sub

End Class
