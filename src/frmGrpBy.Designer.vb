<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmGrpBy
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
        Me.dgvGB = New System.Windows.Forms.DataGridView()
        CType(Me.dgvGB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvGB
        '
        Me.dgvGB.AllowUserToAddRows = False
        Me.dgvGB.AllowUserToDeleteRows = False
        Me.dgvGB.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvGB.Location = New System.Drawing.Point(0, 0)
        Me.dgvGB.Name = "dgvGB"
        Me.dgvGB.ReadOnly = True
        Me.dgvGB.Size = New System.Drawing.Size(385, 346)
        Me.dgvGB.TabIndex = 1
        '
        'frmGrpBy
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(385, 346)
        Me.Controls.Add(Me.dgvGB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGrpBy"
        Me.Text = "Group By Sum Count"
        CType(Me.dgvGB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvGB As DataGridView
End Class
