<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOSQuickEntryGrid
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
        Me.lblStockItem = New System.Windows.Forms.Label()
        Me.cmbStockItem = New System.Windows.Forms.ComboBox()
        Me.lblQty = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.lblUnit = New System.Windows.Forms.Label()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.txtPrice = New System.Windows.Forms.TextBox()
        Me.lblAltQty = New System.Windows.Forms.Label()
        Me.txtAltQty = New System.Windows.Forms.TextBox()
        Me.lblAltUnit = New System.Windows.Forms.Label()
        Me.lblAltPrice = New System.Windows.Forms.Label()
        Me.txtAltPrice = New System.Windows.Forms.TextBox()
        Me.lblBottleQty = New System.Windows.Forms.Label()
        Me.txtBottleQty = New System.Windows.Forms.TextBox()
        Me.lblBottleDesc = New System.Windows.Forms.Label()
        Me.txtBottleDesc = New System.Windows.Forms.TextBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblStockItem
        '
        Me.lblStockItem.AutoSize = True
        Me.lblStockItem.Location = New System.Drawing.Point(12, 15)
        Me.lblStockItem.Name = "lblStockItem"
        Me.lblStockItem.Size = New System.Drawing.Size(80, 13)
        Me.lblStockItem.TabIndex = 0
        Me.lblStockItem.Text = "Stock Item"
        '
        'cmbStockItem
        '
        Me.cmbStockItem.Location = New System.Drawing.Point(130, 12)
        Me.cmbStockItem.Name = "cmbStockItem"
        Me.cmbStockItem.Size = New System.Drawing.Size(280, 21)
        Me.cmbStockItem.TabIndex = 1
        Me.cmbStockItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cmbStockItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbStockItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        '
        'lblQty
        '
        Me.lblQty.AutoSize = True
        Me.lblQty.Location = New System.Drawing.Point(12, 45)
        Me.lblQty.Name = "lblQty"
        Me.lblQty.Size = New System.Drawing.Size(80, 13)
        Me.lblQty.TabIndex = 2
        Me.lblQty.Text = "Qty"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(130, 42)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(90, 20)
        Me.txtQty.TabIndex = 3
        Me.txtQty.Text = "1"
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Location = New System.Drawing.Point(225, 45)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(80, 13)
        Me.lblUnit.TabIndex = 4
        Me.lblUnit.Text = ""
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.Location = New System.Drawing.Point(12, 73)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(80, 13)
        Me.lblPrice.TabIndex = 5
        Me.lblPrice.Text = "Unit Price"
        '
        'txtPrice
        '
        Me.txtPrice.Location = New System.Drawing.Point(130, 70)
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Size = New System.Drawing.Size(90, 20)
        Me.txtPrice.TabIndex = 6
        Me.txtPrice.Text = "0"
        '
        'lblAltQty
        '
        Me.lblAltQty.AutoSize = True
        Me.lblAltQty.Location = New System.Drawing.Point(12, 101)
        Me.lblAltQty.Name = "lblAltQty"
        Me.lblAltQty.Size = New System.Drawing.Size(80, 13)
        Me.lblAltQty.TabIndex = 7
        Me.lblAltQty.Text = "Alt. Qty"
        '
        'txtAltQty
        '
        Me.txtAltQty.Location = New System.Drawing.Point(130, 98)
        Me.txtAltQty.Name = "txtAltQty"
        Me.txtAltQty.Size = New System.Drawing.Size(90, 20)
        Me.txtAltQty.TabIndex = 8
        Me.txtAltQty.Text = "0"
        '
        'lblAltUnit
        '
        Me.lblAltUnit.AutoSize = True
        Me.lblAltUnit.Location = New System.Drawing.Point(225, 101)
        Me.lblAltUnit.Name = "lblAltUnit"
        Me.lblAltUnit.Size = New System.Drawing.Size(80, 13)
        Me.lblAltUnit.TabIndex = 9
        Me.lblAltUnit.Text = ""
        '
        'lblAltPrice
        '
        Me.lblAltPrice.AutoSize = True
        Me.lblAltPrice.Location = New System.Drawing.Point(12, 129)
        Me.lblAltPrice.Name = "lblAltPrice"
        Me.lblAltPrice.Size = New System.Drawing.Size(80, 13)
        Me.lblAltPrice.TabIndex = 10
        Me.lblAltPrice.Text = "Alt. Unit Price"
        '
        'txtAltPrice
        '
        Me.txtAltPrice.Location = New System.Drawing.Point(130, 126)
        Me.txtAltPrice.Name = "txtAltPrice"
        Me.txtAltPrice.Size = New System.Drawing.Size(90, 20)
        Me.txtAltPrice.TabIndex = 11
        Me.txtAltPrice.Text = "0"
        '
        'lblBottleQty
        '
        Me.lblBottleQty.AutoSize = True
        Me.lblBottleQty.Location = New System.Drawing.Point(12, 157)
        Me.lblBottleQty.Name = "lblBottleQty"
        Me.lblBottleQty.Size = New System.Drawing.Size(80, 13)
        Me.lblBottleQty.TabIndex = 12
        Me.lblBottleQty.Text = "Qty in Bottles"
        '
        'txtBottleQty
        '
        Me.txtBottleQty.Location = New System.Drawing.Point(130, 154)
        Me.txtBottleQty.Name = "txtBottleQty"
        Me.txtBottleQty.Size = New System.Drawing.Size(90, 20)
        Me.txtBottleQty.TabIndex = 13
        Me.txtBottleQty.Text = "1"
        '
        'lblBottleDesc
        '
        Me.lblBottleDesc.AutoSize = True
        Me.lblBottleDesc.Location = New System.Drawing.Point(12, 185)
        Me.lblBottleDesc.Name = "lblBottleDesc"
        Me.lblBottleDesc.Size = New System.Drawing.Size(80, 13)
        Me.lblBottleDesc.TabIndex = 14
        Me.lblBottleDesc.Text = "Desc Of Bottles"
        '
        'txtBottleDesc
        '
        Me.txtBottleDesc.Location = New System.Drawing.Point(130, 182)
        Me.txtBottleDesc.Name = "txtBottleDesc"
        Me.txtBottleDesc.Size = New System.Drawing.Size(280, 20)
        Me.txtBottleDesc.TabIndex = 15
        Me.txtBottleDesc.Text = ""
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(130, 212)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(200, 13)
        Me.lblTotal.TabIndex = 16
        Me.lblTotal.Text = "Total: 0.00"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(230, 250)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(85, 28)
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "Add"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(325, 250)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(85, 28)
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "Close"
        '
        'frmPOSQuickEntryGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(430, 300)
        Me.Controls.Add(Me.lblStockItem)
        Me.Controls.Add(Me.cmbStockItem)
        Me.Controls.Add(Me.lblQty)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.lblUnit)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.txtPrice)
        Me.Controls.Add(Me.lblAltQty)
        Me.Controls.Add(Me.txtAltQty)
        Me.Controls.Add(Me.lblAltUnit)
        Me.Controls.Add(Me.lblAltPrice)
        Me.Controls.Add(Me.txtAltPrice)
        Me.Controls.Add(Me.lblBottleQty)
        Me.Controls.Add(Me.txtBottleQty)
        Me.Controls.Add(Me.lblBottleDesc)
        Me.Controls.Add(Me.txtBottleDesc)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPOSQuickEntryGrid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales Item"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblStockItem As System.Windows.Forms.Label
    Friend WithEvents cmbStockItem As System.Windows.Forms.ComboBox
    Friend WithEvents lblQty As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents txtPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblAltQty As System.Windows.Forms.Label
    Friend WithEvents txtAltQty As System.Windows.Forms.TextBox
    Friend WithEvents lblAltUnit As System.Windows.Forms.Label
    Friend WithEvents lblAltPrice As System.Windows.Forms.Label
    Friend WithEvents txtAltPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblBottleQty As System.Windows.Forms.Label
    Friend WithEvents txtBottleQty As System.Windows.Forms.TextBox
    Friend WithEvents lblBottleDesc As System.Windows.Forms.Label
    Friend WithEvents txtBottleDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
