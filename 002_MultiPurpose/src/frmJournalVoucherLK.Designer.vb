<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJournalVoucherLK
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblVoucherNumber = New System.Windows.Forms.Label
        Me.txtVoucherNumber = New System.Windows.Forms.TextBox
        Me.lblDescription = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgvJV = New System.Windows.Forms.DataGridView
        Me.clmVoucherNumber = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvJV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.lblVoucherNumber.AutoSize = True
        Me.lblVoucherNumber.Location = New System.Drawing.Point(12, 15)
        Me.lblVoucherNumber.Name = "lblVoucherNumber"
        Me.lblVoucherNumber.Text = "Voucher Number"
        Me.txtVoucherNumber.Location = New System.Drawing.Point(110, 12)
        Me.txtVoucherNumber.Name = "txtVoucherNumber"
        Me.txtVoucherNumber.Size = New System.Drawing.Size(150, 20)
        Me.txtVoucherNumber.TabIndex = 0
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(12, 41)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Text = "Description"
        Me.txtDescription.Location = New System.Drawing.Point(110, 38)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(300, 20)
        Me.txtDescription.TabIndex = 1
        Me.btnClose.Location = New System.Drawing.Point(430, 36)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        Me.dgvJV.AllowUserToAddRows = False
        Me.dgvJV.AllowUserToDeleteRows = False
        Me.dgvJV.ReadOnly = True
        Me.dgvJV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvJV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVoucherNumber, Me.clmDate, Me.clmDescription})
        Me.dgvJV.Location = New System.Drawing.Point(12, 70)
        Me.dgvJV.Name = "dgvJV"
        Me.dgvJV.Size = New System.Drawing.Size(486, 300)
        Me.dgvJV.TabIndex = 2
        Me.clmVoucherNumber.HeaderText = "Voucher No"
        Me.clmVoucherNumber.Name = "clmVoucherNumber"
        Me.clmDate.HeaderText = "Date"
        Me.clmDate.Name = "clmDate"
        Me.clmDescription.HeaderText = "Description"
        Me.clmDescription.Name = "clmDescription"
        Me.clmDescription.Width = 240
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 382)
        Me.Controls.Add(Me.dgvJV)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtVoucherNumber)
        Me.Controls.Add(Me.lblVoucherNumber)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmJournalVoucherLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Journal Voucher Lookup"
        CType(Me.dgvJV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVoucherNumber As System.Windows.Forms.Label
    Friend WithEvents txtVoucherNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvJV As System.Windows.Forms.DataGridView
    Friend WithEvents clmVoucherNumber As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDescription As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
