<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLOV
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.dgvLOV = New System.Windows.Forms.DataGridView()
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvLOV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvLOV
        '
        Me.dgvLOV.AllowUserToAddRows = False
        Me.dgvLOV.AllowUserToDeleteRows = False
        Me.dgvLOV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLOV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colValue})
        Me.dgvLOV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvLOV.Location = New System.Drawing.Point(0, 0)
        Me.dgvLOV.Name = "dgvLOV"
        Me.dgvLOV.ReadOnly = True
        Me.dgvLOV.Size = New System.Drawing.Size(300, 346)
        Me.dgvLOV.TabIndex = 0
        '
        'colValue
        '
        Me.colValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colValue.HeaderText = "Value"
        Me.colValue.Name = "colValue"
        Me.colValue.ReadOnly = True
        '
        'frmLOV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 346)
        Me.Controls.Add(Me.dgvLOV)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLOV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "List of Values"
        CType(Me.dgvLOV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvLOV As DataGridView
    Friend WithEvents colValue As DataGridViewTextBoxColumn
End Class
