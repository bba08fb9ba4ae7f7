<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStudentInvoiceItems
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.txtInvoiceAmount = New System.Windows.Forms.TextBox
        Me.lblInvoiceAmount = New System.Windows.Forms.Label
        Me.dtpDueDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpInvoiceDate = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.dgvInvoice = New System.Windows.Forms.DataGridView
        Me.clmSN = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmSalesAcct = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.clmQty = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmUnitCost = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CmbReceivables = New System.Windows.Forms.ComboBox
        Me.lblReceivables = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        CType(Me.dgvInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtInvoiceAmount
        '
        Me.txtInvoiceAmount.Location = New System.Drawing.Point(673, 489)
        Me.txtInvoiceAmount.Name = "txtInvoiceAmount"
        Me.txtInvoiceAmount.ReadOnly = True
        Me.txtInvoiceAmount.Size = New System.Drawing.Size(144, 20)
        Me.txtInvoiceAmount.TabIndex = 300010
        Me.txtInvoiceAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblInvoiceAmount
        '
        Me.lblInvoiceAmount.AutoSize = True
        Me.lblInvoiceAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceAmount.Location = New System.Drawing.Point(565, 492)
        Me.lblInvoiceAmount.Name = "lblInvoiceAmount"
        Me.lblInvoiceAmount.Size = New System.Drawing.Size(108, 13)
        Me.lblInvoiceAmount.TabIndex = 300009
        Me.lblInvoiceAmount.Text = "Total Invoice Amount"
        Me.lblInvoiceAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDueDate
        '
        Me.dtpDueDate.CalendarMonthBackground = System.Drawing.Color.SandyBrown
        Me.dtpDueDate.Location = New System.Drawing.Point(83, 62)
        Me.dtpDueDate.Name = "dtpDueDate"
        Me.dtpDueDate.Size = New System.Drawing.Size(122, 20)
        Me.dtpDueDate.TabIndex = 300002
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(9, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 300004
        Me.Label1.Text = "Due Date"
        '
        'dtpInvoiceDate
        '
        Me.dtpInvoiceDate.CalendarMonthBackground = System.Drawing.Color.SandyBrown
        Me.dtpInvoiceDate.Location = New System.Drawing.Point(83, 36)
        Me.dtpInvoiceDate.Name = "dtpInvoiceDate"
        Me.dtpInvoiceDate.Size = New System.Drawing.Size(122, 20)
        Me.dtpInvoiceDate.TabIndex = 300001
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(9, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 13)
        Me.Label6.TabIndex = 300003
        Me.Label6.Text = "Invoice Date"
        '
        'dgvInvoice
        '
        Me.dgvInvoice.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Empty
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Empty
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Empty
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Empty
        Me.dgvInvoice.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvInvoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvInvoice.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmSN, Me.clmDesc, Me.clmSalesAcct, Me.clmQty, Me.clmUnitCost, Me.clmAmount})
        Me.dgvInvoice.Location = New System.Drawing.Point(12, 125)
        Me.dgvInvoice.Name = "dgvInvoice"
        Me.dgvInvoice.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.dgvInvoice.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvInvoice.Size = New System.Drawing.Size(816, 358)
        Me.dgvInvoice.TabIndex = 300017
        '
        'clmSN
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        Me.clmSN.DefaultCellStyle = DataGridViewCellStyle2
        Me.clmSN.HeaderText = "SN"
        Me.clmSN.Name = "clmSN"
        Me.clmSN.ReadOnly = True
        Me.clmSN.Width = 60
        '
        'clmDesc
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        Me.clmDesc.DefaultCellStyle = DataGridViewCellStyle3
        Me.clmDesc.HeaderText = "Item Description"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.Width = 200
        '
        'clmSalesAcct
        '
        Me.clmSalesAcct.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.clmSalesAcct.DropDownWidth = 500
        Me.clmSalesAcct.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.clmSalesAcct.HeaderText = "Sales Account to Credit"
        Me.clmSalesAcct.Name = "clmSalesAcct"
        Me.clmSalesAcct.Width = 250
        '
        'clmQty
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = "0"
        Me.clmQty.DefaultCellStyle = DataGridViewCellStyle4
        Me.clmQty.HeaderText = "Quantity"
        Me.clmQty.Name = "clmQty"
        Me.clmQty.Width = 60
        '
        'clmUnitCost
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = "0"
        Me.clmUnitCost.DefaultCellStyle = DataGridViewCellStyle5
        Me.clmUnitCost.HeaderText = "Unit Cost"
        Me.clmUnitCost.Name = "clmUnitCost"
        '
        'clmAmount
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = "0"
        Me.clmAmount.DefaultCellStyle = DataGridViewCellStyle6
        Me.clmAmount.HeaderText = "Item Amount"
        Me.clmAmount.Name = "clmAmount"
        Me.clmAmount.ReadOnly = True
        '
        'CmbReceivables
        '
        Me.CmbReceivables.FormattingEnabled = True
        Me.CmbReceivables.Location = New System.Drawing.Point(239, 57)
        Me.CmbReceivables.Name = "CmbReceivables"
        Me.CmbReceivables.Size = New System.Drawing.Size(324, 21)
        Me.CmbReceivables.Sorted = True
        Me.CmbReceivables.TabIndex = 300018
        '
        'lblReceivables
        '
        Me.lblReceivables.AutoSize = True
        Me.lblReceivables.Location = New System.Drawing.Point(323, 37)
        Me.lblReceivables.Name = "lblReceivables"
        Me.lblReceivables.Size = New System.Drawing.Size(149, 13)
        Me.lblReceivables.TabIndex = 300019
        Me.lblReceivables.Text = "Receivables Account to Debit"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(12, 106)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(178, 13)
        Me.LinkLabel1.TabIndex = 300020
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Load List With System Invoice Items"
        '
        'tbrButtons
        '
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrDelete, Me.tbrClose})
        Me.tbrButtons.ButtonSize = New System.Drawing.Size(5, 12)
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Location = New System.Drawing.Point(0, 0)
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(829, 26)
        Me.tbrButtons.TabIndex = 300021
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbrSave
        '
        Me.tbrSave.ImageIndex = 0
        Me.tbrSave.Name = "tbrSave"
        Me.tbrSave.Text = "Save"
        '
        'tbrDelete
        '
        Me.tbrDelete.ImageIndex = 1
        Me.tbrDelete.Name = "tbrDelete"
        Me.tbrDelete.Text = "Delete"
        Me.tbrDelete.Visible = False
        '
        'tbrClose
        '
        Me.tbrClose.ImageIndex = 2
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.Text = "Close"
        '
        'frmStudentInvoiceItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 514)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.CmbReceivables)
        Me.Controls.Add(Me.lblReceivables)
        Me.Controls.Add(Me.txtInvoiceAmount)
        Me.Controls.Add(Me.lblInvoiceAmount)
        Me.Controls.Add(Me.dtpDueDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpInvoiceDate)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dgvInvoice)
        Me.Name = "frmStudentInvoiceItems"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Generate Students Invoice(s)"
        CType(Me.dgvInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtInvoiceAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblInvoiceAmount As System.Windows.Forms.Label
    Friend WithEvents dtpDueDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpInvoiceDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dgvInvoice As System.Windows.Forms.DataGridView
    Friend WithEvents CmbReceivables As System.Windows.Forms.ComboBox
    Friend WithEvents lblReceivables As System.Windows.Forms.Label
    Friend WithEvents clmSN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSalesAcct As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clmQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUnitCost As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
#End Region
End Class
