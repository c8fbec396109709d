<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Calibration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Do not DISPOSE
    End Sub

    Friend WithEvents List As System.Windows.Forms.TextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.List = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'List
        '
        Me.List.BackColor = System.Drawing.SystemColors.Window
        Me.List.Dock = System.Windows.Forms.DockStyle.Fill
        Me.List.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.List.Location = New System.Drawing.Point(0, 0)
        Me.List.Multiline = True
        Me.List.Name = "List"
        Me.List.ReadOnly = True
        Me.List.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.List.Size = New System.Drawing.Size(480, 560)
        Me.List.TabIndex = 0
        '
        'Calibration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(480, 560)
        Me.Controls.Add(Me.List)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.MinimizeBox = False
        Me.Name = "Calibration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calibration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
