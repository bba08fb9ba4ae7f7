<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateWeightBill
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
        Me.cmbCustomer = New System.Windows.Forms.ComboBox()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.btnLookup = New System.Windows.Forms.Button()
        Me.txtLoadingPermitNumber = New System.Windows.Forms.TextBox()
        Me.lblLoadingPermitNo = New System.Windows.Forms.Label()
        Me.lblVehicle = New System.Windows.Forms.Label()
        Me.cmbMaterial = New System.Windows.Forms.ComboBox()
        Me.lblMaterial = New System.Windows.Forms.Label()
        Me.txtInitialWeight = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbrButtons = New System.Windows.Forms.ToolBar()
        Me.tbrSave = New System.Windows.Forms.ToolBarButton()
        Me.tbrDelete = New System.Windows.Forms.ToolBarButton()
        Me.tbrClose = New System.Windows.Forms.ToolBarButton()
        Me.tbrPrint = New System.Windows.Forms.ToolBarButton()
        Me.tbrNew = New System.Windows.Forms.ToolBarButton()
        Me.txtLoadWeight = New System.Windows.Forms.TextBox()
        Me.lblLoadWeight = New System.Windows.Forms.Label()
        Me.lblNetWeight = New System.Windows.Forms.Label()
        Me.txtNetWeight = New System.Windows.Forms.TextBox()
        Me.txtNetWeightBill = New System.Windows.Forms.TextBox()
        Me.lblNetWeightBill = New System.Windows.Forms.Label()
        Me.txtUnitPrice = New System.Windows.Forms.TextBox()
        Me.lblUnitPrice = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.dtpLoadingPermitDate = New System.Windows.Forms.DateTimePicker()
        Me.lblWBDate = New System.Windows.Forms.Label()
        Me.dtpWBDate = New System.Windows.Forms.DateTimePicker()
        Me.txtVehicle = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbAllocation = New System.Windows.Forms.ComboBox()
        Me.cmbAllocationGlAccount = New System.Windows.Forms.ComboBox()
        Me.lblAllocationGlAccount = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmbCustomer
        '
        Me.cmbCustomer.FormattingEnabled = True
        Me.cmbCustomer.Location = New System.Drawing.Point(147, 72)
        Me.cmbCustomer.Name = "cmbCustomer"
        Me.cmbCustomer.Size = New System.Drawing.Size(274, 21)
        Me.cmbCustomer.TabIndex = 2
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.Location = New System.Drawing.Point(14, 75)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(51, 13)
        Me.lblCustomer.TabIndex = 277
        Me.lblCustomer.Text = "Customer"
        '
        'btnLookup
        '
        Me.btnLookup.Location = New System.Drawing.Point(372, 47)
        Me.btnLookup.Name = "btnLookup"
        Me.btnLookup.Size = New System.Drawing.Size(22, 23)
        Me.btnLookup.TabIndex = 276
        Me.btnLookup.UseVisualStyleBackColor = True
        '
        'txtLoadingPermitNumber
        '
        Me.txtLoadingPermitNumber.Location = New System.Drawing.Point(147, 49)
        Me.txtLoadingPermitNumber.Name = "txtLoadingPermitNumber"
        Me.txtLoadingPermitNumber.Size = New System.Drawing.Size(219, 20)
        Me.txtLoadingPermitNumber.TabIndex = 1
        '
        'lblLoadingPermitNo
        '
        Me.lblLoadingPermitNo.AutoSize = True
        Me.lblLoadingPermitNo.Location = New System.Drawing.Point(14, 52)
        Me.lblLoadingPermitNo.Name = "lblLoadingPermitNo"
        Me.lblLoadingPermitNo.Size = New System.Drawing.Size(117, 13)
        Me.lblLoadingPermitNo.TabIndex = 275
        Me.lblLoadingPermitNo.Text = "Loading Permit Number"
        '
        'lblVehicle
        '
        Me.lblVehicle.AutoSize = True
        Me.lblVehicle.Location = New System.Drawing.Point(14, 100)
        Me.lblVehicle.Name = "lblVehicle"
        Me.lblVehicle.Size = New System.Drawing.Size(42, 13)
        Me.lblVehicle.TabIndex = 281
        Me.lblVehicle.Text = "Vehicle"
        '
        'cmbMaterial
        '
        Me.cmbMaterial.FormattingEnabled = True
        Me.cmbMaterial.Location = New System.Drawing.Point(147, 120)
        Me.cmbMaterial.Name = "cmbMaterial"
        Me.cmbMaterial.Size = New System.Drawing.Size(274, 21)
        Me.cmbMaterial.TabIndex = 4
        '
        'lblMaterial
        '
        Me.lblMaterial.AutoSize = True
        Me.lblMaterial.Location = New System.Drawing.Point(14, 123)
        Me.lblMaterial.Name = "lblMaterial"
        Me.lblMaterial.Size = New System.Drawing.Size(44, 13)
        Me.lblMaterial.TabIndex = 282
        Me.lblMaterial.Text = "Material"
        '
        'txtInitialWeight
        '
        Me.txtInitialWeight.Location = New System.Drawing.Point(147, 143)
        Me.txtInitialWeight.Name = "txtInitialWeight"
        Me.txtInitialWeight.Size = New System.Drawing.Size(274, 20)
        Me.txtInitialWeight.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 146)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 13)
        Me.Label1.TabIndex = 284
        Me.Label1.Text = "Vehicle Inital Weight (Kg)"
        '
        'tbrButtons
        '
        Me.tbrButtons.AutoSize = False
        Me.tbrButtons.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbrSave, Me.tbrDelete, Me.tbrClose, Me.tbrPrint, Me.tbrNew})
        Me.tbrButtons.ButtonSize = New System.Drawing.Size(5, 12)
        Me.tbrButtons.DropDownArrows = True
        Me.tbrButtons.Location = New System.Drawing.Point(0, 0)
        Me.tbrButtons.Name = "tbrButtons"
        Me.tbrButtons.ShowToolTips = True
        Me.tbrButtons.Size = New System.Drawing.Size(648, 26)
        Me.tbrButtons.TabIndex = 279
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
        '
        'tbrClose
        '
        Me.tbrClose.ImageIndex = 2
        Me.tbrClose.Name = "tbrClose"
        Me.tbrClose.Text = "Close"
        '
        'tbrPrint
        '
        Me.tbrPrint.ImageIndex = 3
        Me.tbrPrint.Name = "tbrPrint"
        Me.tbrPrint.Text = "Print"
        '
        'tbrNew
        '
        Me.tbrNew.ImageIndex = 4
        Me.tbrNew.Name = "tbrNew"
        Me.tbrNew.Text = "New"
        '
        'txtLoadWeight
        '
        Me.txtLoadWeight.Location = New System.Drawing.Point(436, 51)
        Me.txtLoadWeight.Multiline = True
        Me.txtLoadWeight.Name = "txtLoadWeight"
        Me.txtLoadWeight.Size = New System.Drawing.Size(204, 45)
        Me.txtLoadWeight.TabIndex = 7
        Me.txtLoadWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLoadWeight
        '
        Me.lblLoadWeight.AutoSize = True
        Me.lblLoadWeight.Location = New System.Drawing.Point(492, 34)
        Me.lblLoadWeight.Name = "lblLoadWeight"
        Me.lblLoadWeight.Size = New System.Drawing.Size(90, 13)
        Me.lblLoadWeight.TabIndex = 290
        Me.lblLoadWeight.Text = "Load Weight (Kg)"
        '
        'lblNetWeight
        '
        Me.lblNetWeight.AutoSize = True
        Me.lblNetWeight.Location = New System.Drawing.Point(492, 100)
        Me.lblNetWeight.Name = "lblNetWeight"
        Me.lblNetWeight.Size = New System.Drawing.Size(83, 13)
        Me.lblNetWeight.TabIndex = 292
        Me.lblNetWeight.Text = "Net Weight (Kg)"
        '
        'txtNetWeight
        '
        Me.txtNetWeight.Enabled = False
        Me.txtNetWeight.Location = New System.Drawing.Point(436, 116)
        Me.txtNetWeight.Multiline = True
        Me.txtNetWeight.Name = "txtNetWeight"
        Me.txtNetWeight.Size = New System.Drawing.Size(204, 50)
        Me.txtNetWeight.TabIndex = 8
        Me.txtNetWeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNetWeightBill
        '
        Me.txtNetWeightBill.Enabled = False
        Me.txtNetWeightBill.Location = New System.Drawing.Point(181, 235)
        Me.txtNetWeightBill.Name = "txtNetWeightBill"
        Me.txtNetWeightBill.Size = New System.Drawing.Size(240, 20)
        Me.txtNetWeightBill.TabIndex = 11
        Me.txtNetWeightBill.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNetWeightBill
        '
        Me.lblNetWeightBill.AutoSize = True
        Me.lblNetWeightBill.Location = New System.Drawing.Point(14, 238)
        Me.lblNetWeightBill.Name = "lblNetWeightBill"
        Me.lblNetWeightBill.Size = New System.Drawing.Size(161, 13)
        Me.lblNetWeightBill.TabIndex = 293
        Me.lblNetWeightBill.Text = "Net Weight Bill Amount (Tonnes)"
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.Enabled = False
        Me.txtUnitPrice.Location = New System.Drawing.Point(147, 211)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Size = New System.Drawing.Size(274, 20)
        Me.txtUnitPrice.TabIndex = 10
        Me.txtUnitPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.AutoSize = True
        Me.lblUnitPrice.Location = New System.Drawing.Point(14, 214)
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Size = New System.Drawing.Size(131, 13)
        Me.lblUnitPrice.TabIndex = 295
        Me.lblUnitPrice.Text = "Price for Material (Tonnes)"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(14, 171)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(103, 13)
        Me.lblDate.TabIndex = 298
        Me.lblDate.Text = "Loading Permit Date"
        '
        'dtpLoadingPermitDate
        '
        Me.dtpLoadingPermitDate.Location = New System.Drawing.Point(147, 166)
        Me.dtpLoadingPermitDate.Name = "dtpLoadingPermitDate"
        Me.dtpLoadingPermitDate.Size = New System.Drawing.Size(274, 20)
        Me.dtpLoadingPermitDate.TabIndex = 6
        '
        'lblWBDate
        '
        Me.lblWBDate.AutoSize = True
        Me.lblWBDate.Location = New System.Drawing.Point(492, 177)
        Me.lblWBDate.Name = "lblWBDate"
        Me.lblWBDate.Size = New System.Drawing.Size(83, 13)
        Me.lblWBDate.TabIndex = 300
        Me.lblWBDate.Text = "Weight Bill Date"
        '
        'dtpWBDate
        '
        Me.dtpWBDate.Location = New System.Drawing.Point(436, 196)
        Me.dtpWBDate.Name = "dtpWBDate"
        Me.dtpWBDate.Size = New System.Drawing.Size(204, 20)
        Me.dtpWBDate.TabIndex = 9
        '
        'txtVehicle
        '
        Me.txtVehicle.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtVehicle.Location = New System.Drawing.Point(147, 97)
        Me.txtVehicle.Name = "txtVehicle"
        Me.txtVehicle.Size = New System.Drawing.Size(274, 20)
        Me.txtVehicle.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 269)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 302
        Me.Label2.Text = "Allocation"
        '
        'cmbAllocation
        '
        Me.cmbAllocation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAllocation.FormattingEnabled = True
        Me.cmbAllocation.Items.AddRange(New Object() {"Yes", "No"})
        Me.cmbAllocation.Location = New System.Drawing.Point(73, 264)
        Me.cmbAllocation.Name = "cmbAllocation"
        Me.cmbAllocation.Size = New System.Drawing.Size(147, 21)
        Me.cmbAllocation.TabIndex = 303
        '
        'cmbAllocationGlAccount
        '
        Me.cmbAllocationGlAccount.FormattingEnabled = True
        Me.cmbAllocationGlAccount.Location = New System.Drawing.Point(361, 261)
        Me.cmbAllocationGlAccount.Name = "cmbAllocationGlAccount"
        Me.cmbAllocationGlAccount.Size = New System.Drawing.Size(274, 21)
        Me.cmbAllocationGlAccount.TabIndex = 304
        Me.cmbAllocationGlAccount.Visible = False
        '
        'lblAllocationGlAccount
        '
        Me.lblAllocationGlAccount.AutoSize = True
        Me.lblAllocationGlAccount.Location = New System.Drawing.Point(226, 264)
        Me.lblAllocationGlAccount.Name = "lblAllocationGlAccount"
        Me.lblAllocationGlAccount.Size = New System.Drawing.Size(133, 13)
        Me.lblAllocationGlAccount.TabIndex = 305
        Me.lblAllocationGlAccount.Text = "cmbAllocation GL Account"
        Me.lblAllocationGlAccount.Visible = False
        '
        'frmGenerateWeightBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(648, 290)
        Me.Controls.Add(Me.cmbAllocationGlAccount)
        Me.Controls.Add(Me.lblAllocationGlAccount)
        Me.Controls.Add(Me.cmbAllocation)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtVehicle)
        Me.Controls.Add(Me.lblWBDate)
        Me.Controls.Add(Me.dtpWBDate)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.dtpLoadingPermitDate)
        Me.Controls.Add(Me.txtUnitPrice)
        Me.Controls.Add(Me.lblUnitPrice)
        Me.Controls.Add(Me.txtNetWeightBill)
        Me.Controls.Add(Me.lblNetWeightBill)
        Me.Controls.Add(Me.lblNetWeight)
        Me.Controls.Add(Me.txtNetWeight)
        Me.Controls.Add(Me.lblLoadWeight)
        Me.Controls.Add(Me.txtLoadWeight)
        Me.Controls.Add(Me.txtInitialWeight)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbrButtons)
        Me.Controls.Add(Me.cmbMaterial)
        Me.Controls.Add(Me.lblMaterial)
        Me.Controls.Add(Me.lblLoadingPermitNo)
        Me.Controls.Add(Me.txtLoadingPermitNumber)
        Me.Controls.Add(Me.lblVehicle)
        Me.Controls.Add(Me.btnLookup)
        Me.Controls.Add(Me.cmbCustomer)
        Me.Controls.Add(Me.lblCustomer)
        Me.Name = "frmGenerateWeightBill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Weight Bill Generation Program"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtLoadingPermitNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblLoadingPermitNo As System.Windows.Forms.Label
    Friend WithEvents lblVehicle As System.Windows.Forms.Label
    Friend WithEvents cmbMaterial As System.Windows.Forms.ComboBox
    Friend WithEvents lblMaterial As System.Windows.Forms.Label
    Friend WithEvents txtInitialWeight As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents txtLoadWeight As System.Windows.Forms.TextBox
    Friend WithEvents lblLoadWeight As System.Windows.Forms.Label
    Friend WithEvents lblNetWeight As System.Windows.Forms.Label
    Friend WithEvents txtNetWeight As System.Windows.Forms.TextBox
    Friend WithEvents txtNetWeightBill As System.Windows.Forms.TextBox
    Friend WithEvents lblNetWeightBill As System.Windows.Forms.Label
    Friend WithEvents txtUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitPrice As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpLoadingPermitDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblWBDate As System.Windows.Forms.Label
    Friend WithEvents dtpWBDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtVehicle As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbAllocation As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAllocationGlAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblAllocationGlAccount As System.Windows.Forms.Label
End Class
