Imports System.IO
Imports System.Reflection
Imports FENVOVO

' The typed datasets: graph files written by MainForm.SaveData, the Info/Data copies kept in
' Info2/Data2 while a graph file's preset is opened (MainForm.51), and the error log merge through
' ErrorLog2 (MainForm.60).
Public Class DataSetTests

    Private Shared Function InfoRow(ByVal t As DataTable, ByVal cells As Short) As DataRow
        Dim r As DataRow = t.NewRow()
        r("StartDateTime") = Date.Today
        r("Cells") = cells
        r("PresetData") = New Byte() {1, 2, cells}
        t.Rows.Add(r)
        Return r
    End Function

    <Fact>
    Public Sub SavedGraphReadsBackIntoTheSameRows()
        Dim f As New MainForm
        Try
            InfoRow(f.DataSetChg.Info, 6)
            Dim d As DataRow = f.DataSetChg.Data.NewRow()
            d("DateTime") = Date.Today : d("Cycle") = 2 : d("Mode") = 6 : d("Cell3Volts") = 4.125F : d("CVStarted") = True
            f.DataSetChg.Data.Rows.Add(d)
            MainForm.DFile = Path.Combine(Path.GetTempPath(), "DataSetTests.XML")
            Assert.True(CBool(GetType(MainForm).GetMethod("SaveData", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {True})))
            Dim back As New DataSetChg
            back.ReadXml(MainForm.DFile)
            Assert.Equal(2, back.Data(0).Cycle)
            Assert.Equal(6S, back.Data(0).Mode)
            Assert.Equal(4.125F, back.Data(0).Cell3Volts)
            Assert.True(back.Data(0).CVStarted)
            Assert.Equal(6S, back.Info(0).Cells)
            Assert.Equal(New Byte() {1, 2, 6}, back.Info(0).PresetData)
        Finally
            f.GraphsWin.Hide()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub OpeningAGraphsPresetKeepsInfoAndDataThroughInfo2AndData2()
        Dim file As New DataSetChg
        InfoRow(file.Info, 12)
        Dim path As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DataSetTests.Info.XML")
        file.WriteXml(path)

        Dim ds As New DataSetChg
        InfoRow(ds.Info, 4)
        Dim d As DataRow = ds.Data.NewRow()
        d("DateTime") = Date.Today : d("Cycle") = 3
        ds.Data.Rows.Add(d)
        ds.AcceptChanges()
        ds.Info2.ImportRow(ds.Info(0))
        For Each DTR As DataSetChg.DataRow In ds.Data
            ds.Data2.ImportRow(DTR)
        Next
        ds.Info.Clear()
        ds.Info.ReadXml(path)
        Assert.Equal(New Byte() {1, 2, 12}, ds.Info(0).PresetData)
        ds.Info.Clear()
        ds.Info.ImportRow(ds.Info2(0))
        Assert.Equal(4S, ds.Info(0).Cells)
        Assert.Equal(3, ds.Data2.Rows(0)("Cycle"))
    End Sub

    <Fact>
    Public Sub ErrorLogMergeSkipsKnownIDsAndKeepsTheDumps()
        Dim log As New DataSetLog
        Dim path As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "DataSetTests.Errors.xml")
        log.ErrorLog.AddErrorLogRow(7, Date.Now, 1, "user", "", False, 1.23F, 5, "text", False, 1, "", "", "", "", 0, "LiPo", 6, True, 0, False, New Byte() {9}, New Byte() {8}, New Byte() {7})
        log.ErrorLog.WriteXml(path)
        ' The combined file and a per-entry file both hold ID 7: it is merged once.
        For i As Integer = 1 To 2
            log.ErrorLog.Clear()
            log.ErrorLog.ReadXml(path)
            For Each Logrow As DataSetLog.ErrorLogRow In log.ErrorLog
                If log.ErrorLog2.Rows.Contains(Logrow.IDNum) = False Then log.ErrorLog2.ImportRow(Logrow)
            Next
        Next
        log.ErrorLog.Clear()
        For Each Logrow2 As DataSetLog.ErrorLog2Row In log.ErrorLog2
            log.ErrorLog.ImportRow(Logrow2)
        Next
        Assert.Equal(1, log.ErrorLog.Rows.Count)
        Dim r = CType(log.ErrorLog.Rows.Find(7L), DataSetLog.ErrorLogRow)
        Assert.Equal("user", r.UserName)
        Assert.Equal(New Byte() {8}, r.FlashDump)
        Assert.Equal(1, log.ErrorLog.Select("Firmware = 1.23").Length)
    End Sub
End Class
