<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockIssueLK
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

    'Code-only designer part, laid out like frmStockTakeLK.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.radVoucherNumber = New System.Windows.Forms.RadioButton
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox
        Me.radDescription = New System.Windows.Forms.RadioButton
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.radDate = New System.Windows.Forms.RadioButton
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgvStockIssue = New System.Windows.Forms.DataGridView
        Me.clmVoucherNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDates = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmItemDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmIssueTo = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvStockIssue, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.radVoucherNumber.AutoSize = True
        Me.radVoucherNumber.Location = New System.Drawing.Point(7, 10)
        Me.radVoucherNumber.Name = "radVoucherNumber"
        Me.radVoucherNumber.Text = "Voucher Number"
        Me.txtVoucherNumber.Enabled = False
        Me.txtVoucherNumber.Location = New System.Drawing.Point(153, 9)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(217, 20)
        Me.radDescription.AutoSize = True
        Me.radDescription.Location = New System.Drawing.Point(7, 50)
        Me.radDescription.Name = "radDescription"
        Me.radDescription.Text = "Description"
        Me.txtDescription.Enabled = False
        Me.txtDescription.Location = New System.Drawing.Point(153, 33)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(217, 45)
        Me.radDate.AutoSize = True
        Me.radDate.Location = New System.Drawing.Point(7, 88)
        Me.radDate.Name = "radDate"
        Me.radDate.Text = "Voucher Date"
        Me.dtpDate.Enabled = False
        Me.dtpDate.Location = New System.Drawing.Point(153, 84)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(162, 20)
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnClose.Location = New System.Drawing.Point(582, 88)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.clmVoucherNo.HeaderText = "Voucher Number" : Me.clmVoucherNo.Name = "clmVoucherNo" : Me.clmVoucherNo.Width = 130
        Me.clmDates.HeaderText = "Voucher Date" : Me.clmDates.Name = "clmDates" : Me.clmDates.Width = 100
        Me.clmItemDesc.HeaderText = "Stock Issue Description" : Me.clmItemDesc.Name = "clmItemDesc" : Me.clmItemDesc.Width = 230
        Me.clmIssueTo.HeaderText = "Issued To" : Me.clmIssueTo.Name = "clmIssueTo" : Me.clmIssueTo.Width = 150
        Me.dgvStockIssue.AllowUserToAddRows = False
        Me.dgvStockIssue.AllowUserToDeleteRows = False
        Me.dgvStockIssue.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvStockIssue.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStockIssue.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVoucherNo, Me.clmDates, Me.clmItemDesc, Me.clmIssueTo})
        Me.dgvStockIssue.Location = New System.Drawing.Point(7, 130)
        Me.dgvStockIssue.Name = "dgvStockIssue"
        Me.dgvStockIssue.ReadOnly = True
        Me.dgvStockIssue.Size = New System.Drawing.Size(643, 344)
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(657, 481)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.dgvStockIssue, Me.dtpDate, Me.radDate, Me.radDescription, Me.txtDescription, Me.txtVoucherNumber, Me.radVoucherNumber})
        Me.Name = "frmStockIssueLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Stock Issue"
        CType(Me.dgvStockIssue, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents radVoucherNumber As System.Windows.Forms.RadioButton
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents radDescription As System.Windows.Forms.RadioButton
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents radDate As System.Windows.Forms.RadioButton
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvStockIssue As System.Windows.Forms.DataGridView
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDates As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmItemDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmIssueTo As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
