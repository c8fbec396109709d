Partial Class SubmitPCError
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Do not DISPOSE
    End Sub

    Friend WithEvents CancelBut As System.Windows.Forms.Button
    Friend WithEvents UploadBut As System.Windows.Forms.Button
    Friend WithEvents IDOUT As System.Windows.Forms.Label
    Friend WithEvents ExceptionOUT As System.Windows.Forms.TextBox
    Friend WithEvents DescriptionBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PossibleCauseBox As System.Windows.Forms.TextBox
    Friend WithEvents PossibleCauseLabel As System.Windows.Forms.Label
    Friend WithEvents ResolutionBox As System.Windows.Forms.TextBox
    Friend WithEvents ResolutionLabel As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CancelBut = New System.Windows.Forms.Button()
        Me.UploadBut = New System.Windows.Forms.Button()
        Me.IDOUT = New System.Windows.Forms.Label()
        Me.ExceptionOUT = New System.Windows.Forms.TextBox()
        Me.DescriptionBox = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PossibleCauseBox = New System.Windows.Forms.TextBox()
        Me.PossibleCauseLabel = New System.Windows.Forms.Label()
        Me.ResolutionBox = New System.Windows.Forms.TextBox()
        Me.ResolutionLabel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'IDOUT
        '
        Me.IDOUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.IDOUT.Location = New System.Drawing.Point(24, 12)
        Me.IDOUT.Name = "IDOUT"
        Me.IDOUT.Size = New System.Drawing.Size(537, 25)
        Me.IDOUT.TabIndex = 420
        Me.IDOUT.Text = "PC Error"
        Me.IDOUT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ExceptionOUT
        '
        Me.ExceptionOUT.BackColor = System.Drawing.SystemColors.Window
        Me.ExceptionOUT.Location = New System.Drawing.Point(24, 44)
        Me.ExceptionOUT.Multiline = True
        Me.ExceptionOUT.Name = "ExceptionOUT"
        Me.ExceptionOUT.ReadOnly = True
        Me.ExceptionOUT.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ExceptionOUT.Size = New System.Drawing.Size(534, 150)
        Me.ExceptionOUT.TabIndex = 421
        '
        'DescriptionBox
        '
        Me.DescriptionBox.Location = New System.Drawing.Point(151, 206)
        Me.DescriptionBox.Multiline = True
        Me.DescriptionBox.Name = "DescriptionBox"
        Me.DescriptionBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DescriptionBox.Size = New System.Drawing.Size(407, 77)
        Me.DescriptionBox.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 209)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Error Description:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PossibleCauseBox
        '
        Me.PossibleCauseBox.Location = New System.Drawing.Point(151, 295)
        Me.PossibleCauseBox.Name = "PossibleCauseBox"
        Me.PossibleCauseBox.Size = New System.Drawing.Size(407, 21)
        Me.PossibleCauseBox.TabIndex = 1
        '
        'PossibleCauseLabel
        '
        Me.PossibleCauseLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.PossibleCauseLabel.Location = New System.Drawing.Point(8, 298)
        Me.PossibleCauseLabel.Name = "PossibleCauseLabel"
        Me.PossibleCauseLabel.Size = New System.Drawing.Size(137, 15)
        Me.PossibleCauseLabel.TabIndex = 437
        Me.PossibleCauseLabel.Text = "Possible Cause:"
        Me.PossibleCauseLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ResolutionBox
        '
        Me.ResolutionBox.Location = New System.Drawing.Point(151, 327)
        Me.ResolutionBox.Multiline = True
        Me.ResolutionBox.Name = "ResolutionBox"
        Me.ResolutionBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ResolutionBox.Size = New System.Drawing.Size(407, 46)
        Me.ResolutionBox.TabIndex = 2
        '
        'ResolutionLabel
        '
        Me.ResolutionLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.ResolutionLabel.Location = New System.Drawing.Point(8, 330)
        Me.ResolutionLabel.Name = "ResolutionLabel"
        Me.ResolutionLabel.Size = New System.Drawing.Size(137, 15)
        Me.ResolutionLabel.TabIndex = 425
        Me.ResolutionLabel.Text = "Resolution:"
        Me.ResolutionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UploadBut
        '
        Me.UploadBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.UploadBut.Location = New System.Drawing.Point(184, 390)
        Me.UploadBut.Name = "UploadBut"
        Me.UploadBut.Size = New System.Drawing.Size(116, 28)
        Me.UploadBut.TabIndex = 3
        Me.UploadBut.Text = "Upload Now"
        Me.UploadBut.UseVisualStyleBackColor = True
        '
        'CancelBut
        '
        Me.CancelBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.CancelBut.Location = New System.Drawing.Point(314, 390)
        Me.CancelBut.Name = "CancelBut"
        Me.CancelBut.Size = New System.Drawing.Size(86, 28)
        Me.CancelBut.TabIndex = 4
        Me.CancelBut.Text = "Cancel"
        Me.CancelBut.UseVisualStyleBackColor = True
        '
        'SubmitPCError
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(585, 430)
        Me.Controls.Add(Me.ResolutionBox)
        Me.Controls.Add(Me.ResolutionLabel)
        Me.Controls.Add(Me.PossibleCauseBox)
        Me.Controls.Add(Me.PossibleCauseLabel)
        Me.Controls.Add(Me.DescriptionBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ExceptionOUT)
        Me.Controls.Add(Me.IDOUT)
        Me.Controls.Add(Me.UploadBut)
        Me.Controls.Add(Me.CancelBut)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SubmitPCError"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PC Error Report"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
