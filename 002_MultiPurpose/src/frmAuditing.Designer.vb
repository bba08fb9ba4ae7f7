<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuditing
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgvAudit = New System.Windows.Forms.DataGridView()
        Me.clmOpDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmUserId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmTransSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSysName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmShortDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmMemo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpEndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.dgvAudit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvAudit
        '
        Me.dgvAudit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvAudit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAudit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmOpDate, Me.clmUserId, Me.clmTransSource, Me.clmSysName, Me.clmShortDesc, Me.clmMemo})
        Me.dgvAudit.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvAudit.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgvAudit.Location = New System.Drawing.Point(12, 95)
        Me.dgvAudit.Name = "dgvAudit"
        Me.dgvAudit.Size = New System.Drawing.Size(814, 365)
        Me.dgvAudit.TabIndex = 207
        '
        'clmOpDate
        '
        Me.clmOpDate.DataPropertyName = "OpDate"
        Me.clmOpDate.HeaderText = "Operation Date / Time"
        Me.clmOpDate.Name = "clmOpDate"
        Me.clmOpDate.ReadOnly = True
        Me.clmOpDate.Width = 96
        '
        'clmUserId
        '
        Me.clmUserId.DataPropertyName = "UserId"
        Me.clmUserId.HeaderText = "User Id"
        Me.clmUserId.Name = "clmUserId"
        Me.clmUserId.ReadOnly = True
        Me.clmUserId.Width = 61
        '
        'clmTransSource
        '
        Me.clmTransSource.DataPropertyName = "TransSource"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.clmTransSource.DefaultCellStyle = DataGridViewCellStyle3
        Me.clmTransSource.HeaderText = "Trans Source"
        Me.clmTransSource.Name = "clmTransSource"
        Me.clmTransSource.ReadOnly = True
        Me.clmTransSource.Width = 88
        '
        'clmSysName
        '
        Me.clmSysName.DataPropertyName = "SystemName"
        Me.clmSysName.HeaderText = "System Name"
        Me.clmSysName.Name = "clmSysName"
        Me.clmSysName.ReadOnly = True
        Me.clmSysName.Width = 89
        '
        'clmShortDesc
        '
        Me.clmShortDesc.DataPropertyName = "OpMode"
        Me.clmShortDesc.HeaderText = "Description"
        Me.clmShortDesc.Name = "clmShortDesc"
        Me.clmShortDesc.ReadOnly = True
        Me.clmShortDesc.Width = 85
        '
        'clmMemo
        '
        Me.clmMemo.DataPropertyName = "TransMemo"
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmMemo.DefaultCellStyle = DataGridViewCellStyle4
        Me.clmMemo.HeaderText = "Memo"
        Me.clmMemo.Name = "clmMemo"
        Me.clmMemo.ReadOnly = True
        Me.clmMemo.Width = 61
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 211
        Me.Label3.Text = "TO"
        '
        'dtpEndDate
        '
        Me.dtpEndDate.Location = New System.Drawing.Point(97, 41)
        Me.dtpEndDate.Name = "dtpEndDate"
        Me.dtpEndDate.Size = New System.Drawing.Size(198, 20)
        Me.dtpEndDate.TabIndex = 210
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = "FROM"
        '
        'dtpStartDate
        '
        Me.dtpStartDate.Location = New System.Drawing.Point(97, 15)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.dtpStartDate.Size = New System.Drawing.Size(198, 20)
        Me.dtpStartDate.TabIndex = 208
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(310, 21)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(83, 38)
        Me.btnSearch.TabIndex = 213
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(399, 21)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(68, 38)
        Me.btnClose.TabIndex = 212
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(97, 67)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(198, 20)
        Me.txtMemo.TabIndex = 214
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 215
        Me.Label2.Text = "Memo Includes"
        '
        'frmAuditing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(829, 472)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.dtpEndDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.dgvAudit)
        Me.Name = "frmAuditing"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Audit Trail of Flex+ ERP Business Solution"
        CType(Me.dgvAudit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvAudit As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents clmOpDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmUserId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTransSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSysName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmShortDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmMemo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
