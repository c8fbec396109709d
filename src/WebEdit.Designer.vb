Partial Class WebEdit
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WebEdit))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CloseBut = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DescriptionBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.TestedByBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ShowGraphBut = New System.Windows.Forms.Button()
        Me.PresetSummary = New System.Windows.Forms.TextBox()
        Me.CustomFuel = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TemperatureLabel = New System.Windows.Forms.Label()
        Me.ShowStatisticsBut = New System.Windows.Forms.Button()
        Me.DateOUT = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.ChgVoltsOUT = New System.Windows.Forms.Label()
        Me.DschVoltsOUT = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CyclesTestedOUT = New System.Windows.Forms.Label()
        Me.CycleLife80OUT = New System.Windows.Forms.Label()
        Me.TemperatureOUT = New System.Windows.Forms.Label()
        Me.RatedDschCOUT = New System.Windows.Forms.Label()
        Me.UserNameOUT = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ChargerOUT = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CostPerWhOUT = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.DeleteBut = New System.Windows.Forms.Button()
        Me.DistLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.ManLinkLabel = New System.Windows.Forms.LinkLabel()
        Me.AvgDschVoltsOUT = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NodeInfoOUT = New System.Windows.Forms.Label()
        Me.CopyPresetBut = New System.Windows.Forms.Button()
        Me.PresetPanel = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BrandPanel = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PresetPanel.SuspendLayout()
        Me.BrandPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(-2, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 21)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "UserName/email:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label1, "UserName who created the preset")
        '
        'CloseBut
        '
        Me.CloseBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.CloseBut.Location = New System.Drawing.Point(262, 519)
        Me.CloseBut.Name = "CloseBut"
        Me.CloseBut.Size = New System.Drawing.Size(72, 28)
        Me.CloseBut.TabIndex = 5
        Me.CloseBut.Text = "Cancel"
        Me.CloseBut.UseVisualStyleBackColor = True
        '
        'DescriptionBox
        '
        Me.DescriptionBox.Location = New System.Drawing.Point(130, 54)
        Me.DescriptionBox.Multiline = True
        Me.DescriptionBox.Name = "DescriptionBox"
        Me.DescriptionBox.ReadOnly = True
        Me.DescriptionBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DescriptionBox.Size = New System.Drawing.Size(350, 58)
        Me.DescriptionBox.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.DescriptionBox, "Detailed description of preset and/or test")
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(33, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 21)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Description:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label2, "Detailed description of preset and/or test")
        '
        'SaveBut
        '
        Me.SaveBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.SaveBut.Location = New System.Drawing.Point(50, 519)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.Size = New System.Drawing.Size(72, 28)
        Me.SaveBut.TabIndex = 3
        Me.SaveBut.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Save changes back to the web")
        Me.SaveBut.UseVisualStyleBackColor = True
        Me.SaveBut.Visible = False
        '
        'TestedByBox
        '
        Me.TestedByBox.Location = New System.Drawing.Point(115, 96)
        Me.TestedByBox.Name = "TestedByBox"
        Me.TestedByBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TestedByBox.Size = New System.Drawing.Size(159, 21)
        Me.TestedByBox.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TestedByBox, "Preset has been factory tested")
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 21)
        Me.Label5.TabIndex = 419
        Me.Label5.Text = "Tested By:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label5, "Preset has been factory tested")
        '
        'ShowGraphBut
        '
        Me.ShowGraphBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.ShowGraphBut.Location = New System.Drawing.Point(134, 519)
        Me.ShowGraphBut.Name = "ShowGraphBut"
        Me.ShowGraphBut.Size = New System.Drawing.Size(116, 28)
        Me.ShowGraphBut.TabIndex = 4
        Me.ShowGraphBut.Text = "Show Graph"
        Me.ToolTip1.SetToolTip(Me.ShowGraphBut, "Download and show the graph")
        Me.ShowGraphBut.UseVisualStyleBackColor = True
        '
        'PresetSummary
        '
        Me.PresetSummary.BackColor = System.Drawing.SystemColors.Window
        Me.PresetSummary.Font = New System.Drawing.Font("Courier New", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.PresetSummary.Location = New System.Drawing.Point(21, 27)
        Me.PresetSummary.Multiline = True
        Me.PresetSummary.Name = "PresetSummary"
        Me.PresetSummary.ReadOnly = True
        Me.PresetSummary.Size = New System.Drawing.Size(272, 39)
        Me.PresetSummary.TabIndex = 0
        Me.PresetSummary.Text = "11112222333344441111222233334444" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "11112222333344441111222233334444"
        Me.ToolTip1.SetToolTip(Me.PresetSummary, "Preset LCD information gathered from the graph data")
        '
        'CustomFuel
        '
        Me.CustomFuel.AutoCheck = False
        Me.CustomFuel.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CustomFuel.Location = New System.Drawing.Point(315, 93)
        Me.CustomFuel.Name = "CustomFuel"
        Me.CustomFuel.Size = New System.Drawing.Size(155, 20)
        Me.CustomFuel.TabIndex = 6
        Me.CustomFuel.Text = "Custom Fuel Table"
        Me.CustomFuel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.CustomFuel, "Preset has a custom fuel table for the particular battery brand.")
        Me.CustomFuel.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(137, 21)
        Me.Label10.TabIndex = 426
        Me.Label10.Text = "Manufacturer Link:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label10, "Manufacturer Web Site")
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(19, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(137, 21)
        Me.Label11.TabIndex = 423
        Me.Label11.Text = "Discharge C Rating:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label11, "Manufacturer discharge C rating")
        '
        'TemperatureLabel
        '
        Me.TemperatureLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.TemperatureLabel.Location = New System.Drawing.Point(19, 125)
        Me.TemperatureLabel.Name = "TemperatureLabel"
        Me.TemperatureLabel.Size = New System.Drawing.Size(137, 21)
        Me.TemperatureLabel.TabIndex = 432
        Me.TemperatureLabel.Text = "Temperature Tested:"
        Me.TemperatureLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.TemperatureLabel, "Temperature Battery was charged at")
        '
        'ShowStatisticsBut
        '
        Me.ShowStatisticsBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.ShowStatisticsBut.Location = New System.Drawing.Point(299, 123)
        Me.ShowStatisticsBut.Name = "ShowStatisticsBut"
        Me.ShowStatisticsBut.Size = New System.Drawing.Size(162, 24)
        Me.ShowStatisticsBut.TabIndex = 12
        Me.ShowStatisticsBut.Text = "Show Cycle Statistics"
        Me.ToolTip1.SetToolTip(Me.ShowStatisticsBut, "Show Cycle Life Statistics")
        Me.ShowStatisticsBut.UseVisualStyleBackColor = True
        '
        'DateOUT
        '
        Me.DateOUT.BackColor = System.Drawing.SystemColors.Window
        Me.DateOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.DateOUT.Location = New System.Drawing.Point(414, 0)
        Me.DateOUT.Name = "DateOUT"
        Me.DateOUT.Size = New System.Drawing.Size(91, 21)
        Me.DateOUT.TabIndex = 0
        Me.DateOUT.Text = "01/01/2001"
        Me.DateOUT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.DateOUT, "Date Uploaded")
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(318, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(54, 21)
        Me.Label12.TabIndex = 420
        Me.Label12.Text = "Chg:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label12, "Charge Voltage and charge C gathered from the graph data")
        '
        'ChgVoltsOUT
        '
        Me.ChgVoltsOUT.BackColor = System.Drawing.SystemColors.Window
        Me.ChgVoltsOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.ChgVoltsOUT.Location = New System.Drawing.Point(372, 8)
        Me.ChgVoltsOUT.Name = "ChgVoltsOUT"
        Me.ChgVoltsOUT.Size = New System.Drawing.Size(124, 21)
        Me.ChgVoltsOUT.TabIndex = 3
        Me.ChgVoltsOUT.Text = "4.200V @ 1.0C"
        Me.ChgVoltsOUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.ChgVoltsOUT, "Charge Voltage and charge C gathered from the graph data")
        '
        'DschVoltsOUT
        '
        Me.DschVoltsOUT.BackColor = System.Drawing.SystemColors.Window
        Me.DschVoltsOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.DschVoltsOUT.Location = New System.Drawing.Point(372, 33)
        Me.DschVoltsOUT.Name = "DschVoltsOUT"
        Me.DschVoltsOUT.Size = New System.Drawing.Size(124, 21)
        Me.DschVoltsOUT.TabIndex = 4
        Me.DschVoltsOUT.Text = "4.200V @ 1.0C"
        Me.DschVoltsOUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.DschVoltsOUT, "Discharge Voltage and discharge C gathered from the graph data.")
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(318, 33)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(54, 21)
        Me.Label16.TabIndex = 422
        Me.Label16.Text = "Dsch:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label16, "Discharge Voltage and discharge C gathered from the graph data.")
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(19, 150)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(137, 21)
        Me.Label18.TabIndex = 439
        Me.Label18.Text = "Cycles Life to 80%:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label18, "Predicted Cycle Life to 80% Capacity")
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(210, 150)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(85, 21)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Cyc Tested:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label15, "Cycles Actually Tested")
        '
        'CyclesTestedOUT
        '
        Me.CyclesTestedOUT.BackColor = System.Drawing.SystemColors.Window
        Me.CyclesTestedOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.CyclesTestedOUT.Location = New System.Drawing.Point(298, 150)
        Me.CyclesTestedOUT.Name = "CyclesTestedOUT"
        Me.CyclesTestedOUT.Size = New System.Drawing.Size(42, 21)
        Me.CyclesTestedOUT.TabIndex = 15
        Me.CyclesTestedOUT.Text = "100"
        Me.CyclesTestedOUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.CyclesTestedOUT, "Cycles Actually Tested")
        '
        'CycleLife80OUT
        '
        Me.CycleLife80OUT.BackColor = System.Drawing.SystemColors.Window
        Me.CycleLife80OUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.CycleLife80OUT.Location = New System.Drawing.Point(159, 150)
        Me.CycleLife80OUT.Name = "CycleLife80OUT"
        Me.CycleLife80OUT.Size = New System.Drawing.Size(42, 21)
        Me.CycleLife80OUT.TabIndex = 13
        Me.CycleLife80OUT.Text = "100"
        Me.CycleLife80OUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.CycleLife80OUT, "Predicted Cycle Life to 80% Capacity")
        '
        'TemperatureOUT
        '
        Me.TemperatureOUT.BackColor = System.Drawing.SystemColors.Window
        Me.TemperatureOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.TemperatureOUT.Location = New System.Drawing.Point(159, 125)
        Me.TemperatureOUT.Name = "TemperatureOUT"
        Me.TemperatureOUT.Size = New System.Drawing.Size(117, 21)
        Me.TemperatureOUT.TabIndex = 11
        Me.TemperatureOUT.Text = "70 °F  (21" & Global.Microsoft.VisualBasic.ChrW(9) & "°C)"
        Me.TemperatureOUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.TemperatureOUT, "Temperature Battery was charged at")
        '
        'RatedDschCOUT
        '
        Me.RatedDschCOUT.BackColor = System.Drawing.SystemColors.Window
        Me.RatedDschCOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.RatedDschCOUT.Location = New System.Drawing.Point(159, 100)
        Me.RatedDschCOUT.Name = "RatedDschCOUT"
        Me.RatedDschCOUT.Size = New System.Drawing.Size(59, 21)
        Me.RatedDschCOUT.TabIndex = 10
        Me.RatedDschCOUT.Text = "1C"
        Me.RatedDschCOUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.RatedDschCOUT, "Manufacturer discharge C rating")
        '
        'UserNameOUT
        '
        Me.UserNameOUT.BackColor = System.Drawing.SystemColors.Window
        Me.UserNameOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.UserNameOUT.Location = New System.Drawing.Point(130, 25)
        Me.UserNameOUT.Name = "UserNameOUT"
        Me.UserNameOUT.Size = New System.Drawing.Size(321, 21)
        Me.UserNameOUT.TabIndex = 0
        Me.UserNameOUT.Text = "Name"
        Me.UserNameOUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.UserNameOUT, "Username or email of who created the preset")
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 71)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 21)
        Me.Label13.TabIndex = 425
        Me.Label13.Text = "Hardware:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label13, "Charge preset is designed for")
        '
        'ChargerOUT
        '
        Me.ChargerOUT.BackColor = System.Drawing.SystemColors.Window
        Me.ChargerOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.ChargerOUT.Location = New System.Drawing.Point(115, 72)
        Me.ChargerOUT.Name = "ChargerOUT"
        Me.ChargerOUT.Size = New System.Drawing.Size(159, 21)
        Me.ChargerOUT.TabIndex = 1
        Me.ChargerOUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.ChargerOUT, "Product the preset is designed for")
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(19, 75)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(137, 21)
        Me.Label14.TabIndex = 443
        Me.Label14.Text = "Distributor Link:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label14, "Distributor Web Site")
        '
        'CostPerWhOUT
        '
        Me.CostPerWhOUT.BackColor = System.Drawing.SystemColors.Window
        Me.CostPerWhOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.CostPerWhOUT.Location = New System.Drawing.Point(422, 150)
        Me.CostPerWhOUT.Name = "CostPerWhOUT"
        Me.CostPerWhOUT.Size = New System.Drawing.Size(57, 21)
        Me.CostPerWhOUT.TabIndex = 0
        Me.CostPerWhOUT.Text = "$100.00"
        Me.CostPerWhOUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.CostPerWhOUT, "Cost in Dollars per Watt Hour of Energy")
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(353, 150)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(66, 21)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "Cost/Whr:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label19, "Cost in Dollars per Watt Hour of Energy")
        '
        'DeleteBut
        '
        Me.DeleteBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.DeleteBut.Location = New System.Drawing.Point(346, 519)
        Me.DeleteBut.Name = "DeleteBut"
        Me.DeleteBut.Size = New System.Drawing.Size(72, 28)
        Me.DeleteBut.TabIndex = 6
        Me.DeleteBut.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.DeleteBut, "Delete this preset from the web")
        Me.DeleteBut.UseVisualStyleBackColor = True
        '
        'DistLinkLabel
        '
        Me.DistLinkLabel.Location = New System.Drawing.Point(159, 75)
        Me.DistLinkLabel.Name = "DistLinkLabel"
        Me.DistLinkLabel.Size = New System.Drawing.Size(321, 23)
        Me.DistLinkLabel.TabIndex = 9
        Me.DistLinkLabel.TabStop = True
        Me.DistLinkLabel.Text = "LinkLabel"
        Me.DistLinkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.DistLinkLabel, "Link of where to buy the battery.")
        '
        'ManLinkLabel
        '
        Me.ManLinkLabel.Location = New System.Drawing.Point(159, 50)
        Me.ManLinkLabel.Name = "ManLinkLabel"
        Me.ManLinkLabel.Size = New System.Drawing.Size(321, 23)
        Me.ManLinkLabel.TabIndex = 8
        Me.ManLinkLabel.TabStop = True
        Me.ManLinkLabel.Text = "LinkLabel"
        Me.ManLinkLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.ManLinkLabel, "Link to the manufactuer data sheet for the battery")
        '
        'AvgDschVoltsOUT
        '
        Me.AvgDschVoltsOUT.BackColor = System.Drawing.SystemColors.Window
        Me.AvgDschVoltsOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.AvgDschVoltsOUT.Location = New System.Drawing.Point(372, 58)
        Me.AvgDschVoltsOUT.Name = "AvgDschVoltsOUT"
        Me.AvgDschVoltsOUT.Size = New System.Drawing.Size(124, 21)
        Me.AvgDschVoltsOUT.TabIndex = 5
        Me.AvgDschVoltsOUT.Text = "4.200V @ 1.0C"
        Me.AvgDschVoltsOUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.AvgDschVoltsOUT, "Average Discharge Voltage and discharge C gathered from the graph data.")
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(299, 58)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(73, 21)
        Me.Label20.TabIndex = 426
        Me.Label20.Text = "Avg. Dsch:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Label20, "Average Discharge Voltage and discharge C gathered from the graph data.")
        '
        'NodeInfoOUT
        '
        Me.NodeInfoOUT.BackColor = System.Drawing.SystemColors.Window
        Me.NodeInfoOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.NodeInfoOUT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NodeInfoOUT.Location = New System.Drawing.Point(3, 25)
        Me.NodeInfoOUT.Name = "NodeInfoOUT"
        Me.NodeInfoOUT.Size = New System.Drawing.Size(502, 21)
        Me.NodeInfoOUT.TabIndex = 7
        Me.NodeInfoOUT.Text = "Select or create a battery in the tree structure on the left."
        Me.NodeInfoOUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.NodeInfoOUT, "Full Battery Name")
        '
        'CopyPresetBut
        '
        Me.CopyPresetBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.CopyPresetBut.Location = New System.Drawing.Point(305, 120)
        Me.CopyPresetBut.Name = "CopyPresetBut"
        Me.CopyPresetBut.Size = New System.Drawing.Size(175, 24)
        Me.CopyPresetBut.TabIndex = 7
        Me.CopyPresetBut.Text = "Copy to Preset 1"
        Me.CopyPresetBut.UseVisualStyleBackColor = True
        '
        'PresetPanel
        '
        Me.PresetPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PresetPanel.Controls.Add(Me.AvgDschVoltsOUT)
        Me.PresetPanel.Controls.Add(Me.Label20)
        Me.PresetPanel.Controls.Add(Me.ChargerOUT)
        Me.PresetPanel.Controls.Add(Me.Label13)
        Me.PresetPanel.Controls.Add(Me.DschVoltsOUT)
        Me.PresetPanel.Controls.Add(Me.Label16)
        Me.PresetPanel.Controls.Add(Me.ChgVoltsOUT)
        Me.PresetPanel.Controls.Add(Me.Label12)
        Me.PresetPanel.Controls.Add(Me.Label8)
        Me.PresetPanel.Controls.Add(Me.PresetSummary)
        Me.PresetPanel.Controls.Add(Me.CustomFuel)
        Me.PresetPanel.Controls.Add(Me.CopyPresetBut)
        Me.PresetPanel.Controls.Add(Me.TestedByBox)
        Me.PresetPanel.Controls.Add(Me.Label5)
        Me.PresetPanel.Location = New System.Drawing.Point(13, 17)
        Me.PresetPanel.Name = "PresetPanel"
        Me.PresetPanel.Size = New System.Drawing.Size(513, 152)
        Me.PresetPanel.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(133, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Preset Information"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BrandPanel
        '
        Me.BrandPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.BrandPanel.Controls.Add(Me.NodeInfoOUT)
        Me.BrandPanel.Controls.Add(Me.CostPerWhOUT)
        Me.BrandPanel.Controls.Add(Me.Label19)
        Me.BrandPanel.Controls.Add(Me.DistLinkLabel)
        Me.BrandPanel.Controls.Add(Me.Label14)
        Me.BrandPanel.Controls.Add(Me.CyclesTestedOUT)
        Me.BrandPanel.Controls.Add(Me.Label15)
        Me.BrandPanel.Controls.Add(Me.CycleLife80OUT)
        Me.BrandPanel.Controls.Add(Me.Label18)
        Me.BrandPanel.Controls.Add(Me.TemperatureOUT)
        Me.BrandPanel.Controls.Add(Me.RatedDschCOUT)
        Me.BrandPanel.Controls.Add(Me.ManLinkLabel)
        Me.BrandPanel.Controls.Add(Me.ShowStatisticsBut)
        Me.BrandPanel.Controls.Add(Me.TemperatureLabel)
        Me.BrandPanel.Controls.Add(Me.Label10)
        Me.BrandPanel.Controls.Add(Me.Label7)
        Me.BrandPanel.Controls.Add(Me.Label11)
        Me.BrandPanel.Location = New System.Drawing.Point(13, 182)
        Me.BrandPanel.Name = "BrandPanel"
        Me.BrandPanel.Size = New System.Drawing.Size(513, 186)
        Me.BrandPanel.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Battery Details"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.UserNameOUT)
        Me.Panel1.Controls.Add(Me.DateOUT)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.DescriptionBox)
        Me.Panel1.Location = New System.Drawing.Point(13, 381)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(513, 127)
        Me.Panel1.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 16)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "General Information"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WebEdit
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(539, 554)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BrandPanel)
        Me.Controls.Add(Me.PresetPanel)
        Me.Controls.Add(Me.ShowGraphBut)
        Me.Controls.Add(Me.DeleteBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.CloseBut)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WebEdit"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Web Information"
        Me.PresetPanel.ResumeLayout(False)
        Me.PresetPanel.PerformLayout()
        Me.BrandPanel.ResumeLayout(False)
        Me.BrandPanel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CloseBut As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DescriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SaveBut As System.Windows.Forms.Button
    Friend WithEvents TestedByBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DeleteBut As System.Windows.Forms.Button
    Friend WithEvents ShowGraphBut As System.Windows.Forms.Button
    Friend WithEvents CopyPresetBut As System.Windows.Forms.Button
    Friend WithEvents PresetPanel As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PresetSummary As System.Windows.Forms.TextBox
    Friend WithEvents CustomFuel As System.Windows.Forms.CheckBox
    Friend WithEvents BrandPanel As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TemperatureLabel As System.Windows.Forms.Label
    Friend WithEvents ShowStatisticsBut As System.Windows.Forms.Button
    Friend WithEvents ManLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents TemperatureOUT As System.Windows.Forms.Label
    Friend WithEvents RatedDschCOUT As System.Windows.Forms.Label
    Friend WithEvents DateOUT As System.Windows.Forms.Label
    Friend WithEvents UserNameOUT As System.Windows.Forms.Label
    Friend WithEvents DschVoltsOUT As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ChgVoltsOUT As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CyclesTestedOUT As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents CycleLife80OUT As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ChargerOUT As System.Windows.Forms.Label
    Friend WithEvents DistLinkLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents CostPerWhOUT As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents AvgDschVoltsOUT As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents NodeInfoOUT As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
