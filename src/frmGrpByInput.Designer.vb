<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmGrpByInput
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnRun = New System.Windows.Forms.Button()
        Me.cboGrpBy = New System.Windows.Forms.ComboBox()
        Me.cboSumCol = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(275, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select Group by column (string)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(315, 24)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Select Sum/Count column (numeric)"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(18, 239)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(138, 35)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnRun
        '
        Me.btnRun.Location = New System.Drawing.Point(169, 240)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.Size = New System.Drawing.Size(138, 35)
        Me.btnRun.TabIndex = 3
        Me.btnRun.Text = "&Run"
        Me.btnRun.UseVisualStyleBackColor = True
        '
        'cboGrpBy
        '
        Me.cboGrpBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGrpBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboGrpBy.FormattingEnabled = True
        Me.cboGrpBy.Location = New System.Drawing.Point(30, 67)
        Me.cboGrpBy.Name = "cboGrpBy"
        Me.cboGrpBy.Size = New System.Drawing.Size(254, 28)
        Me.cboGrpBy.TabIndex = 4
        '
        'cboSumCol
        '
        Me.cboSumCol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSumCol.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSumCol.FormattingEnabled = True
        Me.cboSumCol.Location = New System.Drawing.Point(30, 153)
        Me.cboSumCol.Name = "cboSumCol"
        Me.cboSumCol.Size = New System.Drawing.Size(254, 28)
        Me.cboSumCol.TabIndex = 5
        '
        'frmGrpByInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 284)
        Me.Controls.Add(Me.cboSumCol)
        Me.Controls.Add(Me.cboGrpBy)
        Me.Controls.Add(Me.btnRun)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGrpByInput"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Group By"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnRun As Button
    Friend WithEvents cboGrpBy As ComboBox
    Friend WithEvents cboSumCol As ComboBox
End Class
