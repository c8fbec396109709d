' Extends the main form with a CRC-32 checksum helper and menu handlers. The nested Crc32 class
' fills its lookup table once in its shared constructor, so that ComputeChecksum needs only one
' table lookup per byte. Each help handler opens the shared help file at a fixed page in an
' external PDF viewer, and shows a message box if launching the viewer throws. The two toggle
' handlers flip their check mark, store the new state as a "True" or "False" string in the
' "config" section under RegTitle, and then call GraphsWin.ShowGraphs. A link handler shows a
' fixed warning about firmware compatibility.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Computes the reflected CRC-32 that uses the polynomial EDB88320.
    ''' </summary>
    Public Class Crc32
        ' Reversed polynomial lookup table
        Shared table() As UInt32
        ''' <summary>
        ''' Runs once before the class is first used, so the table is always filled before any call
        ''' to ComputeChecksum.
        ''' </summary>
        Shared Sub New()
            Dim poly As UInt32 = &HEDB88320UI
            ReDim table(0 To 255)
            Dim temp As UInt32 = 0
            For i As UInt32 = 0UI To table.Length - 1
                temp = i
                ' Eight shifts handle one bit each. For example, i = 128 shifts to 1 over seven
                ' steps, and the eighth step XORs in the polynomial, so table(128) = &HEDB88320,
                ' while table(0) stays 0.
                For j As Integer = 8 To 1 Step -1
                    If ((temp And 1) = 1) Then
                        temp = (temp >> 1) Xor poly
                    Else
                        temp >>= 1
                    End If
                Next
                table(i) = temp
            Next
        End Sub

        Public Shared Function ComputeChecksum(ByVal bytes() As Byte) As Long
            ' Starts with all bits set, so leading zero bytes still change the result.
            Dim crc As UInt32 = UInt32.MaxValue
            For i As Integer = 0 To bytes.Length - 1
                ' The low byte of the running CRC, XORed with the input byte, selects the table
                ' entry, which is always in the range 0 to 255.
                Dim index As Byte = CType(((crc And &HFF) Xor bytes(i)), Byte)
                crc = ((crc >> 8) Xor table(index))
            Next
            ' The final inversion means that an empty array returns 0. The result is widened to
            ' Long, so it is never negative.
            Return (Not (crc)) And UInt32.MaxValue
        End Function

    End Class

    Private Sub HelpSupply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpSupply.Click
        Try
            ' Starts the viewer with /n /a, a quoted open-parameters string that selects the page,
            ' zoom and bookmark pane, and then the quoted help file path. Only the page number
            ' differs between these handlers.
            System.Diagnostics.Process.Start("AcroRd32.exe", Chr(47) & "n" & Chr(47) & "a" & Chr(32) & Chr(34) & "page=43&zoom=100&navpanes=1&pagemode=Bookmarks" & Chr(34) & Chr(32) & Chr(34) & helpfile & Chr(34))
        Catch ex As Exception
            ' Any exception from the launch, such as a missing viewer, ends up here.
            MsgBox("Acrobat viewer is required to view the help file,", vbInformation, Title)
        End Try
    End Sub

    Private Sub HelpFirmware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpFirmware.Click
        Try
            System.Diagnostics.Process.Start("AcroRd32.exe", Chr(47) & "n" & Chr(47) & "a" & Chr(32) & Chr(34) & "page=45&zoom=100&navpanes=1&pagemode=Bookmarks" & Chr(34) & Chr(32) & Chr(34) & helpfile & Chr(34))
        Catch ex As Exception
            MsgBox("Acrobat viewer is required to view the help file,", vbInformation, Title)
        End Try
    End Sub
    Private Sub HelpOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpOptions.Click
        Try
            System.Diagnostics.Process.Start("AcroRd32.exe", Chr(47) & "n" & Chr(47) & "a" & Chr(32) & Chr(34) & "page=47&zoom=100&navpanes=1&pagemode=Bookmarks" & Chr(34) & Chr(32) & Chr(34) & helpfile & Chr(34))
        Catch ex As Exception
            MsgBox("Acrobat viewer is required to view the help file,", vbInformation, Title)
        End Try
    End Sub

    Private Sub HelpPresets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpPresets.Click
        Try
            System.Diagnostics.Process.Start("AcroRd32.exe", Chr(47) & "n" & Chr(47) & "a" & Chr(32) & Chr(34) & "page=49&zoom=100&navpanes=1&pagemode=Bookmarks" & Chr(34) & Chr(32) & Chr(34) & helpfile & Chr(34))
        Catch ex As Exception
            MsgBox("Acrobat viewer is required to view the help file,", vbInformation, Title)
        End Try
    End Sub

    Private Sub HelpErrors_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpErrors.Click
        Try
            System.Diagnostics.Process.Start("AcroRd32.exe", Chr(47) & "n" & Chr(47) & "a" & Chr(32) & Chr(34) & "page=52&zoom=100&navpanes=1&pagemode=Bookmarks" & Chr(34) & Chr(32) & Chr(34) & helpfile & Chr(34))
        Catch ex As Exception
            MsgBox("Acrobat viewer is required to view the help file,", vbInformation, Title)
        End Try
    End Sub

    Private Sub DisableGraphing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableGraphing.Click

        ' The check mark is flipped in code here, so the saved value always matches the state that
        ' is shown.
        DisableGraphing.Checked = Not DisableGraphing.Checked
        If DisableGraphing.Checked Then
            SaveSetting(RegTitle, "config", "Disable Graphing", "True")
            MsgBox("All Graphing will be disabled until this check box is unchecked.", vbInformation, Title)
        Else
            SaveSetting(RegTitle, "config", "Disable Graphing", "False")
        End If
        ' Called after the setting is saved, in both branches.
        GraphsWin.ShowGraphs()

    End Sub

    Private Sub DisableCompression_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableCompression.Click
        DisableCompression.Checked = Not DisableCompression.Checked
        If DisableCompression.Checked Then
            SaveSetting(RegTitle, "config", "Disable Compression", "True")
            ' This message appears only when compression is turned off.
            MsgBox("Data Files larger than 10,000 lines are allowed.", vbInformation, Title)
        Else
            SaveSetting(RegTitle, "config", "Disable Compression", "False")
        End If
        GraphsWin.ShowGraphs()
    End Sub

    Private Sub FatboyWarning_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles FatboyWarning.LinkClicked
        MsgBox("Please be advised, if you own the Turnigy FATBOY 8 charger, do not attempt to update the firmware of  your device to Revolectrix PowerLab 8 firmware.  Attempting to do so will render the FATBOY 8 inoperable.  The only way to recover the original firmware will be to run the Turnigy FATBOY 8 Firmware Update Utility.", vbInformation, Title)

    End Sub

End Class
