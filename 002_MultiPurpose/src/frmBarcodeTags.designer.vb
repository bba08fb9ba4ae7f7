<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBarcodeTags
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.cmbPaperSize = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbItemSubGroup = New System.Windows.Forms.ComboBox()
        Me.cmbItemGroup = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbStockItem = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNoOfTags = New System.Windows.Forms.TextBox()
        Me.lblNoOfTags = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbTagType = New System.Windows.Forms.ComboBox()
        Me.dgvNoOfTags = New System.Windows.Forms.DataGridView()
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmStockItem = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clmNoOfTags = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvNoOfTags, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(216, 139)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(154, 38)
        Me.btnPrint.TabIndex = 193
        Me.btnPrint.Text = "Print Barcode Tags"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 196)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(543, 23)
        Me.ProgressBar1.TabIndex = 199
        Me.ProgressBar1.Visible = False
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(12, 225)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(1118, 357)
        Me.CrystalReportViewer1.TabIndex = 221
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'cmbPaperSize
        '
        Me.cmbPaperSize.FormattingEnabled = True
        Me.cmbPaperSize.Items.AddRange(New Object() {"A4 2 Columns", "A4 3 Columns", "A4 4 Columns", "A4 5 Columns", "A4 12 Columns Price Only", "Zebra"})
        Me.cmbPaperSize.Location = New System.Drawing.Point(85, 86)
        Me.cmbPaperSize.Name = "cmbPaperSize"
        Me.cmbPaperSize.Size = New System.Drawing.Size(198, 21)
        Me.cmbPaperSize.TabIndex = 224
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 225
        Me.Label1.Text = "Paper Size"
        '
        'cmbItemSubGroup
        '
        Me.cmbItemSubGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemSubGroup.FormattingEnabled = True
        Me.cmbItemSubGroup.Location = New System.Drawing.Point(85, 59)
        Me.cmbItemSubGroup.Name = "cmbItemSubGroup"
        Me.cmbItemSubGroup.Size = New System.Drawing.Size(264, 21)
        Me.cmbItemSubGroup.TabIndex = 296
        '
        'cmbItemGroup
        '
        Me.cmbItemGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemGroup.FormattingEnabled = True
        Me.cmbItemGroup.Location = New System.Drawing.Point(85, 35)
        Me.cmbItemGroup.Name = "cmbItemGroup"
        Me.cmbItemGroup.Size = New System.Drawing.Size(264, 21)
        Me.cmbItemGroup.TabIndex = 295
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 297
        Me.Label2.Text = "Item Group"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 298
        Me.Label3.Text = "Item Sub-Group"
        '
        'cmbStockItem
        '
        Me.cmbStockItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStockItem.FormattingEnabled = True
        Me.cmbStockItem.Location = New System.Drawing.Point(85, 10)
        Me.cmbStockItem.Name = "cmbStockItem"
        Me.cmbStockItem.Size = New System.Drawing.Size(264, 21)
        Me.cmbStockItem.TabIndex = 299
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 300
        Me.Label4.Text = "Stock Item"
        '
        'txtNoOfTags
        '
        Me.txtNoOfTags.Location = New System.Drawing.Point(427, 10)
        Me.txtNoOfTags.Multiline = True
        Me.txtNoOfTags.Name = "txtNoOfTags"
        Me.txtNoOfTags.Size = New System.Drawing.Size(90, 35)
        Me.txtNoOfTags.TabIndex = 301
        Me.txtNoOfTags.Visible = False
        '
        'lblNoOfTags
        '
        Me.lblNoOfTags.AutoSize = True
        Me.lblNoOfTags.Location = New System.Drawing.Point(363, 21)
        Me.lblNoOfTags.Name = "lblNoOfTags"
        Me.lblNoOfTags.Size = New System.Drawing.Size(60, 13)
        Me.lblNoOfTags.TabIndex = 302
        Me.lblNoOfTags.Text = "No of Tags"
        Me.lblNoOfTags.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(365, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 304
        Me.Label5.Text = "Tag Type"
        '
        'cmbTagType
        '
        Me.cmbTagType.FormattingEnabled = True
        Me.cmbTagType.Items.AddRange(New Object() {"Selection", "Laying"})
        Me.cmbTagType.Location = New System.Drawing.Point(427, 51)
        Me.cmbTagType.Name = "cmbTagType"
        Me.cmbTagType.Size = New System.Drawing.Size(90, 21)
        Me.cmbTagType.TabIndex = 303
        '
        'dgvNoOfTags
        '
        Me.dgvNoOfTags.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvNoOfTags.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvNoOfTags.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmStockItem, Me.clmNoOfTags})
        Me.dgvNoOfTags.Location = New System.Drawing.Point(576, 10)
        Me.dgvNoOfTags.Name = "dgvNoOfTags"
        Me.dgvNoOfTags.Size = New System.Drawing.Size(554, 209)
        Me.dgvNoOfTags.TabIndex = 305
        '
        'clmSN
        '
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Width = 40
        '
        'clmStockItem
        '
        Me.clmStockItem.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmStockItem.DropDownWidth = 500
        Me.clmStockItem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmStockItem.HeaderText = "Stock Item"
        Me.clmStockItem.Name = "clmStockItem"
        Me.clmStockItem.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.clmStockItem.ToolTipText = "Select Stock Item here"
        Me.clmStockItem.Width = 370
        '
        'clmNoOfTags
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.clmNoOfTags.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmNoOfTags.HeaderText = "No Of Tags"
        Me.clmNoOfTags.Name = "clmNoOfTags"
        '
        'frmBarcodeTags
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1141, 594)
        Me.Controls.Add(Me.dgvNoOfTags)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbTagType)
        Me.Controls.Add(Me.lblNoOfTags)
        Me.Controls.Add(Me.txtNoOfTags)
        Me.Controls.Add(Me.cmbStockItem)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbItemSubGroup)
        Me.Controls.Add(Me.cmbItemGroup)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbPaperSize)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.btnPrint)
        Me.Name = "frmBarcodeTags"
        Me.Text = "BarcodeTags Printing Management"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dgvNoOfTags, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents cmbPaperSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbItemSubGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbItemGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbStockItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNoOfTags As System.Windows.Forms.TextBox
    Friend WithEvents lblNoOfTags As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbTagType As System.Windows.Forms.ComboBox
    Friend WithEvents dgvNoOfTags As System.Windows.Forms.DataGridView
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmStockItem As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmNoOfTags As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
