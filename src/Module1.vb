Option Strict Off
Option Explicit On

''' <summary>
''' Bit, byte and hex conversions and the 16-bit checksums. The charger stand-in (stubs/charger)
''' compiles this same file so both ends use one CRC16Byte, so it must not refer to any form or
''' other class of the program. Bit arrays hold bit 0 at index 0.
''' </summary>
Public Module Module1

    ''' <summary>
    ''' The low 16 bits of Value as Bits(0) to Bits(15); Bits(16) stays False. A negative value
    ''' gives its two's complement, so -1 sets all 16.
    ''' </summary>
    Public Function Inttobin(ByVal Value As Integer) As Boolean()
        Dim Bits(16) As Boolean
        For I As Short = 0 To 15
            Bits(I) = ((Value >> I) And 1) = 1
        Next
        Return Bits
    End Function

    ''' <summary>
    ''' Bits 0 to 15 back to a word of 0 to 65535. Entries past 15 are ignored.
    ''' </summary>
    Public Function bintoint(ByVal Bits() As Boolean) As Integer
        Dim Value As Integer = 0
        For I As Short = 0 To 15
            If Bits(I) Then Value += 1 << I
        Next
        Return Value
    End Function

    ''' <summary>
    ''' The low 8 bits of Value as Bits(0) to Bits(7); Bits(8) stays False.
    ''' </summary>
    Public Function Dectobin(ByVal Value As Integer) As Boolean()
        Dim Bits(8) As Boolean
        For I As Short = 0 To 7
            Bits(I) = ((Value >> I) And 1) = 1
        Next
        Return Bits
    End Function

    ''' <summary>
    ''' Bits 0 to 7 back to a byte value of 0 to 255. Entries past 7 are ignored.
    ''' </summary>
    Public Function bintoDec(ByVal Bits() As Boolean) As Integer
        Dim Value As Integer = 0
        For I As Short = 0 To 7
            If Bits(I) Then Value += 1 << I
        Next
        Return Value
    End Function

    ''' <summary>
    ''' A 16-character "0"/"1" text as written in preset files, most significant bit first, so
    ''' "0000000000000101" gives True at 0 and 2.
    ''' </summary>
    Public Function Textbintobin(ByVal S As String) As Boolean()
        Dim Bits(15) As Boolean
        For I As Short = 0 To 15
            Bits(15 - I) = (Mid(S, I + 1, 1) = "1")
        Next
        Return Bits
    End Function

    ''' <summary>
    ''' Rotates bits 0 to 15 left by one. The bit carried out of bit 15 comes back in at bit 0,
    ''' so &H8001 becomes &H0003 and no bit of the checksum is lost.
    ''' </summary>
    Public Sub RollLeftC(ByVal Bits() As Boolean)
        Dim Carry As Boolean = Bits(15)
        For I As Short = 15 To 1 Step -1
            Bits(I) = Bits(I - 1)
        Next
        Bits(0) = Carry
    End Sub

    ''' <summary>
    ''' Four uppercase hex digits of the low 16 bits, for example 512 gives "0200".
    ''' </summary>
    Public Function InttoHex(ByVal Value As Integer) As String
        Return Right("0000" & Hex(Value), 4)
    End Function

    ''' <summary>
    ''' Reads hex digits such as "03A0" (4 digits in every caller) as an Integer.
    ''' </summary>
    Public Function valhex4(ByVal S As String) As Integer
        Return Convert.ToInt32(Trim(S), 16)
    End Function

    ''' <summary>
    ''' A character byte for display: codes 32 to 126 as themselves, anything else (0 included) as
    ''' a space, so an all-zero name trims to "".
    ''' </summary>
    Public Function BytetoChr(ByVal B As Integer) As String
        If B < 32 Or B > 126 Then Return " "
        Return Chr(B)
    End Function

    ''' <summary>
    ''' A byte read as signed, so 250 gives -6.
    ''' </summary>
    Public Function ByteSign(ByVal B As Byte) As Integer
        If B > 127 Then Return B - 256
        Return B
    End Function

    ''' <summary>
    ''' Unsigned word at Bytes(Index), high byte first as the status frame carries it.
    ''' </summary>
    Public Function valbin2(ByVal Bytes() As Byte, ByVal Index As Integer) As Integer
        Return Bytes(Index) * 256 + Bytes(Index + 1)
    End Function

    ''' <summary>
    ''' The same word read as signed, so &HFFFE gives -2.
    ''' </summary>
    Public Function valbin2S(ByVal Bytes() As Byte, ByVal Index As Integer) As Integer
        Dim Value As Integer = valbin2(Bytes, Index)
        If Value > 32767 Then Value -= 65536
        Return Value
    End Function

    ''' <summary>
    ''' Unsigned 32-bit value at Bytes(Index), high byte first. Returned as Double because it can
    ''' pass the Integer range.
    ''' </summary>
    Public Function valbin4(ByVal Bytes() As Byte, ByVal Index As Integer) As Double
        Return Bytes(Index) * 16777216.0# + Bytes(Index + 1) * 65536.0# + Bytes(Index + 2) * 256.0# + Bytes(Index + 3)
    End Function

    ''' <summary>
    ''' Degrees Fahrenheit for a CPU temperature ADC reading, the same formula the technical view
    ''' uses (MainForm.20): 0 to 4095 over 2.5 V, minus 0.986 V, at 0.00355 V per degree C.
    ''' </summary>
    Public Function CPUTempF(ByVal ADC As Single) As Single
        Return CSng(((2.5 * ADC / 4095) - 0.986) / 0.00355) * 9 / 5 + 32
    End Function

    ''' <summary>
    ''' Folds one byte into a running 16-bit CRC: CRC-16/CCITT, polynomial &H1021, most significant
    ''' bit first. Every caller starts from its own fixed seed (for example 6372 for a "Prst"
    ''' reply); the comments give those seeds as the CRC of the command header, but no CRC-16 gives
    ''' them all from one start, so they are taken as given constants.
    ''' </summary>
    Public Sub CRC16Byte(ByVal B As Byte, ByRef CRC As Integer)
        CRC = (CRC Xor (CInt(B) << 8)) And &HFFFF
        For I As Short = 1 To 8
            If (CRC And &H8000) <> 0 Then
                CRC = ((CRC << 1) Xor &H1021) And &HFFFF
            Else
                CRC = (CRC << 1) And &HFFFF
            End If
        Next
    End Sub

    ''' <summary>
    ''' CRC16Byte for a Long running value, as the web preset CRC keeps it.
    ''' </summary>
    Public Sub CRC16Val(ByVal B As Byte, ByRef CRC As Long)
        Dim C As Integer = CInt(CRC And &HFFFF)
        CRC16Byte(B, C)
        CRC = C
    End Sub

End Module
