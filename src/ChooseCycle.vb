''' <summary>
''' Lets the user pick which charge, discharge or monitor runs of the loaded log to export, then
''' writes the checked ones to an XML test file. LoadTests must run first. It splits
''' MainForm.DataSetChg.Data into runs of consecutive rows that share cycle and mode. For each run
''' longer than a minute, it fills DataSetExport.Tests with one selectable row per cell, plus an
''' average row and a pack row, and it restores ExpFile from saved settings. ExportBut_Click asks
''' for a target file and then calls ExportCBAIII, which replays each checked run's data rows as
''' samples, using TestVolts to read the voltage column named by the entry.
''' </summary>
Public Class ChooseCycle
    ''' <summary>
    ''' Path of the export file. LoadTests restores it from the saved setting, falling back to
    ''' MainForm.DFile; ExportBut_Click replaces it with the path the user confirms, and
    ''' ExportCBAIII writes to it.
    ''' </summary>
    Dim ExpFile As String

    Private Sub START_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
    End Sub
    'Standard Functions
    Function ScaleSeconds(ByVal S As Integer) As String
        ScaleSeconds = ""
        Select Case True
            Case S = 0
                ScaleSeconds = ""
            ' 172800 is two days, so the plural label starts there; 86400 to 172799 uses the
            ' singular.
            Case S >= 172800
                ScaleSeconds = Format(S / 24 / 60 / 60, "0 Days")
            Case S >= 86400
                ScaleSeconds = Format(S / 24 / 60 / 60, "0 Day")
            Case S >= 3600
                ScaleSeconds = Format(S / 60 / 60, "0 Hrs")
            Case S >= 60
                ScaleSeconds = Format(S / 60, "0 Min")
            Case Else
                ScaleSeconds = Format(S, "0 Sec")
        End Select
    End Function
    Public Function PrintCycle(ByVal Cycle As Integer, ByVal Mode As Int16) As String
        ' Cycles are zero-based in the data, so one is added for display. Modes other than 6 to 9
        ' get the number with no label.
        PrintCycle = Format(Cycle + 1, "0")
        Select Case True
            Case Mode = 6 Or Mode = 7
                PrintCycle &= " Charge"
            Case Mode = 8
                PrintCycle &= " Discharge"
            Case Mode = 9
                PrintCycle &= " Monitor"
        End Select
    End Function
    Sub LoadTests()
        ' Starting both at -1 makes the first data row always begin a new run, with nothing
        ' flushed, because TotalSeconds is still 0.
        Dim LastCycle As Int16 = -1
        Dim LastMode As Int16 = -1
        Dim TotalSeconds As Integer = 0

        DataSetExport.Tests.Clear()
        DataSetExport.Tests.AcceptChanges()

        For Each Row As DataSetChg.DataRow In MainForm.DataSetChg.Data
            ' A change in either cycle or mode ends the current run. A run that later reappears
            ' with the same cycle and mode counts as a separate run.
            If Row.Cycle <> LastCycle Or Row.Mode <> LastMode Then
                ' Only runs longer than 60 seconds in modes 6 to 9 are offered. Each run's first
                ' row adds nothing, so with DataInterval 10 an 8-row run counts 70 seconds and is
                ' kept, while a 7-row run counts 60 and is dropped.
                If TotalSeconds > 60 And (LastMode = 6 Or LastMode = 7 Or LastMode = 8 Or LastMode = 9) Then
                    InsertTests(LastCycle, LastMode, TotalSeconds)
                End If
                LastCycle = Row.Cycle
                LastMode = Row.Mode
                TotalSeconds = 0
            Else
                TotalSeconds += MainForm.DataSetChg.Info(0).DataInterval
            End If
        Next
        ' Flushes the last run, which the loop never closes because no later row changes cycle or
        ' mode.
        If TotalSeconds > 60 And (LastMode = 6 Or LastMode = 7 Or LastMode = 8 Or LastMode = 9) Then
            InsertTests(LastCycle, LastMode, TotalSeconds)
        End If

        ExpFile = GetSetting("CHGMPLC Viewer", "config", "CBA II File", MainForm.DFile)
    End Sub
    ''' <summary>
    ''' Adds one Tests row per cell, then "Avg." and "Pack", all unchecked and all carrying the
    ''' run's cycle and mode, e.g. "Cell 3  cyc 2". TestVolts relies on these name prefixes to
    ''' choose a column. With fewer than one cell, only the average and pack rows are added.
    ''' </summary>
    Sub InsertTests(ByVal Cycle As Int16, ByVal Mode As Int16, ByVal Seconds As Integer)
        If MainForm.DataSetChg.Info(0).Cells >= 1 Then
            For I As Int16 = 1 To MainForm.DataSetChg.Info(0).Cells
                DataSetExport.Tests.AddTestsRow(False, PrintCycle(Cycle, Mode), ScaleSeconds(Seconds), "Cell " & Format(I, "0") & PrintCyc(Cycle), Cycle, Mode)
            Next
            DataSetExport.Tests.AddTestsRow(False, PrintCycle(Cycle, Mode), ScaleSeconds(Seconds), "Avg." & PrintCyc(Cycle), Cycle, Mode)
            DataSetExport.Tests.AddTestsRow(False, PrintCycle(Cycle, Mode), ScaleSeconds(Seconds), "Pack" & PrintCyc(Cycle), Cycle, Mode)
        Else
            DataSetExport.Tests.AddTestsRow(False, PrintCycle(Cycle, Mode), ScaleSeconds(Seconds), "Avg." & PrintCyc(Cycle), Cycle, Mode)
            DataSetExport.Tests.AddTestsRow(False, PrintCycle(Cycle, Mode), ScaleSeconds(Seconds), "Pack" & PrintCyc(Cycle), Cycle, Mode)
        End If
    End Sub
    ''' <summary>
    ''' Maps an entry name to a voltage column of one data row by its first four characters. Padding
    ''' with four spaces keeps Mid from running past short names. Anything unrecognised returns 0.
    ''' </summary>
    Function TestVolts(ByVal Name As String, ByVal Row As DataSetChg.DataRow) As Single
        TestVolts = 0
        Name = Name & Space(4)
        Select Case True
            Case Len(Name) < 4
            Case Mid(Name, 1, 4) = "Pack"
                TestVolts = Row.PackVolts
            Case Mid(Name, 1, 4) = "Avg."
                TestVolts = Row.AvgCellVolts
            Case Mid(Name, 1, 4) = "Cell"
                ' The cell number sits in characters 6 and 7, e.g. "Cell 12" gives "12", and "Cell
                ' 3  cyc 2" gives "3 ", which Val reads as 3. Numbers outside 1 to 16 leave the
                ' result at 0.
                Select Case Val(Mid(Name, 6, 2))
                    Case 1
                        TestVolts = Row.Cell1Volts
                    Case 2
                        TestVolts = Row.Cell2Volts
                    Case 3
                        TestVolts = Row.Cell3Volts
                    Case 4
                        TestVolts = Row.Cell4Volts
                    Case 5
                        TestVolts = Row.Cell5Volts
                    Case 6
                        TestVolts = Row.Cell6Volts
                    Case 7
                        TestVolts = Row.Cell7Volts
                    Case 8
                        TestVolts = Row.Cell8Volts
                    Case 9
                        TestVolts = Row.Cell9Volts
                    Case 10
                        TestVolts = Row.Cell10Volts
                    Case 11
                        TestVolts = Row.Cell11Volts
                    Case 12
                        TestVolts = Row.Cell12Volts
                    Case 13
                        TestVolts = Row.Cell13Volts
                    Case 14
                        TestVolts = Row.Cell14Volts
                    Case 15
                        TestVolts = Row.Cell15Volts
                    Case 16
                        TestVolts = Row.Cell16Volts
                End Select
        End Select
    End Function
    ''' <summary>
    ''' Only cycles after the first get a suffix, e.g. Cycle 1 gives "  cyc 2" and Cycle 0 gives "".
    ''' </summary>
    Function PrintCyc(ByVal Cycle As Int16) As String
        PrintCyc = ""
        If Cycle > 0 Then
            PrintCyc = "  cyc " & Format(Cycle + 1, "0")
        End If
    End Function
    Private Sub CancelBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBut.Click
        Me.Hide()
    End Sub
    Private Sub ExportBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportBut.Click
        Dim Exit1 As Boolean = True
        Dim ExitSub As Boolean = False
        Dim Selected As Integer = 0
        ' The button is disabled while the dialogs and the export run, and re-enabled at the end
        ' on every path that does not throw.
        ExportBut.Enabled = False

        Dim Export As DataSetExport.TestsRow
        For Each Export In DataSetExport.Tests
            If Export.Export Then Selected += 1
        Next

        Select Case True
            Case Selected = 0
                MsgBox("Please select which data to export.", vbInformation, MainForm.Title)
            Case Else
                SaveDialog.FileName = ShortFileNamewoEXT(ExpFile)
                SaveDialog.InitialDirectory = FileDirectory(ExpFile)
                ' The save dialog repeats while Exit1 stays true. Answering No to the replace
                ' prompt shows the dialog again. Yes, or a name that does not exist yet, proceeds.
                ' Cancel on either the prompt or the dialog sets ExitSub, so nothing is written.
                While Exit1 = True
                    If SaveDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                        If IO.File.Exists(SaveDialog.FileName) Then
                            Exit1 = True
                            Select Case MsgBox("File " & ShortFileNamewEXT(SaveDialog.FileName) & " exists." & vbCrLf & vbCrLf & "Do you want to replace it?", MsgBoxStyle.YesNoCancel, MainForm.Title)
                                Case MsgBoxResult.Yes
                                    Exit1 = False
                                Case MsgBoxResult.No
                                    'Do Nothing
                                Case MsgBoxResult.Cancel
                                    Exit1 = False
                                    ExitSub = True
                            End Select
                        Else
                            Exit1 = False
                        End If
                    Else
                        Exit1 = False
                        ExitSub = True
                    End If
                End While
                If Not ExitSub Then
                    ExpFile = SaveDialog.FileName
                    ' Saving the path here makes the next LoadTests offer the same file and
                    ' folder.
                    SaveSetting("CHGMPLC Viewer", "config", "CBA II File", ExpFile)

                    ExportCBAIII()

                    MsgBox("Export Complete!", vbInformation, MainForm.Title)
                    Me.Hide()
                End If
        End Select
        ExportBut.Enabled = True
    End Sub

    'Export to CBA II File
    Public Function AlphaNumericOnly(ByVal S As String) As String
        AlphaNumericOnly = ""
        For I As Int16 = 1 To Len(S)
            Dim C As Char = Mid(S, I, 1)
            If Char.IsLetterOrDigit(C) Then
                AlphaNumericOnly &= C
            Else
                AlphaNumericOnly &= " "
            End If
        Next
    End Function
    Sub ExportCBAIII()
        ' Any error from deleting the old file is ignored, so a missing file does not stop the
        ' export.
        Try
            IO.File.Delete(ExpFile)
        Catch ex As Exception
        End Try

        ' File number 1 stays open until FileClose at the end, and every PrintLine below writes to
        ' it.
        FileOpen(1, ExpFile, OpenMode.Output, OpenAccess.Write)
        PrintLine(1, "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & " standalone=" & Chr(34) & "yes" & Chr(34) & "?>")
        PrintLine(1, "<CBATest>")
        PrintLine(1, "  <Version>2</Version>")
        PrintLine(1, "  <Type>Discharge</Type>")
        PrintLine(1, "  <Tests>")
        Dim I As Int16
        Dim J As Integer

        For Each Export As DataSetExport.TestsRow In DataSetExport.Tests
            If Export.Export Then
                ' Every test is named after the loaded data file. The metadata lines that follow
                ' are fixed text, the same for every test.
                PrintLine(1, "    <Test Name=" & Chr(34) & AlphaNumericOnly(ShortFileNamewoEXT(MainForm.DFile)) & Chr(34) & ">")
                PrintLine(1, "      <Description>" & Export.Name & "</Description>")
                PrintLine(1, "      <DateStarted>2009-01-28T16:48:34.0647509-05:00</DateStarted>")
                PrintLine(1, "      <BatteryType>LiPoly</BatteryType>")
                PrintLine(1, "      <BatteryCapacity>3.3</BatteryCapacity>")
                PrintLine(1, "      <BatteryVoltage>11.1</BatteryVoltage>")
                PrintLine(1, "      <BatteryCells>3</BatteryCells>")
                PrintLine(1, "      <BatteryWeight>1</BatteryWeight>")
                PrintLine(1, "      <TestType Name=" & Chr(34) & "Discharge" & Chr(34) & ">")
                PrintLine(1, "        <Current>10</Current>")
                PrintLine(1, "        <Graph>AmpHrs</Graph>")
                PrintLine(1, "        <GraphTemp>false</GraphTemp>")
                PrintLine(1, "        <Recovery>false</Recovery>")
                PrintLine(1, "        <RecoveryDur>60</RecoveryDur>")
                PrintLine(1, "      </TestType>")
                PrintLine(1, "      <TestCutoffV>0.0</TestCutoffV>")
                PrintLine(1, "      <TestedCapacity>3.02062821</TestedCapacity>")
                PrintLine(1, "      <TestTime>1088</TestTime>")
                PrintLine(1, "      <PowerAmpType>Amp2</PowerAmpType>")
                PrintLine(1, "      <Notes />")
                PrintLine(1, "      <Samples>")
                ' J numbers the samples of each test from zero, so T restarts at 0 for every test.
                J = 0
                For Each Row As DataSetChg.DataRow In MainForm.DataSetChg.Data
                    If Row.Cycle = Export.CycleNum And Row.Mode = Export.Mode Then
                        ' Each matching data row is written DataInterval times, with the same
                        ' voltage and current and T rising by one each time. With an interval of 5
                        ' and 3 matching rows, that gives 15 samples, T 0 to 14.
                        For I = 1 To MainForm.DataSetChg.Info(0).DataInterval
                            ' The current is written as the absolute value of FastAmps, so charge
                            ' and discharge rows both give positive values.
                            PrintLine(1, "        <S T=" & Chr(34) & Format(J, "0") & Chr(34) & " V=" & Chr(34) & Format(TestVolts(Export.Name, Row), "0.000000000000000") & Chr(34) & " C=" & Chr(34) & Format(Math.Abs(Row.FastAmps), "0.000000000000000") & Chr(34) & " Tp=" & Chr(34) & "30" & Chr(34) & " />")
                            J += 1
                        Next
                    End If

                Next
                PrintLine(1, "      </Samples>")
                PrintLine(1, "    </Test>")
            End If
        Next

        PrintLine(1, "  </Tests>")
        PrintLine(1, "</CBATest>")

        FileClose(1)

    End Sub
End Class
