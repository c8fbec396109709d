' Fills the form's option combo boxes and checkboxes from per-battery-type tables and from words
' held in the EEPROM, EEPROMlsb and EEPROMmsb arrays, and converts between stored numbers and
' displayed text. Each Load...Range method rebuilds a list of amp or volt steps for a battery type
' and tags the recommended step. Each single-value Load method then formats a stored number and
' selects the matching list entry, adding the entry if it is absent. UpdateOptions refreshes the
' whole display from stored words, calling each range loader with ShowRec False before its value
' loader so that the stored value, not the recommendation, ends up shown. Picking a battery type
' instead reloads the ranges with ShowRec True, and the paired Numto.../...toNum functions map
' list text to stored numbers and back.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the current-limit choices for type BType as whole-amp steps from bstart to bstop,
    ''' tagging the step equal to brec with a Recommended suffix. The values set before the Select
    ''' Case apply to any BType outside 1 to 6, such as 0 or -1 from the type list. With ShowRec
    ''' False the text is left alone for the caller to set, as UpdateOptions does.
    ''' </summary>
    Private Sub LoadBatteryCLimitRange(ByVal BType As Int16, ByVal ShowRec As Boolean)
        Dim c As Int16
        Dim x(0) As String
        Dim bstart As Single
        Dim bstop As Single
        Dim brec As Single
        Dim brecstring As String = ""
        c = 0
        bstart = 1
        brec = 30
        bstop = 60
        Select Case BType
            Case 1
                bstart = 1
                brec = 7
                bstop = B1MaxAmpsMax
            Case 2
                bstart = 1
                brec = 50
                bstop = 60
            Case 3
                bstart = 1
                brec = 20
                bstop = 60
            Case 4
                bstart = 1
                brec = 50
                bstop = 60
            Case 5
                bstart = 1
                brec = 40
                bstop = 60
            Case 6
                bstart = 1
                brec = 60
                bstop = 60
        End Select
        ' The 0.01 margin keeps bstop itself in the list even if Single arithmetic leaves the
        ' counter slightly above it; type 2 gives 60 entries, 1.0A to 60.0A.
        For i As Single = bstart To bstop + 0.01 Step 1
            ' The array grows by one slot per step, starting from the single slot declared as
            ' x(0), so it ends with exactly one entry per step.
            ReDim Preserve x(c)
            ' A tolerance is used because the counter is a Single; if no step falls within 0.001
            ' of brec, brecstring stays empty and ShowRec sets an empty text.
            If Math.Abs(i - brec) < 0.001 Then
                x(c) = Format(i, "0.0A     Recommended")
                brecstring = x(c)
            Else
                x(c) = Format(i, "0.0A")
            End If
            c += 1
        Next i
        ' Clearing first leaves only this type's range, dropping any value appended earlier by
        ' LoadBatteryCLimit.
        BatteryCLimitList.Items.Clear()
        BatteryCLimitList.Items.AddRange(x)
        If ShowRec = True Then
            BatteryCLimitList.Text = brecstring
        End If
    End Sub
    ''' <summary>
    ''' Same scheme as the current-limit range, but every entry is shown negated, so type 1 lists
    ''' -1.0A through -7.0A with -3.0A tagged Recommended.
    ''' </summary>
    Private Sub LoadRegenMaxAmpsRange(ByVal BType As Int16, ByVal ShowRec As Boolean)
        Dim c As Int16
        Dim x(0) As String
        Dim bstart As Single
        Dim bstop As Single
        Dim brec As Single
        Dim brecstring As String = ""
        c = 0
        bstart = 1
        brec = 20
        bstop = 60
        Select Case BType
            Case 1
                bstart = 1
                brec = 3
                bstop = 7
            Case 2
                bstart = 1
                brec = 30
                bstop = 60
            Case 3
                bstart = 1
                brec = 10
                bstop = 30
            Case 4
                bstart = 1
                brec = 50
                bstop = 60
            Case 5
                bstart = 1
                brec = B5ChgAmpsRec
                bstop = B5ChgAmpsMax
            Case 6
                bstart = 1
                brec = 60
                bstop = 60
        End Select
        For i As Single = bstart To bstop + 0.01 Step 1
            ReDim Preserve x(c)
            If Math.Abs(i - brec) < 0.001 Then
                ' Only the displayed text is negated, so the loop counter and the comparison with
                ' brec stay positive.
                x(c) = Format(i * -1, "0.0A     Recommended")
                brecstring = x(c)
            Else
                x(c) = Format(i * -1, "0.0A")
            End If
            c += 1
        Next i
        RegenMaxAmpsList.Items.Clear()
        RegenMaxAmpsList.Items.AddRange(x)
        If ShowRec = True Then
            RegenMaxAmpsList.Text = brecstring
        End If
    End Sub
    ''' <summary>
    ''' Volt version of the range builder: it starts at 12 and steps by BalanceStartVoltsStp, using
    ''' two decimals so that entries match NumtoSupplyCutOffVolts output, such as 14.40V. For types
    ''' 5 and 6, bstop equals brec, so the recommended step is the last one whenever the stepping
    ''' reaches it.
    ''' </summary>
    Private Sub LoadRegenVSetRange(ByVal BType As Int16, ByVal ShowRec As Boolean)
        Dim c As Int16
        Dim x(0) As String
        Dim bstart As Single
        Dim bstop As Single
        Dim brec As Single
        Dim brecstring As String = ""
        c = 0
        bstart = 12
        brec = 14.4
        bstop = 15
        Select Case BType
            Case 1
                bstart = 12
                brec = 14.4
                bstop = 15
            Case 2
                bstart = 12
                brec = 14.4
                bstop = 15
            Case 3
                bstart = 12
                brec = 14.4
                bstop = 15
            Case 4
                bstart = 12
                brec = B4ChgVoltsRec
                bstop = B4ChgVoltsMax
            Case 5
                bstart = 12
                brec = 14.4
                bstop = 14.4
            Case 6
                bstart = 12
                brec = 14.4
                bstop = 14.4
        End Select

        ' The 0.01 margin matters here because repeated Single additions of the step can drift
        ' past bstop.
        For i As Single = bstart To bstop + 0.01 Step BalanceStartVoltsStp
            ReDim Preserve x(c)
            If Math.Abs(i - brec) < 0.001 Then
                x(c) = Format(i, "0.00V     Recommended")
                brecstring = x(c)
            Else
                x(c) = Format(i, "0.00V")
            End If
            c += 1
        Next i
        RegenVSetList.Items.Clear()
        RegenVSetList.Items.AddRange(x)
        If ShowRec = True Then
            RegenVSetList.Text = brecstring
        End If
    End Sub
    ''' <summary>
    ''' Only touches WarnDOD, and only when ShowRec is True. Types 2 and 3, and any type outside 1
    ''' to 6, recommend checked; types 1, 4, 5 and 6 recommend unchecked.
    ''' </summary>
    Private Sub LoadWarnDODRange(ByVal BType As Int16, ByVal ShowRec As Boolean)
        Dim brecstate As Boolean = True
        Select Case BType
            Case 1
                brecstate = False
            Case 2
                brecstate = True
            Case 3
                brecstate = True
            Case 4
                brecstate = False
            Case 5
                brecstate = False
            Case 6
                brecstate = False
        End Select
        If ShowRec = True Then
            WarnDOD.Checked = brecstate
        End If
    End Sub
    ''' <summary>
    ''' Shows a stored limit c counted in half amps, so c = 14 becomes 7.0A. The list is searched
    ''' for an entry starting with that text so a Recommended suffix is carried over, and the plain
    ''' text is appended when nothing matches. The type's range must already be loaded, or the
    ''' suffix is never found.
    ''' </summary>
    Private Sub LoadBatteryCLimit(ByVal c As Int16)
        Dim x As String = Format(c * 0.5, "0.0A")
        Dim xdefined As Boolean = False
        Dim xrec As Boolean = False
        For Each xstring As String In BatteryCLimitList.Items
            ' Comparing only the first Len(x) characters lets "7.0A" match "7.0A     Recommended",
            ' while "1.0A" does not match "10.0A".
            If x = Mid(xstring, 1, Len(x)) Then
                If InStr(xstring, "Recommended", CompareMethod.Text) > 0 Then
                    xrec = True
                End If
                xdefined = True
                Exit For
            End If
        Next
        If xrec = True Then
            x += "     Recommended"
        End If
        If xdefined = False Then
            BatteryCLimitList.Items.Add(x)
        End If
        BatteryCLimitList.Text = x
    End Sub
    ''' <summary>
    ''' Same lookup as LoadBatteryCLimit, with the value negated to match the regen list; c = 6
    ''' gives -3.0A, which finds "-3.0A     Recommended" in the type 1 list.
    ''' </summary>
    Private Sub LoadRegenMaxAmps(ByVal c As Int16)
        Dim x As String = Format(-c * 0.5, "0.0A")
        Dim xdefined As Boolean = False
        Dim xrec As Boolean = False
        For Each xstring As String In RegenMaxAmpsList.Items
            If x = Mid(xstring, 1, Len(x)) Then
                If InStr(xstring, "Recommended", CompareMethod.Text) > 0 Then
                    xrec = True
                End If
                xdefined = True
                Exit For
            End If
        Next
        If xrec = True Then
            x += "     Recommended"
        End If
        If xdefined = False Then
            RegenMaxAmpsList.Items.Add(x)
        End If
        RegenMaxAmpsList.Text = x
    End Sub
    ''' <summary>
    ''' Supply limit in half-amp steps; this list carries no Recommended tags, so an exact match
    ''' decides whether the value must be appended.
    ''' </summary>
    Private Sub LoadSupplyCLimit(ByVal c As Int16)
        Dim x As String = Format(c * 0.5, "0.0A")
        Dim xdefined As Boolean = False
        For Each xstring As String In SupplyCLimitList.Items
            If xstring = x Then
                xdefined = True
                Exit For
            End If
        Next
        If xdefined = False Then
            SupplyCLimitList.Items.Add(x)
        End If
        SupplyCLimitList.Text = x
    End Sub
    ''' <summary>
    ''' Converts the stored number to volts with NumtoSupplyCutOffVolts and uses the same prefix
    ''' match to keep any Recommended suffix from the range loaded by LoadBatteryCutOffRange.
    ''' </summary>
    Private Sub LoadBatteryCutOff(ByVal c As Int16)
        Dim x As String = NumtoSupplyCutOffVolts(c)
        Dim xdefined As Boolean = False
        Dim xrec As Boolean = False
        For Each xstring As String In BatteryCutOffList.Items
            If x = Mid(xstring, 1, Len(x)) Then
                If InStr(xstring, "Recommended", CompareMethod.Text) > 0 Then
                    xrec = True
                End If
                xdefined = True
                Exit For
            End If
        Next
        If xrec = True Then
            x += "     Recommended"
        End If
        If xdefined = False Then
            BatteryCutOffList.Items.Add(x)
        End If
        BatteryCutOffList.Text = x
    End Sub
    ''' <summary>
    ''' Uses the same number-to-volts conversion as the cutoffs, so c = 44 shows 14.40V and picks up
    ''' "14.40V     Recommended" when LoadRegenVSetRange tagged that step.
    ''' </summary>
    Private Sub LoadRegenVSet(ByVal c As Int16)
        Dim x As String = NumtoSupplyCutOffVolts(c)
        Dim xdefined As Boolean = False
        Dim xrec As Boolean = False
        For Each xstring As String In RegenVSetList.Items
            If x = Mid(xstring, 1, Len(x)) Then
                If InStr(xstring, "Recommended", CompareMethod.Text) > 0 Then
                    xrec = True
                End If
                xdefined = True
                Exit For
            End If
        Next
        If xrec = True Then
            x += "     Recommended"
        End If
        If xdefined = False Then
            RegenVSetList.Items.Add(x)
        End If
        RegenVSetList.Text = x
    End Sub
    ''' <summary>
    ''' The supply cutoff list has no Recommended tags, so only an exact match avoids appending a
    ''' duplicate.
    ''' </summary>
    Private Sub LoadSupplyCutOff(ByVal c As Int16)
        Dim x As String = NumtoSupplyCutOffVolts(c)
        Dim xdefined As Boolean = False
        For Each xstring As String In SupplyCutOffList.Items
            If x = xstring Then
                xdefined = True
                Exit For
            End If
        Next
        If xdefined = False Then
            SupplyCutOffList.Items.Add(x)
        End If
        SupplyCutOffList.Text = x
    End Sub
    ''' <summary>
    ''' The selected index is passed on as the type number, so the first item is type 0 and gets
    ''' each loader's default values. ShowRec True replaces every shown value with the new type's
    ''' recommendation.
    ''' </summary>
    Private Sub BatteryTypeList_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatteryTypeList.SelectionChangeCommitted
        LoadBatteryCutOffRange(BatteryTypeList.SelectedIndex, True)
        LoadBatteryCLimitRange(BatteryTypeList.SelectedIndex, True)
        LoadRegenMaxAmpsRange(BatteryTypeList.SelectedIndex, True)
        LoadRegenVSetRange(BatteryTypeList.SelectedIndex, True)
        LoadWarnDODRange(BatteryTypeList.SelectedIndex, True)
    End Sub
    ''' <summary>
    ''' Runs the same reload as a battery-type change, reapplying the recommendations for the
    ''' current selection.
    ''' </summary>
    Private Sub Use2x12V_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadBatteryCutOffRange(BatteryTypeList.SelectedIndex, True)
        LoadBatteryCLimitRange(BatteryTypeList.SelectedIndex, True)
        LoadRegenMaxAmpsRange(BatteryTypeList.SelectedIndex, True)
        LoadRegenVSetRange(BatteryTypeList.SelectedIndex, True)
        LoadWarnDODRange(BatteryTypeList.SelectedIndex, True)
    End Sub
    ''' <summary>
    ''' Returns an empty string when c is at or beyond the item count, so an unknown stored type
    ''' leaves the list text blank.
    ''' </summary>
    Public Function NumtoBatteryType(ByVal c As Int16) As String
        Dim s As String = ""
        If c < BatteryTypeList.Items.Count Then
            s = BatteryTypeList.Items(c)
        End If
        Return s
    End Function
    ''' <summary>
    ''' The result comes from the list's current selection, not from Str; no selection (-1) becomes
    ''' 255.
    ''' </summary>
    Public Function BatteryTypetoNum(ByVal Str As String) As Int16
        Dim c As Int16 = 0
        c = BatteryTypeList.SelectedIndex
        If c < 0 Then
            c += 256
        End If
        Return c
    End Function
    ''' <summary>
    ''' Takes RVal(Str) times 10, less 100, rounded; 14.4 gives 44, undoing NumtoSupplyCutOffVolts.
    ''' </summary>
    Public Function SupplyCutOffVoltstoNum(ByVal Str As String) As Int16
        Dim c As Int16 = 0
        c = Math.Round(RVal(Str) * 10 - 100, 0)
        Return c
    End Function
    ''' <summary>
    ''' Each unit of c is 0.1 V above a 10 V base: c = 44 gives 14.40V and c = 0 gives 10.00V.
    ''' </summary>
    Public Function NumtoSupplyCutOffVolts(ByVal c As Int16) As String
        Dim s As String = ""
        s = Format((c / 10) + 10, "0.00") + "V"
        Return s
    End Function
    ''' <summary>
    ''' A beep count n is stored as 8n - 1 (1 gives 7, 15 gives 119) and Max as 127; any other text
    ''' returns 0, the same as None.
    ''' </summary>
    Public Function BeepstoNum(ByVal Str As String) As Int16
        Dim c As Int16 = 0
        Select Case Str
            Case "None"
                c = 0
            Case "1"
                c = 7
            Case "2"
                c = 15
            Case "3"
                c = 23
            Case "4"
                c = 31
            Case "5"
                c = 39
            Case "6"
                c = 47
            Case "7"
                c = 55
            Case "8"
                c = 63
            Case "9"
                c = 71
            Case "10"
                c = 79
            Case "11"
                c = 87
            Case "12"
                c = 95
            Case "13"
                c = 103
            Case "14"
                c = 111
            Case "15"
                c = 119
            Case "Max"
                c = 127
        End Select
        Return c
    End Function
    ''' <summary>
    ''' Decodes by upper bound, so each value reads as the count whose code is at or above it: 20
    ''' gives 3, values above 119 give Max, and negative values give 1.
    ''' </summary>
    Public Function NumtoBeeps(ByVal c As Int16) As String
        Dim Str As String = ""
        Select Case c
            Case 0
                Str = "None"
            Case Is <= 7
                Str = "1"
            Case Is <= 15
                Str = "2"
            Case Is <= 23
                Str = "3"
            Case Is <= 31
                Str = "4"
            Case Is <= 39
                Str = "5"
            Case Is <= 47
                Str = "6"
            Case Is <= 55
                Str = "7"
            Case Is <= 63
                Str = "8"
            Case Is <= 71
                Str = "9"
            Case Is <= 79
                Str = "10"
            Case Is <= 87
                Str = "11"
            Case Is <= 95
                Str = "12"
            Case Is <= 103
                Str = "13"
            Case Is <= 111
                Str = "14"
            Case Is <= 119
                Str = "15"
            Case Else
                Str = "Max"
        End Select
        Return Str
    End Function
    ''' <summary>
    ''' Off to Max map to 0 to 7; unrecognised text gives 0, the same as Off.
    ''' </summary>
    Public Function VolumetoNum(ByVal Str As String) As Int16
        Dim c As Int16 = 0
        Select Case Str
            Case "Off"
                c = 0
            Case "1"
                c = 1
            Case "2"
                c = 2
            Case "3"
                c = 3
            Case "4"
                c = 4
            Case "5"
                c = 5
            Case "6"
                c = 6
            Case "Max"
                c = 7
        End Select
        Return c
    End Function
    ''' <summary>
    ''' Values outside 0 to 7 return an empty string.
    ''' </summary>
    Public Function NumtoVolume(ByVal c As Int16) As String
        Dim s As String = ""
        Select Case c
            Case 0
                s = "Off"
            Case 1
                s = "1"
            Case 2
                s = "2"
            Case 3
                s = "3"
            Case 4
                s = "4"
            Case 5
                s = "5"
            Case 6
                s = "6"
            Case 7
                s = "Max"
        End Select
        Return s
    End Function
    ''' <summary>
    ''' Lists the six scroll choices in display order; the three stored settings for each choice
    ''' come from ScrollSPDtoVal, ScrollDelay1toVal and ScrollDelay2toVal.
    ''' </summary>
    Public Function LoadScrollSPDRange() As String()
        Dim s(5) As String
        s(0) = FastScrollNoPause
        s(1) = MedScrollNoPause
        s(2) = SlowScrollNoPause
        s(3) = FastScroll
        s(4) = MedScroll
        s(5) = SlowScroll
        Return s
    End Function
    ''' <summary>
    ''' Unrecognised text gives 4, the MedScrollNoPause speed, so with the other two encoders it
    ''' stores as that choice.
    ''' </summary>
    Public Function ScrollSPDtoVal(ByVal Str As String) As Int16
        Dim c As Int16 = 10
        Select Case Str
            Case FastScrollNoPause
                c = 2
            Case MedScrollNoPause
                c = 4
            Case SlowScrollNoPause
                c = 5
            Case FastScroll
                c = 2
            Case MedScroll
                c = 4
            Case SlowScroll
                c = 6
            Case Else
                c = 4
        End Select
        Return c
    End Function
    ''' <summary>
    ''' Every choice, and any other text, gives 10, and NumtoScrollSPD requires DELAY1 = 10 for
    ''' every match.
    ''' </summary>
    Public Function ScrollDelay1toVal(ByVal Str As String) As Int16
        Dim c As Int16 = 10
        Select Case Str
            Case FastScrollNoPause
                c = 10
            Case MedScrollNoPause
                c = 10
            Case SlowScrollNoPause
                c = 10
            Case FastScroll
                c = 10
            Case MedScroll
                c = 10
            Case SlowScroll
                c = 10
            Case Else
                c = 10
        End Select
        Return c
    End Function
    ''' <summary>
    ''' The NoPause choices give 0 and the others give 5, which is all that separates the fast and
    ''' medium pairs, since their speed values are equal.
    ''' </summary>
    Public Function ScrollDelay2toVal(ByVal Str As String) As Int16
        Dim c As Int16 = 10
        Select Case Str
            Case FastScrollNoPause
                c = 0
            Case MedScrollNoPause
                c = 0
            Case SlowScrollNoPause
                c = 0
            Case FastScroll
                c = 5
            Case MedScroll
                c = 5
            Case SlowScroll
                c = 5
            Case Else
                c = 0
        End Select
        Return c
    End Function
    ''' <summary>
    ''' All three stored values must match one of the six combinations; any other combination
    ''' displays MedScrollNoPause.
    ''' </summary>
    Public Function NumtoScrollSPD(ByVal SCROLLSPD As Int16, ByVal DELAY1 As Int16, ByVal DELAY2 As Int16) As String
        Dim s As String = MedScrollNoPause
        If SCROLLSPD = 2 And DELAY1 = 10 And DELAY2 = 0 Then
            s = FastScrollNoPause
        ElseIf SCROLLSPD = 4 And DELAY1 = 10 And DELAY2 = 0 Then
            s = MedScrollNoPause
        ElseIf SCROLLSPD = 5 And DELAY1 = 10 And DELAY2 = 0 Then
            s = SlowScrollNoPause
        ElseIf SCROLLSPD = 2 And DELAY1 = 10 And DELAY2 = 5 Then
            s = FastScroll
        ElseIf SCROLLSPD = 4 And DELAY1 = 10 And DELAY2 = 5 Then
            s = MedScroll
        ElseIf SCROLLSPD = 6 And DELAY1 = 10 And DELAY2 = 5 Then
            s = SlowScroll
        End If
        Return s
    End Function
    ''' <summary>
    ''' Refreshes the options controls from the stored words, ending with the battery type name and
    ''' the checksum.
    ''' </summary>
    Private Sub UpdateOptions()
        Dim bin As Boolean() = New Boolean(16) {}
        Dim StrIN As String = ""
        ' Words 66 to 73 each hold two characters, low byte first, and each character passes
        ' through ValidChr, giving the 16-character first line.
        For h As Int16 = 66 To 73
            StrIN += ValidChr(Chr(EEPROMlsb(h))) + ValidChr(Chr(EEPROMmsb(h)))
        Next h
        GreetingL1.Text = StrIN
        StrIN = ""
        For h As Int16 = 74 To 81
            StrIN += ValidChr(Chr(EEPROMlsb(h))) + ValidChr(Chr(EEPROMmsb(h)))
        Next h
        ' Words 74 to 81 likewise give 16 characters, of which only the first 11 are shown.
        GreetingL2.Text = Mid(StrIN, 1, 11)
        bin = Module1.Inttobin(EEPROM(64))
        Dim c As Int16 = 0
        ' bin(7), bin(8) and bin(9) are read as weights 1, 2 and 4, giving 0 to 7 seconds; 0 shows
        ' None, and bin(7) plus bin(9) shows 5 Sec.
        If bin(7) Then
            c += 1
        End If
        If bin(8) Then
            c += 2
        End If
        If bin(9) Then
            c += 4
        End If
        If c = 0 Then
            AScrollSec.Text = "None"
        Else
            AScrollSec.Text = Format(c, "0 Sec")
        End If
        c = 0
        ' bin(4) to bin(6) form the volume level in the same way, 0 to 7, decoded by NumtoVolume.
        If bin(4) Then
            c += 1
        End If
        If bin(5) Then
            c += 2
        End If
        If bin(6) Then
            c += 4
        End If
        Volume.Text = NumtoVolume(c)
        EuropeanDecimal.Checked = bin(0)
        ClickON.Checked = bin(1)
        SaveChanges.Checked = bin(2)
        QuickStart.Checked = bin(10)
        ' Each range is loaded with ShowRec False before its value loader so that the list exists
        ' for the prefix match and the stored value stays shown; EEPROMlsb(88) supplies the
        ' battery type number.
        LoadRegenMaxAmpsRange(EEPROMlsb(88), False)
        LoadRegenMaxAmps(EEPROMlsb(65))
        LoadRegenVSetRange(EEPROMlsb(88), False)
        LoadRegenVSet(EEPROMmsb(65))
        ScrollSPD.Text = NumtoScrollSPD(EEPROMlsb(82), EEPROMmsb(82), EEPROMlsb(83))

        ' Select Case True takes the first true condition; stored codes 2, 3, 4 and 6 show 1, 2, 3
        ' and 5 seconds, and any other code shows 4 Sec.
        Select Case True
            Case EEPROMmsb(83) = 2
                NameL2Sec.Text = "1 Sec"
            Case EEPROMmsb(83) = 3
                NameL2Sec.Text = "2 Sec"
            Case EEPROMmsb(83) = 4
                NameL2Sec.Text = "3 Sec"
            Case EEPROMmsb(83) = 6
                NameL2Sec.Text = "5 Sec"
            Case Else
                NameL2Sec.Text = "4 Sec"
        End Select
        LoadSupplyCLimit(EEPROMlsb(84))
        LoadSupplyCutOff(EEPROMmsb(84))
        ' From here bin holds the flags of EEPROM(85), replacing those of word 64.
        bin = Module1.Inttobin(EEPROM(85))
        If bin(0) Then
            CellDecimals.Text = "000V"
        Else
            CellDecimals.Text = "00V"
        End If
        QuietCharging.Checked = bin(1)
        ' One flag drives both boxes in opposite states, so exactly one of battery and supply
        ' shows as enabled.
        BatteryEnabled.Checked = bin(4)
        SupplyEnabled.Checked = Not bin(4)
        ' Shows the stored flag; a later battery-type change overrides it through
        ' LoadWarnDODRange.
        WarnDOD.Checked = bin(6)
        EnableRegen.Checked = bin(7)
        ChooseSource.Checked = bin(8)
        SuppressUseBananas.Checked = bin(9)
        ' With bin(10) set, SuppressUseBananas is greyed out and the wiring label reads XH/EH
        ' Wiring.
        SuppressUseBananas.Enabled = Not bin(10)
        If bin(10) = True Then
            XHNodeWiring.Text = "XH/EH Wiring"
        Else
            XHNodeWiring.Text = "FMA Wiring"
        End If
        DisableNetwork.Checked = bin(11)
        DoneBeeps.Text = NumtoBeeps(EEPROMlsb(86))
        LoadBatteryCLimitRange(EEPROMlsb(88), False)
        LoadBatteryCLimit(EEPROMlsb(87))
        LoadBatteryCutOffRange(EEPROMlsb(88), False)
        LoadBatteryCutOff(EEPROMmsb(87))
        ' Setting Text in code does not raise SelectionChangeCommitted, so the stored values
        ' loaded above are not replaced by recommendations.
        BatteryTypeList.Text = NumtoBatteryType(EEPROMlsb(88))
        ' Shows EEPROM(95) in hex with a trailing h.
        OptionsChecksumOUT.Text = "Checksum = " + Module1.InttoHex(EEPROM(95)) + "h"
    End Sub
    ''' <summary>
    ''' Pads input shorter than 16 characters with trailing spaces, then passes characters 1 to 16
    ''' through ValidChr, so longer input is cut to 16 characters.
    ''' </summary>
    Public Function ValidGreeting(ByVal StrIn As String) As String
        Dim StrOUT As String = ""
        If Len(StrIn) < 16 Then
            StrIn = StrIn + Space(16 - Len(StrIn))
        End If
        For h As Int16 = 1 To 16
            StrOUT += ValidChr(Mid(StrIn, h, 1))
        Next h
        Return StrOUT
    End Function
End Class
