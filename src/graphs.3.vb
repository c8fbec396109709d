Partial Public Class Graphs
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Graphs))
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuFile = New System.Windows.Forms.MenuItem
        Me.FileSaveAs = New System.Windows.Forms.MenuItem
        Me.FilePrint = New System.Windows.Forms.MenuItem
        Me.MenuView = New System.Windows.Forms.MenuItem
        Me.ViewAmps = New System.Windows.Forms.MenuItem
        Me.ViewCellVolts = New System.Windows.Forms.MenuItem
        Me.ViewFallBack = New System.Windows.Forms.MenuItem
        Me.ViewFuel = New System.Windows.Forms.MenuItem
        Me.ViewIR = New System.Windows.Forms.MenuItem
        Me.ViewCapacity = New System.Windows.Forms.MenuItem
        Me.ViewPack = New System.Windows.Forms.MenuItem
        Me.ViewSupply = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ViewCellvsAhr = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.ViewStatistics = New System.Windows.Forms.MenuItem
        Me.StatisticsSeparator = New System.Windows.Forms.MenuItem
        Me.ViewOptions = New System.Windows.Forms.MenuItem
        Me.AverageIR = New System.Windows.Forms.MenuItem
        Me.Colors = New System.Windows.Forms.MenuItem
        Me.ChangeBackColor = New System.Windows.Forms.MenuItem
        Me.ChangeTextColor = New System.Windows.Forms.MenuItem
        Me.ChangGridColor = New System.Windows.Forms.MenuItem
        Me.ChangeCh1Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh2Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh3Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh4Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh5Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh6Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh7Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh8Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh9Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh10Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh11Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh12Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh13Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh14Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh15Color = New System.Windows.Forms.MenuItem
        Me.ChangeCh16Color = New System.Windows.Forms.MenuItem
        Me.RandomPaint = New System.Windows.Forms.MenuItem
        Me.MenuZoom = New System.Windows.Forms.MenuItem
        Me.ZoomFull = New System.Windows.Forms.MenuItem
        Me.ZoomUndo = New System.Windows.Forms.MenuItem
        Me.MenuHelp = New System.Windows.Forms.MenuItem
        Me.MenuValue = New System.Windows.Forms.MenuItem
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.BackColorDialog = New System.Windows.Forms.ColorDialog
        Me.TextColorDialog = New System.Windows.Forms.ColorDialog
        Me.GridColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell1ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell2ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell3ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell4ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell5ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell6ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell7ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell8ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell10ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell9ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Notes = New System.Windows.Forms.TextBox
        Me.Logo = New System.Windows.Forms.PictureBox
        Me.Cell11ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell12ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell13ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell14ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell15ColorDialog = New System.Windows.Forms.ColorDialog
        Me.Cell16ColorDialog = New System.Windows.Forms.ColorDialog
        Me.ViewSAmps = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuFile, Me.MenuView, Me.MenuZoom, Me.MenuHelp, Me.MenuValue})
        '
        'MenuFile
        '
        Me.MenuFile.Index = 0
        Me.MenuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.FileSaveAs, Me.FilePrint})
        Me.MenuFile.Text = "&File"
        '
        'FileSaveAs
        '
        Me.FileSaveAs.Index = 0
        Me.FileSaveAs.Text = "&Save As"
        '
        'FilePrint
        '
        Me.FilePrint.Index = 1
        Me.FilePrint.Text = "&Print"
        '
        'MenuView
        '
        Me.MenuView.Index = 1
        Me.MenuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ViewAmps, Me.ViewCellVolts, Me.ViewFallBack, Me.ViewFuel, Me.ViewIR, Me.ViewCapacity, Me.ViewPack, Me.MenuItem2, Me.ViewCellvsAhr, Me.MenuItem1, Me.ViewStatistics, Me.StatisticsSeparator, Me.ViewSupply, Me.ViewSAmps, Me.MenuItem3, Me.ViewOptions})
        Me.MenuView.Text = "&View"
        '
        'ViewAmps
        '
        Me.ViewAmps.Index = 0
        Me.ViewAmps.Text = "&Amps vs. Time"
        '
        'ViewCellVolts
        '
        Me.ViewCellVolts.Checked = True
        Me.ViewCellVolts.Index = 1
        Me.ViewCellVolts.Text = "&Cell Volts vs. Time"
        '
        'ViewFallBack
        '
        Me.ViewFallBack.Index = 2
        Me.ViewFallBack.Text = "Fall&Back vs. Time"
        '
        'ViewFuel
        '
        Me.ViewFuel.Index = 3
        Me.ViewFuel.Text = "&Fuel vs. Time"
        '
        'ViewIR
        '
        Me.ViewIR.Index = 4
        Me.ViewIR.Text = "&Internal Resistance vs. Time"
        '
        'ViewCapacity
        '
        Me.ViewCapacity.Index = 5
        Me.ViewCapacity.Text = "Pack &Capacity vs. Time"
        '
        'ViewPack
        '
        Me.ViewPack.Index = 6
        Me.ViewPack.Text = "&Pack Volts vs. Time"
        '
        'ViewSupply
        '
        Me.ViewSupply.Index = 12
        Me.ViewSupply.Text = "&Supply Voltage vs. Time"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 7
        Me.MenuItem2.Text = "-"
        '
        'ViewCellvsAhr
        '
        Me.ViewCellvsAhr.Index = 8
        Me.ViewCellvsAhr.Text = "&Cell Volts vs. Capacity"
        Me.ViewCellvsAhr.Visible = False
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 9
        Me.MenuItem1.Text = "-"
        Me.MenuItem1.Visible = False
        '
        'ViewStatistics
        '
        Me.ViewStatistics.Index = 10
        Me.ViewStatistics.Text = "Cycle Life &Statistics"
        '
        'StatisticsSeparator
        '
        Me.StatisticsSeparator.Index = 11
        Me.StatisticsSeparator.Text = "-"
        '
        'ViewOptions
        '
        Me.ViewOptions.Index = 15
        Me.ViewOptions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.AverageIR, Me.Colors, Me.RandomPaint})
        Me.ViewOptions.Text = "&Options"
        '
        'AverageIR
        '
        Me.AverageIR.Index = 0
        Me.AverageIR.Text = "&Average Internal Resistance"
        '
        'Colors
        '
        Me.Colors.Index = 1
        Me.Colors.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ChangeBackColor, Me.ChangeTextColor, Me.ChangGridColor, Me.ChangeCh1Color, Me.ChangeCh2Color, Me.ChangeCh3Color, Me.ChangeCh4Color, Me.ChangeCh5Color, Me.ChangeCh6Color, Me.ChangeCh7Color, Me.ChangeCh8Color, Me.ChangeCh9Color, Me.ChangeCh10Color, Me.ChangeCh11Color, Me.ChangeCh12Color, Me.ChangeCh13Color, Me.ChangeCh14Color, Me.ChangeCh15Color, Me.ChangeCh16Color})
        Me.Colors.Text = "Change &Colors"
        '
        'ChangeBackColor
        '
        Me.ChangeBackColor.Index = 0
        Me.ChangeBackColor.Text = "&Back Color"
        '
        'ChangeTextColor
        '
        Me.ChangeTextColor.Index = 1
        Me.ChangeTextColor.Text = "&Text Color"
        '
        'ChangGridColor
        '
        Me.ChangGridColor.Index = 2
        Me.ChangGridColor.Text = "&Grid Color"
        '
        'ChangeCh1Color
        '
        Me.ChangeCh1Color.Index = 3
        Me.ChangeCh1Color.Text = "Cell &1 Color"
        '
        'ChangeCh2Color
        '
        Me.ChangeCh2Color.Index = 4
        Me.ChangeCh2Color.Text = "Cell &2 Color"
        '
        'ChangeCh3Color
        '
        Me.ChangeCh3Color.Index = 5
        Me.ChangeCh3Color.Text = "Cell &3 Color"
        '
        'ChangeCh4Color
        '
        Me.ChangeCh4Color.Index = 6
        Me.ChangeCh4Color.Text = "Cell &4 Color"
        '
        'ChangeCh5Color
        '
        Me.ChangeCh5Color.Index = 7
        Me.ChangeCh5Color.Text = "Cell &5 Color"
        '
        'ChangeCh6Color
        '
        Me.ChangeCh6Color.Index = 8
        Me.ChangeCh6Color.Text = "Cell &6 Color"
        '
        'ChangeCh7Color
        '
        Me.ChangeCh7Color.Index = 9
        Me.ChangeCh7Color.Text = "Cell &7 Color"
        '
        'ChangeCh8Color
        '
        Me.ChangeCh8Color.Index = 10
        Me.ChangeCh8Color.Text = "Cell &8 Color"
        '
        'ChangeCh9Color
        '
        Me.ChangeCh9Color.Index = 11
        Me.ChangeCh9Color.Text = "Cell &9 Color"
        Me.ChangeCh9Color.Visible = False
        '
        'ChangeCh10Color
        '
        Me.ChangeCh10Color.Index = 12
        Me.ChangeCh10Color.Text = "Cell &10 Color"
        Me.ChangeCh10Color.Visible = False
        '
        'ChangeCh11Color
        '
        Me.ChangeCh11Color.Index = 13
        Me.ChangeCh11Color.Text = "Cell 11 Color"
        '
        'ChangeCh12Color
        '
        Me.ChangeCh12Color.Index = 14
        Me.ChangeCh12Color.Text = "Cell 12 Color"
        '
        'ChangeCh13Color
        '
        Me.ChangeCh13Color.Index = 15
        Me.ChangeCh13Color.Text = "Cell 13 Color"
        '
        'ChangeCh14Color
        '
        Me.ChangeCh14Color.Index = 16
        Me.ChangeCh14Color.Text = "Cell 14 Color"
        '
        'ChangeCh15Color
        '
        Me.ChangeCh15Color.Index = 17
        Me.ChangeCh15Color.Text = "Cell 15 Color"
        '
        'ChangeCh16Color
        '
        Me.ChangeCh16Color.Index = 18
        Me.ChangeCh16Color.Text = "Cell 16 Color"
        '
        'RandomPaint
        '
        Me.RandomPaint.Index = 2
        Me.RandomPaint.Text = "&Randomize Cell Paint Order"
        '
        'MenuZoom
        '
        Me.MenuZoom.Index = 2
        Me.MenuZoom.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ZoomFull, Me.ZoomUndo})
        Me.MenuZoom.Text = "&Zoom"
        '
        'ZoomFull
        '
        Me.ZoomFull.Index = 0
        Me.ZoomFull.Text = "&Full View"
        '
        'ZoomUndo
        '
        Me.ZoomUndo.Index = 1
        Me.ZoomUndo.Text = "&Undo Zoom"
        '
        'MenuHelp
        '
        Me.MenuHelp.Index = 3
        Me.MenuHelp.Text = "&Help"
        '
        'MenuValue
        '
        Me.MenuValue.Index = 4
        Me.MenuValue.Text = "0.00V"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'SaveDialog
        '
        Me.SaveDialog.Filter = "Bitmap (*.bmp)|*.BMP|JPEG (*.jpg)|*.JPG|GIF (*.gif)|*.GIF|TIFF (*.tif)|*.TIF"
        Me.SaveDialog.OverwritePrompt = False
        Me.SaveDialog.Title = "Save Image File"
        '
        'BackColorDialog
        '
        Me.BackColorDialog.AnyColor = True
        '
        'TextColorDialog
        '
        Me.TextColorDialog.AnyColor = True
        '
        'GridColorDialog
        '
        Me.GridColorDialog.AnyColor = True
        '
        'Cell1ColorDialog
        '
        Me.Cell1ColorDialog.AnyColor = True
        '
        'Cell2ColorDialog
        '
        Me.Cell2ColorDialog.AnyColor = True
        '
        'Cell3ColorDialog
        '
        Me.Cell3ColorDialog.AnyColor = True
        '
        'Cell4ColorDialog
        '
        Me.Cell4ColorDialog.AnyColor = True
        '
        'Cell5ColorDialog
        '
        Me.Cell5ColorDialog.AnyColor = True
        '
        'Cell6ColorDialog
        '
        Me.Cell6ColorDialog.AnyColor = True
        '
        'Cell7ColorDialog
        '
        Me.Cell7ColorDialog.AnyColor = True
        '
        'Cell8ColorDialog
        '
        Me.Cell8ColorDialog.AnyColor = True
        '
        'Cell10ColorDialog
        '
        Me.Cell10ColorDialog.AnyColor = True
        '
        'Cell9ColorDialog
        '
        Me.Cell9ColorDialog.AnyColor = True
        '
        'Notes
        '
        Me.Notes.Location = New System.Drawing.Point(13, 523)
        Me.Notes.Multiline = True
        Me.Notes.Name = "Notes"
        Me.Notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Notes.Size = New System.Drawing.Size(309, 49)
        Me.Notes.TabIndex = 0
        Me.Notes.Text = "Enter Notes Here"
        '
        'Logo
        '
        Me.Logo.Image = CType(resources.GetObject("Logo.Image"), System.Drawing.Image)
        Me.Logo.Location = New System.Drawing.Point(577, 523)
        Me.Logo.Name = "Logo"
        Me.Logo.Size = New System.Drawing.Size(90, 49)
        Me.Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Logo.TabIndex = 425
        Me.Logo.TabStop = False
        '
        'Cell11ColorDialog
        '
        Me.Cell11ColorDialog.AnyColor = True
        '
        'Cell12ColorDialog
        '
        Me.Cell12ColorDialog.AnyColor = True
        '
        'Cell13ColorDialog
        '
        Me.Cell13ColorDialog.AnyColor = True
        '
        'Cell14ColorDialog
        '
        Me.Cell14ColorDialog.AnyColor = True
        '
        'Cell15ColorDialog
        '
        Me.Cell15ColorDialog.AnyColor = True
        '
        'Cell16ColorDialog
        '
        Me.Cell16ColorDialog.AnyColor = True
        '
        'ViewSAmps
        '
        Me.ViewSAmps.Index = 13
        Me.ViewSAmps.Text = "Supply A&mps vs. Time"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 14
        Me.MenuItem3.Text = "-"
        '
        'Graphs
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Black
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(682, 581)
        Me.Controls.Add(Me.Logo)
        Me.Controls.Add(Me.Notes)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(400, 275)
        Me.Name = "Graphs"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Graphs"
        CType(Me.Logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

    ''' <summary>
    ''' The anchor is taken from the last MouseMove, in data units and in raw pixels. Outside the
    ''' plot both are 0, which MouseUp treats as no anchor.
    ''' </summary>
    Private Sub Graphs_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' UpperLeft_X and UpperLeft_Y are what MouseUp turns into zoom offsets, while the raw
        ' pixel pair gives the fixed corner of the box that MouseMove draws while dragging.
        UpperLeft_X = MouseLoc_X
        UpperLeft_Y = MouseLoc_Y
        UpperLeft_RawX = MouseLoc_RawX
        UpperLeft_Rawy = MouseLoc_Rawy
    End Sub


    ''' <summary>
    ''' Turns a finished drag into a new zoom level: the two box corners, in the data units of the
    ''' current view, become offsets from the full-view limits and are pushed onto the zoom stack
    ''' before the graphs are redrawn.
    ''' </summary>
    Private Sub Graphs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' The first true case wins, and the empty cases do nothing. A zoom happens only after a
        ' drag of at least five moves from an anchor inside the plot, and never in the statistics
        ' or capacity views.
        Select Case True
            Case Not ZoomBoxShowing
            Case UpperLeft_X = 0 And UpperLeft_Y = 0
            Case ZoomBoxCNT < 5
            Case ViewStatistics.Checked
            Case ViewCellvsAhr.Checked
            Case True
                ' Y grows upward in data units, so whichever end is lower becomes the minimum,
                ' whichever way the box was dragged.
                If MouseLoc_Y < UpperLeft_Y Then
                    ' Offsets are kept relative to the full-view limits, not as absolute values;
                    ' with MinYFull 0, MaxYFull 4.2 and a box from 2.5 to 3.5, MinYOffset is 2.5
                    ' and MaxYOffset is 3.5 - 4.2 = -0.7.
                    MinYOffset = MouseLoc_Y - MinYFull
                    MaxYOffset = UpperLeft_Y - MaxYFull
                Else
                    MinYOffset = UpperLeft_Y - MinYFull
                    MaxYOffset = MouseLoc_Y - MaxYFull
                End If

                ' For X the left end is the minimum; a drag from 1800 s back to 900 s with
                ' MinXFull 0 gives MinXOffset 900, the same as a drag from 900 s to 1800 s.
                If MouseLoc_X > UpperLeft_X Then
                    MinXOffset = UpperLeft_X - MinXFull
                    MaxXOffset = MouseLoc_X - MaxXFull
                Else
                    MinXOffset = MouseLoc_X - MinXFull
                    MaxXOffset = UpperLeft_X - MaxXFull
                End If
                ' The stack holds at most 100 levels. At the cap, each new zoom overwrites level
                ' 100.
                If ZoomLevel < 100 Then ZoomLevel += 1

                ' ZoomLevel is raised before these writes, so level 0 is never written here and
                ' the offset arrays are indexed up to 100.
                MinYOff(ZoomLevel) = MinYOffset
                MaxYOff(ZoomLevel) = MaxYOffset
                MinXOff(ZoomLevel) = MinXOffset
                MaxXOff(ZoomLevel) = MaxXOffset
                ShowGraphs()
        End Select

    End Sub

    ''' <summary>
    ''' Converts the cursor's pixel position into data units for the readout and for the zoom
    ''' anchor, and while the left button is held in a time-based view it redraws the drag box and
    ''' counts the moves that MouseUp needs.
    ''' </summary>
    Private Sub Graphs_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        MouseLoc_RawX = e.X
        MouseLoc_Rawy = e.Y
        ' The equality checks keep the divisions below from dividing by zero.
        If Not ViewStatistics.Checked And e.Y >= T_MouseY And e.Y <= B_MouseY And e.X >= L_MouseX And e.X <= R_MouseX And Not (R_MouseX = L_MouseX) And Not (B_MouseY = T_MouseY) Then
            Me.Cursor = Cursors.Cross
            Dim X, AhrX, Y As Single
            Dim I As Integer

            ' This maps the pixel linearly onto the time axis. With L_MouseX=100, R_MouseX=600 and
            ' e.X=350 over 0 to 3600 s, X is 1800.
            X = L_Time + (e.X - L_MouseX) / (R_MouseX - L_MouseX) * (R_Time - L_Time)
            I = 0 + (e.X - L_MouseX) / (R_MouseX - L_MouseX) * 1000
            'determine where the crosshairs X,Y location is
            'it is a percentage between left and right or bottom and top
            'multiplied by the difference
            'added to B_Value which is the lowest collection point
            AhrX = (e.X - L_MouseX) / (R_MouseX - L_MouseX) * (MaxAmpHours - 0)
            ' Pixel Y grows downward, so the distance is measured up from B_MouseY.
            Y = B_Value + (B_MouseY - e.Y) / (B_MouseY - T_MouseY) * (T_Value - B_Value)

            ' MouseLoc_Y is set in every view, but MouseLoc_X takes AhrX in the capacity view and
            ' X otherwise, so the anchor that MouseDown copies is in the axis units of whichever
            ' view is checked.
            MouseLoc_Y = Y
            Select Case True
                Case ViewCellvsAhr.Checked
                    Select Case True
                        Case Y = 0 And AhrX = 0
                            Me.MenuValue.Text = ""
                        Case True
                            ' In this view the second field is capacity, scaled from 0 to
                            ' MaxAmpHours, in place of elapsed time.
                            Me.MenuValue.Text = ScaleMouseY(Y, T_Value) & "   " & ScaleAhr(AhrX)
                    End Select
                    MouseLoc_X = AhrX
                Case Else
                    Select Case True
                        ' A reading at exactly zero time and zero value is shown as blank.
                        Case Y = 0 And X = 0
                            Me.MenuValue.Text = ""
                        ' The cell tolerance passed to ScaleCell is one sixteenth of the visible
                        ' value range, so a 3.2 V to 4.0 V span gives 0.05 V.
                        Case True
                            'LEFT PORTION OF CROSSHAIR
                            Me.MenuValue.Text = ScaleMouseY(Y, T_Value) & "   " & TimerText(X) & "   " & ScaleCell(Y, I, (T_Value - B_Value) / 16)
                    End Select
                    MouseLoc_X = X
            End Select

            ' The box is drawn with CreateGraphics and is not kept, so the old one is erased
            ' before a new one is drawn.
            ClearZoomBox()
            Select Case True
                ' This string is "Left" only when the left button alone is held.
                Case ((Control.MouseButtons).ToString = "Left") And (Not ViewStatistics.Checked) And (Not ViewCellvsAhr.Checked)
                    ' A new pen and Graphics are made on every move, so both are disposed as soon
                    ' as the box is drawn.
                    Dim aPen As New Pen(GridColorDialog.Color, 1)
                    Dim GRPH As System.Drawing.Graphics
                    Dim X1, Y1 As Integer
                    'CREATE BOXES
                    GRPH = Me.CreateGraphics

                    ' DrawRectangle needs a non-negative width and height, so the corner is the
                    ' smaller coordinate on each axis; an anchor at (300,200) and a cursor at
                    ' (250,260) give corner (250,200) and size 50 by 60.
                    If MouseLoc_RawX < UpperLeft_RawX Then
                        X1 = MouseLoc_RawX
                    Else
                        X1 = UpperLeft_RawX
                    End If

                    If MouseLoc_Rawy < UpperLeft_Rawy Then
                        Y1 = MouseLoc_Rawy
                    Else
                        Y1 = UpperLeft_Rawy
                    End If

                    GRPH.DrawRectangle(aPen, X1, Y1, Math.Abs(MouseLoc_RawX - UpperLeft_RawX), Math.Abs(MouseLoc_Rawy - UpperLeft_Rawy))
                    GRPH.Dispose()
                    aPen.Dispose()
                    ' MouseUp ignores a release unless this flag is set.
                    ZoomBoxShowing = True
                    ' The count is capped so that long drags cannot overflow it. MouseUp requires
                    ' at least 5.
                    If ZoomBoxCNT < 1000 Then ZoomBoxCNT += 1
                ' Moving without the left button, or in the statistics or capacity view, only
                ' erases any box.
                Case True
                    ClearZoomBox()

            End Select
        Else
            ' Zeroing the position means a press outside the plot sets a (0,0) anchor, which
            ' MouseUp rejects.
            MouseLoc_X = 0
            MouseLoc_Y = 0
            Me.Cursor = Cursors.Default
            Me.MenuValue.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Used by TimerText for the hour, minute and second fields.
    ''' </summary>
    Function PrtZero(ByVal X As Integer) As String
        PrtZero = ""
        PrtZero = Format(X, "0")
        ' Pads single digits to two, so 7 becomes "07". Values of 100 or more and negatives are
        ' left as they are.
        If Len(PrtZero) = 1 Then
            PrtZero = "0" + PrtZero
        End If
    End Function

    ''' <summary>
    ''' For example, 93784 s gives "1D 02:03:04". Hours appear only when there are hours or days.
    ''' </summary>
    Function TimerText(ByVal Sec As Integer) As String
        Dim D, H, M As Integer
        TimerText = ""
        ' Each division is floating point and Int floors it, so units are taken off from days down
        ' to minutes and Sec is left holding only the remaining seconds.
        D = Int(Sec / (24 * 3600))
        Sec = Sec - (D * 24 * 3600)
        H = Int(Sec / 3600)
        Sec = Sec - (H * 3600)
        M = Int(Sec / 60)
        Sec = Sec - (M * 60)
        If D > 0 Then
            TimerText = TimerText & Format(D, "0") & "D "
        End If

        ' Once there are days, hours are printed even when zero, so 86400 gives "1D 00:00:00".
        If H > 0 Or D > 0 Then
            TimerText = TimerText & PrtZero(H) & ":"
        End If
        TimerText = TimerText & PrtZero(M) & ":" & PrtZero(Sec)

    End Function


    Private Sub Graphs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PrintDocument1.PrinterSettings.DefaultPageSettings.Landscape = False
        Call LoadColors()
        ' This clears the drag state so that no zoom can happen before the first real drag.
        ZoomBoxCNT = 0
        UpperLeft_X = 0
        UpperLeft_Y = 0
        Drawn_Height = 0
        Drawn_Width = 0
    End Sub

    ''' <summary>
    ''' Picks the formatter for the readout's value field from the checked view; MaxY is the top of
    ''' the axis and sets the precision.
    ''' </summary>
    Function ScaleMouseY(ByVal Y As Single, ByVal MaxY As Single) As String
        ScaleMouseY = ""
        ' The first checked view wins. Fuel is shown as a whole percent.
        Select Case True
            Case ViewCellvsAhr.Checked
                ScaleMouseY = ScaleVolts(Y, MaxY)
            Case ViewFallBack.Checked
                ScaleMouseY = ScaleVolts(Y, MaxY)
            Case ViewCellVolts.Checked Or ViewPack.Checked Or ViewSupply.Checked
                ScaleMouseY = ScaleVolts(Y, MaxY)
            Case ViewCapacity.Checked
                ScaleMouseY = ScaleAhr(Y, MaxY)
            Case ViewAmps.Checked Or ViewSAmps.Checked
                ScaleMouseY = ScaleAmps(Y, MaxY)
            Case ViewFuel.Checked
                ScaleMouseY = Format(Y, "0") & "%"
            Case ViewIR.Checked
                ScaleMouseY = ScaleOhms(Y, MaxY)
            ' With no listed view checked, the raw value is shown to three decimals.
            Case True
                ScaleMouseY = Format(Y, "0.000")
        End Select
    End Function


    ''' <summary>
    ''' Y is the value at the cursor, X the 0 to 1000 position from MouseMove and R the match
    ''' tolerance; the cell lookup itself is done by ClosestCellVolts or ClosestCellIR.
    ''' </summary>
    Function ScaleCell(ByVal Y As Single, ByVal X As Integer, ByVal R As Single) As String
        Dim I As Short

        ScaleCell = ""
        Select Case True
            ' The result stays blank in other views, or when no cell number above 0 comes back.
            Case ViewCellVolts.Checked Or ViewPack.Checked
                I = ClosestCellVolts(Y, X, R)
                If I > 0 Then ScaleCell = "Cell " & Format(I, "0")
            Case ViewIR.Checked
                I = ClosestCellIR(Y, X, R)
                If I > 0 Then ScaleCell = "Cell " & Format(I, "0")
        End Select 'Closest to which cell
    End Function

    ''' <summary>
    ''' Two days or more uses "Days". For example, 5400 gives "1.50 Hrs".
    ''' </summary>
    Function ScaleSeconds(ByVal S As Integer) As String
        ScaleSeconds = ""
        Select Case True
            Case S = 0
                ScaleSeconds = ""
            ' The two-day case is tested before the one-day case, so 129600 s, a day and a half,
            ' gives "1.50 Day" and 172800 s gives "2.00 Days".
            Case S >= (3600 * 24 * 2)
                ScaleSeconds = Format(S / 24 / 60 / 60, "0.00 Days")
            Case S >= (3600 * 24)
                ScaleSeconds = Format(S / 24 / 60 / 60, "0.00 Day")
            Case S >= 3600
                ScaleSeconds = Format(S / 60 / 60, "0.00 Hrs")
            Case S >= 60
                ScaleSeconds = Format(S / 60, "0.00 Min")
            Case True
                ScaleSeconds = Format(S, "0 Sec")
        End Select
    End Function

    Function ScaleAhr(ByVal A As Single) As String
        ScaleAhr = ""
        Select Case True
            Case A = 0
                ScaleAhr = ""
            ' A value of 1 or less is shown in mAhr, so 0.25 gives "250.0 mAhr".
            Case A > 1
                ' For example, 1.5 gives "1.50 Ahr", while exactly 1 falls through and gives
                ' "1000.0 mAhr".
                ScaleAhr = Format(A, "0.00 Ahr")
            Case True
                ScaleAhr = Format(A * 1000, "0.0 mAhr")
        End Select
    End Function

    ''' <summary>
    ''' Zero prints as blank here and in WrtCRate.
    ''' </summary>
    Function WrtCycle(ByVal C As Single) As String
        WrtCycle = ""
        Select Case True
            Case C = 0
                WrtCycle = ""
            Case True
                WrtCycle = Format(C, "0")
        End Select
    End Function

    ''' <summary>
    ''' C-rates keep one decimal, so 0.5 gives "0.5".
    ''' </summary>
    Function WrtCRate(ByVal C As Single) As String
        WrtCRate = ""
        Select Case True
            Case C = 0
                WrtCRate = ""
            Case True
                WrtCRate = Format(C, "0.0")
        End Select
    End Function

    ''' <summary>
    ''' Above 10 it is shown in Ah, from 1 to 10 in whole mAh, and below that in tenths of mAh. For
    ''' example, 2.5 gives "2500mAh".
    ''' </summary>
    Function WrtAhr(ByVal A As Single) As String
        WrtAhr = ""
        Select Case True
            Case A = 0
                WrtAhr = ""
            Case A > 10
                WrtAhr = Format(A, "0.00Ah")
            ' Exactly 10 is not above 10, so it gives "10000mAh".
            Case A > 1
                WrtAhr = Format(A * 1000, "0mAh")
            Case True
                WrtAhr = Format(A * 1000, "0.0mAh")
        End Select
    End Function

    Function WrtAmps(ByVal A As Single) As String
        WrtAmps = ""
        Select Case True
            Case A = 0
                WrtAmps = ""
            ' Abs keeps negative currents in amps, so -2.5 gives "-2.50A".
            Case Math.Abs(A) > 1
                WrtAmps = Format(A, "0.00A")
            Case True
                ' Currents of 1 A or less in size, negatives included, use mA, so -0.25 gives
                ' "-250.0mA".
                WrtAmps = Format(A * 1000, "0.0mA")
        End Select
    End Function

    Function WrtVolts(ByVal A As Single) As String
        WrtVolts = ""
        Select Case True
            Case A = 0
                WrtVolts = ""
            ' A 12.6 V pack gives "12.60V" and a 3.7 V cell "3.700V"; exactly 5 uses three
            ' decimals.
            Case A > 5
                WrtVolts = Format(A, "0.00V")
            Case True
                WrtVolts = Format(A, "0.000V")
        End Select
    End Function

    ''' <summary>
    ''' Formats a voltage readout with precision chosen from the axis top MaxV, switching to
    ''' millivolts when the full scale is 1 V or less.
    ''' </summary>
    Function ScaleVolts(ByVal V As Single, ByVal MaxV As Single) As String
        ScaleVolts = ""
        Select Case True
            ' When MinCellVolts is 1000, the readout stays blank.
            Case MinCellVolts = 1000
                ScaleVolts = ""
            ' Precision follows the full scale MaxV, not V. With MaxV 12, 3.7 becomes "3.70V"
            ' padded to 6.
            Case MaxV > 1
                Select Case True
                    Case MaxV >= 100
                        ScaleVolts = PAD(Format(V, "0.0V"), 6)
                    Case MaxV >= 10
                        ScaleVolts = PAD(Format(V, "0.00V"), 6)
                    Case Else
                        ScaleVolts = Format(V, "0.000V")
                End Select
            Case Else
                ' Only V is converted, so the MaxV thresholds below stay in volts; with MaxV 0.05
                ' and V 0.0123, V becomes 12.3 and prints "12.3mV" before PAD with width 6.
                V = V * 1000
                Select Case True
                    Case MaxV >= 0.1
                        ScaleVolts = PAD(Format(V, "0mV"), 5)
                    Case MaxV >= 0.01
                        ScaleVolts = PAD(Format(V, "0.0mV"), 6)
                    Case Else
                        ScaleVolts = Format(V, "0.00mV")
                End Select
        End Select
    End Function

    ''' <summary>
    ''' Returns blank when the axis top is zero, and otherwise shows fewer decimals as MaxO grows.
    ''' </summary>
    Function ScaleOhms(ByVal O As Single, ByVal MaxO As Single) As String
        ScaleOhms = ""
        Select Case True
            Case MaxO = 0
                ScaleOhms = ""
            Case MaxO >= 100
                ' O is printed with an mΩ suffix without scaling, so it is expected in milliohms.
                ScaleOhms = Format(O, "000mΩ")
            ' The leading zeros fix the width within each range, so with MaxO 25 a value of 4.5
            ' gives "04.5mΩ".
            Case MaxO >= 10
                ScaleOhms = Format(O, "00.0mΩ")
            Case Else
                ScaleOhms = Format(O, "0.00mΩ")
        End Select
    End Function


End Class
