<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVendors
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
        Me.tbrButtons = New System.Windows.Forms.ToolBar
        Me.tbrSave = New System.Windows.Forms.ToolBarButton
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton
        Me.tbrClose = New System.Windows.Forms.ToolBarButton
        Me.tbrNew = New System.Windows.Forms.ToolBarButton
        Me.lblVendorNo = New System.Windows.Forms.Label
        Me.txtVendorNo = New System.Windows.Forms.TextBox
        Me.lblVendorName = New System.Windows.Forms.Label
        Me.txtVendorName = New System.Windows.Forms.TextBox
        Me.lblCurrency = New System.Windows.Forms.Label
        Me.cmbCurrency = New System.Windows.Forms.ComboBox
        Me.lblContactPerson = New System.Windows.Forms.Label
        Me.txtContactPerson = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtAddress = New System.Windows.Forms.TextBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblEmail = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.lblBalance = New System.Windows.Forms.Label
        Me.txtBalance = New System.Windows.Forms.TextBox
        Me.lblList = New System.Windows.Forms.Label
        Me.dgvVendors = New System.Windows.Forms.DataGridView
        Me.clmVendorNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmVendorName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmCurrency = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgvVendors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrButtons
        '
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrDelete, Me.tbrClose, Me.tbrNew})
        Me.tbrButtons.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        Me.tbrButtons.Location = New System.Drawing.Point(0, 0)
        Me.tbrButtons.Size = New System.Drawing.Size(700, 28)
        '
        'tbrSave
        '
        Me.tbrSave.Name = "tbrSave"
        Me.tbrSave.ImageIndex = 0
        Me.tbrSave.Text = "Save"
        '
        'tbrDelete
        '
        Me.tbrDelete.Name = "tbrDelete"
        Me.tbrDelete.ImageIndex = 1
        Me.tbrDelete.Text = "Delete"
        '
        'tbrClose
        '
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.ImageIndex = 2
        Me.tbrClose.Text = "Close"
        '
        'tbrNew
        '
        Me.tbrNew.Name = "tbrNew"
        Me.tbrNew.ImageIndex = 4
        Me.tbrNew.Text = "New"
        '
        'lblVendorNo
        '
        Me.lblVendorNo.Name = "lblVendorNo"
        Me.lblVendorNo.Location = New System.Drawing.Point(12, 45)
        Me.lblVendorNo.Size = New System.Drawing.Size(80, 13)
        Me.lblVendorNo.Text = "Vendor Code"
        Me.lblVendorNo.AutoSize = True
        '
        'txtVendorNo
        '
        Me.txtVendorNo.Name = "txtVendorNo"
        Me.txtVendorNo.Location = New System.Drawing.Point(120, 42)
        Me.txtVendorNo.Size = New System.Drawing.Size(150, 20)
        Me.txtVendorNo.TabIndex = 0
        '
        'lblVendorName
        '
        Me.lblVendorName.Name = "lblVendorName"
        Me.lblVendorName.Location = New System.Drawing.Point(12, 75)
        Me.lblVendorName.Size = New System.Drawing.Size(80, 13)
        Me.lblVendorName.Text = "Vendor Name"
        Me.lblVendorName.AutoSize = True
        '
        'txtVendorName
        '
        Me.txtVendorName.Name = "txtVendorName"
        Me.txtVendorName.Location = New System.Drawing.Point(120, 72)
        Me.txtVendorName.Size = New System.Drawing.Size(300, 20)
        Me.txtVendorName.TabIndex = 1
        Me.txtVendorName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        '
        'lblCurrency
        '
        Me.lblCurrency.Name = "lblCurrency"
        Me.lblCurrency.Location = New System.Drawing.Point(12, 105)
        Me.lblCurrency.Size = New System.Drawing.Size(80, 13)
        Me.lblCurrency.Text = "Currency"
        Me.lblCurrency.AutoSize = True
        '
        'cmbCurrency
        '
        Me.cmbCurrency.Name = "cmbCurrency"
        Me.cmbCurrency.Location = New System.Drawing.Point(120, 102)
        Me.cmbCurrency.Size = New System.Drawing.Size(200, 21)
        Me.cmbCurrency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCurrency.TabIndex = 2
        '
        'lblContactPerson
        '
        Me.lblContactPerson.Name = "lblContactPerson"
        Me.lblContactPerson.Location = New System.Drawing.Point(12, 135)
        Me.lblContactPerson.Size = New System.Drawing.Size(80, 13)
        Me.lblContactPerson.Text = "Contact Person"
        Me.lblContactPerson.AutoSize = True
        '
        'txtContactPerson
        '
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.Location = New System.Drawing.Point(120, 132)
        Me.txtContactPerson.Size = New System.Drawing.Size(300, 20)
        Me.txtContactPerson.TabIndex = 3
        '
        'lblAddress
        '
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Location = New System.Drawing.Point(12, 165)
        Me.lblAddress.Size = New System.Drawing.Size(80, 13)
        Me.lblAddress.Text = "Address"
        Me.lblAddress.AutoSize = True
        '
        'txtAddress
        '
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Location = New System.Drawing.Point(120, 162)
        Me.txtAddress.Size = New System.Drawing.Size(300, 50)
        Me.txtAddress.Multiline = True
        Me.txtAddress.TabIndex = 4
        '
        'lblPhone
        '
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Location = New System.Drawing.Point(12, 225)
        Me.lblPhone.Size = New System.Drawing.Size(80, 13)
        Me.lblPhone.Text = "Phone"
        Me.lblPhone.AutoSize = True
        '
        'txtPhone
        '
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Location = New System.Drawing.Point(120, 222)
        Me.txtPhone.Size = New System.Drawing.Size(200, 20)
        Me.txtPhone.TabIndex = 5
        '
        'lblEmail
        '
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Location = New System.Drawing.Point(12, 255)
        Me.lblEmail.Size = New System.Drawing.Size(80, 13)
        Me.lblEmail.Text = "Email"
        Me.lblEmail.AutoSize = True
        '
        'txtEmail
        '
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Location = New System.Drawing.Point(120, 252)
        Me.txtEmail.Size = New System.Drawing.Size(300, 20)
        Me.txtEmail.TabIndex = 6
        '
        'lblBalance
        '
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Location = New System.Drawing.Point(12, 285)
        Me.lblBalance.Size = New System.Drawing.Size(80, 13)
        Me.lblBalance.Text = "Current Balance"
        Me.lblBalance.AutoSize = True
        '
        'txtBalance
        '
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Location = New System.Drawing.Point(120, 282)
        Me.txtBalance.Size = New System.Drawing.Size(150, 20)
        Me.txtBalance.ReadOnly = True
        Me.txtBalance.TabStop = False
        Me.txtBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblList
        '
        Me.lblList.Name = "lblList"
        Me.lblList.Location = New System.Drawing.Point(440, 45)
        Me.lblList.Size = New System.Drawing.Size(200, 13)
        Me.lblList.Text = "Vendors (double-click to call up)"
        Me.lblList.AutoSize = True
        '
        'dgvVendors
        '
        Me.dgvVendors.Name = "dgvVendors"
        Me.dgvVendors.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVendorNo, Me.clmVendorName, Me.clmCurrency})
        Me.dgvVendors.AllowUserToAddRows = False
        Me.dgvVendors.AllowUserToDeleteRows = False
        Me.dgvVendors.ReadOnly = True
        Me.dgvVendors.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvVendors.Location = New System.Drawing.Point(440, 62)
        Me.dgvVendors.Size = New System.Drawing.Size(420, 240)
        Me.dgvVendors.TabStop = False
        '
        'clmVendorNo
        '
        Me.clmVendorNo.Name = "clmVendorNo"
        Me.clmVendorNo.HeaderText = "Code"
        Me.clmVendorNo.Width = 90
        Me.clmVendorNo.ReadOnly = True
        '
        'clmVendorName
        '
        Me.clmVendorName.Name = "clmVendorName"
        Me.clmVendorName.HeaderText = "Name"
        Me.clmVendorName.Width = 210
        Me.clmVendorName.ReadOnly = True
        '
        'clmCurrency
        '
        Me.clmCurrency.Name = "clmCurrency"
        Me.clmCurrency.HeaderText = "Currency"
        Me.clmCurrency.Width = 70
        Me.clmCurrency.ReadOnly = True
        '
        'frmVendors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 320)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vendors Management"
        Me.MaximizeBox = False
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.lblVendorNo)
        Me.Controls.Add(Me.txtVendorNo)
        Me.Controls.Add(Me.lblVendorName)
        Me.Controls.Add(Me.txtVendorName)
        Me.Controls.Add(Me.lblCurrency)
        Me.Controls.Add(Me.cmbCurrency)
        Me.Controls.Add(Me.lblContactPerson)
        Me.Controls.Add(Me.txtContactPerson)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.txtBalance)
        Me.Controls.Add(Me.lblList)
        Me.Controls.Add(Me.dgvVendors)
        Me.Name = "frmVendors"
        CType(Me.dgvVendors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents lblVendorNo As System.Windows.Forms.Label
    Friend WithEvents txtVendorNo As System.Windows.Forms.TextBox
    Friend WithEvents lblVendorName As System.Windows.Forms.Label
    Friend WithEvents txtVendorName As System.Windows.Forms.TextBox
    Friend WithEvents lblCurrency As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents lblContactPerson As System.Windows.Forms.Label
    Friend WithEvents txtContactPerson As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents txtBalance As System.Windows.Forms.TextBox
    Friend WithEvents lblList As System.Windows.Forms.Label
    Friend WithEvents dgvVendors As System.Windows.Forms.DataGridView
    Friend WithEvents clmVendorNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVendorName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCurrency As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
