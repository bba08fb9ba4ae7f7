<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPOSQuickDefaultEntry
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
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.txtCustomer = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.cmbLocation = New System.Windows.Forms.ComboBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblCustAddress = New System.Windows.Forms.Label()
        Me.txtCustAddress = New System.Windows.Forms.TextBox()
        Me.lblPaymentMode = New System.Windows.Forms.Label()
        Me.cmbPaymentMode = New System.Windows.Forms.ComboBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Location = New System.Drawing.Point(12, 15)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(130, 13)
        Me.lblCustomer.TabIndex = 0
        Me.lblCustomer.Text = "Walk-in Customer Name"
        '
        'txtCustomer
        '
        Me.txtCustomer.Location = New System.Drawing.Point(160, 12)
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Size = New System.Drawing.Size(260, 20)
        Me.txtCustomer.TabIndex = 1
        Me.txtCustomer.Text = ""
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(12, 45)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(130, 13)
        Me.lblLocation.TabIndex = 2
        Me.lblLocation.Text = "Stock Location"
        '
        'cmbLocation
        '
        Me.cmbLocation.Location = New System.Drawing.Point(160, 42)
        Me.cmbLocation.Name = "cmbLocation"
        Me.cmbLocation.Size = New System.Drawing.Size(260, 21)
        Me.cmbLocation.TabIndex = 3
        Me.cmbLocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(12, 75)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(130, 13)
        Me.lblDescription.TabIndex = 4
        Me.lblDescription.Text = "Sales Description"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(160, 72)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(260, 20)
        Me.txtDescription.TabIndex = 5
        Me.txtDescription.Text = ""
        '
        'lblCustAddress
        '
        Me.lblCustAddress.AutoSize = True
        Me.lblCustAddress.Location = New System.Drawing.Point(12, 105)
        Me.lblCustAddress.Name = "lblCustAddress"
        Me.lblCustAddress.Size = New System.Drawing.Size(130, 13)
        Me.lblCustAddress.TabIndex = 6
        Me.lblCustAddress.Text = "Customer Address"
        '
        'txtCustAddress
        '
        Me.txtCustAddress.Location = New System.Drawing.Point(160, 102)
        Me.txtCustAddress.Name = "txtCustAddress"
        Me.txtCustAddress.Size = New System.Drawing.Size(260, 20)
        Me.txtCustAddress.TabIndex = 7
        Me.txtCustAddress.Text = ""
        '
        'lblPaymentMode
        '
        Me.lblPaymentMode.AutoSize = True
        Me.lblPaymentMode.Location = New System.Drawing.Point(12, 135)
        Me.lblPaymentMode.Name = "lblPaymentMode"
        Me.lblPaymentMode.Size = New System.Drawing.Size(130, 13)
        Me.lblPaymentMode.TabIndex = 8
        Me.lblPaymentMode.Text = "Payment Mode"
        '
        'cmbPaymentMode
        '
        Me.cmbPaymentMode.Location = New System.Drawing.Point(160, 132)
        Me.cmbPaymentMode.Name = "cmbPaymentMode"
        Me.cmbPaymentMode.Size = New System.Drawing.Size(260, 21)
        Me.cmbPaymentMode.TabIndex = 9
        Me.cmbPaymentMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(240, 200)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 28)
        Me.btnSave.TabIndex = 10
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(335, 200)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(85, 28)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        '
        'frmPOSQuickDefaultEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 250)
        Me.Controls.Add(Me.lblCustomer)
        Me.Controls.Add(Me.txtCustomer)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.cmbLocation)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblCustAddress)
        Me.Controls.Add(Me.txtCustAddress)
        Me.Controls.Add(Me.lblPaymentMode)
        Me.Controls.Add(Me.cmbPaymentMode)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPOSQuickDefaultEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Quick POS Default Entries"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents txtCustomer As System.Windows.Forms.TextBox
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents cmbLocation As System.Windows.Forms.ComboBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblCustAddress As System.Windows.Forms.Label
    Friend WithEvents txtCustAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblPaymentMode As System.Windows.Forms.Label
    Friend WithEvents cmbPaymentMode As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
