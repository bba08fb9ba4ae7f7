<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExportStockItems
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

    'Code-only designer part: the read-only item grid, a count and the two buttons.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.dgvStockItems = New System.Windows.Forms.DataGridView
        Me.lblCount = New System.Windows.Forms.Label
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.sfdExport = New System.Windows.Forms.SaveFileDialog
        CType(Me.dgvStockItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.dgvStockItems.AllowUserToAddRows = False
        Me.dgvStockItems.AllowUserToDeleteRows = False
        Me.dgvStockItems.ReadOnly = True
        Me.dgvStockItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStockItems.Location = New System.Drawing.Point(12, 12)
        Me.dgvStockItems.Name = "dgvStockItems"
        Me.dgvStockItems.Size = New System.Drawing.Size(860, 440)
        Me.lblCount.Location = New System.Drawing.Point(12, 466) : Me.lblCount.Name = "lblCount" : Me.lblCount.Size = New System.Drawing.Size(300, 16)
        Me.btnExport.Location = New System.Drawing.Point(716, 460) : Me.btnExport.Name = "btnExport" : Me.btnExport.Size = New System.Drawing.Size(75, 28) : Me.btnExport.Text = "Export"
        Me.btnClose.Location = New System.Drawing.Point(797, 460) : Me.btnClose.Name = "btnClose" : Me.btnClose.Size = New System.Drawing.Size(75, 28) : Me.btnClose.Text = "Close"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 498)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnClose, Me.btnExport, Me.lblCount, Me.dgvStockItems})
        Me.Name = "frmExportStockItems"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export Stock Items"
        CType(Me.dgvStockItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents dgvStockItems As System.Windows.Forms.DataGridView
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents sfdExport As System.Windows.Forms.SaveFileDialog
End Class
