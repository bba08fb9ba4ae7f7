<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChooseItemQty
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
        Me.lblStockDesc = New System.Windows.Forms.Label
        Me.txtStockDesc = New System.Windows.Forms.TextBox
        Me.lblUnitQty = New System.Windows.Forms.Label
        Me.txtUnitQty = New System.Windows.Forms.TextBox
        Me.lblUnitPrice = New System.Windows.Forms.Label
        Me.txtUnitPrice = New System.Windows.Forms.TextBox
        Me.lblAltUnitQty = New System.Windows.Forms.Label
        Me.txtAltUnitQty = New System.Windows.Forms.TextBox
        Me.lblAltUnitPrice = New System.Windows.Forms.Label
        Me.txtAltUnitPrice = New System.Windows.Forms.TextBox
        Me.lblBulk = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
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
        'lblUnitQty
        '
        Me.lblUnitQty.Name = "lblUnitQty"
        Me.lblUnitQty.Location = New System.Drawing.Point(12, 45)
        Me.lblUnitQty.Size = New System.Drawing.Size(90, 13)
        Me.lblUnitQty.Text = "Quantity"
        Me.lblUnitQty.AutoSize = True
        '
        'txtUnitQty
        '
        Me.txtUnitQty.Name = "txtUnitQty"
        Me.txtUnitQty.Location = New System.Drawing.Point(110, 42)
        Me.txtUnitQty.Size = New System.Drawing.Size(80, 20)
        Me.txtUnitQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtUnitQty.TabIndex = 0
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Location = New System.Drawing.Point(200, 45)
        Me.lblUnitPrice.Size = New System.Drawing.Size(60, 13)
        Me.lblUnitPrice.Text = "Price"
        Me.lblUnitPrice.AutoSize = True
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Location = New System.Drawing.Point(260, 42)
        Me.txtUnitPrice.Size = New System.Drawing.Size(100, 20)
        Me.txtUnitPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtUnitPrice.TabIndex = 1
        '
        'lblAltUnitQty
        '
        Me.lblAltUnitQty.Name = "lblAltUnitQty"
        Me.lblAltUnitQty.Location = New System.Drawing.Point(12, 75)
        Me.lblAltUnitQty.Size = New System.Drawing.Size(90, 13)
        Me.lblAltUnitQty.Text = "Quantity"
        Me.lblAltUnitQty.AutoSize = True
        '
        'txtAltUnitQty
        '
        Me.txtAltUnitQty.Name = "txtAltUnitQty"
        Me.txtAltUnitQty.Location = New System.Drawing.Point(110, 72)
        Me.txtAltUnitQty.Size = New System.Drawing.Size(80, 20)
        Me.txtAltUnitQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAltUnitQty.TabIndex = 2
        '
        'lblAltUnitPrice
        '
        Me.lblAltUnitPrice.Name = "lblAltUnitPrice"
        Me.lblAltUnitPrice.Location = New System.Drawing.Point(200, 75)
        Me.lblAltUnitPrice.Size = New System.Drawing.Size(60, 13)
        Me.lblAltUnitPrice.Text = "Price"
        Me.lblAltUnitPrice.AutoSize = True
        '
        'txtAltUnitPrice
        '
        Me.txtAltUnitPrice.Name = "txtAltUnitPrice"
        Me.txtAltUnitPrice.Location = New System.Drawing.Point(260, 72)
        Me.txtAltUnitPrice.Size = New System.Drawing.Size(100, 20)
        Me.txtAltUnitPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAltUnitPrice.TabIndex = 3
        '
        'lblBulk
        '
        Me.lblBulk.Name = "lblBulk"
        Me.lblBulk.Location = New System.Drawing.Point(12, 102)
        Me.lblBulk.Size = New System.Drawing.Size(398, 13)
        Me.lblBulk.AutoSize = True
        '
        'btnOK
        '
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Location = New System.Drawing.Point(254, 125)
        Me.btnOK.Size = New System.Drawing.Size(75, 25)
        Me.btnOK.Text = "OK"
        Me.btnOK.TabIndex = 4
        '
        'btnCancel
        '
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Location = New System.Drawing.Point(335, 125)
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TabIndex = 5
        '
        'frmChooseItemQty
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(422, 162)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Quantity"
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCancel
        Me.Controls.Add(Me.lblStockDesc)
        Me.Controls.Add(Me.txtStockDesc)
        Me.Controls.Add(Me.lblUnitQty)
        Me.Controls.Add(Me.txtUnitQty)
        Me.Controls.Add(Me.lblUnitPrice)
        Me.Controls.Add(Me.txtUnitPrice)
        Me.Controls.Add(Me.lblAltUnitQty)
        Me.Controls.Add(Me.txtAltUnitQty)
        Me.Controls.Add(Me.lblAltUnitPrice)
        Me.Controls.Add(Me.txtAltUnitPrice)
        Me.Controls.Add(Me.lblBulk)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "frmChooseItemQty"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStockDesc As System.Windows.Forms.Label
    Friend WithEvents txtStockDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitQty As System.Windows.Forms.Label
    Friend WithEvents txtUnitQty As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitPrice As System.Windows.Forms.Label
    Friend WithEvents txtUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblAltUnitQty As System.Windows.Forms.Label
    Friend WithEvents txtAltUnitQty As System.Windows.Forms.TextBox
    Friend WithEvents lblAltUnitPrice As System.Windows.Forms.Label
    Friend WithEvents txtAltUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblBulk As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
