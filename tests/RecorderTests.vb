Imports System.Threading
Imports FENVOVO

' The charge recorder and the fuel wizard's end, through Timer1_Tick as the program joins them
' (Load run by Show), against the charger stand-in that tests/run.sh starts idle at 100 times speed.
Public Class RecorderTests

    Private Shared Sub WaitDoWork(ByVal f As MainForm)
        Dim Until As Date = Now.AddSeconds(2)
        Do While CBool(Field(f, "DoWorkBusy")) And Now < Until
            Thread.Sleep(2)
        Loop
    End Sub

    ' Ticks Timer1 by hand (each tick shows the last frame and starts the next poll) for n frames.
    Private Shared Sub Frames(ByVal f As MainForm, ByVal n As Integer)
        For I As Integer = 1 To n
            WaitDoWork(f)
            Run(f, "Timer1_Tick", Nothing, Nothing)
            Application.DoEvents()
        Next
    End Sub

    ' Ticks Timer1 until the program is in the state asked for, failing after a minute or the
    ' seconds given.
    Private Shared Sub FramesUntil(ByVal f As MainForm, ByVal what As String, ByVal state As Func(Of Boolean), Optional ByVal seconds As Integer = 60)
        Dim Until As Date = Now.AddSeconds(seconds)
        Do Until state()
            Assert.True(Now < Until, what)
            Frames(f, 1)
        Loop
    End Sub

    ' Mono's LinkLabel painter can throw for a label it has not laid out yet, and Mono answers an
    ' unhandled exception in a window message with Application.Exit, which closes the form. The
    ' exceptions are kept instead; Stop_ fails the test on any other.
    Private Shared ReadOnly Thrown As New List(Of Exception)

    Private Shared Sub Keep(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        Thrown.Add(e.Exception)
    End Sub

    ' openport keeps the port open only when the charger answered its poll, and is tried twice as
    ' Form1_Load does. The first polls read the presets and options; runs start after them.
    Private Shared Function Started() As MainForm
        AddHandler Application.ThreadException, AddressOf Keep
        Dim f As New MainForm
        f.Show()
        f.Timer1.Enabled = False
        For Attempt As Integer = 1 To 2
            Run(f, "openport", "/dev/ttyUSB0")
            If f.SerialPort1.IsOpen Then Exit For
        Next
        Assert.True(f.SerialPort1.IsOpen, "the charger did not answer")
        FramesUntil(f, "presets and options not read", Function() CBool(Field(f, "PresetsLoaded")) And CBool(Field(f, "OptionsLoaded")))
        Return f
    End Function

    Private Shared Sub Stop_(ByVal f As MainForm)
        f.EnterButtonNow = True
        Frames(f, 3)
        WaitDoWork(f)
        f.SerialPort1.Close()
        f.Dispose()
        RemoveHandler Application.ThreadException, AddressOf Keep
        Assert.All(Thrown, Sub(e) Assert.Contains("LinkLabelPainter.Draw", e.StackTrace))
        Thrown.Clear()
    End Sub

    <Fact>
    Public Sub RowsFollowTheChosenRateOneInfoRowPerRunNoneIdleOrDisabled()
        Dim f As MainForm = Started()
        Try
            f.Update10Sec.Checked = False
            f.Update60Sec.Checked = True
            Frames(f, 5)
            Assert.Equal(0, f.DataSetChg.Data.Rows.Count + f.DataSetChg.Info.Rows.Count)

            f.DisableGraphing.Checked = True
            f.StartWin.Command = 1 ' START's charge
            FramesUntil(f, "charge not started", Function() f.Mode(0) = 6)
            Frames(f, 10)
            Assert.Equal(0, f.DataSetChg.Data.Rows.Count + f.DataSetChg.Info.Rows.Count)

            f.DisableGraphing.Checked = False
            FramesUntil(f, "fewer than 3 rows", Function() f.DataSetChg.Data.Rows.Count >= 3)
            Assert.Equal(1, f.DataSetChg.Info.Rows.Count)
            Assert.Equal(60S, f.DataSetChg.Info(0).DataInterval)
            Dim Rows As DataRowCollection = f.DataSetChg.Data.Rows
            For I As Integer = 1 To Rows.Count - 1
                Assert.InRange(CInt(Rows(I)("SecTimer")) - CInt(Rows(I - 1)("SecTimer")), 60, 120)
                Assert.Equal(6S, CType(Rows(I), DataSetChg.DataRow).Mode)
            Next
            Assert.True(f.DataSetChg.Data(Rows.Count - 1).AhrIN > f.DataSetChg.Data(0).AhrIN)

            ' A run that stops and starts again, its recording saved, is a new recording.
            f.EnterButtonNow = True
            FramesUntil(f, "run not stopped", Function() Not CBool(Field(f, "Recording")))
            f.DataSetChg.AcceptChanges()
            Dim FirstStart As Date = f.DataSetChg.Info(0).StartDateTime
            f.StartWin.Command = 1
            FramesUntil(f, "second run not recorded", Function() CBool(Field(f, "Recording")))
            Assert.Equal(1, f.DataSetChg.Info.Rows.Count)
            Assert.NotEqual(FirstStart, f.DataSetChg.Info(0).StartDateTime)
        Finally
            Stop_(f)
        End Try
    End Sub

    ' The wizard's request (Command 2, as GenerateFuelBut_Click leaves it) starts the charger's
    ' Generate Fuel run; when it completes, GenerateFuelTable builds the fuel table from the
    ' recording and sends it (Command 10). Its closing message box is closed as it shows. Load
    ' hides the Tools menu that opens the wizard together with the Presets tab that
    ' GenerateFuelTable selects, so the tab is put back as it stands wherever the wizard is shown.
    <Fact>
    Public Sub GenerateFuelRunEndsInTheFuelTable()
        Dim f As MainForm = Started()
        f.ChargerTabs.TabPages.Add(f.TabPresets)
        Dim Boxes As New ModalAnswer()
        Try
            f.Update10Sec.Checked = False
            f.Update1Sec.Checked = True
            f.FuelWizardWin.Command = 2
            FramesUntil(f, "run not ended", Function() f.FuelWizardWin.Command <> 3 And f.FuelWizardWin.Command <> 2, 240)
            Assert.True(f.DataSetChg.Info(0).GenerateFuel)
            Assert.Equal(10S, f.FuelWizardWin.Command)
            Assert.Equal(1, Boxes.Closed.Count)
        Finally
            Boxes.Dispose()
            Stop_(f)
        End Try
    End Sub

End Class
