' The discharge script's lines, as ReadLine reads them and SecLoop counts them through.
Public Class ScriptTests

    ' A step may last up to 999999 seconds, past a Short's 32767.
    <Fact>
    Public Sub StepLongerThan32767SecondsReadsAndCountsOn()
        Using s As New Script
            s.ST.Text = "1.6A;40000"
            Dim Amps As Single, Sec As Integer
            Assert.Equal(2S, s.ReadLine(Amps, Sec))
            Assert.Equal(40000, Sec)
            s.SetSec = Sec : s.SecCNT = 32767
            s.SecLoop()
            Assert.Equal(32768, s.SecCNT)
        End Using
    End Sub

End Class
