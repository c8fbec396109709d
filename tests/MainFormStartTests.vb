Imports FENVOVO

Public Class MainFormStartTests

    ' Load leaves a firmware update utility: the other tabs and menus are taken away, and the window
    ' takes the size and place saved at the last close. ScaleForm moves the Web tab's buttons down
    ' with a taller window, and the instruction box under them with them.
    <Fact>
    Public Sub LoadLeavesTheUpdateUtilityAtTheSavedSizeAndPlace()
        Dim f As New MainForm
        Dim Saved As New Size(f.Width + 200, f.Height + 150)
        SaveSetting(MainForm.RegTitle, "config", "MainFormW", CStr(Saved.Width))
        SaveSetting(MainForm.RegTitle, "config", "MainFormH", CStr(Saved.Height))
        SaveSetting(MainForm.RegTitle, "config", "MainFormX", "40")
        SaveSetting(MainForm.RegTitle, "config", "MainFormY", "30")
        Try
            f.Show()
            Application.DoEvents()
            Assert.Equal({"TabFirmware"}, f.ChargerTabs.TabPages.Cast(Of TabPage).Select(Function(t) t.Name))
            Assert.False(f.EditMenu.Visible)
            Assert.False(f.FileOpen.Visible)
            Assert.False(f.FileBackupPresets.Visible)
            Assert.Equal(Saved, f.Size)
            Assert.Equal(New Point(40, 30), f.Location)
            Assert.True(f.DownloadInstruction.Top > f.DownloadPresetsBut.Bottom)
        Finally
            f.Dispose()
            DeleteSetting(MainForm.RegTitle, "config", "MainFormW")
            DeleteSetting(MainForm.RegTitle, "config", "MainFormH")
        End Try
    End Sub

End Class
