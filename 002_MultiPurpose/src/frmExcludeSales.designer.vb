<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExcludeSales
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.dgvExclude = New System.Windows.Forms.DataGridView()
        Me.clmExcluded = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTransAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmVAT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvExclude, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnUpdate
        '
        Me.btnUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpdate.Location = New System.Drawing.Point(296, 11)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(83, 38)
        Me.btnUpdate.TabIndex = 238
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(385, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 237
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvExclude
        '
        Me.dgvExclude.AllowUserToAddRows = False
        Me.dgvExclude.AllowUserToDeleteRows = False
        Me.dgvExclude.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvExclude.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvExclude.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmExcluded, Me.clmDate, Me.clmVoucherNo, Me.clmTransAmount, Me.clmVAT})
        Me.dgvExclude.Location = New System.Drawing.Point(10, 56)
        Me.dgvExclude.Name = "dgvExclude"
        Me.dgvExclude.Size = New System.Drawing.Size(844, 487)
        Me.dgvExclude.TabIndex = 235
        '
        'clmExcluded
        '
        Me.clmExcluded.HeaderText = "Exclude"
        Me.clmExcluded.Name = "clmExcluded"
        Me.clmExcluded.Width = 70
        '
        'clmDate
        '
        Me.clmDate.HeaderText = "Trans Date"
        Me.clmDate.Name = "clmDate"
        Me.clmDate.ReadOnly = True
        Me.clmDate.Width = 200
        '
        'clmVoucherNo
        '
        Me.clmVoucherNo.HeaderText = "Voucher Number"
        Me.clmVoucherNo.Name = "clmVoucherNo"
        Me.clmVoucherNo.ReadOnly = True
        Me.clmVoucherNo.Width = 200
        '
        'clmTransAmount
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmTransAmount.DefaultCellStyle = DataGridViewCellStyle1
        Me.clmTransAmount.HeaderText = "Trans Amount"
        Me.clmTransAmount.Name = "clmTransAmount"
        Me.clmTransAmount.ReadOnly = True
        Me.clmTransAmount.Width = 170
        '
        'clmVAT
        '
        Me.clmVAT.HeaderText = "VAT"
        Me.clmVAT.Name = "clmVAT"
        Me.clmVAT.ReadOnly = True
        Me.clmVAT.Width = 150
        '
        'frmExcludeSales
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(858, 581)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvExclude)
        Me.Name = "frmExcludeSales"
        Me.Text = "ExcludeSales"
        CType(Me.dgvExclude, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvExclude As System.Windows.Forms.DataGridView
    Friend WithEvents clmExcluded As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents clmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTransAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVAT As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
