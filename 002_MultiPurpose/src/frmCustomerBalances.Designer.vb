<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerBalances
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
        Me.lblCoyName = New System.Windows.Forms.Label
        Me.lblHeading = New System.Windows.Forms.Label
        Me.dgvBalances = New System.Windows.Forms.DataGridView
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvBalances, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCoyName
        '
        Me.lblCoyName.Name = "lblCoyName"
        Me.lblCoyName.Location = New System.Drawing.Point(12, 9)
        Me.lblCoyName.Size = New System.Drawing.Size(560, 20)
        Me.lblCoyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblCoyName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeading
        '
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Location = New System.Drawing.Point(12, 32)
        Me.lblHeading.Size = New System.Drawing.Size(560, 18)
        Me.lblHeading.Text = "Customer Balances"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvBalances
        '
        Me.dgvBalances.Name = "dgvBalances"
        Me.dgvBalances.AllowUserToAddRows = False
        Me.dgvBalances.AllowUserToDeleteRows = False
        Me.dgvBalances.ReadOnly = True
        Me.dgvBalances.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvBalances.Location = New System.Drawing.Point(12, 56)
        Me.dgvBalances.Size = New System.Drawing.Size(560, 350)
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(497, 414)
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.Text = "Close"
        '
        'frmCustomerBalances
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 451)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CUSTOMER BALANCES"
        Me.Controls.Add(Me.lblCoyName)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.dgvBalances)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmCustomerBalances"
        CType(Me.dgvBalances, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCoyName As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents dgvBalances As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
