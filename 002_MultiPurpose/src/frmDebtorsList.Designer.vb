<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebtorsList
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
        Me.lblAsAt = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.btnDisplay = New System.Windows.Forms.Button()
        Me.dgvDebtors = New System.Windows.Forms.DataGridView()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgvDebtors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAsAt
        '
        Me.lblAsAt.AutoSize = True
        Me.lblAsAt.Location = New System.Drawing.Point(12, 15)
        Me.lblAsAt.Name = "lblAsAt"
        Me.lblAsAt.Size = New System.Drawing.Size(90, 13)
        Me.lblAsAt.TabIndex = 0
        Me.lblAsAt.Text = "Balances as at"
        '
        'dtpDate
        '
        Me.dtpDate.Location = New System.Drawing.Point(110, 12)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(150, 20)
        Me.dtpDate.TabIndex = 1
        '
        'btnDisplay
        '
        Me.btnDisplay.Location = New System.Drawing.Point(280, 10)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.Size = New System.Drawing.Size(85, 25)
        Me.btnDisplay.TabIndex = 2
        Me.btnDisplay.Text = "Display"
        '
        'dgvDebtors
        '
        Me.dgvDebtors.Location = New System.Drawing.Point(12, 45)
        Me.dgvDebtors.Name = "dgvDebtors"
        Me.dgvDebtors.Size = New System.Drawing.Size(613, 340)
        Me.dgvDebtors.TabIndex = 3
        Me.dgvDebtors.AllowUserToAddRows = False
        Me.dgvDebtors.AllowUserToDeleteRows = False
        Me.dgvDebtors.ReadOnly = True
        Me.dgvDebtors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvDebtors.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvDebtors.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(12, 400)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(300, 13)
        Me.lblTotal.TabIndex = 4
        Me.lblTotal.Text = "Total Outstanding: 0.00"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(540, 400)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(85, 28)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'frmDebtorsList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 440)
        Me.Controls.Add(Me.lblAsAt)
        Me.Controls.Add(Me.dtpDate)
        Me.Controls.Add(Me.btnDisplay)
        Me.Controls.Add(Me.dgvDebtors)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmDebtorsList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Debtors List"
        CType(Me.dgvDebtors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblAsAt As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents dgvDebtors As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
