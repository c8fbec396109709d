Imports System.IO
Imports System.Reflection
Imports FENVOVO
Imports FENVOVO.SharedMethods

' The presets: sent to the charger and read back, the backup files of the File menu, and how
' the Presets tab shows them.
Public Class MainFormJobsTests

    ' The Update button's send (SendPresetsToCharger: every checksum, then the segments) and the
    ' read that follows it: ReadPresetSegments takes the charger's presets only when every segment
    ' checksum adds up. One bit of preset 3's name is changed on the way and changed back after.
    <Fact>
    Public Sub PresetsSentToTheChargerReadBackWithTheirChecksums()
        Dim f As New MainForm
        f.Timer1.Enabled = False ' the test reads and sends itself
        Dim Word As Integer = PStart(3) + 2
        Try
            Run(f, "openport", "/dev/ttyUSB0")
            Assert.True(f.ReadPresetSegments())
            MainForm.PresetData(Word, 0) = Not MainForm.PresetData(Word, 0)
            Assert.True(f.SendPresetsToCharger())
            Dim Sent = CType(MainForm.PresetData.Clone(), Boolean(,))
            Array.Clear(MainForm.PresetData, 0, MainForm.PresetData.Length)
            Assert.True(f.ReadPresetSegments())
            For x As Integer = 0 To PStart(76) - 1
                For y As Integer = 0 To 15
                    Assert.Equal(Sent(x, y), MainForm.PresetData(x, y))
                Next
            Next
        Finally
            MainForm.PresetData(Word, 0) = Not MainForm.PresetData(Word, 0)
            f.SendPresetsToCharger()
            Array.Clear(MainForm.PresetData, 0, MainForm.PresetData.Length)
            f.SerialPort1.Close()
            f.Dispose()
        End Try
    End Sub

    ' File > Backup Presets writes presets 1 to 25 and their segment checksums into one file; File >
    ' Restore Presets reads it back into the slots it came from, every preset checksum valid. Load
    ' hides both menu items with the Presets tab that the restore selects, so the tab is put back.
    <Fact>
    Public Sub BackedUpPresetsRestoreWithEveryChecksumValid()
        Dim f As New MainForm
        Dim FileN As String = Path.Combine(Path.GetTempPath(), "MainFormJobsTests" & Now.Ticks & ".PB8")
        Try
            f.Show()
            f.Timer1.Enabled = False ' no poll reads presets in while the dialogs show
            f.SerialPort1.Close()
            f.ChargerTabs.TabPages.Add(f.TabPresets)
            ' Empty presets, as the checks of the presets' settings pass them, with their checksums.
            Array.Clear(MainForm.PresetData, 0, MainForm.PresetData.Length)
            Assert.False(f.SendPresetsToCharger())
            Using Answer As New ModalAnswer(FileN)
                Run(f, "FileBackupPresets_Click", Nothing, EventArgs.Empty)
                Dim Backup = CType(MainForm.PresetData.Clone(), Boolean(,))
                Array.Clear(MainForm.PresetData, 0, MainForm.PresetData.Length)
                Run(f, "FileRestorePresets_Click", Nothing, EventArgs.Empty)
                Assert.Empty(Answer.Closed)
                For x As Integer = 0 To PStart(26) - 1
                    For y As Integer = 0 To 15
                        Assert.Equal(Backup(x, y), MainForm.PresetData(x, y))
                    Next
                Next
            End Using
        Finally
            Array.Clear(MainForm.PresetData, 0, MainForm.PresetData.Length)
            File.Delete(FileN)
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PresetWithBitsSetIsNotEmptyAndShows()
        Dim f As New MainForm
        Try
            Array.Clear(MainForm.PresetData, 0, MainForm.PresetData.Length)
            Assert.True(f.PresetEmpty(1))
            For x As Integer = 0 To MainForm.PresetData.GetUpperBound(0)
                For y As Integer = 0 To 15
                    MainForm.PresetData(x, y) = True
                Next
            Next
            Assert.False(f.PresetEmpty(1))
            Assert.Equal("Show", f.PresetShowText(1))
            Assert.Equal(1, f.PresetShowVal(1))
        Finally
            Array.Clear(MainForm.PresetData, 0, MainForm.PresetData.Length)
            f.Dispose()
        End Try
    End Sub

    ' Load removes the Presets tab, but names read for presets 7-25 and T1-T49 still colour their
    ' Break labels (a name running past position 12 turns it red).
    <Fact>
    Public Sub PresetNamesReadAfterLoadColourTheirBreakLabels()
        Dim f As New MainForm
        Try
            f.Show()
            Application.DoEvents()
            f.SavePresetNameL1(7, "Long LiPo Name 2200")
            f.SavePresetNameL1(30, "Long LiPo Name 2200") ' T5
            f.LoadAllPresets(True, False)
            Assert.Equal(Color.Red, f.Preset7Break.ForeColor)
            Assert.Equal(Color.Red, f.PresetT5Break.ForeColor)
        Finally
            Array.Clear(MainForm.PresetData, 0, MainForm.PresetData.Length)
            f.Dispose()
        End Try
    End Sub

End Class
