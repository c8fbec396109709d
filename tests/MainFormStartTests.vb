Imports FENVOVO

Public Class MainFormStartTests

    <Fact>
    Public Sub LoadLeavesTheFirmwareTabSelected()
        Dim f As New MainForm
        Try
            f.Show()
            Application.DoEvents()
            Assert.Equal("TabFirmware", f.ChargerTabs.SelectedTab.Name)
        Finally
            f.Dispose()
        End Try
    End Sub

End Class
