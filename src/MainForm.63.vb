' Holds part of the main window's logic: it builds a three-level preset tree (chemistry, brand,
' rated capacity) from the rows of DataSetWeb.WebPresets, for this window and for the WebSubmitWin
' window. It turns the node chosen in that tree, plus the WebFilter drop-down, into a row filter
' on WebPresetsBindingSource. FilterWebList finds the chosen nodes by the child indices WebViewN1,
' WebViewN2 and WebViewN3, so it depends on the node order PopulateWebTree produced. The rest are
' menu and control handlers: they open other windows, export the graph, ask for a manual memory
' dump, open help pages, and filter graph data by charger number, using the labels
' LoadDataFilterRange lists.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form


#Region "Web Tree"
    ''' <summary>
    ''' Each level of the selection reads a node only when its index is not -1, and deeper indices
    ''' reuse the shallower ones, so a brand or capacity can only be read under the chosen
    ''' chemistry. Without a chemistry the filter stays "True", which keeps every row.
    ''' </summary>
    Private Sub FilterWebList()
        Dim Chemistry, BrandName, RatedCapacity As String
        Dim results As String
        Chemistry = ""
        BrandName = ""
        RatedCapacity = ""
        results = "True"

        Dim IsDefaultString As Boolean = False
        ' Walks from the single root node (index 0) down by child index, so these indices must
        ' match the order the tree was built in.
        If WebViewN1 <> -1 Then
            Chemistry = Trim$(TreeViewWeb.Nodes.Item(0).Nodes.Item(WebViewN1).Text)
        End If
        If WebViewN2 <> -1 Then
            BrandName = Trim$(TreeViewWeb.Nodes.Item(0).Nodes.Item(WebViewN1).Nodes.Item(WebViewN2).Text)
        End If
        If WebViewN3 <> -1 Then
            RatedCapacity = Trim$(TreeViewWeb.Nodes.Item(0).Nodes.Item(WebViewN1).Nodes.Item(WebViewN2).Nodes.Item(WebViewN3).Text)
        End If
        ' The three charge columns are hidden only when a chemistry is chosen and none of its
        ' preset rows holds a non-null, non-empty ChgMinutes value. With no chemistry, or with
        ' even one such row, they stay visible.
        If Chemistry = "" Then
            IsDefaultString = False
        Else
            IsDefaultString = True
            Dim TempRow As DataSetWeb.WebPresetsRow
            For Each TempRow In DataSetWeb.WebPresets
                If Trim$(TempRow.Chemistry) = Chemistry Then
                    ' The DBNull test comes first because reading the typed ChgMinutes property of
                    ' a null cell would throw instead of returning a value.
                    If Not (System.DBNull.Value.Equals(TempRow.Item("ChgMinutes"))) Then
                        If TempRow.ChgMinutes <> "" Then
                            IsDefaultString = False
                        End If
                    End If
                End If
            Next
        End If
        If IsDefaultString Then
            DataGridWeb.Columns("ChgMinutesDataGridViewTextBoxColumn").Visible = False
            DataGridWeb.Columns("Cyc80DataGridViewTextBoxColumn").Visible = False
            DataGridWeb.Columns("CustomFuelDataGridViewCheckBoxColumn").Visible = False

        Else
            DataGridWeb.Columns("ChgMinutesDataGridViewTextBoxColumn").Visible = True
            DataGridWeb.Columns("Cyc80DataGridViewTextBoxColumn").Visible = True
            DataGridWeb.Columns("CustomFuelDataGridViewCheckBoxColumn").Visible = True
        End If
        ' The chemistry clause replaces "True" rather than appending to it. Single quotes are
        ' doubled to escape them in the DataView expression, so chemistry "LiPo" with brand "A'B"
        ' yields "Trim(Chemistry) = 'LiPo' And Trim(BrandName) = 'A''B'".
        If Chemistry <> "" Then
            results = "Trim(Chemistry) = '" + Chemistry.Replace("'", "''") + "'"
        End If
        ' Once a brand or capacity is fixed, every shown row shares that value, so its column is
        ' hidden and only shown again when that level is not selected.
        If BrandName = "" Then
            DataGridWeb.Columns("BrandNameDataGridViewTextBoxColumn").Visible = True
        Else
            DataGridWeb.Columns("BrandNameDataGridViewTextBoxColumn").Visible = False
            results += " And Trim(BrandName) = '" + BrandName.Replace("'", "''") + "'"
        End If
        If RatedCapacity = "" Then
            DataGridWeb.Columns("RatedCapacityDataGridViewTextBoxColumn").Visible = True
        Else
            DataGridWeb.Columns("RatedCapacityDataGridViewTextBoxColumn").Visible = False
            results += " And Trim(RatedCapacity) = '" + RatedCapacity.Replace("'", "''") + "'"
        End If
        ' Select Case True runs the first case whose comparison is true. "Select a Filter" matches
        ' but adds nothing, and any other text also leaves the filter unchanged.
        Select Case True
            Case WebFilter.SelectedItem.ToString = "Select a Filter"
            Case WebFilter.SelectedItem.ToString = "Only Show Factory Tested Presets"
                results += " And TestedBy <> ''"
            Case WebFilter.SelectedItem.ToString = "Only Show Presets Not Factory Tested"
                results += " And TestedBy = ''"
            Case WebFilter.SelectedItem.ToString = "Only Show Presets for the PowerLab 8v2"
                results += " And Charger = 'PowerLab 8v2'"
        End Select

        'Build Filter Here
        Try
            ' If the expression is rejected, RemoveFilter shows all rows instead of the last
            ' accepted subset, and the status count below then reports all of them.
            WebPresetsBindingSource.Filter = results
        Catch ex As Exception
            MsgBox("Filter expression not accepted", MsgBoxStyle.Information, Title)
            WebPresetsBindingSource.RemoveFilter()
        End Try
        WriteStatus("Showing " + Format(WebPresetsBindingSource.Count, "0") + " Graphs/Presets")

    End Sub

    ''' <summary>
    ''' Builds "Top Level", then one child per distinct trimmed chemistry, then distinct brands
    ''' under each chemistry, then distinct rated capacities under each brand. Every level is sorted
    ''' as text, so capacities "200" and "1000" appear as "1000" then "200".
    ''' </summary>
    Private Sub PopulateWebTree()
        'Clear existing
        TreeViewWeb.Nodes.Clear()
        'Parse Database
        Dim ChemArray() As String
        Dim TempNode1, TempNode2, TempNode3, TempNode4 As TreeNode
        TempNode1 = Nothing
        TempNode2 = Nothing
        TempNode3 = Nothing
        TempNode4 = Nothing
        Dim Cnt1, Cnt2, Cnt3 As Integer
        Cnt1 = 0
        Cnt2 = 0
        Cnt3 = 0
        ' ChemArray starts as a single "" entry so the duplicate loop has something to scan. The
        ' first distinct chemistry overwrites that entry, because Cnt1 is still 0.
        ReDim Preserve ChemArray(0)
        ChemArray(0) = ""
        For Each TempRow As DataSetWeb.WebPresetsRow In DataSetWeb.WebPresets
            If TempRow.Chemistry <> "" Then
                Dim Add As Boolean = True
                Dim TempString As String = Trim$(TempRow.Chemistry)
                ' This is a linear duplicate check: the table is scanned again for each level and
                ' each parent, so work grows with rows times distinct values.
                For Each Item As String In ChemArray
                    If Item = TempString Then
                        Add = False
                        Exit For
                    End If
                Next
                If Add Then
                    ReDim Preserve ChemArray(Cnt1)
                    ChemArray(Cnt1) = Trim$(TempRow.Chemistry)
                    Cnt1 += 1
                End If
            End If
        Next
        Array.Sort(ChemArray)
        'Add Toplevel
        TempNode1 = TreeViewWeb.Nodes.Add("Top Level")
        ' Unlike the brand and capacity loops, chemistry entries are not skipped when blank. If no
        ' row has a chemistry, the tree gets one chemistry node with empty text.
        For Each Item1 As String In ChemArray
            'Add TopLevel2  (chem)
            TempNode2 = TempNode1.Nodes.Add((Item1))
            Cnt2 = 0
            'Reset Brandnames Array
            Dim BrandNames(0) As String
            BrandNames(0) = ""
            For Each TempRow As DataSetWeb.WebPresetsRow In DataSetWeb.WebPresets
                ' Only rows whose trimmed chemistry equals this node's text contribute brands. The
                ' comparison is exact, so case differences make separate nodes.
                If Trim$(TempRow.Chemistry) = Item1 Then
                    If TempRow.BrandName <> "" Then
                        Dim Add As Boolean = True
                        Dim TempString As String = Trim$(TempRow.BrandName)
                        For Each Item As String In BrandNames
                            If Item = TempString Then
                                Add = False
                                Exit For
                            End If
                        Next
                        If Add Then
                            ReDim Preserve BrandNames(Cnt2)
                            BrandNames(Cnt2) = Trim$(TempRow.BrandName)
                            Cnt2 += 1
                        End If
                    End If
                End If
            Next
            Array.Sort(BrandNames)
            'Now for Each Brand add a node
            For Each Item2 As String In BrandNames
                ' Skips the placeholder "", which remains only when this chemistry has no
                ' non-empty brand.
                If Item2 <> "" Then
                    TempNode3 = TempNode2.Nodes.Add(Item2)
                    Cnt3 = 0
                    'Reset Caparray
                    Dim Caparray(0) As String
                    Caparray(0) = ""
                    'Now We need to grab all Cap Values for the brand  chem
                    For Each TempRow As DataSetWeb.WebPresetsRow In DataSetWeb.WebPresets
                        ' The capacities are limited to rows matching both the current chemistry
                        ' and brand, so the same capacity can appear under several brands.
                        If Trim$(TempRow.Chemistry) = Item1 And Trim$(TempRow.BrandName) = Item2 Then
                            If TempRow.RatedCapacity <> "" Then
                                Dim Add As Boolean = True
                                Dim TempString As String = Trim$(TempRow.RatedCapacity)
                                For Each Item As String In Caparray
                                    If Item = TempString Then
                                        Add = False
                                        Exit For
                                    End If
                                Next
                                If Add Then
                                    ReDim Preserve Caparray(Cnt3)
                                    Caparray(Cnt3) = Trim$(TempRow.RatedCapacity)
                                    Cnt3 += 1
                                End If
                            End If
                        End If
                    Next
                    Array.Sort(Caparray)
                    For Each Item3 As String In Caparray
                        ' As with brands, the leftover "" placeholder (no capacities for this
                        ' brand) adds no node, and such a brand node has no children.
                        If Item3 <> "" Then
                            TempNode4 = TempNode3.Nodes.Add(Item3)
                        End If
                    Next
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Runs the same build as PopulateWebTree from the same table, but fills WebSubmitWin's tree
    ''' instead of this form's.
    ''' </summary>
    Private Sub PopulateWebSubmitTree()
        'Clear existing
        WebSubmitWin.TreeViewWeb.Nodes.Clear()
        'Parse Database
        Dim ChemArray() As String
        Dim TempNode1, TempNode2, TempNode3, TempNode4 As TreeNode
        TempNode1 = Nothing
        TempNode2 = Nothing
        TempNode3 = Nothing
        TempNode4 = Nothing
        Dim Cnt1, Cnt2, Cnt3 As Integer
        Cnt1 = 0
        Cnt2 = 0
        Cnt3 = 0
        ' The same sentinel scheme applies: one "" entry that the first distinct chemistry
        ' overwrites at index 0.
        ReDim Preserve ChemArray(0)
        ChemArray(0) = ""
        For Each TempRow As DataSetWeb.WebPresetsRow In DataSetWeb.WebPresets
            If TempRow.Chemistry <> "" Then
                Dim Add As Boolean = True
                Dim TempString As String = Trim$(TempRow.Chemistry)
                For Each Item As String In ChemArray
                    If Item = TempString Then
                        Add = False
                        Exit For
                    End If
                Next
                If Add Then
                    ReDim Preserve ChemArray(Cnt1)
                    ChemArray(Cnt1) = Trim$(TempRow.Chemistry)
                    Cnt1 += 1
                End If
            End If
        Next
        Array.Sort(ChemArray)
        'Add Toplevel
        TempNode1 = WebSubmitWin.TreeViewWeb.Nodes.Add("Top Level")
        ' A chemistry node is added even for the "" placeholder, which gives one blank node when
        ' no chemistry exists.
        For Each Item1 As String In ChemArray
            'Add TopLevel2  (chem)
            TempNode2 = TempNode1.Nodes.Add((Item1))
            Cnt2 = 0
            'Reset Brandnames Array
            Dim BrandNames(0) As String
            BrandNames(0) = ""
            For Each TempRow As DataSetWeb.WebPresetsRow In DataSetWeb.WebPresets
                If Trim$(TempRow.Chemistry) = Item1 Then
                    If TempRow.BrandName <> "" Then
                        Dim Add As Boolean = True
                        Dim TempString As String = Trim$(TempRow.BrandName)
                        For Each Item As String In BrandNames
                            If Item = TempString Then
                                Add = False
                                Exit For
                            End If
                        Next
                        If Add Then
                            ReDim Preserve BrandNames(Cnt2)
                            BrandNames(Cnt2) = Trim$(TempRow.BrandName)
                            Cnt2 += 1
                        End If
                    End If
                End If
            Next
            Array.Sort(BrandNames)
            'Now for Each Brand add a node
            For Each Item2 As String In BrandNames
                ' Brands are added only for non-empty names. Capacities below are gathered from
                ' rows matching both this chemistry and this brand.
                If Item2 <> "" Then
                    TempNode3 = TempNode2.Nodes.Add(Item2)
                    Cnt3 = 0
                    'Reset Caparray
                    Dim Caparray(0) As String
                    Caparray(0) = ""
                    'Now We need to grab all Cap Values for the brand  chem
                    For Each TempRow As DataSetWeb.WebPresetsRow In DataSetWeb.WebPresets
                        If Trim$(TempRow.Chemistry) = Item1 And Trim$(TempRow.BrandName) = Item2 Then
                            If TempRow.RatedCapacity <> "" Then
                                Dim Add As Boolean = True
                                Dim TempString As String = Trim$(TempRow.RatedCapacity)
                                For Each Item As String In Caparray
                                    If Item = TempString Then
                                        Add = False
                                        Exit For
                                    End If
                                Next
                                If Add Then
                                    ReDim Preserve Caparray(Cnt3)
                                    Caparray(Cnt3) = Trim$(TempRow.RatedCapacity)
                                    Cnt3 += 1
                                End If
                            End If
                        End If
                    Next
                    Array.Sort(Caparray)
                    For Each Item3 As String In Caparray
                        If Item3 <> "" Then
                            TempNode4 = TempNode3.Nodes.Add(Item3)
                        End If
                    Next
                End If
            Next
        Next

    End Sub
#End Region

    ''' <summary>
    ''' Explains the memory dump and asks whether to take one now. Only a Yes answer changes
    ''' anything; No and Cancel both leave the flag as it was.
    ''' </summary>
    Private Sub HelpSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpSubmit.Click
        Dim msg1 As String
        msg1 = Title + " has the ability to submit it’s own stop errors over the internet.  " & _
        "All relevant information is included including:  A graph, loaded presets and detailed " + Title + " information.  No private user information is contained in these Memory Dumps to ZENVIVIA."

        msg1 += vbCrLf & vbCrLf + "If the " + Title + " is doing something questionable right now, you can submit a Memory Dump immediately."
        msg1 += vbCrLf & vbCrLf + "Do you want to submit a Memory Dump now?"
        If MsgBox(msg1, MsgBoxStyle.YesNoCancel, Title) = MsgBoxResult.Yes Then
            'Flag one memorydump to happen
            MemoryDumpNext(0) = True
            WriteStatus("Manual Memory Dump...")
        End If

    End Sub

    ''' <summary>
    ''' InitForm runs before Show each time, so the wizard is re-initialised on every open;
    ''' BringToFront brings it forward if it was already open behind this window.
    ''' </summary>
    Private Sub ToolsGenerateFuel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsGenerateFuel.Click
        FuelWizardWin.InitForm()
        FuelWizardWin.Show()
        FuelWizardWin.BringToFront()
    End Sub

    ''' <summary>
    ''' The checks run in order: with no data rows, the corrupted-info message is never reached. The
    ''' chooser opens only when both Data and Info hold at least one row, and its tests are loaded
    ''' before it is shown.
    ''' </summary>
    Private Sub ExportCBA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportCBA.Click
        Select Case True
            Case DataSetChg.Data.Rows.Count < 1
                MsgBox("There is no graph data to export.", MsgBoxStyle.Information, Title)
            Case DataSetChg.Info.Rows.Count < 1
                MsgBox("The graph information is corrupted.", MsgBoxStyle.Information, Title)
            Case Else
                ChooseCycleWin.LoadTests()
                ChooseCycleWin.Show()
                ChooseCycleWin.BringToFront()
        End Select
    End Sub

    ''' <summary>
    ''' The dialog defaults to the current graph file's name with a .txt extension, in that file's
    ''' folder.
    ''' </summary>
    Private Sub ExportText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportText.Click
        SaveDialog.FileName = ShortFileNamewoEXT(DFile) + ".txt"
        SaveDialog.InitialDirectory = FileDirectory(DFile)
        SaveDialog.Filter = "Text Document (*.txt)|*.txt"
        SaveDialog.DefaultExt = "txt"
        SaveDialog.Title = "Export Graph"
        Dim results As System.Windows.Forms.DialogResult
        ' SavingFile stays True for the whole dialog and export, and is cleared afterwards whether
        ' or not the user saved.
        SavingFile = True
        Try
            results = SaveDialog.ShowDialog(Me)
        Catch ex As Exception
            ' A failure to show the dialog is treated as a cancel, so ExportGraph is not called.
            results = Windows.Forms.DialogResult.Cancel
            MsgBox("Graph NOT exported.", MsgBoxStyle.Information, Title)
        End Try
        If results = Windows.Forms.DialogResult.OK Then
            ExportGraph(SaveDialog.FileName)
        End If
        SavingFile = False
    End Sub

    ''' <summary>
    ''' The list is rebuilt each time the box gains focus, so it reflects the chargers recorded when
    ''' the user opens it.
    ''' </summary>
    Private Sub DataFilter_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataFilter.GotFocus
        DataFilter.Items.Clear()
        DataFilter.Items.AddRange(LoadDataFilterRange())

    End Sub

    Private Sub DataFilter_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataFilter.SelectionChangeCommitted
        ' The labels must match the text LoadDataFilterRange produces exactly. "Show All Data"
        ' clears the filter, and each "Charger n" label keeps only rows whose SlaveNum equals n;
        ' unmatched text leaves the filter unchanged.
        Select Case True
            Case DataFilter.SelectedItem.ToString = "Show All Data"
                DataBindingSource.Filter = ""
            Case DataFilter.SelectedItem.ToString = "Show only Charger 0"
                DataBindingSource.Filter = "SlaveNum = 0"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 1"
                DataBindingSource.Filter = "SlaveNum = 1"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 2"
                DataBindingSource.Filter = "SlaveNum = 2"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 3"
                DataBindingSource.Filter = "SlaveNum = 3"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 4"
                DataBindingSource.Filter = "SlaveNum = 4"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 5"
                DataBindingSource.Filter = "SlaveNum = 5"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 6"
                DataBindingSource.Filter = "SlaveNum = 6"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 7"
                DataBindingSource.Filter = "SlaveNum = 7"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 8"
                DataBindingSource.Filter = "SlaveNum = 8"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 9"
                DataBindingSource.Filter = "SlaveNum = 9"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 10"
                DataBindingSource.Filter = "SlaveNum = 10"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 11"
                DataBindingSource.Filter = "SlaveNum = 11"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 12"
                DataBindingSource.Filter = "SlaveNum = 12"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 13"
                DataBindingSource.Filter = "SlaveNum = 13"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 14"
                DataBindingSource.Filter = "SlaveNum = 14"
            Case DataFilter.SelectedItem.ToString = "Show only Charger 15"
                DataBindingSource.Filter = "SlaveNum = 15"
        End Select
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Always returns "Show All Data" and "Show only Charger 0" first, then one label for each
    ''' index 1 to 15 where Inttobin(SlavesFound(0)) is True. True at 2 and 5 gives four entries,
    ''' ending "Show only Charger 2" and "Show only Charger 5".
    ''' </summary>
    Public Function LoadDataFilterRange() As String()
        Dim AR() As String
        Dim c As Short
        ReDim Preserve AR(1)
        Dim binAr(16) As Boolean
        AR(0) = "Show All Data"
        AR(1) = "Show only Charger 0"
        c = 2
        ' binAr is replaced by the returned array, so its declared size of 17 is not what bounds
        ' the loop; indices up to 15 must exist in the result.
        binAr = Inttobin(SlavesFound(0))
        For i As Short = 1 To 15
            If binAr(i) Then
                ' c starts at 2 because entries 0 and 1 are fixed; the array grows by one for each
                ' set index.
                ReDim Preserve AR(c)
                AR(c) = "Show only Charger " + Format$(i, "0")
                c += 1
            End If
        Next
        Return AR
    End Function


    Private Sub HelpManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpManual.Click
        ' Opens the fixed manual address through the shell's default handler. Any failure is
        ' swallowed, so nothing tells the user it did not open.
        Try
            System.Diagnostics.Process.Start("http://lorvotor.com/support_docs/item_1437.pdf")
        Catch ex As Exception
        End Try

    End Sub


    Private Sub HelpPowerCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpPowerCalc.Click
        Try
            ' Failures here are also swallowed silently, unlike the local help-file handlers
            ' below.
            System.Diagnostics.Process.Start("http://www.lorvotor.com/Calculators_main.htm")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub HelpView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpView.Click
        Try
            ' Starts the PDF reader executable named here with the help file quoted, opening at
            ' page 1 with 100% zoom and the bookmarks pane. If the process cannot start, a message
            ' is shown instead.
            System.Diagnostics.Process.Start("AcroRd32.exe", "/n/a ""page=" + "1" + "&zoom=100&navpanes=1&pagemode=Bookmarks"" " + """" + helpfile + """")
        Catch ex As Exception
            MsgBox("Acrobat viewer is required to view the help file,", MsgBoxStyle.Information, Title)
        End Try
    End Sub

    Private Sub HelpCells_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpCells.Click
        'page 40
        Try
            ' This is the same launch as HelpView_Click, with only the page number changed.
            System.Diagnostics.Process.Start("AcroRd32.exe", "/n/a ""page=" + "40" + "&zoom=100&navpanes=1&pagemode=Bookmarks"" " + """" + helpfile + """")
        Catch ex As Exception
            MsgBox("Acrobat viewer is required to view the help file,", MsgBoxStyle.Information, Title)
        End Try

    End Sub

    Private Sub HelpIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpIR.Click
        Try
            ' This is the same launch again, opening the help file at page 42.
            System.Diagnostics.Process.Start("AcroRd32.exe", "/n/a ""page=" + "42" + "&zoom=100&navpanes=1&pagemode=Bookmarks"" " + """" + helpfile + """")
        Catch ex As Exception
            MsgBox("Acrobat viewer is required to view the help file,", MsgBoxStyle.Information, Title)
        End Try

    End Sub

End Class
