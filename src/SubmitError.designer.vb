Partial Class SubmitError
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Do not DISPOSE
    End Sub

    Friend WithEvents CancelBut As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DescriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BrandBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Instructions As System.Windows.Forms.TextBox
    Friend WithEvents ShowCoreDump As System.Windows.Forms.CheckBox
    Friend WithEvents ErrorOUT As System.Windows.Forms.Label
    Friend WithEvents UserNameBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ResolutionBox As System.Windows.Forms.TextBox
    Friend WithEvents ResolutionLabel As System.Windows.Forms.Label
    Friend WithEvents GraphAttached As System.Windows.Forms.CheckBox
    Friend WithEvents ContactInfoBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents RAM16ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RAM16OUT As System.Windows.Forms.Label
    Friend WithEvents RAM16Label As System.Windows.Forms.Label
    Friend WithEvents RAM8Label As System.Windows.Forms.Label
    Friend WithEvents RAM8OUT As System.Windows.Forms.Label
    Friend WithEvents Ram8ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PossibleCauseBox As System.Windows.Forms.TextBox
    Friend WithEvents PossibleCauseLabel As System.Windows.Forms.Label
    Friend WithEvents DeleteBut As System.Windows.Forms.Button
    Friend WithEvents UploadBut As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubmitError))
        Me.CancelBut = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DescriptionBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BrandBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UploadBut = New System.Windows.Forms.Button()
        Me.Instructions = New System.Windows.Forms.TextBox()
        Me.ShowCoreDump = New System.Windows.Forms.CheckBox()
        Me.ErrorOUT = New System.Windows.Forms.Label()
        Me.UserNameBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ResolutionBox = New System.Windows.Forms.TextBox()
        Me.ResolutionLabel = New System.Windows.Forms.Label()
        Me.GraphAttached = New System.Windows.Forms.CheckBox()
        Me.ContactInfoBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RAM16ComboBox = New System.Windows.Forms.ComboBox()
        Me.RAM16OUT = New System.Windows.Forms.Label()
        Me.RAM16Label = New System.Windows.Forms.Label()
        Me.RAM8Label = New System.Windows.Forms.Label()
        Me.RAM8OUT = New System.Windows.Forms.Label()
        Me.Ram8ComboBox = New System.Windows.Forms.ComboBox()
        Me.PossibleCauseBox = New System.Windows.Forms.TextBox()
        Me.PossibleCauseLabel = New System.Windows.Forms.Label()
        Me.DeleteBut = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'CancelBut
        '
        Me.CancelBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.CancelBut.Location = New System.Drawing.Point(314, 476)
        Me.CancelBut.Name = "CancelBut"
        Me.CancelBut.Size = New System.Drawing.Size(86, 28)
        Me.CancelBut.TabIndex = 7
        Me.CancelBut.Text = "Cancel"
        Me.CancelBut.UseVisualStyleBackColor = True
        '
        'DescriptionBox
        '
        Me.DescriptionBox.Location = New System.Drawing.Point(151, 216)
        Me.DescriptionBox.Multiline = True
        Me.DescriptionBox.Name = "DescriptionBox"
        Me.DescriptionBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DescriptionBox.Size = New System.Drawing.Size(407, 77)
        Me.DescriptionBox.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 219)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Error Description:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BrandBox
        '
        Me.BrandBox.Location = New System.Drawing.Point(151, 305)
        Me.BrandBox.Name = "BrandBox"
        Me.BrandBox.Size = New System.Drawing.Size(407, 21)
        Me.BrandBox.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 308)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(137, 15)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Battery Brand Name:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UploadBut
        '
        Me.UploadBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.UploadBut.Location = New System.Drawing.Point(184, 476)
        Me.UploadBut.Name = "UploadBut"
        Me.UploadBut.Size = New System.Drawing.Size(116, 28)
        Me.UploadBut.TabIndex = 6
        Me.UploadBut.Text = "Upload Now"
        Me.UploadBut.UseVisualStyleBackColor = True
        '
        'Instructions
        '
        Me.Instructions.BackColor = System.Drawing.SystemColors.Window
        Me.Instructions.Location = New System.Drawing.Point(49, 17)
        Me.Instructions.Multiline = True
        Me.Instructions.Name = "Instructions"
        Me.Instructions.ReadOnly = True
        Me.Instructions.Size = New System.Drawing.Size(487, 88)
        Me.Instructions.TabIndex = 420
        Me.Instructions.Text = resources.GetString("Instructions.Text")
        '
        'ShowCoreDump
        '
        Me.ShowCoreDump.AutoSize = True
        Me.ShowCoreDump.Location = New System.Drawing.Point(13, 480)
        Me.ShowCoreDump.Name = "ShowCoreDump"
        Me.ShowCoreDump.Size = New System.Drawing.Size(148, 20)
        Me.ShowCoreDump.TabIndex = 421
        Me.ShowCoreDump.Text = "Show Charger State"
        Me.ShowCoreDump.UseVisualStyleBackColor = True
        '
        'ErrorOUT
        '
        Me.ErrorOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.ErrorOUT.Location = New System.Drawing.Point(24, 116)
        Me.ErrorOUT.Name = "ErrorOUT"
        Me.ErrorOUT.Size = New System.Drawing.Size(537, 25)
        Me.ErrorOUT.TabIndex = 422
        Me.ErrorOUT.Text = "Error #00  Unknown Error"
        Me.ErrorOUT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'UserNameBox
        '
        Me.UserNameBox.Location = New System.Drawing.Point(151, 152)
        Me.UserNameBox.Name = "UserNameBox"
        Me.UserNameBox.Size = New System.Drawing.Size(159, 21)
        Me.UserNameBox.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 155)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 15)
        Me.Label1.TabIndex = 423
        Me.Label1.Text = "Your User Name:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ResolutionBox
        '
        Me.ResolutionBox.Location = New System.Drawing.Point(151, 369)
        Me.ResolutionBox.Multiline = True
        Me.ResolutionBox.Name = "ResolutionBox"
        Me.ResolutionBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ResolutionBox.Size = New System.Drawing.Size(407, 46)
        Me.ResolutionBox.TabIndex = 5
        '
        'ResolutionLabel
        '
        Me.ResolutionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.ResolutionLabel.Location = New System.Drawing.Point(8, 372)
        Me.ResolutionLabel.Name = "ResolutionLabel"
        Me.ResolutionLabel.Size = New System.Drawing.Size(137, 15)
        Me.ResolutionLabel.TabIndex = 425
        Me.ResolutionLabel.Text = "Resolution:"
        Me.ResolutionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GraphAttached
        '
        Me.GraphAttached.AutoCheck = False
        Me.GraphAttached.AutoSize = True
        Me.GraphAttached.Location = New System.Drawing.Point(396, 153)
        Me.GraphAttached.Name = "GraphAttached"
        Me.GraphAttached.Size = New System.Drawing.Size(136, 20)
        Me.GraphAttached.TabIndex = 427
        Me.GraphAttached.Text = "Graph is Attached"
        Me.GraphAttached.UseVisualStyleBackColor = True
        '
        'ContactInfoBox
        '
        Me.ContactInfoBox.Location = New System.Drawing.Point(151, 184)
        Me.ContactInfoBox.Name = "ContactInfoBox"
        Me.ContactInfoBox.Size = New System.Drawing.Size(407, 21)
        Me.ContactInfoBox.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 187)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(137, 15)
        Me.Label5.TabIndex = 429
        Me.Label5.Text = "Contact Info:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RAM16ComboBox
        '
        Me.RAM16ComboBox.FormattingEnabled = True
        Me.RAM16ComboBox.Location = New System.Drawing.Point(141, 436)
        Me.RAM16ComboBox.Name = "RAM16ComboBox"
        Me.RAM16ComboBox.Size = New System.Drawing.Size(57, 23)
        Me.RAM16ComboBox.TabIndex = 430
        Me.RAM16ComboBox.Text = "0200"
        Me.RAM16ComboBox.Visible = False
        '
        'RAM16OUT
        '
        Me.RAM16OUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.RAM16OUT.Location = New System.Drawing.Point(201, 439)
        Me.RAM16OUT.Name = "RAM16OUT"
        Me.RAM16OUT.Size = New System.Drawing.Size(79, 15)
        Me.RAM16OUT.TabIndex = 431
        Me.RAM16OUT.Text = "= 0"
        Me.RAM16OUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RAM16OUT.Visible = False
        '
        'RAM16Label
        '
        Me.RAM16Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.RAM16Label.Location = New System.Drawing.Point(63, 439)
        Me.RAM16Label.Name = "RAM16Label"
        Me.RAM16Label.Size = New System.Drawing.Size(72, 15)
        Me.RAM16Label.TabIndex = 432
        Me.RAM16Label.Text = "16b RAM"
        Me.RAM16Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RAM16Label.Visible = False
        '
        'RAM8Label
        '
        Me.RAM8Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.RAM8Label.Location = New System.Drawing.Point(305, 439)
        Me.RAM8Label.Name = "RAM8Label"
        Me.RAM8Label.Size = New System.Drawing.Size(72, 15)
        Me.RAM8Label.TabIndex = 435
        Me.RAM8Label.Text = "8b RAM"
        Me.RAM8Label.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RAM8Label.Visible = False
        '
        'RAM8OUT
        '
        Me.RAM8OUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.RAM8OUT.Location = New System.Drawing.Point(443, 439)
        Me.RAM8OUT.Name = "RAM8OUT"
        Me.RAM8OUT.Size = New System.Drawing.Size(79, 15)
        Me.RAM8OUT.TabIndex = 434
        Me.RAM8OUT.Text = "= 0"
        Me.RAM8OUT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RAM8OUT.Visible = False
        '
        'Ram8ComboBox
        '
        Me.Ram8ComboBox.FormattingEnabled = True
        Me.Ram8ComboBox.Location = New System.Drawing.Point(383, 436)
        Me.Ram8ComboBox.Name = "Ram8ComboBox"
        Me.Ram8ComboBox.Size = New System.Drawing.Size(57, 23)
        Me.Ram8ComboBox.TabIndex = 433
        Me.Ram8ComboBox.Text = "0200"
        Me.Ram8ComboBox.Visible = False
        '
        'PossibleCauseBox
        '
        Me.PossibleCauseBox.Location = New System.Drawing.Point(151, 337)
        Me.PossibleCauseBox.Name = "PossibleCauseBox"
        Me.PossibleCauseBox.Size = New System.Drawing.Size(407, 21)
        Me.PossibleCauseBox.TabIndex = 4
        '
        'PossibleCauseLabel
        '
        Me.PossibleCauseLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.PossibleCauseLabel.Location = New System.Drawing.Point(8, 340)
        Me.PossibleCauseLabel.Name = "PossibleCauseLabel"
        Me.PossibleCauseLabel.Size = New System.Drawing.Size(137, 15)
        Me.PossibleCauseLabel.TabIndex = 437
        Me.PossibleCauseLabel.Text = "Possible Cause:"
        Me.PossibleCauseLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DeleteBut
        '
        Me.DeleteBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.DeleteBut.Location = New System.Drawing.Point(450, 476)
        Me.DeleteBut.Name = "DeleteBut"
        Me.DeleteBut.Size = New System.Drawing.Size(86, 28)
        Me.DeleteBut.TabIndex = 438
        Me.DeleteBut.Text = "Delete"
        Me.DeleteBut.UseVisualStyleBackColor = True
        Me.DeleteBut.Visible = False
        '
        'SubmitError
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(585, 516)
        Me.Controls.Add(Me.DeleteBut)
        Me.Controls.Add(Me.PossibleCauseBox)
        Me.Controls.Add(Me.PossibleCauseLabel)
        Me.Controls.Add(Me.RAM8Label)
        Me.Controls.Add(Me.RAM8OUT)
        Me.Controls.Add(Me.Ram8ComboBox)
        Me.Controls.Add(Me.RAM16Label)
        Me.Controls.Add(Me.RAM16OUT)
        Me.Controls.Add(Me.RAM16ComboBox)
        Me.Controls.Add(Me.ContactInfoBox)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.GraphAttached)
        Me.Controls.Add(Me.ResolutionBox)
        Me.Controls.Add(Me.ResolutionLabel)
        Me.Controls.Add(Me.UserNameBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ErrorOUT)
        Me.Controls.Add(Me.ShowCoreDump)
        Me.Controls.Add(Me.Instructions)
        Me.Controls.Add(Me.UploadBut)
        Me.Controls.Add(Me.BrandBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DescriptionBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CancelBut)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SubmitError"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Submit Error Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
