Option Strict Off
Option Explicit On

Namespace Utilities

    ''' <summary>
    ''' Text, number and file name helpers the forms share.
    ''' </summary>
    Module Helpers

        ''' <summary>
        ''' Val for list and setting texts: reads the leading number and ignores a unit after it,
        ''' so "2.5 Amps" gives 2.5. A decimal comma, as Format writes it on some PCs, counts as a
        ''' point, so "14,40V" gives 14.4.
        ''' </summary>
        Public Function RVal(ByVal S As String) As Double
            Return Val(Replace(S & "", ",", "."))
        End Function

        ''' <summary>RVal of a money text such as "$3.50".</summary>
        Public Function ValNoDollar(ByVal S As String) As Double
            Return RVal(Replace(S & "", "$", ""))
        End Function

        ''' <summary>RVal of a percent text such as "85%".</summary>
        Public Function ValNoPercent(ByVal S As String) As Double
            Return RVal(Replace(S & "", "%", ""))
        End Function

        ''' <summary>
        ''' Right-aligns S in N characters with leading spaces, so PAD("5", 3) gives "  5". Longer
        ''' text is returned whole.
        ''' </summary>
        Public Function PAD(ByVal S As String, ByVal N As Integer) As String
            If Len(S) < N Then Return Space(N - Len(S)) & S
            Return S
        End Function

        ''' <summary>
        ''' Drops leading and trailing spaces and shortens every run of spaces inside to one, so
        ''' the padded name fields read "LiPo 3S 2200".
        ''' </summary>
        Public Function RemoveSpaces(ByVal S As String) As String
            S = Trim(S)
            Do While InStr(S, "  ") > 0
                S = Replace(S, "  ", " ")
            Loop
            Return S
        End Function

        ''' <summary>
        ''' A character the charger LCD and a text file can hold: printable ASCII (32 to 126) as
        ''' itself, anything else as a space.
        ''' </summary>
        Public Function ValidChr(ByVal C As String) As String
            If Len(C) = 0 Then Return " "
            If AscW(C) < 32 Or AscW(C) > 126 Then Return " "
            Return Left(C, 1)
        End Function

        ''' <summary>
        ''' S without the characters Windows does not allow in a file name (\ / : * ? " &lt; &gt; |).
        ''' </summary>
        Public Function ValidDOSName(ByVal S As String) As String
            Dim Res As String = ""
            For I As Integer = 1 To Len(S)
                If InStr("\/:*?""<>|", Mid(S, I, 1)) = 0 Then Res &= Mid(S, I, 1)
            Next
            Return Res
        End Function

        ''' <summary>
        ''' The folder part of a path, without the last separator; "" when there is none.
        ''' Both \ and / separate, since the paths are written with \ and run under Mono too.
        ''' </summary>
        Public Function FileDirectory(ByVal Path As String) As String
            Dim P As Integer = Math.Max(InStrRev(Path & "", "\"), InStrRev(Path & "", "/"))
            If P = 0 Then Return ""
            Return Left(Path, P - 1)
        End Function

        ''' <summary>The file name of a path with its extension, "C:\a\b.CP8" gives "b.CP8".</summary>
        Public Function ShortFileNamewEXT(ByVal Path As String) As String
            Return Mid(Path & "", Math.Max(InStrRev(Path & "", "\"), InStrRev(Path & "", "/")) + 1)
        End Function

        ''' <summary>The file name of a path without its extension, "C:\a\b.CP8" gives "b".</summary>
        Public Function ShortFileNamewoEXT(ByVal Path As String) As String
            Dim S As String = ShortFileNamewEXT(Path)
            If InStrRev(S, ".") > 0 Then S = Left(S, InStrRev(S, ".") - 1)
            Return S
        End Function

        ''' <summary>
        ''' A random positive ID for a new web entry. It uses its own generator because the graphs
        ''' reseed Rnd with a fixed seed.
        ''' </summary>
        Public Function RandomIDNum() As Long
            Return New Random().Next(1, Integer.MaxValue)
        End Function

    End Module

End Namespace
