<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockBalanceGridInput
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
        Me.txtSearchItem = New System.Windows.Forms.TextBox()
        Me.dgvStock = New System.Windows.Forms.DataGridView()
        Me.dgvStock2 = New System.Windows.Forms.DataGridView()
        Me.btnDisplay = New System.Windows.Forms.Button()
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmAdd = New System.Windows.Forms.DataGridViewLinkColumn()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.clmDesc2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmItemCode2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvStock2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSearchItem
        '
        Me.txtSearchItem.Location = New System.Drawing.Point(1, 12)
        Me.txtSearchItem.Name = "txtSearchItem"
        Me.txtSearchItem.Size = New System.Drawing.Size(551, 20)
        Me.txtSearchItem.TabIndex = 305
        '
        'dgvStock
        '
        Me.dgvStock.AllowUserToAddRows = False
        Me.dgvStock.AllowUserToDeleteRows = False
        Me.dgvStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStock.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmItemCode, Me.clmDesc, Me.clmAdd})
        Me.dgvStock.Location = New System.Drawing.Point(1, 46)
        Me.dgvStock.Name = "dgvStock"
        Me.dgvStock.ReadOnly = True
        Me.dgvStock.Size = New System.Drawing.Size(443, 336)
        Me.dgvStock.TabIndex = 306
        '
        'dgvStock2
        '
        Me.dgvStock2.AllowUserToAddRows = False
        Me.dgvStock2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStock2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmItemCode2, Me.clmDesc2})
        Me.dgvStock2.Location = New System.Drawing.Point(450, 46)
        Me.dgvStock2.Name = "dgvStock2"
        Me.dgvStock2.ReadOnly = True
        Me.dgvStock2.Size = New System.Drawing.Size(347, 336)
        Me.dgvStock2.TabIndex = 307
        '
        'btnDisplay
        '
        Me.btnDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisplay.Location = New System.Drawing.Point(667, 2)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.Size = New System.Drawing.Size(121, 38)
        Me.btnDisplay.TabIndex = 308
        Me.btnDisplay.Text = "Display Report"
        Me.btnDisplay.UseVisualStyleBackColor = True
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Width = 40
        '
        'clmItemCode
        '
        Me.clmItemCode.HeaderText = "Item Code"
        Me.clmItemCode.Name = "clmItemCode"
        Me.clmItemCode.ReadOnly = True
        Me.clmItemCode.Visible = False
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Item Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.ReadOnly = True
        Me.clmDesc.Width = 260
        '
        'clmAdd
        '
        Me.clmAdd.HeaderText = "ADD To Grid"
        Me.clmAdd.Name = "clmAdd"
        Me.clmAdd.ReadOnly = True
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(559, 14)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(102, 17)
        Me.chkAll.TabIndex = 309
        Me.chkAll.Text = "Display All Items"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'clmDesc2
        '
        Me.clmDesc2.HeaderText = "Item Description"
        Me.clmDesc2.Name = "clmDesc2"
        Me.clmDesc2.ReadOnly = True
        Me.clmDesc2.Width = 300
        '
        'clmItemCode2
        '
        Me.clmItemCode2.HeaderText = "Item Code"
        Me.clmItemCode2.Name = "clmItemCode2"
        Me.clmItemCode2.ReadOnly = True
        Me.clmItemCode2.Visible = False
        '
        'frmStockBalanceGridInput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 385)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.btnDisplay)
        Me.Controls.Add(Me.dgvStock2)
        Me.Controls.Add(Me.dgvStock)
        Me.Controls.Add(Me.txtSearchItem)
        Me.Name = "frmStockBalanceGridInput"
        Me.Text = "StockBalanceGridInput"
        CType(Me.dgvStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvStock2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSearchItem As System.Windows.Forms.TextBox
    Friend WithEvents dgvStock As System.Windows.Forms.DataGridView
    Friend WithEvents dgvStock2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAdd As System.Windows.Forms.DataGridViewLinkColumn
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents clmItemCode2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
