Imports FENVOVO

' The firmware update, the port list and status frames through MainForm's own serial code, against
' the charger stand-in that tests/run.sh starts on /dev/ttyUSB0 (stubs/charger/run.sh); the test
' process runs with LD_PRELOAD=stubs/charger/bin/ptyioctl.so so Mono's SerialPort can use that pty.
Public Class ChargerTests

    Private Const Port As String = "/dev/ttyUSB0"

    <Fact>
    Public Sub UpdateFirmwareSendsEveryPageAndTheChargerTakesTheNewVersion()
        Dim f As New MainForm
        Try
            ' StartUpdate reads the .frw files from the working directory.
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            Run(f, "openport", Port)
            f.UpdateVersion = If(f.FirmVersion = 413, 412S, 413S)
            f.CommList.Items.Add(Port)
            f.CommList.Text = Port
            Run(f, "FirmwareUpdateNow")
            Assert.True(MainForm.SendCode)
            ' Form1_Load hands each TXTimer tick to OnTimedEvent, which sends one page.
            Do While MainForm.SendCode
                Run(f, "OnTimedEvent", Nothing, Nothing)
            Loop
            Assert.True(CInt(Field(f, "CodePages")) > 0)
            Assert.Equal(CInt(Field(f, "CodePages")), CInt(Field(f, "SentCodePages")))
            Assert.True(CBool(Field(f, "ShowDownloadComplete")))
            ' StartUpdate no longer holds the port, so Timer1_Tick's poller runs again.
            Assert.False(f.StartUpdateBusy)
            Run(f, "openport", Port)
            Assert.Equal(CInt(f.UpdateVersion), f.FirmVersion)
        Finally
            f.SerialPort1.Close()
            f.Dispose()
        End Try
    End Sub

    ' A charger that does not answer the download command is sent no page, by either update.
    <Fact>
    Public Sub UpdateWithNoAnswerSendsNoPage()
        Dim f As New MainForm
        ' socat killed leaves its links, and does not start over them.
        IO.File.Delete("/tmp/silent-port") : IO.File.Delete("/tmp/silent-far")
        Dim Pair As Process = Process.Start("socat", "pty,raw,echo=0,link=/tmp/silent-port pty,raw,echo=0,link=/tmp/silent-far")
        Dim PowerlabFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PLE8_02_00.frw")
        Try
            Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
            IO.File.WriteAllBytes(PowerlabFile, New Byte(511) {})
            Do Until IO.File.Exists("/tmp/silent-far")
                Threading.Thread.Sleep(100)
            Loop
            Using FarEnd As New IO.FileStream("/tmp/silent-far", IO.FileMode.Open)
                f.SerialPort1.PortName = "/tmp/silent-port"
                f.SerialPort1.Open()
                f.UpdateVersion = 412
                Run(f, "StartUpdate")
                Assert.False(MainForm.SendCode)
                Run(f, "StartPowerlabUpdate")
                Assert.False(MainForm.SendCode)
            End Using
        Finally
            f.SerialPort1.Close()
            f.Dispose()
            Pair.Kill()
            IO.File.Delete(PowerlabFile)
        End Try
    End Sub

    ' Picking the charger's port in the list, once Load is done, saves it and opens it with a
    ' poll; the next status frame decodes into the stand-in's state: 4 cells on a 24 V supply.
    <Fact>
    Public Sub PickedPortOpensAndItsStatusFrameDecodes()
        Dim f As New MainForm
        Dim Saved As String = GetSetting(MainForm.RegTitle, "config", "Viewer Serial Port", "Auto")
        Dim lastGood As String = GetSetting(MainForm.RegTitle, "config", "Last Good Viewer Serial Port", "Auto")
        Try
            SetField(f, "StartupDone", True)
            If Not f.CommList.Items.Contains(Port) Then f.CommList.Items.Add(Port)
            f.CommList.Text = Port
            Assert.Equal(Port, GetSetting(MainForm.RegTitle, "config", "Viewer Serial Port", "Auto"))
            Assert.True(f.SerialPort1.IsOpen)
            Assert.InRange(f.FirmVersion, 410, 413) ' the stand-in's version, or the one the update test sent
            Run(f, "DoWork")
            Assert.Equal(0S, f.SlaveRecievedNum)
            Run(f, "ConvertData", 0S)
            Assert.Equal(4S, CType(Field(f, "CH1CELLS"), Short())(0))
            Assert.Equal(24.0, MainForm.SupplyVolts(0), 1)
        Finally
            SaveSetting(MainForm.RegTitle, "config", "Viewer Serial Port", Saved)
            SaveSetting(MainForm.RegTitle, "config", "Last Good Viewer Serial Port", lastGood)
            f.SerialPort1.Close()
            f.Dispose()
        End Try
    End Sub

    ' The master's frame reports the expansion channels it found, one bit each in word 120; the
    ' unit selectors then list the master, those channels and Auto Scroll All.
    <Fact>
    Public Sub ExpansionChannelsInTheMastersFrameFillTheUnitLists()
        Dim f As New MainForm
        Dim lastGood As String = GetSetting(MainForm.RegTitle, "config", "Last Good Viewer Serial Port", "Auto")
        Try
            MainForm.MSInBytes(0, 0) = 1 : MainForm.MSInBytes(0, 1) = 154 ' firmware 410
            MainForm.MSInBytes(0, 121) = 6 ' channels 1 and 2
            Run(f, "ConvertData", 0S)
            Dim Listed As String() = {"MASTER", "Expansion Ch. 1", "Expansion Ch. 2", "Auto Scroll All"}
            Assert.Equal(Listed, f.CellsSlaveNumBox.Items.Cast(Of String))
            Assert.Equal(Listed, f.TechSlaveNumBox.Items.Cast(Of String))
        Finally
            For I As Integer = 0 To 1000
                MainForm.MSInBytes(0, I) = 0
            Next
            MainForm.SlavesFound(0) = 0
            SaveSetting(MainForm.RegTitle, "config", "Last Good Viewer Serial Port", lastGood)
            f.Dispose()
        End Try
    End Sub

    ' Help > Submit queues a memory dump (MainForm.63.vb) that the next DoWork takes; the charger
    ' then reports its logged error in the status frame.
    <Fact>
    Public Sub QueuedMemoryDumpIsTakenAndTheLoggedErrorReported()
        Dim f As New MainForm
        f.Timer1.Enabled = False ' the test calls DoWork itself
        Try
            Run(f, "openport", Port)
            Dim DumpNext() As Boolean = Field(f, "MemoryDumpNext")
            DumpNext(0) = True
            Run(f, "DoWork")
            Assert.False(DumpNext(0))
            Run(f, "DoWork")
            Run(f, "ConvertData", 0S)
            Assert.Equal(1S, CShort(Field(f, "ErrorsLoggedCNT")))
        Finally
            f.SerialPort1.Close()
            f.Dispose()
        End Try
    End Sub

End Class
