<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChooseCycle
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TestsGridView As System.Windows.Forms.DataGridView
    Friend WithEvents DataSetExport As FENVOVO.DataSetExport
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ExportBut As System.Windows.Forms.Button
    Friend WithEvents CancelBut As System.Windows.Forms.Button
    Friend WithEvents SaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TestsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CycleDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LengthDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ExportDataGridViewCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CycleNumDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModeDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ChooseCycle))
        Me.TestsGridView = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.ExportBut = New System.Windows.Forms.Button
        Me.CancelBut = New System.Windows.Forms.Button
        Me.SaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.TestsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetExport = New FENVOVO.DataSetExport
        Me.CycleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LengthDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ExportDataGridViewCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.CycleNumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ModeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.TestsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TestsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetExport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TestsGridView
        '
        Me.TestsGridView.AllowUserToAddRows = False
        Me.TestsGridView.AllowUserToDeleteRows = False
        Me.TestsGridView.AutoGenerateColumns = False
        Me.TestsGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.TestsGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CycleDataGridViewTextBoxColumn, Me.LengthDataGridViewTextBoxColumn, Me.NameDataGridViewTextBoxColumn, Me.ExportDataGridViewCheckBoxColumn, Me.CycleNumDataGridViewTextBoxColumn, Me.ModeDataGridViewTextBoxColumn})
        Me.TestsGridView.DataSource = Me.TestsBindingSource
        Me.TestsGridView.Location = New System.Drawing.Point(64, 61)
        Me.TestsGridView.Name = "TestsGridView"
        Me.TestsGridView.RowTemplate.Height = 24
        Me.TestsGridView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TestsGridView.Size = New System.Drawing.Size(410, 338)
        Me.TestsGridView.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(505, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select which voltage data to export to the West Mountan CBA II software for overl" & _
            "ays."
        '
        'ExportBut
        '
        Me.ExportBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.ExportBut.Location = New System.Drawing.Point(184, 425)
        Me.ExportBut.Name = "ExportBut"
        Me.ExportBut.Size = New System.Drawing.Size(73, 29)
        Me.ExportBut.TabIndex = 1
        Me.ExportBut.Text = "&Export"
        Me.ExportBut.UseVisualStyleBackColor = True
        '
        'CancelBut
        '
        Me.CancelBut.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.CancelBut.Location = New System.Drawing.Point(284, 425)
        Me.CancelBut.Name = "CancelBut"
        Me.CancelBut.Size = New System.Drawing.Size(73, 29)
        Me.CancelBut.TabIndex = 2
        Me.CancelBut.Text = "&Cancel"
        Me.CancelBut.UseVisualStyleBackColor = True
        '
        'SaveDialog
        '
        Me.SaveDialog.DefaultExt = "bt2"
        Me.SaveDialog.Filter = "CBA II (*.bt2)|*.bt2"
        Me.SaveDialog.OverwritePrompt = False
        Me.SaveDialog.Title = "Export to CBA II File"
        '
        'TestsBindingSource
        '
        Me.TestsBindingSource.DataMember = "Tests"
        Me.TestsBindingSource.DataSource = Me.DataSetExport
        '
        'DataSetExport
        '
        Me.DataSetExport.DataSetName = "DataSetExport"
        Me.DataSetExport.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'CycleDataGridViewTextBoxColumn
        '
        Me.CycleDataGridViewTextBoxColumn.DataPropertyName = "Cycle"
        Me.CycleDataGridViewTextBoxColumn.HeaderText = "Cycle"
        Me.CycleDataGridViewTextBoxColumn.Name = "CycleDataGridViewTextBoxColumn"
        Me.CycleDataGridViewTextBoxColumn.ReadOnly = True
        '
        'LengthDataGridViewTextBoxColumn
        '
        Me.LengthDataGridViewTextBoxColumn.DataPropertyName = "Length"
        Me.LengthDataGridViewTextBoxColumn.HeaderText = "Length"
        Me.LengthDataGridViewTextBoxColumn.Name = "LengthDataGridViewTextBoxColumn"
        Me.LengthDataGridViewTextBoxColumn.ReadOnly = True
        Me.LengthDataGridViewTextBoxColumn.Width = 80
        '
        'NameDataGridViewTextBoxColumn
        '
        Me.NameDataGridViewTextBoxColumn.DataPropertyName = "Name"
        Me.NameDataGridViewTextBoxColumn.HeaderText = "Name"
        Me.NameDataGridViewTextBoxColumn.Name = "NameDataGridViewTextBoxColumn"
        Me.NameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ExportDataGridViewCheckBoxColumn
        '
        Me.ExportDataGridViewCheckBoxColumn.DataPropertyName = "Export"
        Me.ExportDataGridViewCheckBoxColumn.HeaderText = "Export"
        Me.ExportDataGridViewCheckBoxColumn.Name = "ExportDataGridViewCheckBoxColumn"
        Me.ExportDataGridViewCheckBoxColumn.Width = 60
        '
        'CycleNumDataGridViewTextBoxColumn
        '
        Me.CycleNumDataGridViewTextBoxColumn.DataPropertyName = "CycleNum"
        Me.CycleNumDataGridViewTextBoxColumn.HeaderText = "CycleNum"
        Me.CycleNumDataGridViewTextBoxColumn.Name = "CycleNumDataGridViewTextBoxColumn"
        Me.CycleNumDataGridViewTextBoxColumn.Visible = False
        '
        'ModeDataGridViewTextBoxColumn
        '
        Me.ModeDataGridViewTextBoxColumn.DataPropertyName = "Mode"
        Me.ModeDataGridViewTextBoxColumn.HeaderText = "Mode"
        Me.ModeDataGridViewTextBoxColumn.Name = "ModeDataGridViewTextBoxColumn"
        Me.ModeDataGridViewTextBoxColumn.Visible = False
        '
        'ChooseCycle
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(538, 470)
        Me.Controls.Add(Me.CancelBut)
        Me.Controls.Add(Me.ExportBut)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TestsGridView)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChooseCycle"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export Data"
        CType(Me.TestsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TestsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetExport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
