<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChooseSerialItem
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
        Me.lblStockDesc = New System.Windows.Forms.Label
        Me.txtStockDesc = New System.Windows.Forms.TextBox
        Me.lblPrice = New System.Windows.Forms.Label
        Me.txtUnitPrice = New System.Windows.Forms.TextBox
        Me.dgvSerials = New System.Windows.Forms.DataGridView
        Me.clmSerialNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.dgvSerials, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblStockDesc
        '
        Me.lblStockDesc.Name = "lblStockDesc"
        Me.lblStockDesc.Location = New System.Drawing.Point(12, 15)
        Me.lblStockDesc.Size = New System.Drawing.Size(70, 13)
        Me.lblStockDesc.Text = "Stock Item"
        Me.lblStockDesc.AutoSize = True
        '
        'txtStockDesc
        '
        Me.txtStockDesc.Name = "txtStockDesc"
        Me.txtStockDesc.Location = New System.Drawing.Point(110, 12)
        Me.txtStockDesc.Size = New System.Drawing.Size(300, 20)
        Me.txtStockDesc.ReadOnly = True
        Me.txtStockDesc.TabStop = False
        '
        'lblPrice
        '
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Location = New System.Drawing.Point(430, 15)
        Me.lblPrice.Size = New System.Drawing.Size(60, 13)
        Me.lblPrice.Text = "Unit Price"
        Me.lblPrice.AutoSize = True
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Location = New System.Drawing.Point(500, 12)
        Me.txtUnitPrice.Size = New System.Drawing.Size(98, 20)
        Me.txtUnitPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtUnitPrice.TabIndex = 1
        '
        'dgvSerials
        '
        Me.dgvSerials.Name = "dgvSerials"
        Me.dgvSerials.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSerialNo})
        Me.dgvSerials.Location = New System.Drawing.Point(12, 42)
        Me.dgvSerials.Size = New System.Drawing.Size(586, 220)
        Me.dgvSerials.TabIndex = 0
        '
        'clmSerialNo
        '
        Me.clmSerialNo.Name = "clmSerialNo"
        Me.clmSerialNo.HeaderText = "Serial Number of each unit sold"
        Me.clmSerialNo.Width = 500
        '
        'btnOK
        '
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Location = New System.Drawing.Point(442, 270)
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.Text = "OK"
        Me.btnOK.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Location = New System.Drawing.Point(523, 270)
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TabIndex = 3
        '
        'frmChooseSerialItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(610, 307)
        Me.Name = "frmChooseSerialItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select SerialI tems"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.lblStockDesc)
        Me.Controls.Add(Me.txtStockDesc)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.txtUnitPrice)
        Me.Controls.Add(Me.dgvSerials)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        CType(Me.dgvSerials, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblStockDesc As System.Windows.Forms.Label
    Friend WithEvents txtStockDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents txtUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents dgvSerials As System.Windows.Forms.DataGridView
    Friend WithEvents clmSerialNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
