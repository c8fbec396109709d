Option Strict Off
Option Explicit On

Namespace SharedMethods

    ''' <summary>
    ''' Preset layout the forms share.
    ''' </summary>
    Public Module PresetLayout

        ''' <summary>
        ''' First word of preset PNum in PresetData. Presets are 51 words, five to a 256-word
        ''' segment whose last word is the segment checksum, so preset 1 starts at 0, preset 5 at
        ''' 204, preset 6 at 256 and PStart(76) = 3840 is the end of the 75 presets. Preset 0, which
        ''' ConvertData reads before a unit's first frame has set its preset, starts at 0 too.
        ''' </summary>
        Public Function PStart(ByVal PNum As Integer) As Short
            If PNum < 1 Then Return 0
            Return ((PNum - 1) \ 5) * 256 + ((PNum - 1) Mod 5) * 51
        End Function

    End Module

End Namespace
