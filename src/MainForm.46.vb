' Decodes and edits fields of presets stored in the PresetData bit grid, where each preset's block
' starts at row PStart(PNum) and each row carries 16 bit columns. The name, emptiness, show flag
' and chemistry code are read from fixed row offsets within that block. SavePresetShow writes the
' show bit back, reloads the presets and rewrites the checksum. ERR and ERR2 build a validation
' report in ERRText and record, per text line, the offending control and preset.
' ErrorBox_MouseDown maps a click to one of those lines in ERRLineJump, which
' ErrorBox_MouseDoubleClick then uses to jump to the control.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


    Const PresetShow3Str As String = "Clear"
    ''' <summary>
    ''' Builds a 16-character name from 8 rows starting at PStart + 8, two characters per row:
    ''' columns 0–7 give the first and columns 8–15 the second, each turned into a number by
    ''' bintoDec and then a character by BytetoChr. For example, with PStart = &amp;H40 the rows
    ''' read are &amp;H48 through &amp;H4F.
    ''' </summary>
    Public Function PresetNameL2Text(ByVal PNum As Short) As String
        PresetNameL2Text = ""
        Dim ByteTest(8) As Boolean
        Dim i As Short
        Dim p As Short
        p = PNum
        Dim x As Short
        x = PStart(p) + &H8
        For i = 1 To 8
            ByteTest(0) = PresetData(x, 0)
            ByteTest(1) = PresetData(x, 1)
            ByteTest(2) = PresetData(x, 2)
            ByteTest(3) = PresetData(x, 3)
            ByteTest(4) = PresetData(x, 4)
            ByteTest(5) = PresetData(x, 5)
            ByteTest(6) = PresetData(x, 6)
            ByteTest(7) = PresetData(x, 7)
            PresetNameL2Text = PresetNameL2Text & BytetoChr(bintoDec(ByteTest))
            ByteTest(0) = PresetData(x, 8)
            ByteTest(1) = PresetData(x, 9)
            ByteTest(2) = PresetData(x, 10)
            ByteTest(3) = PresetData(x, 11)
            ByteTest(4) = PresetData(x, 12)
            ByteTest(5) = PresetData(x, 13)
            ByteTest(6) = PresetData(x, 14)
            ByteTest(7) = PresetData(x, 15)
            PresetNameL2Text = PresetNameL2Text & BytetoChr(bintoDec(ByteTest))
            x = x + 1
        Next i
        ' A name made only of spaces is returned as an empty string, so callers can test for ""
        ' alone.
        If Trim(PresetNameL2Text) = "" Then PresetNameL2Text = ""
    End Function
    ''' <summary>
    ''' Scans the 50 rows PStart through PStart + &amp;H31 and returns False as soon as any bit is
    ''' set; a preset is empty only when every bit in that range is clear.
    ''' </summary>
    Public Function PresetEmpty(ByVal PNum As Short) As Boolean
        Dim x As Short
        Dim y As Short
        Dim z As Boolean
        PresetEmpty = True
        x = PStart(PNum)
        y = PStart(PNum) + &H31
        For x = x To y
            ' Row PStart + &H2F is tested on columns 0–14 only, so bit 15 of that row alone never
            ' makes a preset count as non-empty.
            If x = (PStart(PNum) + &H2F) Then
                z = PresetData(x, 0) Or PresetData(x, 1) Or PresetData(x, 2) Or PresetData(x, 3) Or PresetData(x, 4) Or PresetData(x, 5) Or PresetData(x, 6) Or PresetData(x, 7) Or PresetData(x, 8) Or PresetData(x, 9) Or PresetData(x, 10) Or PresetData(x, 11) Or PresetData(x, 12) Or PresetData(x, 13) Or PresetData(x, 14)
                If z Then PresetEmpty = False
            Else
                z = PresetData(x, 0) Or PresetData(x, 1) Or PresetData(x, 2) Or PresetData(x, 3) Or PresetData(x, 4) Or PresetData(x, 5) Or PresetData(x, 6) Or PresetData(x, 7) Or PresetData(x, 8) Or PresetData(x, 9) Or PresetData(x, 10) Or PresetData(x, 11) Or PresetData(x, 12) Or PresetData(x, 13) Or PresetData(x, 14) Or PresetData(x, 15)
                If z Then PresetEmpty = False
            End If
        Next x
    End Function
    ''' <summary>
    ''' The show flag is bit 15 of row PStart + &amp;H10; the loop runs once, so pow ends as 0 or 1.
    ''' </summary>
    Public Function PresetShowText(ByVal PNum As Short) As String
        Dim A As Short
        Dim B As Short
        Dim C As Boolean
        Dim Y As Short
        Dim pow As Single
        Y = &H10 + PStart(PNum)
        PresetShowText = ""
        B = 0
        pow = 0
        For A = 15 To 15
            C = PresetData(Y, A)
            If C Then pow = pow + 2 ^ B
            B = B + 1
        Next A

        ' Emptiness is checked before the flag, so an empty preset reports "Hide" or "Empty"
        ' according to its separately stored hide-empty value, whatever its show bit says.
        Select Case True
            Case ((PresetEmpty(PNum) = True) And (LoadHideEmptyVal(PNum) = 1))
                PresetShowText = "Hide"
            Case (PresetEmpty(PNum) = True)
                PresetShowText = "Empty"
            Case pow = 0
                PresetShowText = "Hide"
            Case pow = 1
                PresetShowText = "Show"
            Case Else
                PresetShowText = "Unknown"
                PresetErrorText = "Unknown Show Preset"
        End Select
    End Function
    ''' <summary>
    ''' Returns the same bit as PresetShowText as a raw 0 or 1, without the emptiness or hide-empty
    ''' checks.
    ''' </summary>
    Public Function PresetShowVal(ByVal PNum As Short) As Integer
        Dim A As Short
        Dim B As Short
        Dim C As Boolean
        Dim Y As Short
        Y = &H10 + PStart(PNum)
        B = 0
        PresetShowVal = 0
        For A = 15 To 15
            C = PresetData(Y, A)
            If C Then PresetShowVal = PresetShowVal + 2 ^ B
            B = B + 1
        Next A
    End Function

    ''' <summary>
    ''' Bits 6–10 of row PStart + &amp;H1D form a 5-bit code with bit 6 as the lowest. For example,
    ''' bits 6 and 9 set give 1 + 8 = 9, which maps to "LiFe".
    ''' </summary>
    Public Function PresetChem4(ByVal PNum As Short) As String
        Dim A As Short
        Dim B As Short
        Dim C As Boolean
        Dim Y As Short
        Dim pow As Single
        Y = &H1D + PStart(PNum)
        PresetChem4 = ""
        B = 0
        pow = 0
        For A = 6 To 10
            C = PresetData(Y, A)
            If C Then pow = pow + 2 ^ B
            B = B + 1
        Next A

        Select Case True
            Case pow = 0
                PresetChem4 = ""
            Case pow = 1
                PresetChem4 = Chemistry1Str
            Case pow = 2
                PresetChem4 = "LiIn"
            Case pow = 3
                PresetChem4 = Chemistry3Str
            Case pow = 4
                PresetChem4 = Chemistry4Str
            Case pow = 5
                PresetChem4 = Chemistry5Str
            Case pow = 6
                PresetChem4 = Chemistry6Str
            Case pow = 7
                PresetChem4 = Chemistry7Str
            Case pow = 8
                PresetChem4 = "Lead"
            Case pow = 9
                PresetChem4 = "LiFe"
            Case pow = 10
                PresetChem4 = "Prim"
            Case pow = 11
                PresetChem4 = "Sply"
            Case pow = 12
                PresetChem4 = Chemistry12Str
            Case pow = 13
                PresetChem4 = Chemistry13Str
            ' Codes 14 through 31 are not in the table; they give "Unkn" and set PresetErrorText.
            Case Else
                PresetChem4 = "Unkn"
                PresetErrorText = "Unknown Show Preset"
        End Select
    End Function

    ''' <summary>
    ''' Maps an already decoded chemistry code to the same four-character labels as PresetChem4, but
    ''' leaves PresetErrorText unchanged for unknown codes.
    ''' </summary>
    Public Function Chem4(ByVal X As Short) As String
        Chem4 = ""
        Select Case True
            Case X = 0
                Chem4 = ""
            Case X = 1
                Chem4 = Chemistry1Str
            Case X = 2
                Chem4 = "LiIn"
            Case X = 3
                Chem4 = Chemistry3Str
            Case X = 4
                Chem4 = Chemistry4Str
            Case X = 5
                Chem4 = Chemistry5Str
            Case X = 6
                Chem4 = Chemistry6Str
            Case X = 7
                Chem4 = Chemistry7Str
            Case X = 8
                Chem4 = "Lead"
            Case X = 9
                Chem4 = "LiFe"
            Case X = 10
                Chem4 = "Prim"
            Case X = 11
                Chem4 = "Sply"
            Case X = 12
                Chem4 = Chemistry12Str
            Case X = 13
                Chem4 = Chemistry13Str
            Case Else
                Chem4 = "Unkn"
        End Select
    End Function
    ''' <summary>
    ''' Every write and reload targets PresetSelected; PNum is read only in the "Show" emptiness
    ''' test.
    ''' </summary>
    Public Sub SavePresetShow(ByVal PNum As Short, ByVal Str As String)
        Dim A As Short
        Dim fillnum As Short
        Dim B As Short
        Dim ByteTest(16) As Boolean
        Dim Y As Short
        Select Case True
            Case Str = "Hide"
                fillnum = 0
                ' Inttobin turns the fill value into bits, and the single-pass loop copies bit 0
                ' into column 15 of the show row.
                ByteTest = Inttobin(fillnum)
                Y = &H10 + PStart(PresetSelected)
                B = 0
                For A = 15 To 15
                    PresetData(Y, A) = ByteTest(B)
                    B = B + 1
                Next A
                ' Hiding an empty preset also records the hide-empty value, because PresetShowText
                ' decides empty presets from that value rather than the show bit.
                If PresetEmpty(PresetSelected) = True Then SaveHideEmptyVal(PresetSelected, 1)
                LoadAllPresets(0, False)
            ' This case must come before the plain "Show" case. For an empty preset, showing
            ' clears only the hide-empty value and leaves the show bit as it was.
            Case ((Str = "Show") And (PresetEmpty(PNum) = True))
                SaveHideEmptyVal(PresetSelected, 0)
                LoadAllPresets(0, False)
            Case Str = "Show"
                fillnum = 1
                ByteTest = Inttobin(fillnum)
                Y = &H10 + PStart(PresetSelected)
                B = 0
                For A = 15 To 15
                    PresetData(Y, A) = ByteTest(B)
                    B = B + 1
                Next A
                LoadAllPresets(0, False)
            ' The "Clear" choice deletes the whole preset instead of changing its flag.
            Case Str = PresetShow3Str
                DeletePreset(PresetSelected)
                LoadAllPresets(0, False)
            ' An unrecognised choice clears the show bit and records an error, but does not reload
            ' the presets.
            Case Else
                fillnum = 0
                ByteTest = Inttobin(fillnum)
                Y = &H10 + PStart(PresetSelected)
                B = 0
                For A = 15 To 15
                    PresetData(Y, A) = ByteTest(B)
                    B = B + 1
                Next A
                PresetErrorText = "Unknown Show Preset"
        End Select
        ' The checksum is rewritten after every branch, since each branch may have changed the
        ' preset's bits.
        SaveChecksum(PresetSelected, CalcPresetChecksum(PresetSelected, False))
    End Sub

    Private Sub ErrorBox_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ErrorBox.MouseDoubleClick
        Dim DevMax As Short
        Dim i As Single
        Dim PresetChangeText As String
        Dim ErrorMsg As Exception

        ' Presets above DevMax cannot be reached from the report; advanced mode combined with
        ' ShowDeveloper raises the limit from 25 to 75.
        DevMax = 25
        If AdvancedProperties.Checked And ShowDeveloper Then
            DevMax = 75
        End If

        ' ERRLineJump is set by ErrorBox_MouseDown and stays 0 when the clicked line has no
        ' control, so a double-click on such a line does nothing.
        If ERRLineJump > 0 Then
            Try
                ' A line without a control makes the Parent access throw, and the empty Catch ends
                ' the handler silently.
                If ERRControl(ERRLineJump).Parent Is Nothing = False Then
                    Select Case True
                        ' Lines whose preset number is 0 or below match this empty case and take
                        ' no action.
                        Case ERRPreset(ERRLineJump) <= 0
                        Case ERRControl(ERRLineJump) Is Nothing
                            i = 0
                        Case ERRPreset(ERRLineJump) > DevMax
                            MsgBox(PresetNumText2(ERRPreset(ERRLineJump)) + " is restricted to Developer access only.")
                        Case Else
                            SelectPreset(ERRPreset(ERRLineJump))
                            ' The control's Tag serves as a visibility flag; when it is false the
                            ' control is hidden, so only a message is shown instead of a jump.
                            If Not ERRControl(ERRLineJump).Tag Then
                                Select Case True
                                    Case (AdvancedProperties.Checked = True) And (ShowDeveloper = True)
                                        MsgBox("Preset Property " + ERRControl(ERRLineJump).Name + " is hidden.  This is probably because the chemistry is hiding it." + vbCrLf + vbCrLf + "Change the chemistry to show the hidden property, then change the chemistry back.", MsgBoxStyle.Information, Title)
                                        PresetTabs.SelectTab("General")
                                        ChemistryList.Select()
                                    Case True = True
                                        If AdvancedProperties.Checked = True Then
                                            PresetChangeText = "Developer"
                                        Else
                                            PresetChangeText = "Advanced"
                                        End If
                                        MsgBox("Preset Property " + ERRControl(ERRLineJump).Name + " is hidden in " + PresetChangeText + " properties.", MsgBoxStyle.Information, Title)
                                End Select
                            Else
                                ' For a visible control, the handler shows the presets tab and the
                                ' page holding the control, then enables and focuses it.
                                ChargerTabs.SelectTab("TabPresets")
                                If PresetTabs.Contains(ERRControl(ERRLineJump).Parent) = True Then
                                    PresetTabs.SelectTab(ERRControl(ERRLineJump).Parent)
                                    ERRControl(ERRLineJump).Enabled = True
                                    ERRControl(ERRLineJump).Select()
                                End If
                            End If
                    End Select
                End If
            Catch ErrorMsg

            End Try
        End If
    End Sub
    Private Sub ErrorBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ErrorBox.MouseDown
        Dim StartLine As Integer
        Dim StopLine As Integer
        Dim L As Integer
        Dim CA As Integer
        Dim MouseLine As Integer
        Dim TextBoxText As String


        ' The caret position after the click identifies the clicked line; the search is confined
        ' to 200 characters after it.
        CA = ErrorBox.SelectionStart
        TextBoxText = ErrorBox.Text
        StartLine = CA
        StopLine = CA
        StartLine = StartLine - 200
        If StartLine < 1 Then StartLine = 1
        StopLine = CA + 200
        If StopLine > Len(TextBoxText) Then StopLine = Len(TextBoxText)
        ERRLineJump = 0
        ' Clicks within the first three characters select nothing and leave ERRLineJump at 0.
        If CA > 2 Then
            'Find Return has returns
            Dim ed As Boolean
            ed = False
            MouseLine = 0
            ' Counting line feeds before the caret gives the zero-based line index, and the
            ' nearest one marks the line start. For example, a click on the third report line has
            ' two line feeds before it, so MouseLine = 2 picks ERRControl(2).
            For L = CA To 1 Step -1
                If Mid(TextBoxText, L, 1) = vbLf Then
                    If ed = False Then
                        StartLine = L
                        ed = True
                    End If
                    MouseLine = MouseLine + 1
                End If
            Next L
            ' The forward scan stops at the first carriage return; setting L to the text length
            ' ends the loop early.
            For L = CA To StopLine
                If Mid(TextBoxText, L, 1) = vbCr Then
                    StopLine = L
                    L = Len(TextBoxText)
                End If
            Next L
            If ERRControl(MouseLine) Is Nothing = True Then
                ErrorBox.SelectionLength = 0
            Else
                ErrorBox.SelectionStart = StartLine
                ErrorBox.SelectionLength = StopLine - StartLine
                ERRLineJump = MouseLine
            End If
        End If
    End Sub

    Public Sub ERR(ByVal Tin As String, ByVal BadControl As Control, ByVal BadLabel As Control)
        ' The first error for a preset adds a blank line and a header line, so ERRLine moves on by
        ' 2 and stays equal to the line-feed count that ErrorBox_MouseDown computes. A new header
        ' appears only when ERRCnt is 0.
        If ERRCnt = 0 Then ERRText = ERRText + vbCrLf + "-------------------- " + PresetNumText2(EPNum) + " --------------------" + vbCrLf : ERRLine = ERRLine + 2
        ERRText = ERRText + UCase(BadLabel.Text) + "  " + Tin + vbCrLf
        ' ERRLine indexes the text line just written, so ERRControl and ERRPreset link each report
        ' line to its control and preset for the click handlers.
        ERRControl(ERRLine) = BadControl
        ERRPreset(ERRLine) = EPNum
        ERRLine = ERRLine + 1
        ERRCnt = ERRCnt + 1
    End Sub

    ''' <summary>
    ''' Report state shared by ERR, ERR2 and the ErrorBox handlers: the accumulated text, the preset
    ''' being checked, the number of errors since its header, the index of the next text line, and
    ''' the line chosen by the last click.
    ''' </summary>
    Private ERRText As String
    Private EPNum As Short
    Private ERRCnt As Short
    Private ERRLine As Short
    Private ERRLineJump As Short

    ''' <summary>
    ''' Same as ERR, but writes the message without the label text in front.
    ''' </summary>
    Public Sub ERR2(ByVal Tin As String, ByVal BadControl As Control)
        If ERRCnt = 0 Then ERRText = ERRText + vbCrLf + "-------------------- " + PresetNumText2(EPNum) + " --------------------" + vbCrLf : ERRLine = ERRLine + 2
        ERRText = ERRText + Tin + vbCrLf
        ERRControl(ERRLine) = BadControl
        ERRPreset(ERRLine) = EPNum
        ERRLine = ERRLine + 1
        ERRCnt = ERRCnt + 1
    End Sub

    ''' <summary>
    ''' True when any of the 12 screen slots holds MenuNum and has hide value 0; hidden slots do not
    ''' count.
    ''' </summary>
    Public Function ScreensHaveMenu(ByVal PNum As Short, ByVal MenuNum As Short) As Boolean
        ScreensHaveMenu = False
        Dim L As Short
        For L = 0 To 11
            If LoadScreenVal(PNum, L) = MenuNum Then
                If LoadScreenHideVal(PNum, L) = 0 Then
                    ScreensHaveMenu = True
                    Exit For
                End If
            End If
        Next L
    End Function
    ''' <summary>
    ''' Reports only the first visible slot that holds MenuNum, even if several do.
    ''' </summary>
    Private Sub ScreenRemove(ByVal PNum As Short, ByVal MenuNum As Short)
        Dim L As Short
        For L = 0 To 11
            If LoadScreenVal(PNum, L) = MenuNum Then
                If LoadScreenHideVal(PNum, L) = 0 Then
                    ERR2("Screen should be removed.", ScreenControl(L))
                    Exit For
                End If
            End If
        Next L
    End Sub


    ''' <summary>
    ''' Each slot whose value is above &amp;HE is reported separately, so one preset can produce
    ''' several lines.
    ''' </summary>
    Private Sub BadScreen(ByVal PNum As Short)
        Dim L As Short
        For L = 0 To 11
            If LoadScreenVal(PNum, L) > &HE Then
                ERR2("Bad Screen Number Found", ScreenControl(L))
            End If
        Next L
    End Sub


    ''' <summary>
    ''' menusaver is indexed by screen value to record which values have already been seen in this
    ''' preset.
    ''' </summary>
    Private Sub ScreenMenuTwice(ByVal PNum As Short)
        Dim L As Short
        Dim menu As Short
        Dim menusaver(64) As Boolean
        For L = 0 To 64
            menusaver(L) = False
        Next L
        For L = 0 To 11
            menu = LoadScreenVal(PNum, L)
            ' Value 0 and hidden slots are skipped; checking stops after the first report.
            If (menu > 0) And (LoadScreenHideVal(PNum, L) = 0) Then
                If menusaver(menu) = 1 Then
                    ERR2("Duplicate screen found", ScreenControl(L))
                    Exit For
                Else
                    menusaver(menu) = 1
                End If
            End If
        Next L
    End Sub


End Class
