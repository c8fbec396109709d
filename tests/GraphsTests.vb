' The Graphs window of the program's MainForm: the View menu picks and draws the chart, and the
' zoom stack that a drag (MouseUp) pushes is stepped back by Zoom Undo and cleared by Zoom Full.
Public Class GraphsTests
    Private Shared Function Win() As FENVOVO.Graphs
        Return FENVOVO.My.MyProject.Forms.MainForm.GraphsWin
    End Function

    ' A drag that ends at (x2, y2) after starting at (x1, y1), in chart units, as MouseMove leaves it.
    Private Shared Sub Drag(ByVal g As FENVOVO.Graphs, ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
        SetField(g, "UpperLeft_X", x1)
        SetField(g, "UpperLeft_Y", y1)
        SetField(g, "MouseLoc_X", x2)
        SetField(g, "MouseLoc_Y", y2)
        SetField(g, "ZoomBoxShowing", True)
        SetField(g, "ZoomBoxCNT", CShort(5))
        Run(g, "Graphs_MouseUp", g, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    <Fact>
    Public Sub ZoomUndoStepsBackAndZoomFullResets()
        Dim g = Win()
        g.MinAmps = 1 : g.MaxAmps = 5
        g.ViewAmps.PerformClick()
        Drag(g, 100, 4, 200, 2)
        Drag(g, 120, 3.5!, 150, 2.5!)
        Assert.Equal(120.0!, CSng(Field(g, "MinXOffset")))
        g.ZoomUndo.PerformClick()
        ' Back to the first box, as offsets from the full range (0 s, 1 A to 5 A).
        Assert.Equal(100.0!, CSng(Field(g, "MinXOffset")))
        Assert.Equal(1.0!, CSng(Field(g, "MinYOffset")))
        Assert.Equal(-1.0!, CSng(Field(g, "MaxYOffset")))
        g.ZoomFull.PerformClick()
        Assert.Equal(0.0!, CSng(Field(g, "MinXOffset")))
        Assert.Equal(0.0!, CSng(Field(g, "MaxYOffset")))
        Assert.Equal(CShort(-1), CShort(Field(g, "ZoomLevel")))
    End Sub

    ' A row whose every field is empty or zero, as the typed tables allow no nulls.
    Private Shared Function NewRow(ByVal t As DataTable) As DataRow
        Dim r As DataRow = t.NewRow()
        For Each c As DataColumn In t.Columns
            r(c) = If(c.DataType Is GetType(Date), CObj(Date.Today), If(c.DataType Is GetType(String), CObj(""), If(c.DataType.IsArray, CObj(New Byte() {}), Convert.ChangeType(0, c.DataType))))
        Next
        Return r
    End Function

    ' A View item checks itself alone and draws its chart, which reads the loaded graph through
    ' MainForm.GraphBindingSource: three rows of module 0 at a 5 s interval make a 15 s time axis.
    <Fact>
    Public Sub ChartReadsTheLoadedRows()
        Dim f = FENVOVO.My.MyProject.Forms.MainForm
        Try
            Dim i As DataRow = NewRow(f.DataSetChg.Info) : i("DataInterval") = 5S : f.DataSetChg.Info.Rows.Add(i)
            For n As Integer = 1 To 3
                f.DataSetChg.Data.Rows.Add(NewRow(f.DataSetChg.Data))
            Next
            f.GraphsWin.ViewAmps.PerformClick()
            f.GraphsWin.ViewCellVolts.PerformClick()
            Assert.True(f.GraphsWin.ViewCellVolts.Checked)
            Assert.False(f.GraphsWin.ViewAmps.Checked)
            Assert.Equal(15.0!, CSng(Field(f.GraphsWin, "MaxXFull")))
            Assert.NotNull(Field(f.GraphsWin, "FormImage"))
        Finally
            f.DataSetChg.Clear()
        End Try
    End Sub
End Class
