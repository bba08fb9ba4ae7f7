<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmManagePriceList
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
        Me.lblSearch = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.dgvPriceList = New System.Windows.Forms.DataGridView
        Me.clmItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmStockDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmUnitPrice2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAltUnit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAltUnitPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblRating = New System.Windows.Forms.Label
        Me.cmbRating = New System.Windows.Forms.ComboBox
        CType(Me.dgvPriceList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSearch
        '
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Location = New System.Drawing.Point(12, 15)
        Me.lblSearch.Size = New System.Drawing.Size(160, 13)
        Me.lblSearch.Text = "Item Code or Description"
        Me.lblSearch.AutoSize = True
        '
        'txtSearch
        '
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Location = New System.Drawing.Point(180, 12)
        Me.txtSearch.Size = New System.Drawing.Size(300, 20)
        Me.txtSearch.TabIndex = 0
        '
        'lblRating
        '
        Me.lblRating.Name = "lblRating"
        Me.lblRating.Location = New System.Drawing.Point(500, 15)
        Me.lblRating.Size = New System.Drawing.Size(85, 13)
        Me.lblRating.Text = "Customer Rating"
        Me.lblRating.AutoSize = True
        Me.lblRating.Visible = False
        '
        'cmbRating
        '
        Me.cmbRating.Name = "cmbRating"
        Me.cmbRating.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRating.Location = New System.Drawing.Point(600, 12)
        Me.cmbRating.Size = New System.Drawing.Size(212, 21)
        Me.cmbRating.TabIndex = 4
        Me.cmbRating.Visible = False
        '
        'dgvPriceList
        '
        Me.dgvPriceList.Name = "dgvPriceList"
        Me.dgvPriceList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmItemCode, Me.clmStockDesc, Me.clmUnit, Me.clmUnitPrice, Me.clmUnitPrice2, Me.clmAltUnit, Me.clmAltUnitPrice})
        Me.dgvPriceList.AllowUserToAddRows = False
        Me.dgvPriceList.AllowUserToDeleteRows = False
        Me.dgvPriceList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvPriceList.Location = New System.Drawing.Point(12, 42)
        Me.dgvPriceList.Size = New System.Drawing.Size(800, 360)
        Me.dgvPriceList.TabIndex = 1
        '
        'clmItemCode
        '
        Me.clmItemCode.Name = "clmItemCode"
        Me.clmItemCode.HeaderText = "Item Code"
        Me.clmItemCode.Width = 100
        Me.clmItemCode.ReadOnly = True
        '
        'clmStockDesc
        '
        Me.clmStockDesc.Name = "clmStockDesc"
        Me.clmStockDesc.HeaderText = "Description"
        Me.clmStockDesc.Width = 230
        Me.clmStockDesc.ReadOnly = True
        '
        'clmUnit
        '
        Me.clmUnit.Name = "clmUnit"
        Me.clmUnit.HeaderText = "Unit"
        Me.clmUnit.Width = 70
        Me.clmUnit.ReadOnly = True
        '
        'clmUnitPrice
        '
        Me.clmUnitPrice.Name = "clmUnitPrice"
        Me.clmUnitPrice.HeaderText = "Unit Price"
        Me.clmUnitPrice.Width = 100
        Me.clmUnitPrice.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'clmUnitPrice2
        '
        Me.clmUnitPrice2.Name = "clmUnitPrice2"
        Me.clmUnitPrice2.HeaderText = "Unit Price 2"
        Me.clmUnitPrice2.Width = 100
        Me.clmUnitPrice2.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'clmAltUnit
        '
        Me.clmAltUnit.Name = "clmAltUnit"
        Me.clmAltUnit.HeaderText = "Alt. Unit"
        Me.clmAltUnit.Width = 70
        Me.clmAltUnit.ReadOnly = True
        '
        'clmAltUnitPrice
        '
        Me.clmAltUnitPrice.Name = "clmAltUnitPrice"
        Me.clmAltUnitPrice.HeaderText = "Alt. Unit Price"
        Me.clmAltUnitPrice.Width = 100
        Me.clmAltUnitPrice.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        '
        'btnUpdate
        '
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Location = New System.Drawing.Point(656, 410)
        Me.btnUpdate.Size = New System.Drawing.Size(75, 25)
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.TabIndex = 2
        '
        'btnClose
        '
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(737, 410)
        Me.btnClose.Size = New System.Drawing.Size(75, 25)
        Me.btnClose.Text = "Close"
        Me.btnClose.TabIndex = 3
        '
        'frmManagePriceList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(824, 447)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage Price List"
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.dgvPriceList)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblRating)
        Me.Controls.Add(Me.cmbRating)
        Me.Name = "frmManagePriceList"
        CType(Me.dgvPriceList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents dgvPriceList As System.Windows.Forms.DataGridView
    Friend WithEvents clmItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStockDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnitPrice2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltUnit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAltUnitPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblRating As System.Windows.Forms.Label
    Friend WithEvents cmbRating As System.Windows.Forms.ComboBox
End Class
