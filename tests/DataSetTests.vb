Imports System.IO
Imports System.Reflection
Imports FENVOVO

' Graph files: a recording saved by SaveData (File > Save As) opens again through File > Open, and
' File > Open Graph Preset takes the preset a graph was recorded with, keeping the open graph.
Public Class DataSetTests

    Private Shared Function InfoRow(ByVal t As DataTable, ByVal cells As Short) As DataRow
        Dim r As DataRow = t.NewRow()
        r("StartDateTime") = Date.Today
        r("Cells") = cells
        r("PresetData") = New Byte() {1, 2, cells}
        t.Rows.Add(r)
        Return r
    End Function

    Private Shared Sub DataRow(ByVal f As MainForm, ByVal cycle As Integer)
        Dim d As DataRow = f.DataSetChg.Data.NewRow()
        d("DateTime") = Date.Today : d("Cycle") = cycle : d("Mode") = 6 : d("Cell3Volts") = 4.125F : d("CVStarted") = True
        f.DataSetChg.Data.Rows.Add(d)
    End Sub

    <Fact>
    Public Sub SavedGraphOpensIntoTheSameRows()
        Dim f As New MainForm
        Try
            InfoRow(f.DataSetChg.Info, 6)
            DataRow(f, 2)
            MainForm.DFile = Path.Combine(Path.GetTempPath(), "DataSetTests.CP8")
            Assert.True(CBool(Run(f, "SaveData", False)))
            f.DataSetChg.Clear()
            f.DataSetChg.AcceptChanges()
            Using Answer As New ModalAnswer(MainForm.DFile)
                Run(f, "FileOpen_Click", Nothing, EventArgs.Empty)
                Assert.Empty(Answer.Closed)
            End Using
            Assert.Equal(1, f.DataSetChg.Data.Rows.Count)
            Assert.Equal(2, f.DataSetChg.Data(0).Cycle)
            Assert.Equal(6S, f.DataSetChg.Data(0).Mode)
            Assert.Equal(4.125F, f.DataSetChg.Data(0).Cell3Volts)
            Assert.True(f.DataSetChg.Data(0).CVStarted)
            Assert.Equal(6S, f.DataSetChg.Info(0).Cells)
            Assert.Equal(New Byte() {1, 2, 6}, f.DataSetChg.Info(0).PresetData)
        Finally
            f.GraphsWin.Hide()
            f.Dispose()
        End Try
    End Sub

    ' File > Save writes the open graph again in the format its name gives, and a save that fails
    ' says so and keeps the changes that closing the graph asks about.
    <Fact>
    Public Sub FileSaveKeepsTheFormatOfTheNameAndAFailedSaveKeepsTheChanges()
        Dim f As New MainForm
        Try
            InfoRow(f.DataSetChg.Info, 6)
            DataRow(f, 2)
            MainForm.DFile = Path.Combine(Path.GetTempPath(), "DataSetTests.XML")
            Run(f, "FileSave_Click", Nothing, EventArgs.Empty)
            Dim Saved As New DataSetChg
            Saved.ReadXml(MainForm.DFile)
            Assert.Equal(2, Saved.Data(0).Cycle)

            DataRow(f, 3)
            MainForm.DFile = Path.Combine(Path.GetTempPath(), "no such folder", "DataSetTests.XML")
            Using Answer As New ModalAnswer()
                Assert.False(CBool(Run(f, "SaveData", True)))
                Assert.NotEmpty(Answer.Closed)
            End Using
            Assert.True(f.DataSetChg.HasChanges())
        Finally
            f.GraphsWin.Hide()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub GraphPresetLoadsIntoTheSelectedPresetAndTheOpenGraphStays()
        Dim f As New MainForm
        Dim FileN As String = Path.Combine(Path.GetTempPath(), "DataSetTests.Preset.CP8")
        Try
            f.Show()
            f.Timer1.Enabled = False ' no poll reads presets in while the dialog shows
            f.SerialPort1.Close()
            ' A graph recorded with preset 1, which the Info row holds as PresetToBytes packs it.
            Array.Clear(MainForm.PresetData, 0, MainForm.PresetData.Length)
            f.SendPresetsToCharger()
            Dim PData(101) As Byte
            Run(f, "PresetToBytes", 1S, PData, 0L)
            InfoRow(f.DataSetChg.Info, 12)("PresetData") = PData
            MainForm.DFile = FileN
            Assert.True(CBool(Run(f, "SaveData", False)))
            ' The graph that is open when the preset is taken.
            f.DataSetChg.Clear()
            InfoRow(f.DataSetChg.Info, 4)
            DataRow(f, 3)
            f.DataSetChg.AcceptChanges()
            Array.Clear(MainForm.PresetData, 0, MainForm.PresetData.Length)
            Using Answer As New ModalAnswer(FileN)
                Run(f, "FileOpenGraphPreset_Click", Nothing, EventArgs.Empty)
                Assert.Empty(Answer.Closed)
            End Using
            Dim Bits(15) As Boolean
            For B As Integer = 0 To 15
                Bits(B) = MainForm.PresetData(SharedMethods.PStart(MainForm.PresetSelected) + 50, B)
            Next
            Assert.Equal(PData(100) + PData(101) * 256, bintoint(Bits)) ' the preset's checksum word
            Assert.Equal(4S, f.DataSetChg.Info(0).Cells)
            Assert.Equal(3, f.DataSetChg.Data(0).Cycle)
        Finally
            Array.Clear(MainForm.PresetData, 0, MainForm.PresetData.Length)
            f.Dispose()
        End Try
    End Sub
End Class
