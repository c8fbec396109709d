' A dialog for choosing a pack count and an action that reports the choice back through its public
' fields instead of a return value. Each action button turns the PacksList selection into a letter
' in PackStr, sets Command and hides the form, so the caller can read both fields afterwards.
' Cancel and closing leave Command as it was. UpdateAmps fills the amps labels from the current
' preset's values held on MainForm, and committing a new pack selection refreshes them.
Option Strict On
Option Explicit On

Public Class START

    ''' <summary>
    ''' Set by the buttons: 1 Charge or Store, 2 Discharge, 3 Monitor, 4 Cycle, 5 fuel-table
    ''' generation; 0 until a button sets it.
    ''' </summary>
    Public Command As Int16 = 0
    ''' <summary>
    ''' Runs from "l" for one pack (or "None") to "t" for "9P", one letter per pack count.
    ''' </summary>
    Public PackStr As Char = "l"c

    ''' <summary>
    ''' Hides the form on close; Command and PackStr keep whatever a button last set.
    ''' </summary>
    Private Sub START_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Select Case True takes the first matching case; any text other than "2P" to "9P", including
    ''' "None", leaves the default 1.
    ''' </summary>
    Public Function PackstoNum() As Int16

        PackstoNum = 1
        Select Case True
            Case PacksList.Text = "2P" : PackstoNum = 2
            Case PacksList.Text = "3P" : PackstoNum = 3
            Case PacksList.Text = "4P" : PackstoNum = 4
            Case PacksList.Text = "5P" : PackstoNum = 5
            Case PacksList.Text = "6P" : PackstoNum = 6
            Case PacksList.Text = "7P" : PackstoNum = 7
            Case PacksList.Text = "8P" : PackstoNum = 8
            Case PacksList.Text = "9P" : PackstoNum = 9
        End Select

    End Function

    ''' <summary>
    ''' Same mapping as PackstoNum but to letters: "4P" gives "o", three letters after "l";
    ''' unmatched text gives "l".
    ''' </summary>
    Private Sub PackstoChr()

        PackStr = "l"c
        Select Case True
            Case PacksList.Text = "2P" : PackStr = "m"c
            Case PacksList.Text = "3P" : PackStr = "n"c
            Case PacksList.Text = "4P" : PackStr = "o"c
            Case PacksList.Text = "5P" : PackStr = "p"c
            Case PacksList.Text = "6P" : PackStr = "q"c
            Case PacksList.Text = "7P" : PackStr = "r"c
            Case PacksList.Text = "8P" : PackStr = "s"c
            Case PacksList.Text = "9P" : PackStr = "t"c
        End Select

    End Sub

    Public Sub UpdateAmps()

        Dim Amps As Single
        Dim Packs As Int16

        ' With no pack selected the stored amps are shown as one figure, the stored value divided
        ' by 600.
        If PacksList.Text = "None" Then
            Select Case True
                ' And does not short-circuit, so all three preset lookups run; when all hold, the
                ' charge rate is shown as a C rate instead of amps.
                Case MainForm.ManualAutoAmps(0) > 0% And MainForm.LoadMaxAutoChgRateVal(MainForm.Preset(0)) > 0 And MainForm.LoadUseFuelVal(MainForm.Preset(0)) = 1
                    ChgAmpsOUT.Text = Format(MainForm.ManualAutoAmps(0), "0.0") & "C"
                Case Else
                    ChgAmpsOUT.Text = MainForm.PrintAmps(MainForm.ManualChgAmps(0) / 600.0F)
            End Select
            DschAmpsOUT.Text = MainForm.PrintAmps(MainForm.ManualDschAmps(0) / 600.0F)
        Else
            Select Case True
                Case MainForm.ManualAutoAmps(0) > 0% And MainForm.LoadMaxAutoChgRateVal(MainForm.Preset(0)) > 0 And MainForm.LoadUseFuelVal(MainForm.Preset(0)) = 1
                    ' A C rate is relative to capacity, so the per-pack and total figures are the
                    ' same number.
                    ChgAmpsOUT.Text = Format(MainForm.ManualAutoAmps(0), "0.0") & "C Ea.  " & Format(PackstoNum, "0") & "P=" & Format(MainForm.ManualAutoAmps(0), "0.0") & "C"
                Case Else
                    Packs = MainForm.Packs(0)
                    ' A stored pack count of zero is treated as one so the division below cannot
                    ' divide by zero.
                    If Packs = 0 Then Packs = 1
                    Amps = MainForm.ManualChgAmps(0) / 600.0F / Packs
                    ' The total across the selected packs is capped at the preset's max amps.
                    ' Example: ManualChgAmps 6000 and Packs 2 give 6000/600/2 = 5 per pack; with
                    ' "4P" the total is 20, and a max of 16 cuts it to 16/4 = 4 per pack.
                    If Amps * PackstoNum() > MainForm.LoadMaxAmpsVal(MainForm.Preset(0)) Then Amps = MainForm.LoadMaxAmpsVal(MainForm.Preset(0)) / PackstoNum()
                    ChgAmpsOUT.Text = MainForm.PrintAmps(Amps) & " Ea.  " & Format(PackstoNum(), "0") & "P=" & MainForm.PrintAmps(Amps * PackstoNum)
            End Select
            ' Discharge uses the same per-pack division and cap as charge, with no C-rate case.
            Packs = MainForm.Packs(0)
            If Packs = 0 Then Packs = 1
            Amps = MainForm.ManualDschAmps(0) / 600.0F / Packs
            If Amps * PackstoNum() > MainForm.LoadMaxAmpsVal(MainForm.Preset(0)) Then Amps = MainForm.LoadMaxAmpsVal(MainForm.Preset(0)) / PackstoNum()
            DschAmpsOUT.Text = MainForm.PrintAmps(Amps) & " Ea.  " & Format(PackstoNum(), "0") & "P=" & MainForm.PrintAmps(Amps * PackstoNum)
        End If

    End Sub

    Private Sub ChargeBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChargeBut.Click

        PackstoChr()
        Command = 1

        Me.Hide()

    End Sub

    Private Sub DisChargeBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisChargeBut.Click

        PackstoChr()
        Command = 2

        Me.Hide()

    End Sub

    Private Sub MonitorBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonitorBut.Click

        PackstoChr()
        Command = 3

        Me.Hide()

    End Sub

    Private Sub CycleBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CycleBut.Click

        PackstoChr()
        Command = 4

        Me.Hide()

    End Sub

    Private Sub CancelBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBut.Click

        Me.Hide()

    End Sub

    ''' <summary>
    ''' Store sends the same command as Charge.
    ''' </summary>
    Private Sub StoreBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoreBut.Click

        PackstoChr()
        Command = 1

        Me.Hide()

    End Sub

    Private Sub GenerateFuelBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim msg As String = ""

        msg = "To generate a fuel table:  The battery must be charged with 2 complete cycles."
        msg = msg & vbCrLf & vbCrLf & "1)  Type the battery brand name in the preset name."
        msg = msg & vbCrLf & "2)  Set manual amps equal to about 1C charge rate (battery capacity)."
        msg = msg & vbCrLf & "3)  Set discharge rate about the same as the charge rate."

        ' Checks run in order and only the first failing one reports; most then jump to the
        ' offending preset control and hide the dialog.
        Select Case True
            Case MainForm.LoadAutoChgRateVal(MainForm.Preset(0)) <> 0
                MsgBox(msg & vbCrLf & vbCrLf & "Please set the charge rate to manual amps.", vbInformation, MainForm.Title)
                ShowControl(MainForm.ChargeAmpsList, "Charge")
                Me.Hide()
            ' Charge amps are divided by 1000 before comparing with discharge amps: 2000 gives
            ' 2.0, and a discharge of 2.3 differs by 0.3, which is over 0.2 and is rejected.
            Case Math.Abs(MainForm.LoadChargeAmpsVal(MainForm.Preset(0)) / 1000.0F - MainForm.LoadDischargeAmpsVal(MainForm.Preset(0))) > 0.2
                msg = msg & vbCrLf & vbCrLf & "Charge Amps = " & Format(MainForm.LoadChargeAmpsVal(MainForm.Preset(0)) / 1000.0F, "0.00A")
                msg = msg & vbCrLf & "Discharge Amps = " & Format(MainForm.LoadDischargeAmpsVal(MainForm.Preset(0)), "0.00A")
                MsgBox(msg & vbCrLf & "Please set the discharge amps about the same as the charge amps.", vbInformation, MainForm.Title)
                ShowControl(MainForm.DischargeAmpsList, "Discharge")
                Me.Hide()
            Case MainForm.LoadCyclesVal(MainForm.Preset(0)) <> 2
                MsgBox(msg & vbCrLf & vbCrLf & "Please set the cycles to 2.", vbInformation, MainForm.Title)
                ShowControl(MainForm.CyclesList, "Discharge")
                Me.Hide()
            Case MainForm.LoadEndDischargeVal(MainForm.Preset(0)) <> 0
                MsgBox(msg & vbCrLf & vbCrLf & "Please set End Cycling with Charge.", vbInformation, MainForm.Title)
                ShowControl(MainForm.EndDischargeList, "Discharge")
                Me.Hide()
            ' The dialog stays open here so the banana checkbox can be ticked.
            Case Not UseBananas.Checked
                MsgBox(msg & vbCrLf & vbCrLf & "Please connect the banana connectors so that an accurate fuel table can be generated.", vbInformation, MainForm.Title)
            Case MainForm.PresetsChanged
                MsgBox(msg & vbCrLf & vbCrLf & "Please click Update Charger.", vbInformation, MainForm.Title)
                Me.Hide()
            ' Case True is reached only when every check above passed; the pack letter is forced
            ' to one pack whatever PacksList shows.
            Case True
                PackStr = "l"c
                Command = 5
                Me.Hide()
        End Select

    End Sub

    ''' <summary>
    ''' Selects the current preset and the presets tab first. When a "Properties" tab exists it is
    ''' used instead of PresetTab, and the control is enabled and focused only when PresetTabs
    ''' contains it.
    ''' </summary>
    Private Sub ShowControl(ByVal Control As System.Windows.Forms.Control, ByVal PresetTab As String)

        MainForm.SelectPreset(MainForm.Preset(0))
        MainForm.ChargerTabs.SelectTab("TabPresets")
        If MainForm.PresetTabs.Controls.ContainsKey("Properties") Then
            If MainForm.PresetTabs.Contains(Control) Then
                MainForm.PresetTabs.SelectTab("Properties")
                Control.Enabled = True
                Control.Select()
            End If
        Else
            If MainForm.PresetTabs.Contains(Control) Then
                MainForm.PresetTabs.SelectTab(PresetTab)
                Control.Enabled = True
                Control.Select()
            End If
        End If

    End Sub

    Private Sub PacksList_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles PacksList.SelectionChangeCommitted

        ' The banana option is offered only with no packs, the suppress option unticked and wiring
        ' not "XH/EH Wiring"; otherwise it is forced on, hidden, and the warning shown.
        If PacksList.Text = "None" And Not MainForm.SuppressUseBananas.Checked And MainForm.XHNodeWiring.Text <> "XH/EH Wiring" Then
            UseBananas.Visible = True : BananaWarning.Visible = False
        Else
            UseBananas.Checked = True : UseBananas.Visible = False : BananaWarning.Visible = True
        End If
        ' Pack count changes the per-pack amps and cap, so the labels are recomputed.
        UpdateAmps()

    End Sub

End Class
