<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FuelWizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FuelWizard))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CancelBut = New System.Windows.Forms.Button()
        Me.Instructions = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PresetNameL1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PackCapacityList = New System.Windows.Forms.TextBox()
        Me.CellsList = New System.Windows.Forms.ComboBox()
        Me.ChgCList = New System.Windows.Forms.ComboBox()
        Me.DschCList = New System.Windows.Forms.ComboBox()
        Me.GenerateFuelBut = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PresetBreak = New System.Windows.Forms.Label()
        Me.Status = New System.Windows.Forms.Label()
        Me.TemplatePreset = New System.Windows.Forms.ComboBox()
        Me.NewPreset = New System.Windows.Forms.ComboBox()
        Me.PresetChem = New System.Windows.Forms.Label()
        Me.DschVList = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.HelpFuel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 119)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "1)  Select which preset to use as the template preset: "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CancelBut
        '
        Me.CancelBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.CancelBut.Location = New System.Drawing.Point(408, 428)
        Me.CancelBut.Name = "CancelBut"
        Me.CancelBut.Size = New System.Drawing.Size(86, 28)
        Me.CancelBut.TabIndex = 9
        Me.CancelBut.Text = "C&ancel"
        Me.CancelBut.UseVisualStyleBackColor = True
        '
        'Instructions
        '
        Me.Instructions.BackColor = System.Drawing.SystemColors.Window
        Me.Instructions.Location = New System.Drawing.Point(17, 15)
        Me.Instructions.Multiline = True
        Me.Instructions.Name = "Instructions"
        Me.Instructions.ReadOnly = True
        Me.Instructions.Size = New System.Drawing.Size(718, 82)
        Me.Instructions.TabIndex = 0
        Me.Instructions.Text = resources.GetString("Instructions.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 149)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(341, 16)
        Me.Label2.TabIndex = 423
        Me.Label2.Text = "2)  Select a preset number where to save the new preset:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 329)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(387, 16)
        Me.Label3.TabIndex = 425
        Me.Label3.Text = "8)  Enter a unique preset name that tells the battery manufacturer:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PresetNameL1
        '
        Me.PresetNameL1.Font = New System.Drawing.Font("Courier New", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.PresetNameL1.Location = New System.Drawing.Point(472, 327)
        Me.PresetNameL1.Name = "PresetNameL1"
        Me.PresetNameL1.Size = New System.Drawing.Size(232, 22)
        Me.PresetNameL1.TabIndex = 7
        Me.PresetNameL1.Text = "1111222233334444555566667777"
        Me.PresetNameL1.WordWrap = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(14, 209)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(173, 16)
        Me.Label4.TabIndex = 427
        Me.Label4.Text = "4)  Enter the number of cells:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(14, 179)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(178, 16)
        Me.Label5.TabIndex = 428
        Me.Label5.Text = "3)  Enter the battery capacity:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(14, 239)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(307, 16)
        Me.Label6.TabIndex = 429
        Me.Label6.Text = "5)  Enter the charge rates to generate the fuel table:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(14, 269)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(169, 16)
        Me.Label7.TabIndex = 430
        Me.Label7.Text = "6)  Enter the discharge rate:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(14, 359)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(415, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "9)  Connect the battery nodes and discharge leads to the PowerLab 8"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PackCapacityList
        '
        Me.PackCapacityList.Location = New System.Drawing.Point(199, 176)
        Me.PackCapacityList.Name = "PackCapacityList"
        Me.PackCapacityList.Size = New System.Drawing.Size(86, 21)
        Me.PackCapacityList.TabIndex = 2
        Me.PackCapacityList.Text = "0mAh"
        '
        'CellsList
        '
        Me.CellsList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CellsList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.CellsList.FormattingEnabled = True
        Me.CellsList.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8"})
        Me.CellsList.Location = New System.Drawing.Point(199, 206)
        Me.CellsList.Name = "CellsList"
        Me.CellsList.Size = New System.Drawing.Size(75, 23)
        Me.CellsList.TabIndex = 3
        '
        'ChgCList
        '
        Me.ChgCList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChgCList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.ChgCList.FormattingEnabled = True
        Me.ChgCList.Items.AddRange(New Object() {"0.25C & 0.5C", "0.5C & 1C", "1C & 2C"})
        Me.ChgCList.Location = New System.Drawing.Point(329, 236)
        Me.ChgCList.Name = "ChgCList"
        Me.ChgCList.Size = New System.Drawing.Size(104, 23)
        Me.ChgCList.TabIndex = 4
        '
        'DschCList
        '
        Me.DschCList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DschCList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.DschCList.FormattingEnabled = True
        Me.DschCList.Items.AddRange(New Object() {"1C", "2C", "3C", "4C", "5C"})
        Me.DschCList.Location = New System.Drawing.Point(221, 266)
        Me.DschCList.Name = "DschCList"
        Me.DschCList.Size = New System.Drawing.Size(75, 23)
        Me.DschCList.TabIndex = 5
        '
        'GenerateFuelBut
        '
        Me.GenerateFuelBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.GenerateFuelBut.Location = New System.Drawing.Point(255, 428)
        Me.GenerateFuelBut.Name = "GenerateFuelBut"
        Me.GenerateFuelBut.Size = New System.Drawing.Size(125, 28)
        Me.GenerateFuelBut.TabIndex = 8
        Me.GenerateFuelBut.Text = "Generate Fuel"
        Me.GenerateFuelBut.UseVisualStyleBackColor = True
        '
        'PresetBreak
        '
        Me.PresetBreak.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.PresetBreak.ForeColor = System.Drawing.Color.Green
        Me.PresetBreak.Location = New System.Drawing.Point(565, 314)
        Me.PresetBreak.Name = "PresetBreak"
        Me.PresetBreak.Size = New System.Drawing.Size(10, 13)
        Me.PresetBreak.TabIndex = 438
        Me.PresetBreak.Text = "v"
        Me.ToolTip1.SetToolTip(Me.PresetBreak, "LCD Scroll Break")
        '
        'Status
        '
        Me.Status.BackColor = System.Drawing.Color.Transparent
        Me.Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Status.Location = New System.Drawing.Point(16, 393)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(718, 20)
        Me.Status.TabIndex = 439
        Me.Status.Text = "No Data from PowerLab 8"
        Me.Status.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Status, "Generate Fuel Status")
        '
        'TemplatePreset
        '
        Me.TemplatePreset.DropDownHeight = 300
        Me.TemplatePreset.DropDownWidth = 500
        Me.TemplatePreset.Font = New System.Drawing.Font("Courier New", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.TemplatePreset.FormattingEnabled = True
        Me.TemplatePreset.IntegralHeight = False
        Me.TemplatePreset.ItemHeight = 16
        Me.TemplatePreset.Location = New System.Drawing.Point(368, 117)
        Me.TemplatePreset.Name = "TemplatePreset"
        Me.TemplatePreset.Size = New System.Drawing.Size(367, 24)
        Me.TemplatePreset.TabIndex = 0
        '
        'NewPreset
        '
        Me.NewPreset.DropDownHeight = 300
        Me.NewPreset.DropDownWidth = 500
        Me.NewPreset.Font = New System.Drawing.Font("Courier New", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.NewPreset.FormattingEnabled = True
        Me.NewPreset.IntegralHeight = False
        Me.NewPreset.ItemHeight = 16
        Me.NewPreset.Location = New System.Drawing.Point(368, 147)
        Me.NewPreset.Name = "NewPreset"
        Me.NewPreset.Size = New System.Drawing.Size(367, 24)
        Me.NewPreset.TabIndex = 1
        '
        'PresetChem
        '
        Me.PresetChem.BackColor = System.Drawing.SystemColors.ControlLight
        Me.PresetChem.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.PresetChem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PresetChem.Location = New System.Drawing.Point(437, 326)
        Me.PresetChem.Name = "PresetChem"
        Me.PresetChem.Size = New System.Drawing.Size(40, 22)
        Me.PresetChem.TabIndex = 440
        Me.PresetChem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DschVList
        '
        Me.DschVList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DschVList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.DschVList.FormattingEnabled = True
        Me.DschVList.Items.AddRange(New Object() {"2.7V (Recommended for A123/LiFe)", "3.0V (Recommended for LiPo)", "3.3V (LiPo)"})
        Me.DschVList.Location = New System.Drawing.Point(221, 296)
        Me.DschVList.Name = "DschVList"
        Me.DschVList.Size = New System.Drawing.Size(238, 23)
        Me.DschVList.TabIndex = 6
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 299)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(191, 16)
        Me.Label9.TabIndex = 442
        Me.Label9.Text = "7)  Enter the discharge voltage:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'HelpFuel
        '
        Me.HelpFuel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.HelpFuel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HelpFuel.Location = New System.Drawing.Point(712, 179)
        Me.HelpFuel.Name = "HelpFuel"
        Me.HelpFuel.Size = New System.Drawing.Size(23, 23)
        Me.HelpFuel.TabIndex = 443
        Me.HelpFuel.Text = "?"
        Me.ToolTip1.SetToolTip(Me.HelpFuel, "Open Help Contents")
        Me.HelpFuel.UseVisualStyleBackColor = True
        '
        'FuelWizard
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(751, 473)
        Me.Controls.Add(Me.HelpFuel)
        Me.Controls.Add(Me.DschVList)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.PresetNameL1)
        Me.Controls.Add(Me.PresetChem)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.PresetBreak)
        Me.Controls.Add(Me.NewPreset)
        Me.Controls.Add(Me.GenerateFuelBut)
        Me.Controls.Add(Me.DschCList)
        Me.Controls.Add(Me.ChgCList)
        Me.Controls.Add(Me.CellsList)
        Me.Controls.Add(Me.PackCapacityList)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TemplatePreset)
        Me.Controls.Add(Me.Instructions)
        Me.Controls.Add(Me.CancelBut)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FuelWizard"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fuel Wizard"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CancelBut As System.Windows.Forms.Button
    Friend WithEvents Instructions As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PresetNameL1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PackCapacityList As System.Windows.Forms.TextBox
    Friend WithEvents CellsList As System.Windows.Forms.ComboBox
    Friend WithEvents ChgCList As System.Windows.Forms.ComboBox
    Friend WithEvents DschCList As System.Windows.Forms.ComboBox
    Friend WithEvents GenerateFuelBut As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TemplatePreset As System.Windows.Forms.ComboBox
    Friend WithEvents NewPreset As System.Windows.Forms.ComboBox
    Friend WithEvents PresetBreak As System.Windows.Forms.Label
    Friend WithEvents Status As System.Windows.Forms.Label
    Friend WithEvents PresetChem As System.Windows.Forms.Label
    Friend WithEvents DschVList As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents HelpFuel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
