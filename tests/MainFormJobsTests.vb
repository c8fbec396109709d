Imports System.IO
Imports System.Reflection
Imports FENVOVO
Imports FENVOVO.SharedMethods

' The presets: their checksums as sent to the charger, the backup files of the File menu, and how
' the Presets tab shows them.
Public Class MainFormJobsTests

    Private Shared Sub Run(ByVal f As MainForm, ByVal name As String, ParamArray args() As Object)
        GetType(MainForm).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Sub

    ' Word W of PresetData as ReadPresetSegments receives it.
    Private Shared Function Word(ByVal W As Integer) As Integer
        Dim Bits(15) As Boolean
        For B As Integer = 0 To 15
            Bits(B) = MainForm.PresetData(W, B)
        Next
        Return bintoint(Bits)
    End Function

    ' Random presets, with the checksums SendPresetsToCharger writes before it sends them (the port
    ' is closed, so only the checksums are written and the send reports False).
    Private Shared Sub RandomPresets(ByVal f As MainForm)
        Dim R As New Random(1)
        For x As Integer = 0 To 3839
            For y As Integer = 0 To 15
                MainForm.PresetData(x, y) = R.Next(2) = 1
            Next
        Next
        Assert.False(f.SendPresetsToCharger())
    End Sub

    <Fact>
    Public Sub SentPresetsCarrySegmentChecksumsTheReadAccepts()
        Dim f As New MainForm
        Try
            RandomPresets(f)
            For S As Integer = 0 To 14
                Dim Sum As Integer = 200
                For W As Integer = S * 256 To S * 256 + 254
                    Sum += Word(W)
                    If Sum > 65535 Then Sum -= 65536
                    Dim Bits() As Boolean = Inttobin(Sum)
                    RollLeftC(Bits)
                    Sum = bintoint(Bits)
                Next
                Assert.Equal(Sum, Word(S * 256 + 255))
            Next
            Assert.True(f.ValidPresetChecksum(1, False))
            Assert.True(f.ValidPresetChecksum(75, False))
        Finally
            Array.Clear(MainForm.PresetData, 0, MainForm.PresetData.Length)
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
