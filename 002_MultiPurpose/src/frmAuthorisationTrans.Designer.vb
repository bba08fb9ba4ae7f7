<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuthorisationTrans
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvAuthorise = New System.Windows.Forms.DataGridView()
        Me.clmSelect = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.clmDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmVoucherNumber = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTransSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnAuthorise = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgvAuthorise, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Tick the pending transactions to authorise"
        '
        'dgvAuthorise
        '
        Me.dgvAuthorise.AllowUserToAddRows = False
        Me.dgvAuthorise.AllowUserToDeleteRows = False
        Me.dgvAuthorise.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSelect, Me.clmDate, Me.clmVoucherNumber, Me.clmAmount, Me.clmTransSource, Me.clmDescription})
        Me.dgvAuthorise.Location = New System.Drawing.Point(12, 32)
        Me.dgvAuthorise.Name = "dgvAuthorise"
        Me.dgvAuthorise.Size = New System.Drawing.Size(860, 380)
        Me.dgvAuthorise.TabIndex = 0
        Me.clmSelect.HeaderText = "Select"
        Me.clmSelect.Name = "clmSelect"
        Me.clmSelect.Width = 50
        Me.clmDate.HeaderText = "Date"
        Me.clmDate.Name = "clmDate"
        Me.clmDate.ReadOnly = True
        Me.clmDate.Width = 85
        Me.clmVoucherNumber.HeaderText = "Voucher / Code"
        Me.clmVoucherNumber.Name = "clmVoucherNumber"
        Me.clmVoucherNumber.ReadOnly = True
        Me.clmAmount.HeaderText = "Amount"
        Me.clmAmount.Name = "clmAmount"
        Me.clmAmount.ReadOnly = True
        Me.clmAmount.Width = 90
        Me.clmTransSource.HeaderText = "Transaction"
        Me.clmTransSource.Name = "clmTransSource"
        Me.clmTransSource.ReadOnly = True
        Me.clmDescription.HeaderText = "Details"
        Me.clmDescription.Name = "clmDescription"
        Me.clmDescription.ReadOnly = True
        Me.clmDescription.Width = 400
        '
        'btnAuthorise
        '
        Me.btnAuthorise.Location = New System.Drawing.Point(692, 420)
        Me.btnAuthorise.Name = "btnAuthorise"
        Me.btnAuthorise.Size = New System.Drawing.Size(95, 30)
        Me.btnAuthorise.TabIndex = 1
        Me.btnAuthorise.Text = "AUTHORISE"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(793, 420)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(79, 30)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "CLOSE"
        '
        'frmAuthorisationTrans
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 462)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.dgvAuthorise, Me.btnAuthorise, Me.btnClose})
        Me.MaximizeBox = False
        Me.Name = "frmAuthorisationTrans"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Authorise Transactions"
        CType(Me.dgvAuthorise, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents clmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnAuthorise As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
