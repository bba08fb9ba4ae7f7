<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayrollItemLK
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
        Me.btnClose = New System.Windows.Forms.Button
        Me.dgvPayItem = New System.Windows.Forms.DataGridView
        Me.clmPayItemCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmPayItemDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmPayItemType = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvPayItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(12, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 206
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'dgvPayItem
        '
        Me.dgvPayItem.AllowUserToAddRows = False
        Me.dgvPayItem.AllowUserToDeleteRows = False
        Me.dgvPayItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvPayItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPayItem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmPayItemCode, Me.clmPayItemDesc, Me.clmPayItemType})
        Me.dgvPayItem.Location = New System.Drawing.Point(12, 53)
        Me.dgvPayItem.Name = "dgvPayItem"
        Me.dgvPayItem.ReadOnly = True
        Me.dgvPayItem.Size = New System.Drawing.Size(497, 359)
        Me.dgvPayItem.TabIndex = 205
        '
        'clmPayItemCode
        '
        Me.clmPayItemCode.HeaderText = "Pay Item Code"
        Me.clmPayItemCode.Name = "clmPayItemCode"
        Me.clmPayItemCode.ReadOnly = True
        Me.clmPayItemCode.Width = 150
        '
        'clmPayItemDesc
        '
        Me.clmPayItemDesc.HeaderText = "Pay Item Description"
        Me.clmPayItemDesc.Name = "clmPayItemDesc"
        Me.clmPayItemDesc.ReadOnly = True
        Me.clmPayItemDesc.Width = 200
        '
        'clmPayItemType
        '
        Me.clmPayItemType.HeaderText = "Pay Item Type"
        Me.clmPayItemType.Name = "clmPayItemType"
        Me.clmPayItemType.ReadOnly = True
        '
        'frmPayrollItemLK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(512, 356)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgvPayItem)
        Me.Name = "frmPayrollItemLK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Retrieve Information for Pay Items"
        CType(Me.dgvPayItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents dgvPayItem As System.Windows.Forms.DataGridView
    Friend WithEvents clmPayItemCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPayItemDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmPayItemType As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
