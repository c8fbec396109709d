' Lets the user recolor graph channels 7 through 16, each through its own ColorDialog, and also
' handles focus on the notes box and the help menu. Every color handler follows the same path:
' fill the dialog's custom swatches from the form's current palette, show the dialog modally, and
' only on OK store the choice with SaveSetting and call ShowGraphs. The palette is held in the
' dialogs themselves, so each dialog's Color property is the state the handlers read from one
' another. The help item starts Acrobat Reader on the form's help file and shows a message if that
' launch fails.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Math

Partial Public Class Graphs
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handler for the channel 7 color button; the same steps repeat in the nine handlers below, so
    ''' a change to the swatch order or to the settings key pattern has to be made in all of them.
    ''' </summary>
    Private Sub ChangeCh7Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh7Color.Click
        With Cell7ColorDialog
            ' Builds the swatch array from every palette dialog in a fixed order: background,
            ' text, grid, then channels 1 to 16, each passed through ColorInt to get the integer
            ' form that CustomColors takes. The array is rebuilt on every click, so colors picked
            ' in other dialogs since the last click show up here too.
            Dim custcols As Integer() = New Integer() {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), ColorInt(Cell16ColorDialog.Color)}
            .CustomColors = custcols
        End With
        ' ShowDialog blocks until the user closes the dialog, and Cancel skips both the save and
        ' the call to ShowGraphs.
        If Cell7ColorDialog.ShowDialog = DialogResult.OK Then
            ' SaveSetting writes to the per-user Visual Basic application settings area under the
            ' "CHGM8 Viewer" app name and the "config" section. The stored value is the dialog's
            ' ToString text under the key GraphCell7Color, so any code reading it back must use
            ' this same key.
            SaveSetting("CHGM8 Viewer", "config", "GraphCell7Color", Cell7ColorDialog.ToString)
            ' ShowGraphs runs only after the setting is written, and by then
            ' Cell7ColorDialog.Color already holds the new choice.
            Call ShowGraphs()
        End If
    End Sub

    ''' <summary>
    ''' Channel 8 counterpart of the channel 7 handler; its own swatch array still includes
    ''' Cell8ColorDialog's current color as the eleventh entry, at index 10.
    ''' </summary>
    Private Sub ChangeCh8Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh8Color.Click
        With Cell8ColorDialog
            Dim custcols As Integer() = New Integer() {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), ColorInt(Cell16ColorDialog.Color)}
            .CustomColors = custcols
        End With
        ' Only an OK result saves the color under GraphCell8Color and calls ShowGraphs.
        If Cell8ColorDialog.ShowDialog = DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell8Color", Cell8ColorDialog.ToString)
            Call ShowGraphs()
        End If
    End Sub

    ''' <summary>
    ''' Channel 9 handler with the identical flow, using the settings key GraphCell9Color.
    ''' </summary>
    Private Sub ChangeCh9Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh9Color.Click
        With Cell9ColorDialog
            ' Uses the same nineteen-entry order as the other handlers: channel n sits at index n
            ' plus two, after the three fixed colors, so channel 9 is at index 11.
            Dim custcols As Integer() = New Integer() {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), ColorInt(Cell16ColorDialog.Color)}
            .CustomColors = custcols
        End With
        If Cell9ColorDialog.ShowDialog = DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell9Color", Cell9ColorDialog.ToString)
            Call ShowGraphs()
        End If
    End Sub

    ''' <summary>
    ''' Channel 10 handler; both the dialog and the key suffix follow the channel number, so adding
    ''' a channel means a new dialog, key and handler, plus a new swatch entry in every array.
    ''' </summary>
    Private Sub ChangeCh10Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh10Color.Click
        With Cell10ColorDialog
            Dim custcols As Integer() = New Integer() {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), ColorInt(Cell16ColorDialog.Color)}
            .CustomColors = custcols
        End With
        If Cell10ColorDialog.ShowDialog = DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell10Color", Cell10ColorDialog.ToString)
            Call ShowGraphs()
        End If
    End Sub

    ''' <summary>
    ''' Channel 11 handler, which saves under GraphCell11Color only when the dialog returns OK.
    ''' </summary>
    Private Sub ChangeCh11Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh11Color.Click
        With Cell11ColorDialog
            Dim custcols As Integer() = New Integer() {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), ColorInt(Cell16ColorDialog.Color)}
            .CustomColors = custcols
        End With
        If Cell11ColorDialog.ShowDialog = DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell11Color", Cell11ColorDialog.ToString)
            Call ShowGraphs()
        End If
    End Sub

    ''' <summary>
    ''' Channel 12 handler; like the others, it leaves the stored setting untouched if the dialog is
    ''' dismissed.
    ''' </summary>
    Private Sub ChangeCh12Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh12Color.Click
        With Cell12ColorDialog
            Dim custcols As Integer() = New Integer() {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), ColorInt(Cell16ColorDialog.Color)}
            .CustomColors = custcols
        End With
        If Cell12ColorDialog.ShowDialog = DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell12Color", Cell12ColorDialog.ToString)
            Call ShowGraphs()
        End If
    End Sub

    ''' <summary>
    ''' Channel 13 handler, following the same order: build swatches, show the dialog, save, then
    ''' call ShowGraphs.
    ''' </summary>
    Private Sub ChangeCh13Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh13Color.Click
        With Cell13ColorDialog
            Dim custcols As Integer() = New Integer() {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), ColorInt(Cell16ColorDialog.Color)}
            .CustomColors = custcols
        End With
        If Cell13ColorDialog.ShowDialog = DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell13Color", Cell13ColorDialog.ToString)
            Call ShowGraphs()
        End If
    End Sub

    ''' <summary>
    ''' Channel 14 handler; its color is the seventeenth swatch in the array, at index 16.
    ''' </summary>
    Private Sub ChangeCh14Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh14Color.Click
        With Cell14ColorDialog
            Dim custcols As Integer() = New Integer() {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), ColorInt(Cell16ColorDialog.Color)}
            .CustomColors = custcols
        End With
        If Cell14ColorDialog.ShowDialog = DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell14Color", Cell14ColorDialog.ToString)
            Call ShowGraphs()
        End If
    End Sub

    ''' <summary>
    ''' Channel 15 handler, which writes its result to GraphCell15Color.
    ''' </summary>
    Private Sub ChangeCh15Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh15Color.Click
        With Cell15ColorDialog
            Dim custcols As Integer() = New Integer() {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), ColorInt(Cell16ColorDialog.Color)}
            .CustomColors = custcols
        End With
        If Cell15ColorDialog.ShowDialog = DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell15Color", Cell15ColorDialog.ToString)
            Call ShowGraphs()
        End If
    End Sub

    ''' <summary>
    ''' Channel 16 handler; channel 16 is the last array entry, at index 18, which makes nineteen
    ''' values in all.
    ''' </summary>
    Private Sub ChangeCh16Color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChangeCh16Color.Click
        With Cell16ColorDialog
            Dim custcols As Integer() = New Integer() {ColorInt(BackColorDialog.Color), ColorInt(TextColorDialog.Color), ColorInt(GridColorDialog.Color), ColorInt(Cell1ColorDialog.Color), ColorInt(Cell2ColorDialog.Color), ColorInt(Cell3ColorDialog.Color), ColorInt(Cell4ColorDialog.Color), ColorInt(Cell5ColorDialog.Color), ColorInt(Cell6ColorDialog.Color), ColorInt(Cell7ColorDialog.Color), ColorInt(Cell8ColorDialog.Color), ColorInt(Cell9ColorDialog.Color), ColorInt(Cell10ColorDialog.Color), ColorInt(Cell11ColorDialog.Color), ColorInt(Cell12ColorDialog.Color), ColorInt(Cell13ColorDialog.Color), ColorInt(Cell14ColorDialog.Color), ColorInt(Cell15ColorDialog.Color), ColorInt(Cell16ColorDialog.Color)}
            .CustomColors = custcols
        End With
        If Cell16ColorDialog.ShowDialog = DialogResult.OK Then
            SaveSetting("CHGM8 Viewer", "config", "GraphCell16Color", Cell16ColorDialog.ToString)
            Call ShowGraphs()
        End If
    End Sub


    ''' <summary>
    ''' Runs whenever Notes gains focus, not only by tabbing. It clears only the selection length,
    ''' so the caret stays at the current SelectionStart.
    ''' </summary>
    Private Sub Notes_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Notes.GotFocus
        'stop highlighting the entire note when tabbing to it
        Notes.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Opens the help file in Acrobat Reader at a fixed page, with the bookmarks pane shown.
    ''' </summary>
    Private Sub MenuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuHelp.Click
        ' The open parameters and the help file path are each wrapped in Chr(34) double quotes, so
        ' a path containing spaces stays one argument. The /n switch asks for a new reader
        ' instance, and /a introduces the open parameters that follow.
        Try
            'only works if acrobat reader is being used.  will display document starting at specific section.
            Process.Start("AcroRd32.exe", "/n/a " & Chr(34) & "page=53&zoom=100&navpanes=1&pagemode=bookmarks" & Chr(34) & " " & Chr(34) & MainForm.helpfile & Chr(34))
        Catch MyExcept As Exception
            ' Any exception from Process.Start, such as the reader executable not being found,
            ' ends up here. The user then sees a single information message titled with
            ' MainForm.Title instead of an error.
            MsgBox("Acrobat viewer is required to view the help file,", vbInformation, MainForm.Title)
        End Try
    End Sub

End Class
