<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class START
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ChargeBut As System.Windows.Forms.Button
    Friend WithEvents DisChargeBut As System.Windows.Forms.Button
    Friend WithEvents CycleBut As System.Windows.Forms.Button
    Friend WithEvents MonitorBut As System.Windows.Forms.Button
    Friend WithEvents CancelBut As System.Windows.Forms.Button
    Friend WithEvents UseBananas As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PacksList As System.Windows.Forms.ComboBox
    Friend WithEvents BananaWarning As System.Windows.Forms.Label
    Friend WithEvents ChgLabel As System.Windows.Forms.Label
    Friend WithEvents ChgAmpsOUT As System.Windows.Forms.Label
    Friend WithEvents DschAmpsOUT As System.Windows.Forms.Label
    Friend WithEvents DschLabel As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents StoreBut As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(START))
        Me.ChargeBut = New System.Windows.Forms.Button()
        Me.DisChargeBut = New System.Windows.Forms.Button()
        Me.CycleBut = New System.Windows.Forms.Button()
        Me.MonitorBut = New System.Windows.Forms.Button()
        Me.CancelBut = New System.Windows.Forms.Button()
        Me.UseBananas = New System.Windows.Forms.CheckBox()
        Me.StoreBut = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PacksList = New System.Windows.Forms.ComboBox()
        Me.BananaWarning = New System.Windows.Forms.Label()
        Me.ChgLabel = New System.Windows.Forms.Label()
        Me.ChgAmpsOUT = New System.Windows.Forms.Label()
        Me.DschAmpsOUT = New System.Windows.Forms.Label()
        Me.DschLabel = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChargeBut
        '
        Me.ChargeBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.ChargeBut.Location = New System.Drawing.Point(86, 181)
        Me.ChargeBut.Name = "ChargeBut"
        Me.ChargeBut.Size = New System.Drawing.Size(153, 28)
        Me.ChargeBut.TabIndex = 1
        Me.ChargeBut.Text = "&CHARGE ONLY"
        Me.ChargeBut.UseVisualStyleBackColor = True
        '
        'DisChargeBut
        '
        Me.DisChargeBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.DisChargeBut.Location = New System.Drawing.Point(86, 225)
        Me.DisChargeBut.Name = "DisChargeBut"
        Me.DisChargeBut.Size = New System.Drawing.Size(153, 28)
        Me.DisChargeBut.TabIndex = 2
        Me.DisChargeBut.Text = "&DISCHARGE ONLY"
        Me.DisChargeBut.UseVisualStyleBackColor = True
        '
        'CycleBut
        '
        Me.CycleBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.CycleBut.Location = New System.Drawing.Point(86, 313)
        Me.CycleBut.Name = "CycleBut"
        Me.CycleBut.Size = New System.Drawing.Size(153, 28)
        Me.CycleBut.TabIndex = 4
        Me.CycleBut.Text = "C&YCLE"
        Me.CycleBut.UseVisualStyleBackColor = True
        '
        'MonitorBut
        '
        Me.MonitorBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.MonitorBut.Location = New System.Drawing.Point(86, 269)
        Me.MonitorBut.Name = "MonitorBut"
        Me.MonitorBut.Size = New System.Drawing.Size(153, 28)
        Me.MonitorBut.TabIndex = 3
        Me.MonitorBut.Text = "&MONITOR"
        Me.MonitorBut.UseVisualStyleBackColor = True
        '
        'CancelBut
        '
        Me.CancelBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.CancelBut.Location = New System.Drawing.Point(119, 409)
        Me.CancelBut.Name = "CancelBut"
        Me.CancelBut.Size = New System.Drawing.Size(86, 28)
        Me.CancelBut.TabIndex = 6
        Me.CancelBut.Text = "C&ancel"
        Me.CancelBut.UseVisualStyleBackColor = True
        '
        'UseBananas
        '
        Me.UseBananas.AutoSize = True
        Me.UseBananas.Location = New System.Drawing.Point(99, 137)
        Me.UseBananas.Name = "UseBananas"
        Me.UseBananas.Size = New System.Drawing.Size(126, 20)
        Me.UseBananas.TabIndex = 0
        Me.UseBananas.Text = "USE &BANANAS"
        Me.UseBananas.UseVisualStyleBackColor = True
        '
        'StoreBut
        '
        Me.StoreBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.StoreBut.Location = New System.Drawing.Point(86, 357)
        Me.StoreBut.Name = "StoreBut"
        Me.StoreBut.Size = New System.Drawing.Size(153, 28)
        Me.StoreBut.TabIndex = 5
        Me.StoreBut.Text = "&STORE (CHG/DSCH)"
        Me.StoreBut.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "PARALLEL PACKS:"
        '
        'PacksList
        '
        Me.PacksList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PacksList.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.PacksList.FormattingEnabled = True
        Me.PacksList.Items.AddRange(New Object() {"None", "2P", "3P", "4P", "5P", "6P", "7P", "8P", "9P"})
        Me.PacksList.Location = New System.Drawing.Point(169, 9)
        Me.PacksList.Name = "PacksList"
        Me.PacksList.Size = New System.Drawing.Size(60, 23)
        Me.PacksList.TabIndex = 0
        '
        'BananaWarning
        '
        Me.BananaWarning.AutoSize = True
        Me.BananaWarning.Location = New System.Drawing.Point(74, 137)
        Me.BananaWarning.Name = "BananaWarning"
        Me.BananaWarning.Size = New System.Drawing.Size(177, 16)
        Me.BananaWarning.TabIndex = 9
        Me.BananaWarning.Text = "BANANAS MUST BE USED"
        Me.BananaWarning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ChgLabel
        '
        Me.ChgLabel.Location = New System.Drawing.Point(9, 43)
        Me.ChgLabel.Name = "ChgLabel"
        Me.ChgLabel.Size = New System.Drawing.Size(122, 17)
        Me.ChgLabel.TabIndex = 10
        Me.ChgLabel.Text = "Set Chg. Amps ="
        Me.ChgLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ChgAmpsOUT
        '
        Me.ChgAmpsOUT.Location = New System.Drawing.Point(131, 43)
        Me.ChgAmpsOUT.Name = "ChgAmpsOUT"
        Me.ChgAmpsOUT.Size = New System.Drawing.Size(142, 17)
        Me.ChgAmpsOUT.TabIndex = 11
        Me.ChgAmpsOUT.Text = "0.00A"
        '
        'DschAmpsOUT
        '
        Me.DschAmpsOUT.Location = New System.Drawing.Point(131, 69)
        Me.DschAmpsOUT.Name = "DschAmpsOUT"
        Me.DschAmpsOUT.Size = New System.Drawing.Size(142, 17)
        Me.DschAmpsOUT.TabIndex = 13
        Me.DschAmpsOUT.Text = "0.00A"
        '
        'DschLabel
        '
        Me.DschLabel.Location = New System.Drawing.Point(12, 69)
        Me.DschLabel.Name = "DschLabel"
        Me.DschLabel.Size = New System.Drawing.Size(119, 17)
        Me.DschLabel.TabIndex = 12
        Me.DschLabel.Text = "Set Dsch. Amps ="
        Me.DschLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.DschLabel)
        Me.Panel1.Controls.Add(Me.DschAmpsOUT)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PacksList)
        Me.Panel1.Controls.Add(Me.ChgAmpsOUT)
        Me.Panel1.Controls.Add(Me.ChgLabel)
        Me.Panel1.Location = New System.Drawing.Point(25, 13)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(275, 100)
        Me.Panel1.TabIndex = 14
        '
        'START
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(324, 460)
        Me.Controls.Add(Me.UseBananas)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StoreBut)
        Me.Controls.Add(Me.CancelBut)
        Me.Controls.Add(Me.MonitorBut)
        Me.Controls.Add(Me.CycleBut)
        Me.Controls.Add(Me.DisChargeBut)
        Me.Controls.Add(Me.ChargeBut)
        Me.Controls.Add(Me.BananaWarning)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "START"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Start"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
