Imports System.IO
Imports System.Reflection
Imports FENVOVO

' MainForm's handlers for File > Open and the port list, and the preset bit tests they rest on.
Public Class MainFormJobsTests

    Private Shared Function Run(ByVal f As MainForm, ByVal name As String, ParamArray args() As Object) As Object
        Return GetType(MainForm).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Function

    ' One row whose every column holds n (as its own type), so the graph code finds no empty field.
    Private Shared Sub AddRow(ByVal t As DataTable, ByVal n As Integer)
        Dim r As DataRow = t.NewRow()
        For Each c As DataColumn In t.Columns
            Try
                If c.DataType Is GetType(Date) Then
                    r(c) = Date.Today.AddMinutes(n)
                ElseIf c.DataType.IsArray Then
                    r(c) = New Byte() {}
                Else
                    r(c) = Convert.ChangeType(n, c.DataType)
                End If
            Catch ex As Exception
            End Try
        Next
        t.Rows.Add(r)
    End Sub

    <Fact>
    Public Sub FileOpenReadsBackWhatSaveAsWrote()
        Dim f As New MainForm
        Try
            AddRow(f.DataSetChg.Info, 1)
            AddRow(f.DataSetChg.Data, 1)
            AddRow(f.DataSetChg.Data, 2)
            MainForm.DFile = Path.Combine(Path.GetTempPath(), "MainFormJobsTests.CP8")
            Assert.True(CBool(Run(f, "SaveData", False)))
            f.DataSetChg.Clear()
            Assert.True(f.OpenGraph(MainForm.DFile))
            Assert.Equal(1, f.DataSetChg.Info.Rows.Count)
            Assert.Equal(2, f.DataSetChg.Data.Rows.Count)
        Finally
            f.GraphsWin.Hide()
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

    <Fact>
    Public Sub PickingAPortSavesItAndOpensIt()
        Dim f As New MainForm
        Dim Saved As String = GetSetting(MainForm.RegTitle, "config", "Viewer Serial Port", "Auto")
        Try
            GetType(MainForm).GetField("StartupDone", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, True)
            f.CommList.Items.Add("/dev/ttyMainFormJobs")
            f.CommList.Text = "/dev/ttyMainFormJobs"
            Assert.Equal("/dev/ttyMainFormJobs", GetSetting(MainForm.RegTitle, "config", "Viewer Serial Port", "Auto"))
            Assert.Equal("/dev/ttyMainFormJobs", f.SerialPort1.PortName)
            Assert.False(f.SerialPort1.IsOpen)
        Finally
            SaveSetting(MainForm.RegTitle, "config", "Viewer Serial Port", Saved)
            f.Dispose()
        End Try
    End Sub

End Class
