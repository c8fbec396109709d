<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BANANNA
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Do not DISPOSE
    End Sub

    Friend WithEvents Warning As System.Windows.Forms.Label
    Friend WithEvents OKBut As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Warning = New System.Windows.Forms.Label()
        Me.OKBut = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Warning
        '
        Me.Warning.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Warning.ForeColor = System.Drawing.Color.Red
        Me.Warning.Location = New System.Drawing.Point(12, 16)
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(356, 96)
        Me.Warning.TabIndex = 1
        Me.Warning.Text = "BANANAS MUST BE USED" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Connect the pack's main leads to the banana outputs as well as the node wires."
        Me.Warning.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'OKBut
        '
        Me.OKBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.OKBut.Location = New System.Drawing.Point(147, 124)
        Me.OKBut.Name = "OKBut"
        Me.OKBut.Size = New System.Drawing.Size(86, 28)
        Me.OKBut.TabIndex = 0
        Me.OKBut.Text = "OK"
        Me.OKBut.UseVisualStyleBackColor = True
        '
        'BANANNA
        '
        Me.AcceptButton = Me.OKBut
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(380, 164)
        Me.Controls.Add(Me.OKBut)
        Me.Controls.Add(Me.Warning)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BANANNA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Warning"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
