<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockItemMultiple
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

    'Code-only designer part: a search box, the item grid and the two buttons.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.dgvStockItems = New System.Windows.Forms.DataGridView
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgvStockItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True : Me.Label1.Location = New System.Drawing.Point(12, 15) : Me.Label1.Name = "Label1" : Me.Label1.Text = "Search Description"
        Me.txtSearch.Location = New System.Drawing.Point(120, 12) : Me.txtSearch.Name = "txtSearch" : Me.txtSearch.Size = New System.Drawing.Size(250, 20)
        Me.dgvStockItems.AllowUserToAddRows = False
        Me.dgvStockItems.AllowUserToDeleteRows = False
        Me.dgvStockItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStockItems.Location = New System.Drawing.Point(12, 40)
        Me.dgvStockItems.Name = "dgvStockItems"
        Me.dgvStockItems.Size = New System.Drawing.Size(860, 420)
        Me.btnUpdate.Location = New System.Drawing.Point(716, 468) : Me.btnUpdate.Name = "btnUpdate" : Me.btnUpdate.Size = New System.Drawing.Size(75, 28) : Me.btnUpdate.Text = "Update"
        Me.btnClose.Location = New System.Drawing.Point(797, 468) : Me.btnClose.Name = "btnClose" : Me.btnClose.Size = New System.Drawing.Size(75, 28) : Me.btnClose.Text = "Close"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 506)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnUpdate, Me.dgvStockItems, Me.txtSearch, Me.Label1})
        Me.Name = "frmStockItemMultiple"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modify Multiple Stock Items"
        CType(Me.dgvStockItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents dgvStockItems As System.Windows.Forms.DataGridView
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
