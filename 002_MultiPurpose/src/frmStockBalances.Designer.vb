<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockBalances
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
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpAsAt = New System.Windows.Forms.DateTimePicker
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.btnDisplay = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.cmbItemSubGroup = New System.Windows.Forms.ComboBox
        Me.cmbItemGroup = New System.Windows.Forms.ComboBox
        Me.cmbItemType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.frmst_reg = New System.Windows.Forms.Label
        Me.cmbStockItem = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbLocation = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbFormat = New System.Windows.Forms.ComboBox
        Me.lblFormat = New System.Windows.Forms.Label
        Me.chkGroupDisplay = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(365, 103)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(466, 23)
        Me.ProgressBar1.TabIndex = 263
        Me.ProgressBar1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 260
        Me.Label1.Text = "Balance As At"
        '
        'dtpAsAt
        '
        Me.dtpAsAt.Location = New System.Drawing.Point(106, 23)
        Me.dtpAsAt.Name = "dtpAsAt"
        Me.dtpAsAt.Size = New System.Drawing.Size(129, 20)
        Me.dtpAsAt.TabIndex = 259
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(15, 129)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.SelectionFormula = ""
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(820, 443)
        Me.CrystalReportViewer1.TabIndex = 258
        Me.CrystalReportViewer1.ViewTimeSelectionFormula = ""
        '
        'btnDisplay
        '
        Me.btnDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDisplay.Location = New System.Drawing.Point(16, 80)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.Size = New System.Drawing.Size(109, 38)
        Me.btnDisplay.TabIndex = 257
        Me.btnDisplay.Text = "Display Report"
        Me.btnDisplay.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(131, 80)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 256
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'cmbItemSubGroup
        '
        Me.cmbItemSubGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemSubGroup.FormattingEnabled = True
        Me.cmbItemSubGroup.Location = New System.Drawing.Point(450, 75)
        Me.cmbItemSubGroup.Name = "cmbItemSubGroup"
        Me.cmbItemSubGroup.Size = New System.Drawing.Size(264, 21)
        Me.cmbItemSubGroup.TabIndex = 291
        '
        'cmbItemGroup
        '
        Me.cmbItemGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemGroup.FormattingEnabled = True
        Me.cmbItemGroup.Location = New System.Drawing.Point(450, 55)
        Me.cmbItemGroup.Name = "cmbItemGroup"
        Me.cmbItemGroup.Size = New System.Drawing.Size(264, 21)
        Me.cmbItemGroup.TabIndex = 290
        '
        'cmbItemType
        '
        Me.cmbItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbItemType.FormattingEnabled = True
        Me.cmbItemType.Items.AddRange(New Object() {"", "Merchandise", "Serialised"})
        Me.cmbItemType.Location = New System.Drawing.Point(450, 5)
        Me.cmbItemType.Name = "cmbItemType"
        Me.cmbItemType.Size = New System.Drawing.Size(119, 21)
        Me.cmbItemType.TabIndex = 289
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(368, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 293
        Me.Label2.Text = "Item Group"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(368, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 294
        Me.Label3.Text = "Item Sub-Group"
        '
        'frmst_reg
        '
        Me.frmst_reg.AutoSize = True
        Me.frmst_reg.Location = New System.Drawing.Point(369, 8)
        Me.frmst_reg.Name = "frmst_reg"
        Me.frmst_reg.Size = New System.Drawing.Size(54, 13)
        Me.frmst_reg.TabIndex = 292
        Me.frmst_reg.Text = "Item Type"
        '
        'cmbStockItem
        '
        Me.cmbStockItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStockItem.FormattingEnabled = True
        Me.cmbStockItem.Location = New System.Drawing.Point(450, 29)
        Me.cmbStockItem.Name = "cmbStockItem"
        Me.cmbStockItem.Size = New System.Drawing.Size(264, 21)
        Me.cmbStockItem.TabIndex = 295
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(368, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 13)
        Me.Label4.TabIndex = 296
        Me.Label4.Text = "Stock Item"
        '
        'cmbLocation
        '
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLocation.FormattingEnabled = True
        Me.cmbLocation.Location = New System.Drawing.Point(106, 46)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(241, 21)
        Me.cmbLocation.TabIndex = 297
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 13)
        Me.Label5.TabIndex = 298
        Me.Label5.Text = "Stock Locations"
        '
        'cmbFormat
        '
        Me.cmbFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormat.FormattingEnabled = True
        Me.cmbFormat.Items.AddRange(New Object() {"Format 1", "Format 2"})
        Me.cmbFormat.Location = New System.Drawing.Point(253, 102)
        Me.cmbFormat.Name = "cmbFormat"
        Me.cmbFormat.Size = New System.Drawing.Size(106, 21)
        Me.cmbFormat.TabIndex = 299
        Me.cmbFormat.Visible = False
        '
        'lblFormat
        '
        Me.lblFormat.AutoSize = True
        Me.lblFormat.Location = New System.Drawing.Point(206, 105)
        Me.lblFormat.Name = "lblFormat"
        Me.lblFormat.Size = New System.Drawing.Size(39, 13)
        Me.lblFormat.TabIndex = 300
        Me.lblFormat.Text = "Format"
        Me.lblFormat.Visible = False
        '
        'chkGroupDisplay
        '
        Me.chkGroupDisplay.AutoSize = True
        Me.chkGroupDisplay.Location = New System.Drawing.Point(209, 77)
        Me.chkGroupDisplay.Name = "chkGroupDisplay"
        Me.chkGroupDisplay.Size = New System.Drawing.Size(131, 17)
        Me.chkGroupDisplay.TabIndex = 301
        Me.chkGroupDisplay.Text = "Display Items in Group"
        Me.chkGroupDisplay.UseVisualStyleBackColor = True
        '
        'frmStockBalances
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(837, 584)
        Me.Controls.Add(Me.chkGroupDisplay)
        Me.Controls.Add(Me.cmbFormat)
        Me.Controls.Add(Me.lblFormat)
        Me.Controls.Add(Me.cmbLocation)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbStockItem)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbItemSubGroup)
        Me.Controls.Add(Me.cmbItemGroup)
        Me.Controls.Add(Me.cmbItemType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.frmst_reg)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpAsAt)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.Controls.Add(Me.btnDisplay)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmStockBalances"
        Me.Text = "List Of Stock Balances"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpAsAt As System.Windows.Forms.DateTimePicker
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cmbItemSubGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbItemGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmbItemType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents frmst_reg As System.Windows.Forms.Label
    Friend WithEvents cmbStockItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lblFormat As System.Windows.Forms.Label
    Friend WithEvents chkGroupDisplay As System.Windows.Forms.CheckBox
End Class
