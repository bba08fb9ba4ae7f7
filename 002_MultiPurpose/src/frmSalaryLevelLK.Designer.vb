<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSalaryLevelLK
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dgvPayItem = New System.Windows.Forms.DataGridView()
        Me.clmSalaryLevelCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSalaryLevelDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvPayItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(7, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 208
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvPayItem
        '
        Me.dgvPayItem.AllowUserToAddRows = False
        Me.dgvPayItem.AllowUserToDeleteRows = False
        Me.dgvPayItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvPayItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPayItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSalaryLevelCode, Me.clmSalaryLevelDesc})
        Me.dgvPayItem.Location = New System.Drawing.Point(7, 46)
        Me.dgvPayItem.Name = "dgvPayItem"
        Me.dgvPayItem.ReadOnly = True
        Me.dgvPayItem.Size = New System.Drawing.Size(395, 347)
        Me.dgvPayItem.TabIndex = 207
        '
        'clmSalaryLevelCode
        '
        Me.clmSalaryLevelCode.HeaderText = "Salary Level Code"
        Me.clmSalaryLevelCode.Name = "clmSalaryLevelCode"
        Me.clmSalaryLevelCode.ReadOnly = True
        Me.clmSalaryLevelCode.Width = 150
        '
        'clmSalaryLevelDesc
        '
        Me.clmSalaryLevelDesc.HeaderText = "Salary Level Description"
        Me.clmSalaryLevelDesc.Name = "clmSalaryLevelDesc"
        Me.clmSalaryLevelDesc.ReadOnly = True
        Me.clmSalaryLevelDesc.Width = 200
        '
        'frmSalaryLevelLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(403, 394)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvPayItem)
        Me.MaximizeBox = False
        Me.Name = "frmSalaryLevelLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Salary Levels"
        CType(Me.dgvPayItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvPayItem As System.Windows.Forms.DataGridView
    Friend WithEvents clmSalaryLevelCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSalaryLevelDesc As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
