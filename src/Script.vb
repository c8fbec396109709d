Public Class Script
    Public LineNum As Short, SecCNT As Integer
    Public SetSec As Integer
    ''' <summary>
    ''' SetAmps is the current line's current; LastSetAmps keeps the last value above zero for the
    ''' line display.
    ''' </summary>
    Public SetAmps, LastSetAmps As Single
    Public EndofTest As Boolean

    Private Sub Script_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetSec = 0 : SetAmps = 0 : LastSetAmps = 0
        EndofTest = False
    End Sub

    Public Sub NextCycle()
        Dim EndLine, CNT1 As Short
        Dim NSec As Integer
        Dim NAmps As Single
        If Not EndofTest Then
            ' Zeroing SetSec makes the next SecLoop advance at once, to the line after the
            ' ENDCYCLE found below.
            SetAmps = 0 : LastSetAmps = 0 : SetSec = 0 : SecCNT = 1
            EndLine = LineNum
            'Find next ENDCYCLE
            For CNT1 = 1 To 100
                LineNum = LineNum + 1
                If ReadLine(NAmps, NSec) = 3 Then CNT1 = 102
            Next
            If CNT1 = 101 Then LineNum = EndLine
        End If
        ClearBut.Enabled = (ErrorOUT.Text <> "")
        AmpsOUT.Text = Format(SetAmps, "0.000") & "A"
        OneSecond.Checked = (NSec <> 9999)
        SecOUT.Text = Format(SecCNT, "0") & " Sec"
        LineOUT.Text = "Line = " & Format(LineNum, "0") & " (" & Format(LastSetAmps, "0.0") & "A)"
    End Sub
    Public Sub SecLoop()
        Dim CNT1, CNT2, CycVal, InVal, CNT3, NSec As Short
        If EndofTest Then
            SetAmps = 0 : LastSetAmps = 0 : SetSec = 0
        Else
            SecCNT = SecCNT + 1
            ' SetSec below 1 (after a reset, an ENDCYCLE jump or an error) forces an advance on
            ' this call.
            If SecCNT > SetSec Or SetSec < 1 Then
                SecCNT = 1
                For CNT1 = 1 To 10
                    LineNum = LineNum + 1
                    CycVal = ReadLine(SetAmps, SetSec)
                    Select Case CycVal
                        Case 1
                            LineNum = 0
                        Case 2
                            CNT1 = 12
                        Case 3
                            If LineNum = 1 Then
                                ErrorOUT.Text = "ERROR:  Infinite ENDCYCLE" : CNT1 = 12
                            Else
                                'Find last ENDCYCLE or first line
                                For CNT2 = 1 To LineNum
                                    LineNum = LineNum - 1
                                    InVal = ReadLine(SetAmps, SetSec)
                                    If InVal = 3 Or LineNum = 1 Then
                                        If LineNum = 1 Then LineNum = 0
                                        Exit For
                                    End If
                                Next
                            End If
                        Case 4
                            CNT1 = 12
                            EndofTest = True
                            MsgBox("Discharge Script Completed.", MsgBoxStyle.Information, "Charger 6S")
                        Case 99
                            ' ReadLine has already written the bad values through ByRef, so they
                            ' are zeroed before the loop tries the next line.
                            SetAmps = 0 : LastSetAmps = 0 : SetSec = 0
                    End Select
                Next
                If CNT1 = 11 Then ErrorOUT.Text = "ERROR: Too many blank lines"
            End If
        End If
        ClearBut.Enabled = (ErrorOUT.Text <> "")
        AmpsOUT.Text = Format(SetAmps, "0.000") & "A"
        SecOUT.Text = Format(SecCNT, "0") & " Sec"
        OneSecond.Checked = (SetSec <> 9999)
        If SetAmps > 0 Then LastSetAmps = SetAmps
        LineOUT.Text = "Line = " & Format(LineNum, "0") & " (" & Format(LastSetAmps, "0.0") & "A)"
    End Sub
    ''' <summary>
    ''' Return codes are 0 for a blank line, 1 for no such line, 2 for a valid "amps;sec" line, 3
    ''' for ENDCYCLE, 4 for ENDTEST, and 99 for an invalid line with ErrorOUT set.
    ''' </summary>
    Public Function ReadLine(ByRef Amps As Single, ByRef Sec As Integer) As Short
        Dim Temp1, LType, SLine, ELine As Short
        Dim Temp2 As String
        Dim LetLine As Char
        LType = 1 : SLine = 1 : ReadLine = 0
        If LineNum > 1 Then
            For Temp1 = 1 To Len(ST.Text)
                LetLine = Mid(ST.Text, Temp1, 1)
                If LetLine = Chr(13) Then LType = LType + 1
                If LType = LineNum Then SLine = Temp1 + 2 : Temp1 = Len(ST.Text) + 1
                If Temp1 = Len(ST.Text) Then ReadLine = 1
            Next
            ' SLine still 1 means line LineNum was never reached.
            If SLine = 1 Then ReadLine = 1
        End If

        If ReadLine = 0 Then
            Temp2 = "" : ELine = 0
            For Temp1 = SLine To Len(ST.Text)
                LetLine = Mid(ST.Text, Temp1, 1)
                ' ELine is the position of the last ';' counted from the line start. For "2.5;60"
                ' it is 4, so "2.5" becomes amps and "60" becomes seconds.
                If LetLine = ";" Then ELine = Temp1 - SLine + 1
                If LetLine = Chr(13) Or Temp1 = Len(ST.Text) Then
                    ' Steps back so the CR is not copied into Temp2; the text's last line has no
                    ' CR and is copied whole.
                    If LetLine = Chr(13) Then Temp1 = Temp1 - 1
                    Temp2 = UCase(Mid(ST.Text, SLine, Temp1 - SLine + 1))
                    Temp1 = Len(ST.Text) + 1
                End If
            Next
            Select Case True
                Case (Trim(Temp2) = "")
                    ReadLine = 0
                Case (Trim(Temp2) = "ENDCYCLE")
                    ReadLine = 3
                Case (Trim(Temp2) = "ENDTEST")
                    ReadLine = 4
                ' Below 2 covers no ';' at all and a ';' as the first character, which leaves no
                ' amps text.
                Case (ELine < 2)
                    ReadLine = 99 : ErrorOUT.Text = "ERROR: Line " & Format(LineNum, "0") & " missing a ;"
                Case True
                    ' Amps and Sec are written before the range checks, so the caller holds them
                    ' even when 99 is returned.
                    Amps = RVal(Mid(Temp2, 1, ELine - 1))
                    Sec = Math.Round(RVal(Mid(Temp2, ELine + 1)))
                    ReadLine = 2
                    Select Case True
                        Case (Amps < 0)
                            ReadLine = 99 : ErrorOUT.Text = "ERROR: Line " & Format(LineNum, "0") & " negative amps"
                        Case (Amps > 200)
                            ReadLine = 99 : ErrorOUT.Text = "ERROR: Line " & Format(LineNum, "0") & " amps > 200"
                        Case (Sec < 0)
                            ReadLine = 99 : ErrorOUT.Text = "ERROR: Line " & Format(LineNum, "0") & " negative sec"
                        Case (Sec = 0)
                            ReadLine = 99 : ErrorOUT.Text = "ERROR: Line " & Format(LineNum, "0") & " zero sec"
                        Case (Sec > 999999)
                            ReadLine = 99 : ErrorOUT.Text = "ERROR: Line " & Format(LineNum, "0") & " sec > 99,9999"
                    End Select
            End Select
        End If
    End Function

    Private Sub ClearBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearBut.Click
        ErrorOUT.Text = "" : ClearBut.Enabled = False
    End Sub

    Private Sub ResetTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetTest.Click
        If MsgBox("Reset Script to Line 1?", MsgBoxStyle.YesNo, "Charger 6S") = MsgBoxResult.Yes Then
            LineNum = 0 : SetAmps = 0 : LastSetAmps = 0 : SetSec = 0 : SecCNT = 0
            ErrorOUT.Text = "" : EndofTest = False
            ClearBut.Enabled = (ErrorOUT.Text <> "")
            AmpsOUT.Text = Format(SetAmps, "0.000") & "A"
            SecOUT.Text = Format(SecCNT, "0") & " Sec"
            LineOUT.Text = "Line = " & Format(LineNum, "0") & " (" & Format(LastSetAmps, "0.0") & "A)"
        End If
    End Sub
End Class
