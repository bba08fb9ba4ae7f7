<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuthorisation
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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Payments")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Journal Vouchers")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Goods Received Note")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Take")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Item")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Goods Dispatch Note")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Invoice")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Receipt")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Customer")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("GL Account")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bank")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cash")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Issue")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Transfer")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vendor")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Supplier Invoice")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Debit / Credit Note")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cash Lodgement")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Order")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Staff")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fixed Asset")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Asset Component")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Authorisations", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9, TreeNode10, TreeNode11, TreeNode12, TreeNode13, TreeNode14, TreeNode15, TreeNode16, TreeNode17, TreeNode18, TreeNode19, TreeNode20, TreeNode21, TreeNode22})
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(341, 13)
        Me.Label1.TabIndex = 172
        Me.Label1.Text = "Select Transactions That Must Pass Through Authorisation"
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(269, 111)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(75, 57)
        Me.btnUpdate.TabIndex = 173
        Me.btnUpdate.Text = "UPDATE"
        Me.btnUpdate.UseVisualStyleBackColor = True
        '
        'TreeView1
        '
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.Location = New System.Drawing.Point(12, 70)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "Payments"
        TreeNode1.Text = "Payments"
        TreeNode2.Name = "Journal Vouchers"
        TreeNode2.Text = "Journal Vouchers"
        TreeNode3.Name = "Goods Received Note"
        TreeNode3.Text = "Goods Received Note"
        TreeNode4.Name = "Stock Take"
        TreeNode4.Text = "Stock Take"
        TreeNode5.Name = "Stock Item"
        TreeNode5.Text = "Stock Item"
        TreeNode6.Name = "Goods Dispatch Note"
        TreeNode6.Text = "Goods Dispatch Note"
        TreeNode7.Name = "Invoice"
        TreeNode7.Text = "Invoice"
        TreeNode8.Name = "Receipt"
        TreeNode8.Text = "Receipt"
        TreeNode9.Name = "Customer"
        TreeNode9.Text = "Customer"
        TreeNode10.Name = "GL Account"
        TreeNode10.Text = "GL Account"
        TreeNode11.Name = "Bank"
        TreeNode11.Text = "Bank"
        TreeNode12.Name = "Cash"
        TreeNode12.Text = "Cash"
        TreeNode13.Name = "Stock Issue"
        TreeNode13.Text = "Stock Issue"
        TreeNode14.Name = "Stock Transfer"
        TreeNode14.Text = "Stock Transfer"
        TreeNode15.Name = "Vendor"
        TreeNode15.Text = "Vendor"
        TreeNode16.Name = "Supplier Invoice"
        TreeNode16.Text = "Supplier Invoice"
        TreeNode17.Name = "Debit / Credit Note"
        TreeNode17.Text = "Debit / Credit Note"
        TreeNode18.Name = "Cash Lodgement"
        TreeNode18.Text = "Cash Lodgement"
        TreeNode19.Name = "Purchase Order"
        TreeNode19.Text = "Purchase Order"
        TreeNode20.Name = "Staff"
        TreeNode20.Text = "Staff"
        TreeNode21.Name = "Fixed Asset"
        TreeNode21.Text = "Fixed Asset"
        TreeNode22.Name = "Asset Component"
        TreeNode22.Text = "Asset Component"
        TreeNode23.Name = "Authorisations"
        TreeNode23.Text = "Authorisations"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode23})
        Me.TreeView1.Size = New System.Drawing.Size(251, 168)
        Me.TreeView1.TabIndex = 174
        '
        'frmAuthorisation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(354, 250)
        Me.Controls.Add(Me.TreeView1)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.Name = "frmAuthorisation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Process Authorisation Setup"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
End Class
