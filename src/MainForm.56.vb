' Handles dragging of the preset number controls T24 to T50 and rearranges the controls on the
' preset tab pages. BackupPresetControls must run first: it fills the PresetInit, PresetInitY and
' PresetInitParent arrays and the TabsInit array, and every later routine loops from 0 to
' PresetInitLen over those arrays. Controls are copied into the Properties tab by name prefix and
' sent back to their home tabs using the recorded parent and Y. Visible rows are packed upward on
' 33-pixel steps. The tab strip switches between the full set of tabs and just Properties plus
' Screens. All stored Y values are content positions, meaning the on-screen Y plus the tab's
' vertical scroll offset, so they stay valid whatever the current scroll.
Imports System.ComponentModel

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region



    ''' <summary>
    ''' Each number control Tn maps to slot n + 25, so T24 is slot 49 and T50 is slot 75. Mouse-down
    ''' records the slot being dragged in MovePresetFrom before any move or drop arrives.
    ''' </summary>
    Private Sub PresetNumT24_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT24.MouseDown
        MovePresetFrom = 49
    End Sub

    ''' <summary>
    ''' MouseEventArgs coordinates are relative to this control, not the form. PresetDrop therefore
    ''' gets control-local X and Y together with the same slot number that MouseDown stored.
    ''' </summary>
    Private Sub PresetNumT24_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT24.MouseUp
        PresetDrop(e.X, e.Y, 49)
    End Sub

    ''' <summary>
    ''' Every mouse move over the control is passed on with control-local coordinates. No slot is
    ''' passed, so any slot PresetMove needs must come from MovePresetFrom.
    ''' </summary>
    Private Sub PresetNumT24_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT24.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT25_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT25.MouseDown
        MovePresetFrom = 50
    End Sub

    Private Sub PresetNumT25_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT25.MouseUp
        PresetDrop(e.X, e.Y, 50)
    End Sub

    Private Sub PresetNumT25_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT25.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT26_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT26.MouseDown
        MovePresetFrom = 51
    End Sub

    Private Sub PresetNumT26_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT26.MouseUp
        PresetDrop(e.X, e.Y, 51)
    End Sub

    Private Sub PresetNumT26_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT26.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT27_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT27.MouseDown
        MovePresetFrom = 52
    End Sub

    Private Sub PresetNumT27_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT27.MouseUp
        PresetDrop(e.X, e.Y, 52)
    End Sub

    Private Sub PresetNumT27_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT27.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT28_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT28.MouseDown
        MovePresetFrom = 53
    End Sub

    Private Sub PresetNumT28_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT28.MouseUp
        PresetDrop(e.X, e.Y, 53)
    End Sub

    Private Sub PresetNumT28_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT28.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT29_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT29.MouseDown
        MovePresetFrom = 54
    End Sub

    Private Sub PresetNumT29_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT29.MouseUp
        PresetDrop(e.X, e.Y, 54)
    End Sub

    Private Sub PresetNumT29_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT29.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT30_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT30.MouseDown
        MovePresetFrom = 55
    End Sub

    Private Sub PresetNumT30_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT30.MouseUp
        PresetDrop(e.X, e.Y, 55)
    End Sub

    Private Sub PresetNumT30_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT30.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT31_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT31.MouseDown
        MovePresetFrom = 56
    End Sub

    Private Sub PresetNumT31_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT31.MouseUp
        PresetDrop(e.X, e.Y, 56)
    End Sub

    Private Sub PresetNumT31_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT31.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT32_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT32.MouseDown
        MovePresetFrom = 57
    End Sub

    Private Sub PresetNumT32_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT32.MouseUp
        PresetDrop(e.X, e.Y, 57)
    End Sub

    Private Sub PresetNumT32_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT32.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT33_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT33.MouseDown
        MovePresetFrom = 58
    End Sub

    Private Sub PresetNumT33_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT33.MouseUp
        PresetDrop(e.X, e.Y, 58)
    End Sub

    Private Sub PresetNumT33_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT33.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT34_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT34.MouseDown
        MovePresetFrom = 59
    End Sub

    Private Sub PresetNumT34_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT34.MouseUp
        PresetDrop(e.X, e.Y, 59)
    End Sub

    Private Sub PresetNumT34_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT34.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT35_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT35.MouseDown
        MovePresetFrom = 60
    End Sub

    Private Sub PresetNumT35_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT35.MouseUp
        PresetDrop(e.X, e.Y, 60)
    End Sub

    Private Sub PresetNumT35_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT35.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT36_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT36.MouseDown
        MovePresetFrom = 61
    End Sub

    Private Sub PresetNumT36_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT36.MouseUp
        PresetDrop(e.X, e.Y, 61)
    End Sub

    Private Sub PresetNumT36_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT36.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT37_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT37.MouseDown
        MovePresetFrom = 62
    End Sub

    Private Sub PresetNumT37_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT37.MouseUp
        PresetDrop(e.X, e.Y, 62)
    End Sub

    Private Sub PresetNumT37_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT37.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT38_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT38.MouseDown
        MovePresetFrom = 63
    End Sub

    Private Sub PresetNumT38_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT38.MouseUp
        PresetDrop(e.X, e.Y, 63)
    End Sub

    Private Sub PresetNumT38_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT38.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT39_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT39.MouseDown
        MovePresetFrom = 64
    End Sub

    Private Sub PresetNumT39_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT39.MouseUp
        PresetDrop(e.X, e.Y, 64)
    End Sub

    Private Sub PresetNumT39_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT39.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT40_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT40.MouseDown
        MovePresetFrom = 65
    End Sub

    Private Sub PresetNumT40_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT40.MouseUp
        PresetDrop(e.X, e.Y, 65)
    End Sub

    Private Sub PresetNumT40_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT40.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT41_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT41.MouseDown
        MovePresetFrom = 66
    End Sub

    Private Sub PresetNumT41_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT41.MouseUp
        PresetDrop(e.X, e.Y, 66)
    End Sub

    Private Sub PresetNumT41_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT41.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT42_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT42.MouseDown
        MovePresetFrom = 67
    End Sub

    Private Sub PresetNumT42_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT42.MouseUp
        PresetDrop(e.X, e.Y, 67)
    End Sub

    Private Sub PresetNumT42_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT42.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT43_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT43.MouseDown
        MovePresetFrom = 68
    End Sub

    Private Sub PresetNumT43_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT43.MouseUp
        PresetDrop(e.X, e.Y, 68)
    End Sub

    Private Sub PresetNumT43_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT43.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT44_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT44.MouseDown
        MovePresetFrom = 69
    End Sub

    Private Sub PresetNumT44_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT44.MouseUp
        PresetDrop(e.X, e.Y, 69)
    End Sub

    Private Sub PresetNumT44_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT44.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT45_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT45.MouseDown
        MovePresetFrom = 70
    End Sub

    Private Sub PresetNumT45_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT45.MouseUp
        PresetDrop(e.X, e.Y, 70)
    End Sub

    Private Sub PresetNumT45_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT45.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT46_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT46.MouseDown
        MovePresetFrom = 71
    End Sub

    Private Sub PresetNumT46_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT46.MouseUp
        PresetDrop(e.X, e.Y, 71)
    End Sub

    Private Sub PresetNumT46_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT46.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT47_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT47.MouseDown
        MovePresetFrom = 72
    End Sub

    Private Sub PresetNumT47_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT47.MouseUp
        PresetDrop(e.X, e.Y, 72)
    End Sub

    Private Sub PresetNumT47_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT47.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT48_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT48.MouseDown
        MovePresetFrom = 73
    End Sub

    Private Sub PresetNumT48_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT48.MouseUp
        PresetDrop(e.X, e.Y, 73)
    End Sub

    Private Sub PresetNumT48_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT48.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    Private Sub PresetNumT49_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT49.MouseDown
        MovePresetFrom = 74
    End Sub

    Private Sub PresetNumT49_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT49.MouseUp
        PresetDrop(e.X, e.Y, 74)
    End Sub

    Private Sub PresetNumT49_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT49.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    ''' <summary>
    ''' The last handler group: T50 uses slot 75, which ends the 49 to 75 range this block covers.
    ''' </summary>
    Private Sub PresetNumT50_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT50.MouseDown
        MovePresetFrom = 75
    End Sub

    Private Sub PresetNumT50_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT50.MouseUp
        PresetDrop(e.X, e.Y, 75)
    End Sub

    Private Sub PresetNumT50_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PresetNumT50.MouseMove
        PresetMove(e.X, e.Y)
    End Sub

    ''' <summary>
    ''' Takes a snapshot of every tab page and every control on each page, in collection order, into
    ''' parallel arrays that share one index. Both counters start at -1 and end holding the last
    ''' used index, not the count. With no tabs or controls they stay -1, and every loop that runs
    ''' from 0 To PresetInitLen then runs zero times.
    ''' </summary>
    Public Sub BackupPresetControls()
        PresetInitLen = -1
        TabsInitLen = -1
        For Each NewTab As TabPage In PresetTabs.Controls
            TabsInitLen = TabsInitLen + 1
            TabsInit(TabsInitLen) = NewTab
            For Each NewControl As Control In NewTab.Controls
                PresetInitLen = PresetInitLen + 1
                PresetInit(PresetInitLen) = NewControl
                ' Stores the content Y, not the screen Y. For example, a control drawn at Y=10 in
                ' a tab scrolled down by 200 is saved as 210.
                PresetInitY(PresetInitLen) = NewControl.Location.Y + NewTab.VerticalScroll.Value
                ' The home parent is kept so RemoveControlsFromProperties can put the control back
                ' on the page it came from.
                PresetInitParent(PresetInitLen) = NewControl.Parent
            Next
        Next
    End Sub

    ''' <summary>
    ''' Copies every snapshotted control whose name starts with ContName into the Properties tab,
    ''' ignoring case. All matches are placed on a single new row under the existing content.
    ''' </summary>
    Public Sub AddControlToProperties(ByVal ContName As String)
        Dim S As Int16
        Dim TmpCont As Control
        Dim NewBottom As Int16

        ' NewBottom starts at -3 and gains 33 for each Properties control whose content Y is at or
        ' past the running value. For example, controls met at content Y 0 and then 30 give 0 >=
        ' -3 → 30, then 30 >= 30 → 63. The result depends on the order in which controls are
        ' enumerated.
        NewBottom = -3

        ' The prefix and each candidate name are both upper-cased, so the match ignores case.
        ContName = UCase(ContName)

        For Each TestCont As Control In Properties.Controls 'Find bottom of controls in Properties
            If TestCont.Location.Y + Properties.VerticalScroll.Value >= NewBottom Then
                NewBottom = NewBottom + 33
            End If
        Next

        For S = 0 To PresetInitLen Step 1
            ' Mid with start 1 and length Len(ContName) takes the name's prefix. A name shorter
            ' than the prefix comes back whole and cannot match.
            If UCase(Mid(PresetInit(S).Name, 1, Len(ContName))) = ContName Then
                ' Controls already in Properties are skipped, so calling this again with the same
                ' prefix does not move them a second time.
                If Not Properties.Contains(PresetInit(S)) Then
                    TmpCont = PresetInit(S)
                    ' Every matching control gets the same row Y, changed back to screen
                    ' coordinates by subtracting the scroll. X is kept, so side-by-side controls
                    ' stay side by side on the new row.
                    TmpCont.Location = New Point(TmpCont.Location.X, NewBottom - Properties.VerticalScroll.Value)
                    ' A WinForms control has only one parent, so adding it here takes it off its
                    ' home tab page.
                    Properties.Controls.Add(TmpCont)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sends controls in the Properties tab back to their recorded home pages at their snapshotted
    ''' content Y. Controls above content Y 30 stay in Properties.
    ''' </summary>
    Public Sub RemoveControlsFromProperties()
        Dim I As Int16
        Dim I2 As Int16
        Dim ListLen As Int16
        ' The local list has fixed slots 0 to 200 and holds the controls currently in Properties.
        Dim PropCont(200) As Control
        Dim MyWatch As New Stopwatch()

        ListLen = -1

        MyWatch.Start()

        ' The controls are copied out first because moving them to another parent inside this For
        ' Each would change Properties.Controls while it is being enumerated.
        For Each ContL As Control In Properties.Controls
            ListLen = ListLen + 1
            PropCont(ListLen) = ContL
        Next

        For I = 0 To ListLen Step 1
            For I2 = 0 To PresetInitLen Step 1
                ' Controls are matched to snapshot entries by Name. If two entries share a name,
                ' the control is processed once per entry and the last one wins.
                If PresetInit(I2).Name = PropCont(I).Name Then
                    ' The band above content Y 30 is left in place. Controls there stay in
                    ' Properties.
                    If PropCont(I).Location.Y + Properties.VerticalScroll.Value >= 30 Then
                        PresetInitParent(I2).Controls.Add(PropCont(I))
                        ' The location is set after the Add and uses the home page's own current
                        ' scroll, so the stored content Y turns into the right on-screen Y there.
                        ' DirectCast needs the recorded parent to be a ScrollableControl, which a
                        ' TabPage is.
                        PropCont(I).Location = New Point(PropCont(I).Location.X, PresetInitY(I2) - DirectCast(PresetInitParent(I2), ScrollableControl).VerticalScroll.Value)
                    End If
                End If
            Next
        Next
        MyWatch.Stop()
        ' The elapsed time is written to the log box for each call.
        WriteLogBox("RemoveControlsFromProperties " & MyWatch.ElapsedMilliseconds.ToString & "mS")
    End Sub

    ''' <summary>
    ''' For each control on the page that has a snapshot entry, records its Tag as a visibility flag
    ''' and its current content Y at the same index. RemoveHiddenProperties calls this after
    ''' compaction, so PresetVisibleY holds the packed positions.
    ''' </summary>
    Public Sub SavePresetVisible(ByVal TabControl As TabPage)

        Dim I2 As Int16

        For Each ContL As Control In TabControl.Controls

            For I2 = 0 To PresetInitLen Step 1
                If ContL.Name = PresetInit(I2).Name Then
                    ' CBool turns a Nothing Tag into False and a "True"/"False" string into the
                    ' matching value. Any other non-Boolean Tag makes CBool throw.
                    PresetVisible(I2) = CBool(ContL.Tag)
                    PresetVisibleY(I2) = ContL.Location.Y + TabControl.VerticalScroll.Value
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Puts every snapshotted control on the page back at its original content Y, undoing an
    ''' earlier ShiftPropertiesUP. X is not changed.
    ''' </summary>
    Public Sub ShiftPropertiesBack(ByVal TabControl As TabPage)
        Dim I2 As Int16
        For Each ContL As Control In TabControl.Controls

            For I2 = 0 To PresetInitLen Step 1
                If ContL.Name = PresetInit(I2).Name Then
                    ' The stored content Y is turned back into an on-screen Y by subtracting this
                    ' page's current scroll offset.
                    ContL.Location = New Point(ContL.Location.X, PresetInitY(I2) - TabControl.VerticalScroll.Value)
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Packs the page's visible rows upward. It collects controls whose Tag is true and whose
    ''' content Y is at least 30, then sorts them top to bottom. Each left-column control is placed
    ''' on a 33-pixel row grid starting at content Y 30, and its right-column partner is moved onto
    ''' the same row.
    ''' </summary>
    Public Sub ShiftPropertiesUP(ByVal TabControl As TabPage)
        Dim I As Int16
        Dim I2 As Int16
        Dim ListLen As Int16
        Dim Cont As Control
        ' There are fixed slots 0 to 500 for the controls that qualify on one page.
        Dim PropCont(500) As Control
        Dim ListScroll As Int16

        ListLen = -1

        For Each ContL As Control In TabControl.Controls
            ' The 30-pixel top band is excluded, the same as in RemoveControlsFromProperties and
            ' CheckTabEmpty. The Tag test treats a true Tag as visible.
            If ContL.Location.Y + TabControl.VerticalScroll.Value >= 30 And ContL.Tag Then
                ListLen = ListLen + 1
                PropCont(ListLen) = ContL
            End If
        Next

        ' Sorting is only needed with two or more entries. This exchange sort orders by screen Y,
        ' which gives the same order as content Y because every control shares the page's scroll.
        If ListLen >= 1 Then
            For I2 = 0 To ListLen - 1 Step 1
                For I = I2 + 1 To ListLen
                    If PropCont(I).Location.Y < PropCont(I2).Location.Y Then
                        Cont = PropCont(I2)
                        PropCont(I2) = PropCont(I)
                        PropCont(I) = Cont
                    End If
                Next
            Next
        End If

        If ListLen >= 0 Then

            ListScroll = 30
            For I2 = 0 To ListLen Step 1
                ' Controls with X below 80 count as the left column and set the row spacing. Those
                ' with X above 80 are partners. A control at exactly X = 80 is neither and is
                ' never moved.
                If PropCont(I2).Location.X < 80 Then

                    ' A control is only moved when its content Y is more than ListScroll - 5. For
                    ' example, with ListScroll 63, a control at 60 moves to 63, while one at 50
                    ' stays where it is.
                    If PropCont(I2).Location.Y + TabControl.VerticalScroll.Value > ListScroll - 5 Then
                        PropCont(I2).Location = New Point(PropCont(I2).Location.X, ListScroll - TabControl.VerticalScroll.Value)
                    End If

                    For I = 0 To ListLen
                        If PropCont(I).Location.X > 80 Then
                            ' Partners are matched by name: the partner minus its last 4
                            ' characters must equal the left control minus its last 5. So an
                            ' 8-character left name pairs with a 7-character partner that shares
                            ' its first 3 characters. A name shorter than 4 or 5 characters gives
                            ' Mid a negative length, which throws.
                            If Mid(PropCont(I).Name, 1, Len(PropCont(I).Name) - 4) = Mid(PropCont(I2).Name, 1, Len(PropCont(I2).Name) - 5) Then
                                PropCont(I).Location = New Point(PropCont(I).Location.X, ListScroll - TabControl.VerticalScroll.Value)
                                ' Setting the loop variable to its limit ends the For after this
                                ' iteration, so only the first partner found is moved.
                                I = ListLen
                            End If
                        End If
                    Next

                    ' The row position advances only after a left-column control, so partners
                    ' never use up a row.
                    ListScroll = ListScroll + 33
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns True when no control on the page has a true Tag at content Y 30 or more. That is the
    ''' same filter ShiftPropertiesUP uses, so True means compaction would have nothing to place.
    ''' </summary>
    Public Function CheckTabEmpty(ByVal TabControl As TabPage) As Boolean
        CheckTabEmpty = True
        For Each ContL As Control In TabControl.Controls
            If ContL.Location.Y + TabControl.VerticalScroll.Value >= 30 And ContL.Tag Then
                CheckTabEmpty = False
            End If
        Next
    End Function

    ''' <summary>
    ''' Processes the snapshotted tabs in order, and only when DetailsVisibleChanged is set. Select
    ''' Case True runs the first case that is true. When the flag is clear, the empty first case is
    ''' taken for every tab and nothing happens. Screens is always skipped.
    ''' </summary>
    Public Sub RemoveHiddenProperties()
        Dim I As Int16
        Dim Changed As Boolean
        Dim MyWatch As New Stopwatch()

        MyWatch.Start()
        Changed = False

        For I = 0 To TabsInitLen Step 1
            Select Case True
                Case Not DetailsVisibleChanged
                Case TabsInit(I).Name = "Screens"
                ' The Properties page is compacted without ShiftPropertiesBack first. The controls
                ' in it were copied there by AddControlToProperties and are not at their
                ' snapshotted home positions.
                Case TabsInit(I).Name = "Properties"
                    Changed = True
                    Call ShiftPropertiesUP(TabsInit(I))
                    Call SavePresetVisible(TabsInit(I))
                Case Else
                    Changed = True
                    ' Other pages are first reset to their original layout, then compacted, then
                    ' saved. Starting each pass from the snapshot keeps earlier compactions from
                    ' building on each other.
                    Call ShiftPropertiesBack(TabsInit(I))
                    Call ShiftPropertiesUP(TabsInit(I))
                    Call SavePresetVisible(TabsInit(I))
            End Select
        Next

        ' Timing is logged only when at least one tab was processed.
        If Changed Then
            MyWatch.Stop()
            WriteLogBox("RemoveHiddenProperties " & MyWatch.ElapsedMilliseconds.ToString & "mS")
        End If

    End Sub

    ''' <summary>
    ''' Brings back the full set of preset tabs. Tabs already present keep their places, and each
    ''' missing tab is added to the end in the order listed.
    ''' </summary>
    Public Sub ShowAllPresetTabs()
        Dim MyWatch As New Stopwatch()

        MyWatch.Start()

        If PresetTabs.Controls.ContainsKey("Properties") Then
            ' Controls are sent home before the Properties page is removed, so they come back with
            ' their own tabs when those tabs are re-added below.
            RemoveControlsFromProperties()

            PresetTabs.Controls.Remove(Properties)

            ' Screens is taken off only while switching away from Properties. It is then re-added
            ' after Discharge, so it moves to that position in the strip.
            If PresetTabs.Controls.ContainsKey("Screens") Then
                PresetTabs.Controls.Remove(Screens)
            End If

        End If

        If Not PresetTabs.Controls.ContainsKey("General") Then PresetTabs.Controls.Add(General)
        If Not PresetTabs.Controls.ContainsKey("CellDetection") Then PresetTabs.Controls.Add(CellDetection)
        If Not PresetTabs.Controls.ContainsKey("Charge") Then PresetTabs.Controls.Add(Charge)
        If Not PresetTabs.Controls.ContainsKey("Discharge") Then PresetTabs.Controls.Add(Discharge)
        If Not PresetTabs.Controls.ContainsKey("Screens") Then PresetTabs.Controls.Add(Screens)
        If Not PresetTabs.Controls.ContainsKey("Balance") Then PresetTabs.Controls.Add(Balance)
        If Not PresetTabs.Controls.ContainsKey("Termination") Then PresetTabs.Controls.Add(Termination)

        If Not PresetTabs.Controls.ContainsKey("General") Then PresetTabs.Controls.Add(General)
        If Not PresetTabs.Controls.ContainsKey("Fuel") Then PresetTabs.Controls.Add(Fuel)
        If Not PresetTabs.Controls.ContainsKey("Safety") Then PresetTabs.Controls.Add(Safety)

        MyWatch.Stop()
        WriteLogBox("ShowAllPresetTabs " & MyWatch.ElapsedMilliseconds.ToString & "mS")

    End Sub

    ''' <summary>
    ''' Switches the strip to show only Properties followed by Screens. Every known tab is removed
    ''' by key, which is the tab's Name, before the two are added again. Controls already copied
    ''' into Properties are not sent home here.
    ''' </summary>
    Public Sub ShowOnlyPropertiesTab()
        Dim MyWatch As New Stopwatch()

        MyWatch.Start()

        ' Properties and Screens are removed too, so re-adding them below always puts Properties
        ' before Screens.
        If PresetTabs.Controls.ContainsKey("Properties") Then PresetTabs.Controls.RemoveByKey("Properties")
        If PresetTabs.Controls.ContainsKey("Screens") Then PresetTabs.Controls.RemoveByKey("Screens")
        If PresetTabs.Controls.ContainsKey("General") Then PresetTabs.Controls.RemoveByKey("General")
        If PresetTabs.Controls.ContainsKey("CellDetection") Then PresetTabs.Controls.RemoveByKey("CellDetection")
        If PresetTabs.Controls.ContainsKey("Charge") Then PresetTabs.Controls.RemoveByKey("Charge")
        If PresetTabs.Controls.ContainsKey("Balance") Then PresetTabs.Controls.RemoveByKey("Balance")
        If PresetTabs.Controls.ContainsKey("Termination") Then PresetTabs.Controls.RemoveByKey("Termination")
        If PresetTabs.Controls.ContainsKey("Discharge") Then PresetTabs.Controls.RemoveByKey("Discharge")
        If PresetTabs.Controls.ContainsKey("General") Then PresetTabs.Controls.RemoveByKey("General")
        If PresetTabs.Controls.ContainsKey("Fuel") Then PresetTabs.Controls.RemoveByKey("Fuel")
        If PresetTabs.Controls.ContainsKey("Safety") Then PresetTabs.Controls.RemoveByKey("Safety")

        If Not PresetTabs.Controls.ContainsKey("Properties") Then PresetTabs.Controls.Add(Properties)
        If Not PresetTabs.Controls.ContainsKey("Screens") Then PresetTabs.Controls.Add(Screens)

        MyWatch.Stop()
        ' The elapsed time for the switch is written to the log box.
        WriteLogBox("ShowOnlyPropertiesTab  " & MyWatch.ElapsedMilliseconds.ToString & "mS")

    End Sub


End Class
