Imports FENVOVO
Imports FENVOVO.SharedMethods

' The conversions and checksums of Module1, the preset layout and the unit bitmap the jobs rest on.
Public Class ModuleTests

    ' Word W of PresetData as ReadPresetSegments receives it.
    Private Shared Function Word(ByVal W As Integer) As Integer
        Dim Bits(15) As Boolean
        For B As Integer = 0 To 15
            Bits(B) = MainForm.PresetData(W, B)
        Next
        Return bintoint(Bits)
    End Function

    <Fact>
    Public Sub SentPresetsCarrySegmentChecksumsTheReadAccepts()
        Dim f As New MainForm
        Try
            Dim R As New Random(1)
            For x As Integer = 0 To 3839
                For y As Integer = 0 To 15
                    MainForm.PresetData(x, y) = R.Next(2) = 1
                Next
            Next
            ' The port is closed, so only the checksums are written and the send reports False.
            Assert.False(f.SendPresetsToCharger())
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

    <Fact>
    Public Sub ConversionsReadFramesAndFilesAsWritten()
        ' Words: bit 0 first, 16 bits in two's complement; bytes: 8 bits.
        Dim Bits() As Boolean = Inttobin(-1)
        Assert.Equal(65535, bintoint(Bits))
        Assert.True(Inttobin(&H8000)(15))
        Assert.Equal(200, bintoDec(Dectobin(200)))
        ' Preset files write bit 15 first.
        Bits = Textbintobin("1000000000000101")
        Assert.Equal(&H8005, bintoint(Bits))
        ' The segment roll keeps the bit it carries out of bit 15.
        RollLeftC(Bits)
        Assert.Equal(&HB, bintoint(Bits))
        ' Status frames are high byte first.
        Dim F() As Byte = {1, 2, &HFF, &HFE, 1, 0, 0, 0}
        Assert.Equal(258, valbin2(F, 0))
        Assert.Equal(-2, valbin2S(F, 2))
        Assert.Equal(16777216.0#, valbin4(F, 4))
        Assert.Equal(-6, ByteSign(250))
        Assert.Equal("0200", InttoHex(512))
        Assert.Equal(&H3A0, valhex4("03A0"))
    End Sub

    <Fact>
    Public Sub CRC16ByteIsCcittAndCRC16ValAgrees()
        ' The seeds the comments give (6372 for "Prst", 834 for "PrsI") are no CRC-16 of their
        ' headers, so the algorithm is checked against the CRC-16/CCITT check value instead.
        Dim C As Integer = &HFFFF
        Dim L As Long = &HFFFF
        For Each B As Byte In System.Text.Encoding.ASCII.GetBytes("123456789")
            CRC16Byte(B, C)
            CRC16Val(B, L)
        Next
        Assert.Equal(&H29B1, C)
        Assert.Equal(CLng(C), L)
    End Sub

    <Fact>
    Public Sub PresetsSitFiveToASegmentBeforeItsChecksum()
        Assert.Equal(0S, PStart(1))
        Assert.Equal(204S, PStart(5))
        Assert.Equal(256S, PStart(6))
        Assert.Equal(3584S, PStart(71))
        Assert.Equal(3840S, PStart(76))
    End Sub

    <Fact>
    Public Sub NextSlaveAndCountSlavesFollowTheBitmap()
        Try
            MainForm.SlavesFound(0) = 6 ' channels 1 and 2
            Assert.Equal(2S, MainForm.CountSlaves())
            Assert.Equal(1S, MainForm.NextSlave(0, True))
            Assert.Equal(2S, MainForm.NextSlave(1, True))
            Assert.Equal(0S, MainForm.NextSlave(2, True))
            Assert.Equal(1S, MainForm.NextSlave(2, False))
            MainForm.SlavesFound(0) = 0
            Assert.Equal(0S, MainForm.CountSlaves())
            Assert.Equal(0S, MainForm.NextSlave(0, False))
        Finally
            MainForm.SlavesFound(0) = 0
        End Try
    End Sub

End Class
