<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFinancialStatement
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
        Me.lblStartDate = New System.Windows.Forms.Label
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker
        Me.btnDisplay = New System.Windows.Forms.Button
        Me.dgvStatement = New System.Windows.Forms.DataGridView
        Me.clmCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDebit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmCredit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStartDate
        '
        Me.lblStartDate.Location = New System.Drawing.Point(15, 18)
        Me.lblStartDate.AutoSize = True
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Text = "From"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Location = New System.Drawing.Point(80, 15)
        Me.dtpStartDate.Size = New System.Drawing.Size(150, 20)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.TabIndex = 0
        '
        'lblEndDate
        '
        Me.lblEndDate.Location = New System.Drawing.Point(250, 18)
        Me.lblEndDate.AutoSize = True
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Text = "To / As At"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Location = New System.Drawing.Point(330, 15)
        Me.dtpEndDate.Size = New System.Drawing.Size(150, 20)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.TabIndex = 1
        '
        'btnDisplay
        '
        Me.btnDisplay.Location = New System.Drawing.Point(500, 14)
        Me.btnDisplay.Size = New System.Drawing.Size(80, 23)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.TabIndex = 2
        Me.btnDisplay.Text = "Display"
        Me.btnDisplay.UseVisualStyleBackColor = True
        '
        'dgvStatement
        '
        Me.dgvStatement.Location = New System.Drawing.Point(15, 50)
        Me.dgvStatement.Size = New System.Drawing.Size(670, 410)
        Me.dgvStatement.Name = "dgvStatement"
        Me.dgvStatement.TabIndex = 3
        Me.dgvStatement.AllowUserToAddRows = False
        Me.dgvStatement.AllowUserToDeleteRows = False
        Me.dgvStatement.ReadOnly = True
        Me.dgvStatement.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmCode, Me.clmName, Me.clmDebit, Me.clmCredit})
        Me.clmCode.HeaderText = "Account Code"
        Me.clmCode.Name = "clmCode"
        Me.clmCode.Width = 100
        Me.clmName.HeaderText = "Account Name"
        Me.clmName.Name = "clmName"
        Me.clmName.Width = 280
        Me.clmDebit.HeaderText = "Debit"
        Me.clmDebit.Name = "clmDebit"
        Me.clmDebit.Width = 130
        Me.clmCredit.HeaderText = "Credit"
        Me.clmCredit.Name = "clmCredit"
        Me.clmCredit.Width = 130
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(500, 475)
        Me.btnPrint.Size = New System.Drawing.Size(80, 23)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.TabIndex = 4
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(605, 475)
        Me.btnClose.Size = New System.Drawing.Size(80, 23)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmFinancialStatement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 520)
        Me.Controls.Add(Me.lblStartDate)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.lblEndDate)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.btnDisplay)
        Me.Controls.Add(Me.dgvStatement)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.Name = "frmFinancialStatement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Financial Statement"
        CType(Me.dgvStatement, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStartDate As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents dgvStatement As System.Windows.Forms.DataGridView
    Friend WithEvents clmCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
