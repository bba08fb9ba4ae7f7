<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPictureDisplay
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPictureDisplay))
        Me.PicStocks = New System.Windows.Forms.PictureBox
        Me.lblItemName = New System.Windows.Forms.Label
        Me.lblItemPrice = New System.Windows.Forms.Label
        CType(Me.PicStocks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicStocks
        '
        Me.PicStocks.BackColor = System.Drawing.Color.Gray
        Me.PicStocks.Dock = System.Windows.Forms.DockStyle.Right
        Me.PicStocks.Image = CType(resources.GetObject("PicStocks.Image"), System.Drawing.Image)
        Me.PicStocks.Location = New System.Drawing.Point(299, 0)
        Me.PicStocks.Name = "PicStocks"
        Me.PicStocks.Size = New System.Drawing.Size(242, 234)
        Me.PicStocks.TabIndex = 132
        Me.PicStocks.TabStop = False
        '
        'lblItemName
        '
        Me.lblItemName.Location = New System.Drawing.Point(12, 9)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.Size = New System.Drawing.Size(281, 135)
        Me.lblItemName.TabIndex = 133
        Me.lblItemName.Text = "Label1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblItemPrice
        '
        Me.lblItemPrice.Location = New System.Drawing.Point(12, 155)
        Me.lblItemPrice.Name = "lblItemPrice"
        Me.lblItemPrice.Size = New System.Drawing.Size(281, 70)
        Me.lblItemPrice.TabIndex = 135
        Me.lblItemPrice.Text = "Label1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'frmPictureDisplay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(541, 234)
        Me.Controls.Add(Me.lblItemPrice)
        Me.Controls.Add(Me.lblItemName)
        Me.Controls.Add(Me.PicStocks)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPictureDisplay"
        Me.Text = "Display Item Details"
        CType(Me.PicStocks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicStocks As System.Windows.Forms.PictureBox
    Friend WithEvents lblItemName As System.Windows.Forms.Label
    Friend WithEvents lblItemPrice As System.Windows.Forms.Label
End Class
