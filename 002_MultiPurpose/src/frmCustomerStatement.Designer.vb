<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomerStatement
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
        Me.lblCustomer = New System.Windows.Forms.Label
        Me.dgvStatement = New System.Windows.Forms.DataGridView
        Me.lblTotals = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCoyName
        '
        Me.lblCoyName.Name = "lblCoyName"
        Me.lblCoyName.Location = New System.Drawing.Point(12, 9)
        Me.lblCoyName.Size = New System.Drawing.Size(760, 20)
        Me.lblCoyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblCoyName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeading
        '
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Location = New System.Drawing.Point(12, 32)
        Me.lblHeading.Size = New System.Drawing.Size(760, 18)
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCustomer
        '
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Location = New System.Drawing.Point(12, 54)
        Me.lblCustomer.Size = New System.Drawing.Size(500, 18)
        '
        'dgvStatement
        '
        Me.dgvStatement.Name = "dgvStatement"
        Me.dgvStatement.AllowUserToAddRows = False
        Me.dgvStatement.AllowUserToDeleteRows = False
        Me.dgvStatement.ReadOnly = True
        Me.dgvStatement.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvStatement.Location = New System.Drawing.Point(12, 78)
        Me.dgvStatement.Size = New System.Drawing.Size(760, 330)
        '
        'lblTotals
        '
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTotals.Location = New System.Drawing.Point(12, 418)
        Me.lblTotals.Size = New System.Drawing.Size(600, 18)
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(697, 414)
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.Text = "Close"
        '
        'frmCustomerStatement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 451)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CUSTOMER STATEMENT"
        Me.Controls.Add(Me.lblCoyName)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.dgvStatement)
        Me.Controls.Add(Me.lblTotals)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmCustomerStatement"
        CType(Me.dgvStatement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCoyName As System.Windows.Forms.Label
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents dgvStatement As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotals As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
