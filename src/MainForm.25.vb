' Handles file compression, menus, help links, a timed tech-support log, and a set of serial
' commands to an attached controller. Most commands build a six-byte frame of four header bytes
' plus a high and a low payload byte. They feed the payload bytes to CRC16Byte starting from 443,
' write the frame on SerialPort1 up to three times, and accept the reply once its last two bytes
' equal that value. The text commands instead compare the reply with an expected echo string.
' Every command raises CommandBusy for its whole duration and lowers it afterward. CompressXML
' writes the gzip trailer that UnCompressXML later reads to size its buffer.
Option Strict Off
Option Explicit On

Imports System.Diagnostics
Imports System.Windows.Forms
Imports System.IO
Imports System.IO.Ports
Imports VB = Microsoft.VisualBasic
Imports System.Xml.Serialization
Imports System.Data 'To be able to use the DataTable object
Imports System.IO.Compression


Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region "Main Form Code"

    ''' <summary>
    ''' Decompresses a gzip file into destinationFile and reports failure through the ByRef Abort
    ''' flag. If the caller passes Abort as True, only the delete and the close attempts run.
    ''' </summary>
    Public Sub UnCompressXML(ByVal sourceFile As String, ByVal destinationFile As String, ByRef Abort As Boolean)
        Dim strmOriginalFile As FileStream = Nothing
        Dim strmNewFile As FileStream = Nothing
        Dim buffer As Byte()
        Dim Gzip As GZipStream = Nothing
        Dim bufferSize As Integer
        Dim BytesRead As Integer
        Dim TotalBytesRead As Integer
        Dim ByteArray() As Byte
        Dim StoredLength As Integer
        Dim Position As Integer
        Dim strmWrite As FileStream = Nothing

        ' A missing source only sets Abort; no message is shown for this case.
        If (File.Exists(sourceFile) = False) Then
            Abort = True
        End If

        ' Will overwite if previous destination file exists
        Try
            ' The destination is deleted before any check, so it is gone even when decompression
            ' later fails.
            File.Delete(destinationFile)
        Catch ex As Exception
            'No file to delete yet
        End Try

        If (Not Abort) Then
            Try
                strmOriginalFile = New FileStream(sourceFile, FileMode.Open)
                ' leaveOpen is True, so closing Gzip does not close strmOriginalFile; that stream
                ' is closed on its own below.
                Gzip = New GZipStream(strmOriginalFile, CompressionMode.Decompress, True)

                buffer = New Byte(4) {}


                ' ***********************************************************
                ' READ THE LENGTH OF THE ORGINAL STREAM.  ALLOWS DOUBLE CHECKING
                ' AND SPACE ALLOCATION.
                If (strmOriginalFile.Length < 4) Then
                    ' A file shorter than 4 bytes cannot hold a length trailer; -1 makes the range
                    ' check below reject it.
                    StoredLength = -1
                Else
                    ' In the gzip format the last four bytes hold the uncompressed size modulo
                    ' 2^32, little-endian. The position is reset to 0 afterward so the
                    ' decompressor starts at the header.
                    Position = strmOriginalFile.Length - 4
                    strmOriginalFile.Position = Position
                    strmOriginalFile.Read(buffer, 0, 4)
                    strmOriginalFile.Position = 0
                    ' BitConverter uses the machine's byte order, which matches the gzip trailer
                    ' on little-endian machines.
                    StoredLength = BitConverter.ToInt32(buffer, 0)
                End If

                ' Sizes outside 0 to 100,000,000 bytes are treated as a damaged file before any
                ' memory is allocated.
                If (StoredLength < 0 OrElse StoredLength > 100000000) Then
                    Abort = True
                    MsgBox("Could not open the graph.", MsgBoxStyle.Information, Title)
                End If

                If (Not Abort) Then
                    ' ReDim sets the upper bound, so the array holds StoredLength + 101 bytes; for
                    ' a stored length of 1000 that is 1101 bytes.
                    ReDim ByteArray(StoredLength + 100) 'Adding some padding.  Probably not necessary.

                    bufferSize = 100
                    TotalBytesRead = 0

                    Do While (True)
                        ' Filling the whole array before Read returns 0 means the data is larger
                        ' than the trailer claimed, so it is treated as an error. With 1101 bytes
                        ' and real data of 1000, the loop reads ten 100-byte chunks, then gets 0
                        ' and exits normally.
                        If (TotalBytesRead >= ByteArray.Length) Then
                            Abort = True
                            MsgBox("Could not open the graph.", MsgBoxStyle.Information, Title)
                            Exit Do
                        End If
                        ' Math.Min keeps each read inside the array once fewer than 100 bytes of
                        ' room remain.
                        BytesRead = Gzip.Read(ByteArray, TotalBytesRead, Math.Min(bufferSize, ByteArray.Length - TotalBytesRead))
                        If (BytesRead = 0) Then
                            Exit Do
                        End If
                        TotalBytesRead = TotalBytesRead + BytesRead
                    Loop

                    If (Not Abort) Then
                        strmWrite = New FileStream(destinationFile, FileMode.Create)
                        ' Only TotalBytesRead bytes are written, so the padding never reaches the
                        ' output file.
                        strmWrite.Write(ByteArray, 0, TotalBytesRead)
                        strmWrite.Flush()
                    End If
                End If

            Catch ex As Exception
                Abort = True
                MessageBox.Show(ex.Message, "An Error occured during decompression", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' Close the files.
        Try
            ' Each close has its own Try, so a stream that was never opened throws on Nothing and
            ' is skipped without stopping the remaining closes.
            strmOriginalFile.Close()
        Catch ex As Exception
            'No stream open yet
        End Try

        Try
            Gzip.Close()
        Catch ex As Exception
            'No stream open yet
        End Try

        Try
            strmWrite.Close()
        Catch ex As Exception
            'No stream open yet
        End Try
    End Sub
    ''' <summary>
    ''' Compresses SFile into DestFile with gzip, reading the whole source into memory first;
    ''' failures set the ByRef Abort flag and show the error text.
    ''' </summary>
    Public Shared Sub CompressXML(ByVal SFile As String, ByVal DestFile As String, ByRef Abort As Boolean)
        Dim SourceStream As FileStream = Nothing
        Dim DestinStream As FileStream = Nothing
        Dim Gzip As GZipStream
        Dim Buff() As Byte 'Byte array to store bytes from SourceStream object.

        ' Ensure that the target does not exist.
        Try
            ' Any earlier destination is removed first, so File.Create below starts from an empty
            ' file.
            File.Delete(DestFile)
        Catch ex As Exception
            'No file to delete yet
        End Try

        Try
            'Initialize the source and destination streams.
            SourceStream = File.OpenRead(SFile)
            ' If either open fails, Abort is set and the compression block below is skipped.
            DestinStream = File.Create(DestFile)
        Catch ex As Exception
            Abort = True
            MsgBox(ex.Message, MsgBoxStyle.Information, MainForm.Title)
        End Try

        If (Not Abort) Then
            Try
                ' An empty source gives ReDim Buff(-1), a zero-length array. A source longer than
                ' Integer range makes CInt throw, which is caught below and sets Abort.
                ReDim Buff(CInt(SourceStream.Length) - 1) 'Destination byte array of same size as Source.
                SourceStream.Read(Buff, 0, Buff.Length) '"Place" source bytes in array.
                Gzip = New GZipStream(DestinStream, CompressionMode.Compress)
                ' Disposing Gzip at End Using writes the gzip trailer that UnCompressXML reads. It
                ' also closes DestinStream, because leaveOpen was not passed.
                Using Gzip 'Wrap action in a "Using" statement...
                    Gzip.Write(Buff, 0, Buff.Length) 'Compress/write source stream byte array to destination stream.
                End Using

            Catch ex As Exception
                Abort = True
                MsgBox(ex.Message, MsgBoxStyle.Information, MainForm.Title)
            End Try
        End If

        Try
            ' SourceStream stays Nothing if File.OpenRead failed; the resulting exception is
            ' swallowed here.
            SourceStream.Close()

        Catch ex As Exception
            'No stream open yet
        End Try
        Try
            DestinStream.Close()
        Catch ex As Exception
            'No stream open yet
        End Try
    End Sub
#End Region

    'Popup menus
#Region "Menus"

    Private Sub ViewGraphs_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewGraphs.Click
        GraphsWin.Show()
        GraphsWin.WindowState = FormWindowState.Normal
        GraphsWin.BringToFront()
        ' The window is shown and restored to Normal before ShowGraphs runs, so a minimized or
        ' hidden graph window becomes visible first.
        GraphsWin.ShowGraphs()
    End Sub
    Private Sub FileExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileExit.Click
        Me.Close()
    End Sub

#End Region

    Private Sub FilePrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilePrint.Click
        Dim T As String
        ' Nothing is printed here; the handler only tells the user the two ways to print.
        T = "There are 2 ways to print."
        T = T & vbNewLine
        T = T & vbNewLine & "1)  Select View/Graphs and then File/Print"
        T = T & vbNewLine & "2)  Hold the Alt Key and press the Prt SC key."
        T = T & vbNewLine & "     Then go to a program such as Word and"
        T = T & vbNewLine & "     select Edit/Paste."
        MsgBox(T, MsgBoxStyle.Information, Me.Title)
        Exit Sub

    End Sub

#Region "Next Gen Commands"


    Private Sub SlaveModeBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlaveModeBut.Click
        SlaveMode()
    End Sub
    Private Sub ResetBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetBut.Click
        ResetCharger()
    End Sub
    Private Sub BP12But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BP12But.Click
        ' Each button sends one pair of sliders with the odd number of the pair. SetBP puts the
        ' second slider's value first in the frame.
        SetBP(BPPWM1.Value, BPPWM2.Value, 1)
    End Sub
    Private Sub BP34But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BP34But.Click
        SetBP(BPPWM3.Value, BPPWM4.Value, 3)
    End Sub
    Private Sub BP56But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BP56But.Click
        SetBP(BPPWM5.Value, BPPWM6.Value, 5)
    End Sub
    Private Sub BP78But_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BP78But.Click
        SetBP(BPPWM7.Value, BPPWM8.Value, 7)
    End Sub
    Private Sub PWMBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PWMBut.Click
        'Send PWM Value to BP
        Dim Flag As Boolean
        Flag = True

        ' Flag is True, so this test matches when ShuntSwitch(0) reads False, and the PWM is never
        ' sent in that case.
        If Flag = Not ShuntSwitch(0) Then
            MsgBox("The Shunt FET is not on.", MsgBoxStyle.Information, Me.Title)
            Exit Sub
        End If

        If Flag = Not CHGEnable(0) Then
            MsgBox("ChgEnable is not on.", MsgBoxStyle.Information, Me.Title)
            Exit Sub
        End If

        ' Flag is never changed, so this runs whenever both checks above pass.
        If Flag = True Then
            SetPWM(ManualPWM.Value)
        End If


    End Sub
    Private Sub DSCHPWMBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DSCHPWMBut.Click
        'Send DSCH PWM Value to BP
        Dim Flag As Boolean
        Flag = True

        ' Same gating as PWMBut_Click, but the second check uses DschEnable(0) instead of
        ' CHGEnable(0).
        If Flag = Not ShuntSwitch(0) Then
            MsgBox("The Shunt FET is not on.", MsgBoxStyle.Information, Me.Title)
            Exit Sub
        End If

        If Flag = Not DschEnable(0) Then
            MsgBox("DschEnable is not on.", MsgBoxStyle.Information, Me.Title)
            Exit Sub
        End If

        If Flag = True Then
            SetDSCHPWM(ManualDSCHPWM.Value)
        End If

    End Sub
    Private Sub CellsBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellsBut.Click
        SetCells(SetCh1Cells.Value)
    End Sub
    Private Sub FlagsBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlagsBut.Click
        Call SetRXStatus() 'Commands the RX code to update.  5ms
    End Sub
    Private Sub EndBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndBut.Click
        EndCharge()
    End Sub


    ''' <summary>
    ''' Sends the form's checkbox states as a 16-bit flag word in a six-byte frame and retries until
    ''' the reply carries the matching check value.
    ''' </summary>
    Private Sub SetRXStatus()
        'CalX Set the Status Flag 
        '
        'The Flag bits Control the AVR code. 
        'Bit 06 = ChgEnable
        'Bit 07 = BPEnable
        'Bit 08 = UseNodes
        'Bit 09 = DSCH Mode
        'Bit 10 = AmpsLowRange
        'Bit 11 = DSCHRange
        Dim BufPnt As Int16
        Dim RcvBuf(100) As Byte
        Dim TxBuf(100) As Byte
        Dim Output As Int32
        Dim BinOutput(16) As Boolean
        Dim S1 As Int32
        Dim S2 As Int32
        Dim S3 As Int32

        CommandBusy = True
        Dim R1 As Int16
        If (SerialPort1.IsOpen = True) Then
            ' Every bit is cleared before the checkboxes are copied in. Bits 2, 3, 9 and 12–15
            ' therefore always go out as False, and index 16 is never set.
            BinOutput(0) = False
            BinOutput(1) = False
            BinOutput(2) = False
            BinOutput(3) = False
            BinOutput(4) = False
            BinOutput(5) = False
            BinOutput(6) = False
            BinOutput(7) = False
            BinOutput(8) = False
            BinOutput(9) = False
            BinOutput(10) = False
            BinOutput(11) = False
            BinOutput(12) = False
            BinOutput(13) = False
            BinOutput(14) = False
            BinOutput(15) = False


            BinOutput(0) = CheckShuntFET.Checked
            BinOutput(1) = CheckDschEnable.Checked
            BinOutput(4) = CheckRegenEnable.Checked
            BinOutput(5) = CheckFastAVG.Checked
            BinOutput(6) = CheckChgEnable.Checked
            BinOutput(7) = CheckBPEnable.Checked
            BinOutput(8) = CheckUseNodes.Checked
            BinOutput(10) = CheckAmpsLowRange.Checked
            BinOutput(11) = CheckAmpsDschRange.Checked
            'BinOutput(12) - Not used. AVR code Runs on 4MhZ Internal Clock
            'BinOutput(13) - Not used.  Flag controlled by the AVR code
            'BinOutput(14) - Not used.  Spare non volotile memory.
            'BinOutput(15) - Not used.  Spare non volotile memory.

            For BufPnt = 0 To 100
                TxBuf(BufPnt) = 0
            Next BufPnt
            ' The first three header bytes are the same in every binary frame here; only byte 3
            ' changes per command.
            TxBuf(0) = &H43
            TxBuf(1) = &H61
            TxBuf(2) = &H6C
            TxBuf(3) = &H58
            ' Each frame command seeds the check value with 443 before passing the two payload
            ' bytes through CRC16Byte.
            Output = 443
            S1 = bintoint(BinOutput)
            ' The word is split high byte first; for S1 = 449, S2 = 1 and S3 = 193.
            S2 = VB.Int(S1 / 256)
            S3 = S1 - S2 * 256
            TxBuf(4) = S2
            Call CRC16Byte(S2, Output)
            TxBuf(5) = S3
            Call CRC16Byte(S3, Output)

            ' Setting R1 to 9 on a match ends the loop early. After a first-pass success, Next
            ' moves R1 to 10, which is past 3.
            For R1 = 1 To 3 'Try to write 3 times, not an even multiple of 3 will result in an error
                Try
                    Call RXThresholdNum(8) '8 rx bytes
                    SerialPort1.Write(TxBuf, 0, 6)
                Catch ex As Exception
                End Try
                Call WaitRXData(10) 'Wait until 8 RX bytes are received
                ' Clearing the buffer before each read means a failed or short read cannot match
                ' on bytes left from an earlier attempt.
                For BufPnt = 0 To 10
                    RcvBuf(BufPnt) = 0
                Next BufPnt
                Try
                    SerialPort1.Read(RcvBuf, 0, 8) '8 rx bytes
                Catch ex As Exception
                End Try
                ' Reply bytes 6 and 7 are joined high byte first. For example, 0x12 and 0x34 give
                ' 4660, which must equal Output.
                If RcvBuf(6) * 256 + RcvBuf(7) = Output Then R1 = 9
            Next R1

        End If

        CommandBusy = False
        Exit Sub
    End Sub

    ''' <summary>
    ''' Sends a flag word with only bit 3 set, using the same frame and retry scheme as SetRXStatus.
    ''' </summary>
    Private Sub EndCharge()
        'CalX Set the Status Flag 
        '
        'The Flag bits Control the AVR code. 
        'Bit 06 = ChgEnable
        'Bit 07 = BPEnable
        'Bit 08 = UseNodes
        'Bit 09 = DSCH Mode
        'Bit 10 = AmpsLowRange
        'Bit 11 = DSCHRange
        Dim BufPnt As Int16
        Dim RcvBuf(100) As Byte
        Dim TxBuf(100) As Byte
        Dim Output As Int32
        Dim BinOutput(16) As Boolean
        Dim S1 As Int32
        Dim S2 As Int32
        Dim S3 As Int32

        CommandBusy = True
        Dim R1 As Int16
        If (SerialPort1.IsOpen = True) Then
            ' The value loaded from RxStatus(0) is overwritten by the clears below, so the word
            ' sent does not depend on it.
            BinOutput = Inttobin(RxStatus(0)) 'Get the current setting
            BinOutput(0) = False
            BinOutput(1) = False
            BinOutput(2) = False
            BinOutput(3) = False
            BinOutput(4) = False
            BinOutput(5) = False
            BinOutput(6) = False
            BinOutput(7) = False
            BinOutput(8) = False
            BinOutput(9) = False
            BinOutput(10) = False
            BinOutput(11) = False
            BinOutput(12) = False
            BinOutput(13) = False
            BinOutput(14) = False
            BinOutput(15) = False
            BinOutput(3) = True '1 = end charge command current end charge settings

            For BufPnt = 0 To 100
                TxBuf(BufPnt) = 0
            Next BufPnt
            TxBuf(0) = &H43
            TxBuf(1) = &H61
            TxBuf(2) = &H6C
            TxBuf(3) = &H58
            Output = 443
            S1 = bintoint(BinOutput)
            S2 = VB.Int(S1 / 256)
            S3 = S1 - S2 * 256
            TxBuf(4) = S2
            Call CRC16Byte(S2, Output)
            TxBuf(5) = S3
            Call CRC16Byte(S3, Output)

            For R1 = 1 To 3 'Try to write 3 times, not an even multiple of 3 will result in an error
                Try
                    Call RXThresholdNum(8) '8 rx bytes
                    SerialPort1.Write(TxBuf, 0, 6)
                Catch ex As Exception
                End Try
                Call WaitRXData(10) 'Wait until 8 RX bytes are received
                For BufPnt = 0 To 10
                    RcvBuf(BufPnt) = 0
                Next BufPnt
                Try
                    SerialPort1.Read(RcvBuf, 0, 8) '8 rx bytes
                Catch ex As Exception
                End Try
                If RcvBuf(6) * 256 + RcvBuf(7) = Output Then R1 = 9
            Next R1

        End If

        CommandBusy = False
        Exit Sub
    End Sub
    ''' <summary>
    ''' Sends the cell count as text and accepts a 7-byte reply whose bytes 5 and 6 equal the check
    ''' value, with up to 8 attempts.
    ''' </summary>
    Private Sub SetCells(ByVal S As Int16)
        'Change cell count in code
        Dim A1 As Int16
        Dim A2 As Int16
        Dim RcvBuf(100) As Byte
        Dim RxLen = 7
        CommandBusy = True
        Dim Output As Int32
        ' This command seeds the check value with &H4212 rather than 443, and only the count
        ' itself goes through CRC16Byte.
        Output = &H4212
        Call CRC16Byte(S, Output)
        If (SerialPort1.IsOpen = True) Then
            For A1 = 1 To 8
                Try
                    Call RXThresholdNum(7) '7 rx bytes
                    ' The count is written without padding; for S = 5 the port receives "Cals"
                    ' followed by "5".
                    SerialPort1.Write("Cals" + Format(S, "0"))
                Catch ex As Exception
                End Try
                'DE.DE               5 cells written
                Call WaitRXData(10)
                For A2 = 0 To 10
                    RcvBuf(A2) = 0
                Next A2
                Try
                    SerialPort1.Read(RcvBuf, 0, RxLen)
                Catch ex As Exception
                End Try

                ' A match sets A1 to 9, which ends the 1-to-8 loop at the next step.
                If RcvBuf(5) * 256 + RcvBuf(6) = Output Then
                    A1 = 9
                    A2 = 70
                End If
            Next A1
        End If

        CommandBusy = False

    End Sub
    ''' <summary>
    ''' Sends a 16-bit PWM value in a frame whose byte 3 differs from the status and discharge
    ''' frames. P must be non-negative so that both parts fit in a byte.
    ''' </summary>
    Private Sub SetPWM(ByVal P As Int16)
        Dim H1 As Int32
        Dim H2 As Int32
        Dim R1 As Int16
        Dim BufPnt As Int16
        Dim RcvBuf(100) As Byte
        Dim TxBuf(100) As Byte
        Dim Output As Int32
        CommandBusy = True
        If (SerialPort1.IsOpen = True) Then
            For BufPnt = 0 To 100
                TxBuf(BufPnt) = 0
            Next BufPnt
            TxBuf(0) = &H43
            TxBuf(1) = &H61
            TxBuf(2) = &H6C
            TxBuf(3) = &H50
            Output = 443
            ' For P = 300, H1 = 1 and H2 = 300 − 256 = 44.
            H1 = Int(P / 256)
            H2 = P - H1 * 256
            TxBuf(4) = H1
            Call CRC16Byte(H1, Output)
            TxBuf(5) = H2
            Call CRC16Byte(H2, Output)

            For R1 = 1 To 3 'Try to write 3 times, not an even multiple of 3 will result in an error
                Try
                    Call RXThresholdNum(8) '8 rx bytes
                    SerialPort1.Write(TxBuf, 0, 6)
                Catch ex As Exception
                End Try
                Call WaitRXData(10) 'Wait until 8 RX bytes are received
                For BufPnt = 0 To 10
                    RcvBuf(BufPnt) = 0
                Next BufPnt
                Try
                    SerialPort1.Read(RcvBuf, 0, 8) '8 rx bytes
                Catch ex As Exception
                End Try
                If RcvBuf(6) * 256 + RcvBuf(7) = Output Then R1 = 9
            Next R1
        End If

        CommandBusy = False
        Exit Sub
    End Sub
    ''' <summary>
    ''' Same frame and retry as SetPWM; only header byte 3 differs, so the controller can tell the
    ''' two commands apart.
    ''' </summary>
    Private Sub SetDSCHPWM(ByVal P As Int16)
        Dim H1 As Int32
        Dim H2 As Int32
        Dim R1 As Int16
        Dim BufPnt As Int16
        Dim RcvBuf(100) As Byte
        Dim TxBuf(100) As Byte
        Dim Output As Int32
        CommandBusy = True
        If (SerialPort1.IsOpen = True) Then
            For BufPnt = 0 To 100
                TxBuf(BufPnt) = 0
            Next BufPnt
            TxBuf(0) = &H43
            TxBuf(1) = &H61
            TxBuf(2) = &H6C
            TxBuf(3) = &H44
            Output = 443
            H1 = Int(P / 256)
            H2 = P - H1 * 256
            TxBuf(4) = H1
            Call CRC16Byte(H1, Output)
            TxBuf(5) = H2
            Call CRC16Byte(H2, Output)

            For R1 = 1 To 3 'Try to write 3 times, not an even multiple of 3 will result in an error
                Try
                    Call RXThresholdNum(8) '8 rx bytes
                    SerialPort1.Write(TxBuf, 0, 6)
                Catch ex As Exception
                End Try
                Call WaitRXData(10) 'Wait until 8 RX bytes are received
                For BufPnt = 0 To 10
                    RcvBuf(BufPnt) = 0
                Next BufPnt
                Try
                    SerialPort1.Read(RcvBuf, 0, 8) '8 rx bytes
                Catch ex As Exception
                End Try
                If RcvBuf(6) * 256 + RcvBuf(7) = Output Then R1 = 9
            Next R1
        End If

        CommandBusy = False
        Exit Sub
    End Sub

    ''' <summary>
    ''' Sends two 8-bit values for one pair of channels. Each value must be 0 to 255 because it is
    ''' stored straight into a byte.
    ''' </summary>
    Private Sub SetBP(ByVal BPA As Int16, ByVal BPB As Int16, ByVal BPNum As Int16)
        Dim R1 As Int16
        Dim BufPnt As Int16
        Dim RcvBuf(100) As Byte
        Dim TxBuf(100) As Byte
        Dim Output As Int32
        CommandBusy = True
        If (SerialPort1.IsOpen = True) Then
            For BufPnt = 0 To 100
                TxBuf(BufPnt) = 0
            Next BufPnt
            TxBuf(0) = &H43
            TxBuf(1) = &H61
            TxBuf(2) = &H6C
            ' Byte 3 is the character code of the pair number; BPNum = 3 formats as "3", giving
            ' 51.
            TxBuf(3) = Asc(Format(BPNum, "0"))
            Output = 443
            ' BPB goes out before BPA, and the check value is built in that same order.
            TxBuf(4) = BPB
            Call CRC16Byte(BPB, Output)
            TxBuf(5) = BPA
            Call CRC16Byte(BPA, Output)

            For R1 = 1 To 3 'Try to write 3 times, not an even multiple of 3 will result in an error
                Try
                    Call RXThresholdNum(8) '8 rx bytes
                    SerialPort1.Write(TxBuf, 0, 6)
                Catch ex As Exception
                End Try
                Call WaitRXData(10) 'Wait until 8 RX bytes are received
                For BufPnt = 0 To 10
                    RcvBuf(BufPnt) = 0
                Next BufPnt
                Try
                    SerialPort1.Read(RcvBuf, 0, 8) '8 rx bytes
                Catch ex As Exception
                End Try
                If RcvBuf(6) * 256 + RcvBuf(7) = Output Then R1 = 9
            Next R1
        End If

        CommandBusy = False
        Exit Sub
    End Sub




    ''' <summary>
    ''' Sends the reset text command up to 8 times until the port returns the expected echo.
    ''' </summary>
    Private Sub ResetCharger()
        Dim S1 As String
        Dim RxString As String
        RxString = "CalZ"
        Dim RspLen As Int16
        Dim Action As Int16
        CommandBusy = True

        S1 = ""
        'We are waiting for 5 bytes to be received
        If (SerialPort1.IsOpen = True) Then
            For Action = 1 To 8 '8 attempts chances at the data..this take a while.
                Try
                    Call RXThreshold("CalZ" + vbNullChar + "P")
                    SerialPort1.Write(RxString)
                Catch ex As Exception
                End Try
                ' This command waits 20, twice as long as the other commands here, before reading.
                Call WaitRXData(20)
                Try
                    ' S1 is only replaced when ReadExisting succeeds, so a thrown read leaves the
                    ' previous attempt's text in S1.
                    S1 = SerialPort1.ReadExisting
                Catch ex As Exception
                End Try

                If S1 = "CalZ" + vbNullChar + "P" Then
                    Action = 9 'Exit Loop
                    RspLen = 70 'Exit Loop
                End If
            Next Action
        End If


        CommandBusy = False
        Exit Sub

    End Sub

    ''' <summary>
    ''' Sends the slave-mode text command, retrying up to 8 times until the reply equals the
    ''' expected echo string.
    ''' </summary>
    Private Sub SlaveMode()
        Dim S1 As String
        Dim RxString As String
        RxString = "CalA"
        Dim RspLen As Int16
        Dim Action As Int16
        CommandBusy = True

        'We are waiting for 5 bytes to be received
        If (SerialPort1.IsOpen = True) Then
            For Action = 1 To 8 '8 attempts chances at the data..this take a while.
                Try
                    Call RXThreshold("CalA" + Chr(18) + "4")
                    SerialPort1.Write(RxString)
                Catch ex As Exception
                End Try
                ' S1 is cleared on each attempt, so a failed read compares as an empty string and
                ' the loop continues.
                S1 = ""
                Call WaitRXData(10)
                Try
                    S1 = S1 + SerialPort1.ReadExisting
                Catch ex As Exception
                End Try

                If S1 = "CalA" + Chr(18) + "4" Then
                    Action = 9 'Exit Loop
                    RspLen = 70 'Exit Loop
                End If
            Next Action
        End If


        CommandBusy = False
        Exit Sub

    End Sub


    ''' <summary>
    ''' Sends a memory-dump request for one slave, choosing one of two command prefixes from the
    ''' HKing checkbox.
    ''' </summary>
    Private Sub MemoryDumpNow(ByVal SlaveNum As Int16)
        Dim Action As Int16
        Dim S1 As String
        Dim RxString As String
        Dim RspLen As Int16

        If HKing.Checked = True Then
            ' SlaveNum is appended as a single character with that code, not as decimal digits.
            RxString = "HamM" + Chr(SlaveNum)
        Else
            RxString = "RamM" + Chr(SlaveNum)
        End If

        CommandBusy = True
        'We are waiting for 5 bytes to be received
        If (SerialPort1.IsOpen = True) Then
            ' eg   K AK A0000001ff  CC 0D  CRLF
            Try
                If HKing.Checked = True Then
                    RXThreshold("HamM" + Chr(SlaveNum) + Chr(18) + "4")
                Else
                    RXThreshold("RamM" + Chr(SlaveNum) + Chr(18) + "4")
                End If
                SerialPort1.Write(RxString)
            Catch ex As Exception
            End Try
            ' Only one attempt is made here, unlike the looped commands above.
            S1 = ""
            Call WaitRXData(10)

            Try
                S1 = S1 + SerialPort1.ReadExisting
            Catch ex As Exception
            End Try
            If HKing.Checked = True Then
                If S1 = "HamM" + Chr(SlaveNum) + Chr(18) + "4" Then
                    Action = 9 'Exit Loop
                    RspLen = 70 'Exit Loop
                End If
            Else
                If S1 = "RamM" + Chr(SlaveNum) + Chr(18) + "4" Then
                    Action = 9 'Exit Loop
                    RspLen = 70 'Exit Loop
                End If
            End If
        End If
        CommandBusy = False
        Exit Sub

    End Sub
    ''' <summary>
    ''' Replaces the log text with T and sets both timers to now, so the first WriteLog shows equal
    ''' step and total times.
    ''' </summary>
    Private Sub StartLog(ByVal T As String)
        FirmLog = T
        LogmSStart = My.Computer.Clock.TickCount
        LogmS = LogmSStart
    End Sub

    ''' <summary>
    ''' Restarts both timers without touching the log text.
    ''' </summary>
    Private Sub ZeroLogTimer()
        LogmSStart = My.Computer.Clock.TickCount
        LogmS = LogmSStart
    End Sub
    'http://msdn.microsoft.com/en-us/library/system.environment.tickcount.aspx
    Private Sub WriteLog(ByVal T As String)
        ' Each entry shows the time since the previous entry and since the start. With a start at
        ' 1000, entries at 1250 and 1400 show 250/250 and 150/400.
        Dim C1 As Integer
        C1 = My.Computer.Clock.TickCount
        ' An empty T only adds a line break and does not move LogmS, so the next entry's step time
        ' still counts from the last real entry.
        If T = "" Then
            FirmLog = FirmLog & vbNewLine
        Else
            FirmLog = FirmLog & vbNewLine & T & "   " & Format(C1 - LogmS, "0") & "mS  " & Format(C1 - LogmSStart, "0") & "mS"
            LogmS = C1
        End If

    End Sub

    Private Sub ShowProblemSteps()
        Dim S1 As String
        ' When ScanFirmware is True, the text already in FirmwareBox is kept above the advice.
        If ScanFirmware = True Then
            S1 = FirmwareBox.Text & vbNewLine
        Else
            S1 = ""
        End If
        S1 = S1 & vbNewLine & "Error with Firmware Update.   Try the Following Steps"
        S1 = S1 & vbNewLine
        S1 = S1 & vbNewLine & "1)  Remove power from the " + Title + ".  Unplug the USB cable from the " + Title + ".  Wait 30 seconds."
        S1 = S1 & vbNewLine & "2)  Close this application and restart."
        S1 = S1 & vbNewLine & "3)  Reconnect USB cable between the PC and the " + Title + "."
        S1 = S1 & vbNewLine & "4)  Try a different Comm Port (bottom left)"
        S1 = S1 & vbNewLine & "5)  Make sure the Comm Port is OPEN"
        FirmwareBox.Text = S1
        Exit Sub
    End Sub


    Private Sub ShowLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowLog.Click

        ' The software log is shown only when the firmware log has text.
        If (FirmLog = "") Then
            FirmwareBox.Text = "Tech Support Log is empty."
        Else
            FirmwareBox.Text = SoftwareLog & vbNewLine & vbNewLine & FirmLog
        End If
    End Sub
#End Region

#Region "Help"


    Private Sub HelpUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpUpdate.Click
        Dim S As MsgBoxResult
        S = MsgBox("This software automatically checks for updates every time it is started." _
        & vbNewLine & "Do you want to check for an update now?", MsgBoxStyle.YesNoCancel, Title)

        ' Only Yes starts the download; No and Cancel leave the form open.
        If (S = MsgBoxResult.Yes) Then


            Try
                System.Diagnostics.Process.Start("http://vendor.example/applications/BumpController_Software/setup.exe")
            Catch ex As Exception
            End Try

            ' The form closes even if starting the download failed, because that exception is
            ' swallowed.
            Me.Close()

        End If


    End Sub

    Private Sub USBDriverLink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles USBDriverLink.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.vendor.example/applications/BumpController_Software_beta/usb_driver.exe")
        Catch ex As Exception
        End Try

        ' The form closes after the link is opened, whether or not the start succeeded.
        Me.Close()
    End Sub

#End Region


End Class
