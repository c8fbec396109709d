' Lets the user save the graph currently on screen as an image file, toggle two saved display
' options, and pick the colours used for the background, text, grid and each cell trace. Every
' colour lives in a ColorDialog component's Color property. LoadColors fills those properties from
' stored settings through StringColor, and ShadeLine reads BackColorDialog.Color, so LoadColors
' has to run before any drawing that relies on them. Each colour handler fills the dialog's
' palette with ColorInt values and shows the dialog. On OK it stores the dialog's text, which
' StringColor parses back on the next load, and then calls ShowGraphs to redraw.
Option Compare Text
Imports System.Math
Imports System.Windows.Forms
Imports System.IO.Path
Partial Public Class Graphs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a default file name from the loaded data file and the active view, lets the user pick
    ''' a path and format, then renders the active graph off screen at the form's current size and
    ''' writes it to disk.
    ''' </summary>
    Private Sub FileSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileSaveAs.Click

        Dim D As Bitmap = Nothing
        Dim G As Graphics = Me.CreateGraphics
        G.Dispose()

        Dim Iform As Imaging.ImageFormat
        Iform = Imaging.ImageFormat.Bmp

        ' Only names longer than four characters have their last four characters cut (for example
        ' "run.csv" becomes "run") before the view suffix is added; shorter names are used as they
        ' stand, so Mid never gets a zero or negative length.
        If Len(MainForm.DFile) > 4 Then
            SaveDialog.FileName = Mid(MainForm.DFile, 1, Len(MainForm.DFile) - 4)
            ' Select Case True takes the first checked view in this order, so only one suffix is
            ' added even if several menu items were checked.
            Select Case True
                Case ViewCellVolts.Checked : SaveDialog.FileName += " Volts"
                Case ViewPack.Checked : SaveDialog.FileName += " Pack"
                Case ViewSupply.Checked : SaveDialog.FileName += " Supply"
                Case ViewSAmps.Checked : SaveDialog.FileName += " Supply Amps"
                Case ViewFallBack.Checked : SaveDialog.FileName += " FallBack"
                Case ViewCapacity.Checked : SaveDialog.FileName += " Ahr"
                Case ViewIR.Checked : SaveDialog.FileName += " IR"
                Case ViewAmps.Checked : SaveDialog.FileName += " Amps"
                Case ViewFuel.Checked : SaveDialog.FileName += " Fuel"
            End Select
        Else
            SaveDialog.FileName = MainForm.DFile
        End If

        ' Reopens in the folder used last time, or in My Documents on first use; this key is kept
        ' under its own application name, apart from the colour and option keys.
        SaveDialog.InitialDirectory = GetSetting("CHGMPLC Viewer", "config", "Save Graphs", My.Computer.FileSystem.SpecialDirectories.MyDocuments)


        If SaveDialog.ShowDialog() = DialogResult.OK Then

            ' The folder is remembered only after the user confirms; cancelling leaves both the
            ' setting and the disk untouched.
            SaveSetting("CHGMPLC Viewer", "config", "Save Graphs", GetDirectoryName(SaveDialog.FileName))

            ' Filter index 1 or any index not listed here keeps the Bmp format set above; the
            ' format follows the chosen filter, not the extension typed in the file name.
            Select Case True
                Case 2 = SaveDialog.FilterIndex : Iform = Imaging.ImageFormat.Jpeg
                Case 3 = SaveDialog.FilterIndex : Iform = Imaging.ImageFormat.Gif
                Case 4 = SaveDialog.FilterIndex : Iform = Imaging.ImageFormat.Tiff
            End Select

            ' Each branch asks the matching Show routine to draw into a new bitmap with the form's
            ' height and width, passing True as the first argument, instead of drawing on screen.
            Select Case True
                Case ViewCellVolts.Checked
                    Call ShowCellVoltsGraph(True, Me.Height, Me.Width, D)
                    ' If the render routine leaves D as Nothing, no file is written and no error
                    ' is shown.
                    If Not D Is Nothing Then D.Save(SaveDialog.FileName, Iform)
                Case ViewPack.Checked
                    Call ShowPackGraph(True, Me.Height, Me.Width, D)
                    If Not D Is Nothing Then D.Save(SaveDialog.FileName, Iform)
                Case ViewSupply.Checked
                    Call ShowSupplyGraph(True, Me.Height, Me.Width, D)
                    If Not D Is Nothing Then D.Save(SaveDialog.FileName, Iform)
                Case ViewSAmps.Checked
                    Call ShowSupplyAmpsGraph(True, Me.Height, Me.Width, D)
                    If Not D Is Nothing Then D.Save(SaveDialog.FileName, Iform)
                Case ViewFallBack.Checked
                    Call ShowFallBackGraph(True, Me.Height, Me.Width, D)
                    If Not D Is Nothing Then D.Save(SaveDialog.FileName, Iform)
                Case ViewCapacity.Checked
                    Call ShowAmpHoursGraph(True, Me.Height, Me.Width, D)
                    If Not D Is Nothing Then D.Save(SaveDialog.FileName, Iform)
                Case ViewIR.Checked
                    Call ShowIRGraph(True, Me.Height, Me.Width, D)
                    If Not D Is Nothing Then D.Save(SaveDialog.FileName, Iform)
                Case ViewAmps.Checked
                    Call ShowAmpsGraph(True, Me.Height, Me.Width, D)
                    If Not D Is Nothing Then D.Save(SaveDialog.FileName, Iform)
                Case ViewFuel.Checked
                    Call ShowFuelGraph(True, Me.Height, Me.Width, D)
                    If Not D Is Nothing Then D.Save(SaveDialog.FileName, Iform)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Flips the menu check mark in code, stores the new state as the text "True" or "False", and
    ''' redraws every graph so the change shows at once.
    ''' </summary>
    Private Sub AverageIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AverageIR.Click
        AverageIR.Checked = Not AverageIR.Checked
        If AverageIR.Checked Then
            SaveSetting("CHGM8 Viewer", "config", "Average IR", "True")
        Else
            SaveSetting("CHGM8 Viewer", "config", "Average IR", "False")
        End If
        Call ShowGraphs()
    End Sub

    ''' <summary>
    ''' Works the same way as the IR averaging toggle, under its own settings key, and also redraws
    ''' straight away.
    ''' </summary>
    Private Sub RandomPaint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RandomPaint.Click
        RandomPaint.Checked = Not RandomPaint.Checked
        If RandomPaint.Checked Then
            SaveSetting("CHGM8 Viewer", "config", "Randomize Paint", "True")
        Else
            SaveSetting("CHGM8 Viewer", "config", "Randomize Paint", "False")
        End If
        Call ShowGraphs()
    End Sub
    ''' <summary>
    ''' Returns a new brush on each call; the caller owns it and must dispose it.
    ''' </summary>
    Public Function ColorBrush(ByVal ColorIN As System.Drawing.Color) As SolidBrush
        Dim Brush As New SolidBrush(ColorIN)
        Return Brush
    End Function
    ''' <summary>
    ''' Turns stored colour text back into a Color. The text is either the numeric form "A=255,
    ''' R=130, G=200, B=30" or a bracketed name such as "[White]". If any numeric field is missing
    ''' or outside 0 to 255, it falls back to the name in brackets. If there is no usable name
    ''' either, the result is Blue.
    ''' </summary>
    Public Function StringColor(ByVal ColStr As String) As System.Drawing.Color

        ' A, R, G and B first hold the position where each key was found, then R, G and B are
        ' overwritten with the channel values; the alpha value goes into C instead.
        Dim A, B, G, R As Short
        Dim C, Temp, Ct As Short
        Dim ValsBad As Boolean = False

        Dim NewColor As System.Drawing.Color = Drawing.Color.Blue


        ' Option Compare Text makes InStr ignore case, so "a=" matches as well. When the key is
        ' absent, A is 0 and the comma search starts at position 1.
        A = InStr(1, ColStr, "A=")
        Ct = InStr(A + 1, ColStr, ",")
        ' Needs at least one character between "A=" and the next comma. For "A=255, R=..." A is 1
        ' and Ct is 6, so Mid takes the 3 characters from position 3, "255".
        If A > 0 And Ct > 0 And Ct > A + 2 Then
            C = RVal(Mid(ColStr, A + 2, (Ct - A) - 2))
            If C > &HFF Or C < 0 Then ValsBad = True
        Else
            ValsBad = True
        End If


        R = InStr(1, ColStr, "R=")
        ' The R and G fields are read the same way as alpha: the text from just after the key up
        ' to the next comma.
        Ct = InStr(R + 1, ColStr, ",")
        If R > 0 And Ct > 0 And Ct > R + 2 Then
            Temp = RVal(Mid(ColStr, R + 2, (Ct - R) - 2))
            If Temp > &HFF Or Temp < 0 Then ValsBad = True
            R = Temp
        Else
            ValsBad = True
        End If

        G = InStr(1, ColStr, "G=")
        Ct = InStr(G + 1, ColStr, ",")
        If G > 0 And Ct > 0 And Ct > G + 2 Then
            Temp = RVal(Mid(ColStr, G + 2, (Ct - G) - 2))
            If Temp > &HFF Or Temp < 0 Then ValsBad = True
            G = Temp
        Else
            ValsBad = True
        End If


        ' B is the last field, so it has no closing comma; the value is read from after "B=" to
        ' the end of the string.
        B = InStr(1, ColStr, "B=")
        If B > 0 Then
            Temp = RVal(Mid(ColStr, B + 2))
            If Temp > &HFF Or Temp < 0 Then ValsBad = True
            B = Temp
        Else
            ValsBad = True
        End If

        ' Falls back only when numeric parsing failed. If "[" is absent, Ct is 0 and a "]" alone
        ' still takes the text from the start of the string.
        If ValsBad Then
            Ct = InStr(1, ColStr, "[")
            Temp = InStr(Ct + 1, ColStr, "]")
            If Temp > Ct Then
                Try
                    NewColor = System.Drawing.Color.FromName(Mid$(ColStr, Ct + 1, (Temp - Ct) - 1))
                Catch ex As Exception
                    NewColor = System.Drawing.Color.Blue
                End Try
            End If
        End If

        ' Reached only when all four channels parsed into 0 to 255, so FromArgb gets values in
        ' range.
        If Not ValsBad Then NewColor = System.Drawing.Color.FromArgb(C, R, G, B)

        StringColor = NewColor

    End Function
    ''' <summary>
    ''' Packs a colour into the integer form that ColorDialog.CustomColors expects, with blue in the
    ''' high byte, then green, then red, and no alpha. For R=130, G=200, B=30 that is 30*65536 +
    ''' 200*256 + 130 = 2017410.
    ''' </summary>
    Public Function ColorInt(ByVal Col As Color) As Integer
        Dim R, G, B As Integer
        Dim C As Long = 0

        R = Col.R
        G = Col.G
        B = Col.B

        C = C + (B * &H10000)
        C = C + (G * &H100)
        C = C + R

        If C > 2147483648 Then C = 4294967296 - C
        ColorInt = C
    End Function
    ''' <summary>
    ''' Blends a trace colour toward the current background colour. Pct 100 returns the colour
    ''' unchanged and lower values fade it, but never by more than 70 percent, so a faint line stays
    ''' visible.
    ''' </summary>
    Public Function ShadeLine(ByVal Pct As Short, ByVal Col As Color) As Color
        Dim R1, B1, G1, A1 As Short
        Dim R2, B2, G2, A2 As Short
        Dim R3, B3, G3, A3 As Short

        A1 = Col.A : R1 = Col.R : G1 = Col.G : B1 = Col.B
        A2 = BackColorDialog.Color.A : R2 = BackColorDialog.Color.R : G2 = BackColorDialog.Color.G : B2 = BackColorDialog.Color.B

        ' Maps Pct from 0..100 onto 30..100 and then flips it into the share taken from the
        ' background. Pct 50 gives 30 + 35 = 65, so 35 percent comes from the background. Pct 0
        ' gives 70 percent, and Pct 100 gives 0.
        Pct = 30 + ((Pct * 70) / 100)
        Pct = 100 - Pct

        ' Clamps inputs outside 0 to 100. Pct 200 works out to -70 and becomes 0, and Pct -100
        ' works out to 140 and becomes 100.
        If Pct < 0 Then Pct = 0
        If Pct > 100 Then Pct = 100

        ' Each channel moves that share of the way from the line colour to the background colour.
        ' With red 200 on a black background at 35 percent, 200 + (0 - 200) * 35 / 100 = 130.
        A3 = A1 + ((A2 - A1) * Pct) / 100
        If A3 > 255 Then A3 = 255
        If A3 < 0 Then A3 = 0
        R3 = R1 + ((R2 - R1) * Pct) / 100
        If R3 > 255 Then R3 = 255
        If R3 < 0 Then R3 = 0
        G3 = G1 + ((G2 - G1) * Pct) / 100
        If G3 > 255 Then G3 = 255
        If G3 < 0 Then G3 = 0
        B3 = B1 + ((B2 - B1) * Pct) / 100
        If B3 > 255 Then B3 = 255
        If B3 < 0 Then B3 = 0

        Return Color.FromArgb(A3, R3, G3, B3)

    End Function
    ''' <summary>
    ''' Reads each stored colour text and parses it with StringColor. If a key has never been saved,
    ''' the built-in default is used, given either as numeric channels or as a bracketed colour
    ''' name.
    ''' </summary>
    Public Sub LoadColors()
        ' The background is read first because ShadeLine blends every shaded trace toward it.
        BackColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphBackColor", "A=255, R=0, G=0, B=0"))
        TextColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphTextColor", "[White]"))
        GridColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphGridColor", "[Silver]"))

        Cell1ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell1Color", "A=255, R=130, G=200, B=30"))
        Cell2ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell2Color", "A=255, R=120, G=140, B=230"))
        Cell3ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell3Color", "A=255, R=230, G=220, B=210"))
        Cell4ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell4Color", "A=255, R=100, G=250, B=130"))
        Cell5ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell5Color", "A=255, R=10, G=120, B=10"))
        Cell6ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell6Color", "A=255, R=90, G=90, B=160"))
        Cell7ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell7Color", "[Blue]"))
        Cell8ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell8Color", "A=255, R=250, G=130, B=180"))
        Cell9ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell9Color", "A=255, R=220, G=38, B=70"))
        Cell10ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell10Color", "[Yellow]"))

        Cell11ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell11Color", "A=255, R=70, G=98, B=70"))
        Cell12ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell12Color", "A=255, R=210, G=138, B=170"))
        Cell13ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell13Color", "A=255, R=20, G=200, B=70"))
        Cell14ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell14Color", "A=255, R=50, G=3, B=70"))
        Cell15ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell15Color", "A=255, R=250, G=138, B=7"))
        Cell16ColorDialog.Color = StringColor(GetSetting("CHGM8 Viewer", "config", "GraphCell16Color", "A=255, R=100, G=200, B=70"))

    End Sub

    ''' <summary>
    ''' Loads the palette with the current background, text, grid and cell 1 to 10 colours so they
    ''' can be picked again, then shows the dialog.
    ''' </summary>
    Private Sub ChangeBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeBackColor.Click
        BackColorDialog.CustomColors = {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), _
                                        ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), _
                                        ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), _
                                        ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), _
                                        ColorInt(Cell10ColorDialog.Color)}

        If BackColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Stores the dialog's text, which holds its colour's own text such as "Color [A=255,
            ' R=0, G=0, B=0]" or "Color [White]". StringColor finds the channel keys or the
            ' bracketed name in it on the next load.
            SaveSetting("CHGM8 Viewer", "config", "GraphBackColor", BackColorDialog.ToString)
            Call ShowGraphs()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Fills the palette with every current colour, cells 1 to 16 included. Cancelling leaves the
    ''' stored text colour and the graph as they were.
    ''' </summary>
    Private Sub ChangeTextColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeTextColor.Click
        TextColorDialog.CustomColors = {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), _
                                        ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), _
                                        ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), _
                                        ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), _
                                        ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), _
                                        ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), _
                                        ColorInt(Cell16ColorDialog.Color)}
        ' The dialog's Color already holds the pick, so the redraw uses it right away, while the
        ' stored text keeps it for the next LoadColors.
        If TextColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphTextColor", TextColorDialog.ToString)
            Call ShowGraphs()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Handles the grid menu item in the same way: it fills the palette, saves the grid colour only
    ''' on OK, and then redraws.
    ''' </summary>
    Private Sub ChangeGridColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangGridColor.Click
        GridColorDialog.CustomColors = {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), _
                                        ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), _
                                        ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), _
                                        ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), _
                                        ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), _
                                        ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), _
                                        ColorInt(Cell16ColorDialog.Color)}

        If GridColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphGridColor", GridColorDialog.ToString)
            Call ShowGraphs()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Cell trace handlers from here on all follow one pattern. Each fills the palette with all
    ''' current colours and, on OK, saves its own GraphCellNColor key and redraws.
    ''' </summary>
    Private Sub ChangeCh1Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh1Color.Click
        Cell1ColorDialog.CustomColors = {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), _
                                        ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), _
                                        ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), _
                                        ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), _
                                        ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), _
                                        ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), _
                                        ColorInt(Cell16ColorDialog.Color)}

        If Cell1ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The key name must match the one LoadColors reads for this cell, or the new colour
            ' would be lost on the next start.
            SaveSetting("CHGM8 Viewer", "config", "GraphCell1Color", Cell1ColorDialog.ToString)
            Call ShowGraphs()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose the colour for cell 2 and saves it under GraphCell2Color.
    ''' </summary>
    Private Sub ChangeCh2Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh2Color.Click
        Cell2ColorDialog.CustomColors = {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), _
                                        ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), _
                                        ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), _
                                        ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), _
                                        ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), _
                                        ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), _
                                        ColorInt(Cell16ColorDialog.Color)}

        If Cell2ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell2Color", Cell2ColorDialog.ToString)
            Call ShowGraphs()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose the colour for cell 3 and saves it under GraphCell3Color.
    ''' </summary>
    Private Sub ChangeCh3Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh3Color.Click
        Cell3ColorDialog.CustomColors = {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), _
                                        ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), _
                                        ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), _
                                        ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), _
                                        ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), _
                                        ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), _
                                        ColorInt(Cell16ColorDialog.Color)}

        If Cell3ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell3Color", Cell3ColorDialog.ToString)
            Call ShowGraphs()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose the colour for cell 4 and saves it under GraphCell4Color.
    ''' </summary>
    Private Sub ChangeCh4Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh4Color.Click
        Cell4ColorDialog.CustomColors = {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), _
                                        ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), _
                                        ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), _
                                        ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), _
                                        ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), _
                                        ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), _
                                        ColorInt(Cell16ColorDialog.Color)}

        If Cell4ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell4Color", Cell4ColorDialog.ToString)
            Call ShowGraphs()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose the colour for cell 5 and saves it under GraphCell5Color.
    ''' </summary>
    Private Sub ChangeCh5Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh5Color.Click
        Cell5ColorDialog.CustomColors = {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), _
                                        ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), _
                                        ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), _
                                        ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), _
                                        ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), _
                                        ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), _
                                        ColorInt(Cell16ColorDialog.Color)}

        If Cell5ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell5Color", Cell5ColorDialog.ToString)
            Call ShowGraphs()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Lets the user choose the colour for cell 6 and saves it under GraphCell6Color; any cell
    ''' handled elsewhere must use the same key pattern that LoadColors reads.
    ''' </summary>
    Private Sub ChangeCh6Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh6Color.Click
        Cell6ColorDialog.CustomColors = {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), _
                                        ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), _
                                        ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), _
                                        ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), _
                                        ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), _
                                        ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), _
                                        ColorInt(Cell16ColorDialog.Color)}

        If Cell6ColorDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell6Color", Cell6ColorDialog.ToString)
            Call ShowGraphs()
        Else
        End If
    End Sub


End Class
