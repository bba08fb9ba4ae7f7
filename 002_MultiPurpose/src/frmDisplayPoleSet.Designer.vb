<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisplayPoleSet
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
        Me.chkEnable = New System.Windows.Forms.CheckBox()
        Me.lblPortName = New System.Windows.Forms.Label()
        Me.txtPortName = New System.Windows.Forms.TextBox()
        Me.lblBaudRate = New System.Windows.Forms.Label()
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox()
        Me.lblParity = New System.Windows.Forms.Label()
        Me.cmbParity = New System.Windows.Forms.ComboBox()
        Me.lblDataBits = New System.Windows.Forms.Label()
        Me.cmbDataBits = New System.Windows.Forms.ComboBox()
        Me.lblStopBits = New System.Windows.Forms.Label()
        Me.cmbStopBits = New System.Windows.Forms.ComboBox()
        Me.lblNoOfLines = New System.Windows.Forms.Label()
        Me.cmbNoOfLines = New System.Windows.Forms.ComboBox()
        Me.chkCharRestriction = New System.Windows.Forms.CheckBox()
        Me.txtNoOfChars = New System.Windows.Forms.TextBox()
        Me.chkNumericOnly = New System.Windows.Forms.CheckBox()
        Me.lblAmountPrefix = New System.Windows.Forms.Label()
        Me.txtAmountPrefix = New System.Windows.Forms.TextBox()
        Me.chkShowError = New System.Windows.Forms.CheckBox()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkEnable
        '
        Me.chkEnable.AutoSize = True
        Me.chkEnable.Location = New System.Drawing.Point(160, 12)
        Me.chkEnable.Name = "chkEnable"
        Me.chkEnable.Size = New System.Drawing.Size(150, 17)
        Me.chkEnable.TabIndex = 0
        Me.chkEnable.Text = "Enable Display Pole"
        '
        'lblPortName
        '
        Me.lblPortName.AutoSize = True
        Me.lblPortName.Location = New System.Drawing.Point(12, 42)
        Me.lblPortName.Name = "lblPortName"
        Me.lblPortName.Size = New System.Drawing.Size(130, 13)
        Me.lblPortName.TabIndex = 1
        Me.lblPortName.Text = "Port Name"
        '
        'txtPortName
        '
        Me.txtPortName.Location = New System.Drawing.Point(160, 39)
        Me.txtPortName.Name = "txtPortName"
        Me.txtPortName.Size = New System.Drawing.Size(260, 20)
        Me.txtPortName.TabIndex = 2
        Me.txtPortName.Text = "/dev/ttyS0"
        '
        'lblBaudRate
        '
        Me.lblBaudRate.AutoSize = True
        Me.lblBaudRate.Location = New System.Drawing.Point(12, 70)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(130, 13)
        Me.lblBaudRate.TabIndex = 3
        Me.lblBaudRate.Text = "Baud Rate"
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.Location = New System.Drawing.Point(160, 67)
        Me.cmbBaudRate.Name = "cmbBaudRate"
        Me.cmbBaudRate.Size = New System.Drawing.Size(120, 21)
        Me.cmbBaudRate.TabIndex = 4
        Me.cmbBaudRate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBaudRate.Items.AddRange(New Object() {"2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        '
        'lblParity
        '
        Me.lblParity.AutoSize = True
        Me.lblParity.Location = New System.Drawing.Point(12, 98)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.Size = New System.Drawing.Size(130, 13)
        Me.lblParity.TabIndex = 5
        Me.lblParity.Text = "Parity"
        '
        'cmbParity
        '
        Me.cmbParity.Location = New System.Drawing.Point(160, 95)
        Me.cmbParity.Name = "cmbParity"
        Me.cmbParity.Size = New System.Drawing.Size(120, 21)
        Me.cmbParity.TabIndex = 6
        Me.cmbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParity.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark", "Space"})
        '
        'lblDataBits
        '
        Me.lblDataBits.AutoSize = True
        Me.lblDataBits.Location = New System.Drawing.Point(12, 126)
        Me.lblDataBits.Name = "lblDataBits"
        Me.lblDataBits.Size = New System.Drawing.Size(130, 13)
        Me.lblDataBits.TabIndex = 7
        Me.lblDataBits.Text = "Data Bits"
        '
        'cmbDataBits
        '
        Me.cmbDataBits.Location = New System.Drawing.Point(160, 123)
        Me.cmbDataBits.Name = "cmbDataBits"
        Me.cmbDataBits.Size = New System.Drawing.Size(120, 21)
        Me.cmbDataBits.TabIndex = 8
        Me.cmbDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDataBits.Items.AddRange(New Object() {"7", "8"})
        '
        'lblStopBits
        '
        Me.lblStopBits.AutoSize = True
        Me.lblStopBits.Location = New System.Drawing.Point(12, 154)
        Me.lblStopBits.Name = "lblStopBits"
        Me.lblStopBits.Size = New System.Drawing.Size(130, 13)
        Me.lblStopBits.TabIndex = 9
        Me.lblStopBits.Text = "Stop Bits"
        '
        'cmbStopBits
        '
        Me.cmbStopBits.Location = New System.Drawing.Point(160, 151)
        Me.cmbStopBits.Name = "cmbStopBits"
        Me.cmbStopBits.Size = New System.Drawing.Size(120, 21)
        Me.cmbStopBits.TabIndex = 10
        Me.cmbStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopBits.Items.AddRange(New Object() {"One", "OnePointFive", "Two"})
        '
        'lblNoOfLines
        '
        Me.lblNoOfLines.AutoSize = True
        Me.lblNoOfLines.Location = New System.Drawing.Point(12, 182)
        Me.lblNoOfLines.Name = "lblNoOfLines"
        Me.lblNoOfLines.Size = New System.Drawing.Size(130, 13)
        Me.lblNoOfLines.TabIndex = 11
        Me.lblNoOfLines.Text = "Lines On Pole"
        '
        'cmbNoOfLines
        '
        Me.cmbNoOfLines.Location = New System.Drawing.Point(160, 179)
        Me.cmbNoOfLines.Name = "cmbNoOfLines"
        Me.cmbNoOfLines.Size = New System.Drawing.Size(120, 21)
        Me.cmbNoOfLines.TabIndex = 12
        Me.cmbNoOfLines.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNoOfLines.Items.AddRange(New Object() {"1", "2"})
        '
        'chkCharRestriction
        '
        Me.chkCharRestriction.AutoSize = True
        Me.chkCharRestriction.Location = New System.Drawing.Point(12, 210)
        Me.chkCharRestriction.Name = "chkCharRestriction"
        Me.chkCharRestriction.Size = New System.Drawing.Size(140, 17)
        Me.chkCharRestriction.TabIndex = 13
        Me.chkCharRestriction.Text = "Limit characters to"
        '
        'txtNoOfChars
        '
        Me.txtNoOfChars.Location = New System.Drawing.Point(160, 208)
        Me.txtNoOfChars.Name = "txtNoOfChars"
        Me.txtNoOfChars.Size = New System.Drawing.Size(60, 20)
        Me.txtNoOfChars.TabIndex = 14
        Me.txtNoOfChars.Text = "20"
        '
        'chkNumericOnly
        '
        Me.chkNumericOnly.AutoSize = True
        Me.chkNumericOnly.Location = New System.Drawing.Point(12, 236)
        Me.chkNumericOnly.Name = "chkNumericOnly"
        Me.chkNumericOnly.Size = New System.Drawing.Size(140, 17)
        Me.chkNumericOnly.TabIndex = 15
        Me.chkNumericOnly.Text = "Show digits only"
        '
        'lblAmountPrefix
        '
        Me.lblAmountPrefix.AutoSize = True
        Me.lblAmountPrefix.Location = New System.Drawing.Point(12, 264)
        Me.lblAmountPrefix.Name = "lblAmountPrefix"
        Me.lblAmountPrefix.Size = New System.Drawing.Size(130, 13)
        Me.lblAmountPrefix.TabIndex = 16
        Me.lblAmountPrefix.Text = "Amount Prefix"
        '
        'txtAmountPrefix
        '
        Me.txtAmountPrefix.Location = New System.Drawing.Point(160, 261)
        Me.txtAmountPrefix.Name = "txtAmountPrefix"
        Me.txtAmountPrefix.Size = New System.Drawing.Size(120, 20)
        Me.txtAmountPrefix.TabIndex = 17
        Me.txtAmountPrefix.Text = ""
        '
        'chkShowError
        '
        Me.chkShowError.AutoSize = True
        Me.chkShowError.Location = New System.Drawing.Point(12, 290)
        Me.chkShowError.Name = "chkShowError"
        Me.chkShowError.Size = New System.Drawing.Size(140, 17)
        Me.chkShowError.TabIndex = 18
        Me.chkShowError.Text = "Show pole errors"
        '
        'btnTest
        '
        Me.btnTest.Location = New System.Drawing.Point(145, 350)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(85, 28)
        Me.btnTest.TabIndex = 19
        Me.btnTest.Text = "Test"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(240, 350)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(85, 28)
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(335, 350)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(85, 28)
        Me.btnClose.TabIndex = 21
        Me.btnClose.Text = "Close"
        '
        'frmDisplayPoleSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 400)
        Me.Controls.Add(Me.chkEnable)
        Me.Controls.Add(Me.lblPortName)
        Me.Controls.Add(Me.txtPortName)
        Me.Controls.Add(Me.lblBaudRate)
        Me.Controls.Add(Me.cmbBaudRate)
        Me.Controls.Add(Me.lblParity)
        Me.Controls.Add(Me.cmbParity)
        Me.Controls.Add(Me.lblDataBits)
        Me.Controls.Add(Me.cmbDataBits)
        Me.Controls.Add(Me.lblStopBits)
        Me.Controls.Add(Me.cmbStopBits)
        Me.Controls.Add(Me.lblNoOfLines)
        Me.Controls.Add(Me.cmbNoOfLines)
        Me.Controls.Add(Me.chkCharRestriction)
        Me.Controls.Add(Me.txtNoOfChars)
        Me.Controls.Add(Me.chkNumericOnly)
        Me.Controls.Add(Me.lblAmountPrefix)
        Me.Controls.Add(Me.txtAmountPrefix)
        Me.Controls.Add(Me.chkShowError)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDisplayPoleSet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Display Pole Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkEnable As System.Windows.Forms.CheckBox
    Friend WithEvents lblPortName As System.Windows.Forms.Label
    Friend WithEvents txtPortName As System.Windows.Forms.TextBox
    Friend WithEvents lblBaudRate As System.Windows.Forms.Label
    Friend WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Friend WithEvents lblParity As System.Windows.Forms.Label
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents lblDataBits As System.Windows.Forms.Label
    Friend WithEvents cmbDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopBits As System.Windows.Forms.Label
    Friend WithEvents cmbStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents lblNoOfLines As System.Windows.Forms.Label
    Friend WithEvents cmbNoOfLines As System.Windows.Forms.ComboBox
    Friend WithEvents chkCharRestriction As System.Windows.Forms.CheckBox
    Friend WithEvents txtNoOfChars As System.Windows.Forms.TextBox
    Friend WithEvents chkNumericOnly As System.Windows.Forms.CheckBox
    Friend WithEvents lblAmountPrefix As System.Windows.Forms.Label
    Friend WithEvents txtAmountPrefix As System.Windows.Forms.TextBox
    Friend WithEvents chkShowError As System.Windows.Forms.CheckBox
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
