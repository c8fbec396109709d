Imports System.io
Imports System.Net

Public Class WebSubmit
    Public BrandNameList() As String
    Public RatedCapacityList() As String
    Public RatedDschCList() As String
    ''' <summary>
    ''' Declared with an upper bound of 101, so the array holds 102 bytes. The whole array is
    ''' assigned to the PresetData column of the row built in UploadBut_Click.
    ''' </summary>
    Public PresetData(101) As Byte                          ' used to save and restore presets
    Public ChgVolts As Single
    Public DschVolts As Single
    Public AvgDschVolts As Single
    Public PresetNum As Short
    ''' <summary>
    ''' Key of the preset throughout this form. It is the primary-key value looked up with
    ''' Rows.Contains and Rows.Find, it is the remote file name (Format(CRC32, "0") &amp; ".xml"),
    ''' and it is handed to MainForm as the graph ID. It must be set before Upload or Delete is
    ''' used.
    ''' </summary>
    Public CRC32 As Long
    Public ChgMinutes As Integer
    Public DschAhr As Single
    Public DschC As Single
    ''' <summary>
    ''' Cell count of the tested pack. The cost boxes use it as the multiplier from cell cost to
    ''' pack cost and as the divisor back again.
    ''' </summary>
    Public Cells As Short
    ''' <summary>
    ''' Divisor for the cost-per-Wh figure in UploadBut_Click. When it is 0, the Single division
    ''' gives infinity, and the failsafe there resets the result to 0.
    ''' </summary>
    Public WhrPerCell As Single
    Public LCD1 As String
    Public LCD2 As String
    Public Version As Single
    ''' <summary>
    ''' Scratch file that UploadBut_Click writes with only the new preset row and then sends to the
    ''' server. It lives in the current working directory, so its location follows whatever
    ''' directory the process is in.
    ''' </summary>
    Public TempPreset As String = Environment.CurrentDirectory & "\WebPresets.xml"
    Public UnCompressedPreset As String = Environment.CurrentDirectory & "\UnCompressedWebPresets.xml"
    Public TempBrandNames As String = Environment.CurrentDirectory & "\BrandNames.xml"

    ''' <summary>
    ''' Folder that receives the uploaded preset. The file name Format(CRC32, "0") &amp; ".xml" is
    ''' appended directly, so the trailing slash is required.
    ''' </summary>
    Public EnglishPresetURL As String = "ftp://presets.example/applications/PowerLab_Presets_(English)/"
    Public EnglishGraphURL As String = "ftp://presets.example/applications/PowerLab_Presets_(English)/Graphs/"

    Public WebUsername As String = "<ftp-username>"
    Public WebPassword As String = "<ftp-password>"
    ''' <summary>
    ''' Timeout in milliseconds for FTP operations. The status message divides it by 1000 and shows
    ''' 10000 as "10" seconds.
    ''' </summary>
    Public WebTimeout As Integer = 10000

    ''' <summary>
    ''' GetSelectedNode fills these three strings from the tree selection, trimmed. An empty string
    ''' means that level is not selected, and every Select Case on them depends on that.
    ''' </summary>
    Private NodeChemistry As String
    Private NodeBrandName As String
    Private NodeCapacity As String
    ''' <summary>
    ''' Zero-based indexes of the selected chemistry, brand and capacity nodes under the root node
    ''' Nodes(0). A value of -1 means that level is absent. SelectWebNode and DeleteNodeBut_Click
    ''' navigate with them, so they must match the current tree.
    ''' </summary>
    Private WebViewN1 As Integer
    Private WebViewN2 As Integer
    Private WebViewN3 As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub START_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Leaves the form without touching the dataset or the server, and returns focus to the main
    ''' window.
    ''' </summary>
    Private Sub CancelBut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelBut.Click
        Me.Hide()
        MainForm.BringToFront()
    End Sub

    ''' <summary>
    ''' Validates the loaded graph and the form fields, then builds one WebPresets row. The existing
    ''' rows are parked in WebPresets2 so the XML file holds only the new row. The rows are then
    ''' restored, the file is uploaded over FTP (with one retry), and MainForm is flagged to upload
    ''' the graph next. ErrorGuard carries failure from step to step, so each later block runs only
    ''' if every earlier one succeeded.
    ''' </summary>
    Private Sub UploadBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadBut.Click
        Dim temp As Single
        Dim ErrorGuard As Boolean = False
        Dim PresetsSaved As Boolean = False
        Dim CostPerWh As Single = 0

        ' A cell cost of 0 or less leaves CostPerWh at 0. For example, $6.00 per cell with
        ' WhrPerCell 7.4 gives about 0.81.
        Dim CostPerCell As Single = ValNoDollar(CostPerCellBox.Text)
        If CostPerCell > 0.0 Then
            CostPerWh = CostPerCell / WhrPerCell
        End If
        If CostPerWh > 100.0 Then CostPerWh = 0     'failsafe

        Dim MyRow As DataSetWeb.WebPresetsRow
        ' The row is created up front but only added to the table after every check and assignment
        ' succeeds.
        MyRow = MainForm.DataSetWeb.WebPresets.NewRow
        ' Select Case True runs only the first case that holds. The Info row count is tested
        ' before Info(0) is read, so an empty Info table gives a message instead of an index
        ' exception.
        Select Case True
            ' A graph with fewer than 10 data rows is treated as having no data.
            Case MainForm.DataSetChg.Data.Rows.Count < 10
                MsgBox("The loaded graph doesn't have any data.", MsgBoxStyle.OkOnly, MainForm.Title)
            Case MainForm.DataSetChg.Info.Rows.Count = 0
                MsgBox("The loaded graph doesn't have any info attached to it.", MsgBoxStyle.OkOnly, MainForm.Title)
            Case MainForm.DataSetChg.Info(0).RowsCalculated = 0
                MsgBox("The loaded graph hasn't had any cycle life calculations attached to it.", MsgBoxStyle.OkOnly, MainForm.Title)
            ' Up to 10 rows may be left uncalculated. With 500 data rows, RowsCalculated = 490
            ' passes and 489 fails.
            Case MainForm.DataSetChg.Info(0).RowsCalculated < MainForm.DataSetChg.Data.Rows.Count - 10
                MsgBox("The loaded graph hasn't had all the cycles calculated.", MsgBoxStyle.OkOnly, MainForm.Title)
            Case Trim(DescriptionBox.Text) = ""
                MsgBox("Enter a Description of the preset or graph.", MsgBoxStyle.OkOnly, MainForm.Title)
            ' The tree selection must reach the capacity level. Chemistry, brand and capacity are
            ' each checked so the message names the first missing level.
            Case NodeChemistry = ""
                MsgBox("Please select a Chemistry for the battery.", MsgBoxStyle.OkOnly, MainForm.Title)
            Case NodeBrandName = ""
                MsgBox("Please select a Brand for the battery.", MsgBoxStyle.OkOnly, MainForm.Title)
            Case NodeCapacity = ""
                MsgBox("Please select a Capacity or Size for the battery.", MsgBoxStyle.OkOnly, MainForm.Title)
            Case True
                ' Disabled to block a second click while the upload runs. It is re-enabled at the
                ' end of this case whatever the outcome.
                UploadBut.Enabled = False
                If Trim(DistLinkBox.Text) = "" Then
                    ' Only an explicit Yes keeps the blank distributor link. No or Cancel aborts
                    ' before any data is touched.
                    If MsgBox("Enter the distributor web site where the cells were purchased from." & vbNewLine & vbNewLine & _
                              "Do you want to keep this web link blank?", _
                              MsgBoxStyle.YesNoCancel, MainForm.Title) <> MsgBoxResult.Yes Then
                        ErrorGuard = True
                    End If
                End If

                If ErrorGuard = False Then
                    MainForm.WriteStatus("Logging IN may take up to " & Format((WebTimeout / 1000), "0") & " seconds.")
                    MainForm.PresetStatusSec = 0

                    'delete the file because if the upload fails
                    'the old graph may be uploaded again.
                    Try
                        ' A missing file or a failed delete is ignored. WriteXml below recreates
                        ' the file anyway.
                        File.Delete(TempPreset)
                    Catch ex As Exception
                    End Try

                    ' preserve the current web presets in the web presets2 dataset and then clear the web presets
                    MainForm.DataSetWeb.WebPresets2.Clear()
                    ' Commits the clear so WebPresets2 starts empty before the current rows are
                    ' copied in.
                    MainForm.DataSetWeb.WebPresets2.AcceptChanges()
                    ' Every current web preset is copied aside so it can be put back after the XML
                    ' file has been written with only the new row.
                    For Each OldRow As DataSetWeb.WebPresetsRow In MainForm.DataSetWeb.WebPresets
                        MainForm.DataSetWeb.WebPresets2.ImportRow(OldRow)
                    Next
                    MainForm.DataSetWeb.WebPresets.Clear()
                    MainForm.DataSetWeb.WebPresets.AcceptChanges()
                    ' From this point the old rows must be restored. The restore block checks this
                    ' flag rather than ErrorGuard, so it runs even when a later step fails.
                    PresetsSaved = True

                    ' save the username into the registry
                    If Trim(UserNameBox.Text) <> "" Then
                        ' Remembered per user under the application name "CHGMPLC Viewer", section
                        ' "config". A blank name is not saved, which keeps any earlier value.
                        SaveSetting("CHGMPLC Viewer", "config", "UserName", Trim(UserNameBox.Text))
                    End If
                End If

                If ErrorGuard = False Then
                    ChgVolts = MainForm.DataSetChg.Info(0).ChgVolts
                    DschVolts = MainForm.DataSetChg.Info(0).DschVolts

                    ' choose the oldest IR calculation for the 80% cycle life
                    temp = 0
                    ' Takes the first positive value in the order CycL, Cyc2, Cyc1. If none is
                    ' positive, temp stays 0 and InternalRes is left unset.
                    Select Case True
                        Case MainForm.DataSetChg.Info(0).AvgIRCycL > 0     'CycL is the oldest method
                            temp = MainForm.DataSetChg.Info(0).AvgIRCycL
                        Case MainForm.DataSetChg.Info(0).AvgIRCyc2 > 0     'Cyc2 is the next oldest method
                            temp = MainForm.DataSetChg.Info(0).AvgIRCyc2
                        Case MainForm.DataSetChg.Info(0).AvgIRCyc1 > 0
                            temp = MainForm.DataSetChg.Info(0).AvgIRCyc1
                    End Select

                    ' Optional numeric columns are assigned only when positive, so they stay
                    ' DBNull otherwise. Any exception from an assignment or from adding the row
                    ' stops the remaining steps through ErrorGuard.
                    Try
                        MyRow.CRC32 = CRC32
                        MyRow.DateTime = System.DateTime.Now
                        MyRow.UserName = Trim(UserNameBox.Text)
                        MyRow.Description = Trim(DescriptionBox.Text)
                        MyRow.Chemistry = NodeChemistry
                        MyRow.BrandName = NodeBrandName
                        MyRow.RatedCapacity = NodeCapacity
                        MyRow.ManufacturerLink = Trim(ManLinkBox.Text)
                        MyRow.DistributorLink = Trim(DistLinkBox.Text)
                        If CostPerCell > 0 Then MyRow.CostPerCell = Math.Round(CostPerCell, 2)
                        If WhrPerCell > 0 Then MyRow.WhPerCell = Math.Round(WhrPerCell, 1)
                        If CostPerWh > 0 Then MyRow.CostPerWh = Math.Round(CostPerWh, 2)
                        MyRow.TestedBy = ""
                        MyRow.HasGraph = True
                        MyRow.HasPreset = True
                        ' True only when the list shows "Custom User Generated" and the graph info
                        ' also has UseFuel set.
                        MyRow.CustomFuel = ((CustomFuelList.Text = "Custom User Generated") And (MainForm.DataSetChg.Info(0).UseFuel = True))
                        MyRow.LCD1 = LCD1
                        MyRow.LCD2 = LCD2
                        MyRow.PresetVer = Version
                        MyRow.Charger = MainForm.Title
                        MyRow.CopyCNT = 0
                        MyRow.PresetData = PresetData
                        MyRow.RatedDschC = Trim(RatedDschC.Text)
                        MyRow.TempTested = Trim(Temperature.Text)
                        If MainForm.DataSetChg.Info(0).ChgC > 0 Then MyRow.ChargeCRate = Math.Round(MainForm.DataSetChg.Info(0).ChgC, 1)
                        If ChgMinutes > 0 Then
                            MyRow.ChgMinutes = Format(ChgMinutes, "0") & "@" & Format(MainForm.DataSetChg.Info(0).ChgC, "0.0C")
                        Else
                            MyRow.ChgMinutes = ""
                        End If
                        MyRow.AvgDschVolts = Trim(AvgDschVoltsOUT.Text)
                        If MainForm.DataSetChg.Info(0).DschC > 0.0 Then MyRow.DschCRate = Math.Round(MainForm.DataSetChg.Info(0).DschC, 1)
                        MyRow.DschAhOUT = WrtmAhC()
                        If ChgVolts > 0.0 Then MyRow.ChgVolts = ChgVolts
                        If DschVolts > 0.0 Then MyRow.DschVolts = DschVolts
                        If MainForm.DataSetChg.Info(0).CycleLife80 > 0 Then MyRow.CycleLife80 = MainForm.DataSetChg.Info(0).CycleLife80
                        ' Stored as CycLast plus one, so a CycLast of 299 records 300.
                        MyRow.CyclesTested = MainForm.DataSetChg.Info(0).CycLast + 1
                        If temp > 0.0 Then MyRow.InternalRes = Math.Round(temp, 1)
                        MyRow.DeleteNow = False
                        ' The table was cleared above, so the new key cannot collide with an old
                        ' row at this point.
                        MainForm.DataSetWeb.WebPresets.AddWebPresetsRow(MyRow)
                    Catch ex As Exception
                        ErrorGuard = True
                        MsgBox(ex.Message, MsgBoxStyle.OkOnly, MainForm.Title)
                    End Try
                End If

                If ErrorGuard = False Then
                    Try
                        MainForm.DataSetWeb.WebPresets.AcceptChanges()
                        ' Writes the table, which now holds only the new row, to the scratch file
                        ' that is uploaded below.
                        MainForm.DataSetWeb.WebPresets.WriteXml(TempPreset)

                    Catch ex As Exception
                        ErrorGuard = True
                        MsgBox(ex.Message, MsgBoxStyle.OkOnly, MainForm.Title)
                    End Try
                End If

                ' Puts the parked rows back after the file was written. A row whose CRC32 equals
                ' the new row's key is skipped, so re-uploading the same preset keeps the new
                ' version. Rows.Contains relies on the table's primary key.
                If PresetsSaved Then
                    For Each OldRow2 As DataSetWeb.WebPresets2Row In MainForm.DataSetWeb.WebPresets2
                        If MainForm.DataSetWeb.WebPresets.Rows.Contains(OldRow2.CRC32) = False Then
                            MainForm.DataSetWeb.WebPresets.ImportRow(OldRow2)
                        End If
                    Next
                End If

                If ErrorGuard = False Then
                    Try
                        ' Sends the scratch file as CRC32.xml into the preset folder, with no
                        ' progress UI. For example, CRC32 123456 becomes file 123456.xml. A
                        ' failure is retried once before the error is shown.
                        My.Computer.Network.UploadFile(TempPreset, EnglishPresetURL & Format(CRC32, "0") & ".xml", WebUsername, WebPassword, False, WebTimeout)
                    Catch ex As Exception
                        Try
                            My.Computer.Network.UploadFile(TempPreset, EnglishPresetURL & Format(CRC32, "0") & ".xml", WebUsername, WebPassword, False, WebTimeout)
                        Catch ex2 As Exception
                            ErrorGuard = True
                            MsgBox(ex2.Message & vbNewLine & vbNewLine & _
                                   "Please check the internet connection.", MsgBoxStyle.OkOnly, MainForm.Title)
                        End Try
                    End Try
                End If

                ' The graph upload is not done here. MainForm picks it up from UploadingWebGraph
                ' and UploadGraphIDNum, which are set only after the preset file reached the
                ' server.
                If ErrorGuard = False Then
                    ' close the form and upload the graph
                    Me.Hide()
                    MsgBox("Preset Uploaded to the Web!" & vbNewLine & "The graph will be uploaded next.", MsgBoxStyle.OkOnly, MainForm.Title)
                    MainForm.ErrorGraph = False
                    MainForm.UploadGraphIDNum = CRC32
                    MainForm.UploadingWebGraph = True
                    MainForm.BringToFront()
                End If
                UploadBut.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Zero or negative amounts give an empty string; for example, 12.5 gives "$12.50".
    ''' </summary>
    Public Function WrtDollars(ByVal X As Single) As String
        WrtDollars = ""
        If X > 0.0 Then
            WrtDollars = "$" & Format(X, "0.00")
        End If
    End Function

    ''' <summary>
    ''' Converts Ah to whole mAh and appends the discharge rate only when DschC is positive. For
    ''' example, 1.5 Ah with DschC 0 gives "1500", and a DschAhr of 0 gives "".
    ''' </summary>
    Public Function WrtmAhC() As String
        WrtmAhC = ""
        If DschAhr > 0.0 Then
            WrtmAhC = WrtmAhC & Format(DschAhr * 1000, "0")
            If (DschC > 0.0) Then WrtmAhC = WrtmAhC & "@" & Format((DschC), "0.0") & "C"
        End If
    End Function

    ''' <summary>
    ''' Sends an FTP DELETE for CRC32.xml in the preset folder. It uses credentials separate from
    ''' WebUsername and WebPassword. Only after the server call succeeds is the matching local row
    ''' removed.
    ''' </summary>
    Private Sub DeleteBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ErrorGuard As Boolean = False
        Dim Request As FtpWebRequest = Nothing
        Dim Response As WebResponse = Nothing
        Dim Responsestream As Stream = Nothing
        Dim writer As StringWriter = Nothing

        If MsgBox("Delete this preset from the web server?", MsgBoxStyle.YesNoCancel, MainForm.Title) = MsgBoxResult.Yes Then
            Try
                Request = CType(FtpWebRequest.Create(EnglishPresetURL & Format(CRC32, "0") & ".xml"), FtpWebRequest)
                Request.Method = System.Net.WebRequestMethods.Ftp.DeleteFile
                Request.Credentials = New System.Net.NetworkCredential("<ftp-admin-username>", "<ftp-admin-password>")
                Request.Timeout = WebTimeout
                Response = Request.GetResponse
                Responsestream = Response.GetResponseStream

            Catch ex As Exception
                ErrorGuard = True
                MsgBox(ex.Message & vbNewLine & vbNewLine & _
                       "Please check the internet connection.", MsgBoxStyle.OkOnly, MainForm.Title)
            End Try

            ' Closing is wrapped separately because after a failed request Response and
            ' Responsestream may still be Nothing. Any exception from closing is ignored.
            Try
                Responsestream.Close()
                Response.Close()
            Catch ex As Exception
            End Try

            If ErrorGuard = True Then
                MsgBox("Could not delete the preset.", MsgBoxStyle.Information, MainForm.Title)
                Exit Sub
            End If

            ' Rows.Find looks the row up by primary key. AcceptChanges then drops the deleted row
            ' from the table completely.
            MainForm.DataSetWeb.WebPresets.Rows.Find(CRC32).Delete()
            MainForm.DataSetWeb.WebPresets.AcceptChanges()

            Me.Hide()
            MainForm.BringToFront()
        End If
    End Sub

    Private Sub ShowStatisticsBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowStatisticsBut.Click
        ' Refreshes the statistics before the graphs window is shown and restored from minimized.
        MainForm.GraphsWin.CheckStatistics()                ' perform an browsing of the graph files and checks if the statistics need to be reloaded
        MainForm.GraphsWin.Show()
        MainForm.GraphsWin.WindowState = FormWindowState.Normal
        MainForm.GraphsWin.BringToFront()
        MainForm.GraphsWin.ShowGraphs()
    End Sub

    ''' <summary>
    ''' The cell cost is reformatted first, and the pack cost is computed from that rounded text.
    ''' For example, "5" with Cells = 4 gives "$5.00" and "$20.00".
    ''' </summary>
    Private Sub CostPerCellBox_Leave1(ByVal sender As Object, ByVal e As System.EventArgs) Handles CostPerCellBox.Leave
        CostPerCellBox.Text = "$" & Format(ValNoDollar(CostPerCellBox.Text), "0.00")
        PackCostBox.Text = "$" & Format(ValNoDollar(CostPerCellBox.Text) * Cells, "0.00")
    End Sub

    ''' <summary>
    ''' Reverse of the cell-cost handler. For example, "$22" with Cells = 3 gives a pack cost of
    ''' "$22.00" and a cell cost of "$7.33". With no cells, the cell cost is forced to "$0.00"
    ''' instead of dividing by zero.
    ''' </summary>
    Private Sub PackCostBox_Leave1(ByVal sender As Object, ByVal e As System.EventArgs) Handles PackCostBox.Leave
        PackCostBox.Text = "$" & Format(ValNoDollar(PackCostBox.Text), "0.00")
        If Cells > 0 Then
            CostPerCellBox.Text = "$" & Format(ValNoDollar(PackCostBox.Text) / Cells, "0.00")
        Else
            CostPerCellBox.Text = "$0.00"
        End If

    End Sub

    Private Sub RatedDschC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles RatedDschC.Leave
        ' The value from RVal is rounded to a whole number and suffixed with "C", so a value of
        ' 25.6 would show as "26C".
        RatedDschC.Text = Format(RVal(RatedDschC.Text), "0") & "C"
    End Sub

    ''' <summary>
    ''' Reacts only when the tree has focus, so programmatic selection changes made through
    ''' SelectWebNode do not trigger this handler. NewNodeBut_Click runs the same refresh steps
    ''' itself.
    ''' </summary>
    Private Sub TreeViewWeb_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewWeb.AfterSelect
        If TreeViewWeb.Focused Then
            ' Examine the selected node
            GetSelectedNode()
            ShowSelectedNode()
            ColorTreeView()
        End If
    End Sub

    ''' <summary>
    ''' The parameters shadow the fields of the same names. Leading -1 values pick a shallower
    ''' level: all three -1 clears the selection, and only N3 = -1 selects a brand. An index that no
    ''' longer exists raises an exception, which is caught and clears the selection.
    ''' </summary>
    Public Sub SelectWebNode(ByVal WebViewN1 As Integer, ByVal WebViewN2 As Integer, ByVal WebViewN3 As Integer)
        Try
            Select Case True
                Case WebViewN1 = -1 And WebViewN2 = -1 And WebViewN3 = -1
                    TreeViewWeb.SelectedNode = Nothing
                Case WebViewN2 = -1 And WebViewN3 = -1
                    TreeViewWeb.SelectedNode = TreeViewWeb.Nodes(0).Nodes(WebViewN1)
                Case WebViewN3 = -1
                    TreeViewWeb.SelectedNode = TreeViewWeb.Nodes(0).Nodes(WebViewN1).Nodes(WebViewN2)
                Case True
                    TreeViewWeb.SelectedNode = TreeViewWeb.Nodes(0).Nodes(WebViewN1).Nodes(WebViewN2).Nodes(WebViewN3)
            End Select
        Catch ex As Exception
            TreeViewWeb.SelectedNode = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Resets the colors on the root and three levels below it, then paints the selected node with
    ''' highlight colors. This has to run after any selection change, or the previously selected
    ''' node keeps its highlight.
    ''' </summary>
    Public Sub ColorTreeView()
        For Each FirstNode As TreeNode In TreeViewWeb.Nodes
            FirstNode.BackColor = Color.Empty
            FirstNode.ForeColor = SystemColors.WindowText
            For Each SecondNode As TreeNode In FirstNode.Nodes
                SecondNode.BackColor = Color.Empty
                SecondNode.ForeColor = SystemColors.WindowText
                For Each ThirdNode As TreeNode In SecondNode.Nodes
                    ThirdNode.BackColor = Color.Empty
                    ThirdNode.ForeColor = SystemColors.WindowText
                    For Each FourthNode As TreeNode In ThirdNode.Nodes
                        FourthNode.BackColor = Color.Empty
                        FourthNode.ForeColor = SystemColors.WindowText
                    Next
                Next
            Next
        Next
        If TreeViewWeb.SelectedNode IsNot Nothing Then
            TreeViewWeb.SelectedNode.BackColor = SystemColors.Highlight
            TreeViewWeb.SelectedNode.ForeColor = SystemColors.Window
        End If
    End Sub

    ''' <summary>
    ''' The new node's level follows the selection. Nothing or the root selected adds a chemistry, a
    ''' chemistry selected adds a brand under it, and a brand or capacity selected adds a capacity
    ''' under that brand. The matching index field is set to the new node, which is then selected
    ''' and read back. An empty input adds nothing and reselects the previous node.
    ''' </summary>
    Private Sub NewNodeBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewNodeBut.Click
        Dim InputString As String = ""
        Dim InputPrompt As String = ""
        Select Case True
            Case NodeChemistry = "" And NodeBrandName = "" And NodeCapacity = ""
                InputString = Trim(InputBox("Enter a new chemistry.", "New Chemistry"))
                If InputString <> "" Then
                    TreeViewWeb.Nodes.Item(0).Nodes.Add(InputString)
                    WebViewN1 = TreeViewWeb.Nodes.Item(0).Nodes.Count - 1
                End If
            Case NodeBrandName = ""
                InputString = Trim(InputBox("Enter a new manufacturer company name or the brand name for the chemistry " & NodeChemistry & ".", "New Manufacturer"))
                If InputString <> "" Then
                    TreeViewWeb.Nodes.Item(0).Nodes.Item(WebViewN1).Nodes.Add(InputString)
                    WebViewN2 = TreeViewWeb.Nodes.Item(0).Nodes.Item(WebViewN1).Nodes.Count - 1
                End If
            Case True
                InputPrompt = "Enter a new battery capacity or form factor size for the brand " & NodeBrandName & "."
                InputPrompt = InputPrompt & vbNewLine & vbNewLine & "For example:  Lipo batteries are commonly sized in mAh.  Car batteries are commonly sized in reserve minutes.  Other batteries are commonly sized as AAA, Sub C, D or mm."
                InputString = Trim(InputBox(InputPrompt, "New Battery"))
                If InputString <> "" Then
                    TreeViewWeb.Nodes.Item(0).Nodes.Item(WebViewN1).Nodes.Item(WebViewN2).Nodes.Add(InputString)
                    WebViewN3 = TreeViewWeb.Nodes.Item(0).Nodes.Item(WebViewN1).Nodes.Item(WebViewN2).Nodes.Count - 1
                End If
        End Select
        ' Selects by index first, so GetSelectedNode below reads the names and button state from
        ' the node just added.
        SelectWebNode(WebViewN1, WebViewN2, WebViewN3)
        ColorTreeView()
        GetSelectedNode()
        ShowSelectedNode()
    End Sub

    ''' <summary>
    ''' Derives the selection depth by walking Parent links. The root (or no selection) leaves all
    ''' indexes at -1, a chemistry sets N1, a brand sets N1 and N2, and a capacity sets all three.
    ''' Names are then read back through the indexes, and the New button caption and the Delete
    ''' button are set for the next level down.
    ''' </summary>
    Public Sub GetSelectedNode()
        NodeChemistry = ""
        NodeBrandName = ""
        NodeCapacity = ""
        WebViewN1 = -1
        WebViewN2 = -1
        WebViewN3 = -1
        Select Case True
            Case TreeViewWeb.SelectedNode Is Nothing
            ' The root node itself counts as no selection, so all indexes stay -1.
            Case TreeViewWeb.SelectedNode.Parent Is Nothing
            Case TreeViewWeb.SelectedNode.Parent.Parent Is Nothing
                WebViewN1 = TreeViewWeb.SelectedNode.Index
            Case TreeViewWeb.SelectedNode.Parent.Parent.Parent Is Nothing
                WebViewN1 = TreeViewWeb.SelectedNode.Parent.Index
                WebViewN2 = TreeViewWeb.SelectedNode.Index
            Case True
                WebViewN1 = TreeViewWeb.SelectedNode.Parent.Parent.Index
                WebViewN2 = TreeViewWeb.SelectedNode.Parent.Index
                WebViewN3 = TreeViewWeb.SelectedNode.Index
        End Select
        If WebViewN1 <> -1 Then
            NodeChemistry = Trim(TreeViewWeb.Nodes(0).Nodes(WebViewN1).Text)
        End If
        If WebViewN2 <> -1 Then
            NodeBrandName = Trim(TreeViewWeb.Nodes(0).Nodes(WebViewN1).Nodes(WebViewN2).Text)
        End If
        If WebViewN3 <> -1 Then
            NodeCapacity = Trim(TreeViewWeb.Nodes(0).Nodes(WebViewN1).Nodes(WebViewN2).Nodes(WebViewN3).Text)
        End If
        Select Case True
            Case NodeChemistry = "" And NodeBrandName = "" And NodeCapacity = ""
                NewNodeBut.Text = "&New Chemistry"
                DeleteNodeBut.Enabled = False
            ' Only a chemistry is selected here, because the first case already handled the
            ' all-empty state.
            Case NodeBrandName = ""
                NewNodeBut.Text = "&New BrandName"
                DeleteNodeBut.Enabled = True
            Case True
                NewNodeBut.Text = "&New Battery"
                DeleteNodeBut.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Clears the detail boxes and, only when a full chemistry, brand and capacity path is
    ''' selected, fills them from the WebPresets rows with that path. When several rows match, the
    ''' loop keeps overwriting, so the last matching row's values remain.
    ''' </summary>
    Public Sub ShowSelectedNode()
        Dim Nodes As String()
        Dim InfoString As String
        Dim MyRow As DataSetWeb.WebPresetsRow

        ' clear out the boxes first
        ManLinkBox.Text = ""
        DistLinkBox.Text = ""
        RatedDschC.Text = ""
        PackCostBox.Text = ""
        CostPerCellBox.Text = ""

        If (NodeChemistry <> "") And (NodeBrandName <> "") And (NodeCapacity <> "") Then
            ' Produces text such as "A \ B \ C" for the selected path.
            Nodes = {NodeChemistry, " \ ", NodeBrandName, " \ ", NodeCapacity}
            InfoString = String.Concat(Nodes)
            NodeInfoOUT.Text = InfoString
            NodeInfoOUT.ForeColor = SystemColors.ControlText

            For Each MyRow In MainForm.DataSetWeb.WebPresets
                If (MyRow.Chemistry = NodeChemistry) And (MyRow.BrandName = NodeBrandName) And (MyRow.RatedCapacity = NodeCapacity) Then
                    If Not DBNull.Value.Equals(MyRow.ManufacturerLink) Then
                        ManLinkBox.Text = MyRow.ManufacturerLink
                    End If
                    If Not DBNull.Value.Equals(MyRow.DistributorLink) Then
                        DistLinkBox.Text = MyRow.DistributorLink
                    End If
                    If Not DBNull.Value.Equals(MyRow.RatedDschC) Then
                        RatedDschC.Text = MyRow.RatedDschC
                    End If
                    ' The typed CostPerCell property cannot be read while the column holds DBNull,
                    ' so the null test uses IsNull on the column name.
                    If Not MyRow.IsNull("CostPerCell") Then
                        PackCostBox.Text = Format(MyRow.CostPerCell * Cells, "$0.00")
                        CostPerCellBox.Text = Format(MyRow.CostPerCell, "$0.00")
                    End If
                End If
            Next
        Else
            NodeInfoOUT.Text = "Select or create a battery in the tree structure on the left."
            NodeInfoOUT.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Each help handler only builds a message string and shows it in an information box, with no
    ''' effect on the form's state.
    ''' </summary>
    Private Sub DschCHelpBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DschCHelpBut.Click
        Dim Tmp As String = ""
        Tmp = Tmp & "This should be the manufacture discharge C rating of the battery.  If you don’t know the discharge C rating, leave this line blank."
        Tmp = Tmp & vbNewLine & vbNewLine & "The manufacturer discharge C rating may not be the same as the actual long life tested C rating.  If the actual discharge C rating is lower than the manufacturer C rating, add a note to the Description."
        MsgBox(Tmp, MsgBoxStyle.Information, MainForm.Title)
    End Sub

    Private Sub CostHelpBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CostHelpBut.Click
        Dim Tmp As String = ""
        Tmp = Tmp & "Pack cost should be the retail street price of an entire pack of the cells tested.  The cell count is gathered from the graph data.  The individual cell price is automatically computed from the pack cost divided by the number of cells.  If the cell cost is known, enter it first and the pack cost will be computed from the cell cost."
        MsgBox(Tmp, MsgBoxStyle.Information, MainForm.Title)
    End Sub

    Private Sub NodeHelpBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NodeHelpBut.Click
        Dim Tmp As String = ""
        Tmp = Tmp & "Check the battery tree structure first to see if the chemistry brand and battery you want to submit is already on the list.  Entries that aren’t on the list can be created with the new button.  Try to be specific."
        MsgBox(Tmp, MsgBoxStyle.Information, MainForm.Title)
    End Sub

    Private Sub ManufacHelpBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManufacHelpBut.Click
        Dim Tmp As String = ""
        Tmp = Tmp & "The manufacture web link is very helpful to find the engineering details of a particular type of battery.  Many manufactures post data sheets that explain the characteristics of their cell.  Spending a little bit of time researching the manufacturer data sheet of a battery can be very helpful to other people.  However, most of the Chinese manufactures don’t post their data sheets in English.  Worse yet, many of the LiPo packs that use Chinese cells don’t even say who makes the cells."
        Tmp = Tmp & vbNewLine & vbNewLine & "To add a link, first find the web page in an internet web browser.  Then copy the URL address at the top and past it into the form field on this form."
        MsgBox(Tmp, MsgBoxStyle.Information, MainForm.Title)
    End Sub

    Private Sub DistHelpBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistHelpBut.Click
        Dim Tmp As String = ""
        Tmp = Tmp & "This is the internet link to where the battery can be purchased.  If the battery was purchased at Costco, use the link for the actual battery at Costco."
        Tmp = Tmp & vbNewLine & vbNewLine & "To add a link, first find the web page in an internet web browser.  Then copy the URL address at the top and past it into the form field on this form."
        MsgBox(Tmp, MsgBoxStyle.Information, MainForm.Title)
    End Sub

    Private Sub ChgInfoHelpBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChgInfoHelpBut.Click
        Dim Tmp As String = ""
        Tmp = Tmp & "This read only parameter shows the battery charge voltage and the charge rate.  The data is extracted from the graph."
        MsgBox(Tmp, MsgBoxStyle.Information, MainForm.Title)
    End Sub

    Private Sub DschInfoHelpBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DschInfoHelpBut.Click
        Dim Tmp As String = ""
        Tmp = Tmp & "This read only parameter shows the battery discharge cut off voltage and the discharge rate.  The data is extracted from the graph."
        MsgBox(Tmp, MsgBoxStyle.Information, MainForm.Title)
    End Sub

    Private Sub UserNameHelpBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserNameHelpBut.Click
        Dim Tmp As String = ""
        Tmp = Tmp & "An email address is helpful if anyone has any questions about the battery or preset."
        MsgBox(Tmp, MsgBoxStyle.Information, MainForm.Title)
    End Sub

    Private Sub DescHelpBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescHelpBut.Click
        Dim Tmp As String = ""
        Tmp = Tmp & "Add any new discoveries here.  Battery manufacturers tend to be secretive about real cycle life data.  If changes in voltage or temperature adversely affect cycle life, note them here.  Once the preset/graph is submitted, the description can’t be edited."
        MsgBox(Tmp, MsgBoxStyle.Information, MainForm.Title)
    End Sub

    Private Sub AvgDschHelpBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AvgDschHelpBut.Click
        Dim Tmp As String = ""
        Tmp = Tmp & "The average discharge voltage is the same as the nominal cell voltage.  The value is calculated from the discharge graph.  Internal resistance can be accurately calculated by comparing the discharge voltage from 1C graph and a 2C (or higher) graph."
        MsgBox(Tmp, MsgBoxStyle.Information, MainForm.Title)
    End Sub

    Private Sub TemperatureHelpBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TemperatureHelpBut.Click
        Dim Tmp As String = ""
        Tmp = Tmp & "Cold temperature can drastically affect the cycle life of many battery temperatures.  If the testing was done in non-room temperature conditions, enter the temperature here."
        MsgBox(Tmp, MsgBoxStyle.Information, MainForm.Title)
    End Sub

    Private Sub FuelHelpBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FuelHelpBut.Click
        Dim Tmp As String = ""
        Tmp = Tmp & "The PowerLab custom fuel wizard will generate a custom fuel table to match a particular battery.  If this preset has a custom fuel table in it for this battery, indicate it here."
        MsgBox(Tmp, MsgBoxStyle.Information, MainForm.Title)
    End Sub

    ''' <summary>
    ''' Any exception from opening the link is swallowed, so a malformed entry in the box has no
    ''' visible effect.
    ''' </summary>
    Private Sub ManLinkBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManLinkBut.Click
        Try
            OpenWebLink(ManLinkBox.Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DistLinkBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistLinkBut.Click
        Try
            OpenWebLink(DistLinkBox.Text)
        Catch ex As Exception
        End Try
    End Sub

    ' only web links are opened, never programs or local files
    Private Sub OpenWebLink(ByVal Link As String)
        Dim LinkUri As Uri = Nothing
        Link = Trim(Link)
        If Link <> "" AndAlso Not Link.Contains("://") Then Link = "http://" & Link
        ' Only absolute http and https URIs pass; other schemes, such as file or ftp, are never
        ' started.
        If Uri.TryCreate(Link, UriKind.Absolute, LinkUri) AndAlso (LinkUri.Scheme = Uri.UriSchemeHttp OrElse LinkUri.Scheme = Uri.UriSchemeHttps) Then
            System.Diagnostics.Process.Start(LinkUri.AbsoluteUri)
        End If
    End Sub

    ''' <summary>
    ''' Removes only the deepest selected tree level, and only from the local tree; nothing is sent
    ''' to the server. Deletion is refused while any WebPresets row still uses that chemistry, brand
    ''' or capacity. The cases go from the full path down to chemistry only, so the most specific
    ''' selection decides what is checked and removed.
    ''' </summary>
    Private Sub DeleteNodeBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteNodeBut.Click
        Dim Count As Integer = 0
        Dim MyRow As DataSetWeb.WebPresetsRow

        Select Case True
            Case NodeChemistry = "" And NodeBrandName = "" And NodeCapacity = ""
                MsgBox("Can not delete the top level node.", MsgBoxStyle.Information, MainForm.Title)
            Case (NodeChemistry <> "") And (NodeBrandName <> "") And (NodeCapacity <> "")
                If MsgBox("Delete the Selected node   " & NodeCapacity & "   ?", MsgBoxStyle.YesNoCancel, MainForm.Title) = MsgBoxResult.Yes Then
                    ' count how many web graphs have this particular node assigned
                    For Each MyRow In MainForm.DataSetWeb.WebPresets
                        ' A row counts only when all three names match, so the same capacity name
                        ' under another brand does not block deletion.
                        If (MyRow.Chemistry = NodeChemistry) And (MyRow.BrandName = NodeBrandName) And (MyRow.RatedCapacity = NodeCapacity) Then Count = Count + 1
                    Next
                    If Count > 0 Then
                        MsgBox("This node has " & Format(Count, "0") & " graphs/presets assigned to it." & vbNewLine & vbNewLine & _
                           "Can not delete.", MsgBoxStyle.Information, MainForm.Title)
                    Else
                        TreeViewWeb.Nodes(0).Nodes(WebViewN1).Nodes(WebViewN2).Nodes(WebViewN3).Remove()
                    End If
                End If
            Case (NodeChemistry <> "") And (NodeBrandName <> "")
                If MsgBox("Delete the Selected node   " & NodeBrandName & "   ?", MsgBoxStyle.YesNoCancel, MainForm.Title) = MsgBoxResult.Yes Then
                    ' count how many web graphs have this particular node assigned
                    For Each MyRow In MainForm.DataSetWeb.WebPresets
                        ' Counts every row under this chemistry and brand, whatever its capacity,
                        ' because removing the brand node removes all capacities under it.
                        If (MyRow.Chemistry = NodeChemistry) And (MyRow.BrandName = NodeBrandName) Then Count = Count + 1
                    Next
                    If Count > 0 Then
                        MsgBox("This node has " & Format(Count, "0") & " graphs/presets assigned to it." & vbNewLine & vbNewLine & _
                           "Can not delete.", MsgBoxStyle.Information, MainForm.Title)
                    Else
                        TreeViewWeb.Nodes(0).Nodes(WebViewN1).Nodes(WebViewN2).Remove()
                    End If
                End If
            Case (NodeChemistry <> "")
                If MsgBox("Delete the Selected node   " & NodeChemistry & "   ?", MsgBoxStyle.YesNoCancel, MainForm.Title) = MsgBoxResult.Yes Then
                    ' count how many web graphs have this particular node assigned
                    For Each MyRow In MainForm.DataSetWeb.WebPresets
                        ' Any row with this chemistry blocks deletion, because removing the node
                        ' would also drop its brands and capacities.
                        If (MyRow.Chemistry = NodeChemistry) Then Count = Count + 1
                    Next
                    If Count > 0 Then
                        MsgBox("This node has " & Format(Count, "0") & " graphs/presets assigned to it." & vbNewLine & vbNewLine & _
                           "Can not delete.", MsgBoxStyle.Information, MainForm.Title)
                    Else
                        TreeViewWeb.Nodes(0).Nodes(WebViewN1).Remove()
                    End If
                End If
            Case True
                MsgBox("Could not find anything to delete.", MsgBoxStyle.Information, MainForm.Title)
        End Select
    End Sub

End Class
