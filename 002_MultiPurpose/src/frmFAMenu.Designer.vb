<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFAMenu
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
        Me.msMenu = New System.Windows.Forms.MenuStrip
        Me.mnSettings = New System.Windows.Forms.ToolStripMenuItem
        Me.mnAssetClass = New System.Windows.Forms.ToolStripMenuItem
        Me.mnParameters = New System.Windows.Forms.ToolStripMenuItem
        Me.mnClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnFixedAsset = New System.Windows.Forms.ToolStripMenuItem
        Me.mnAssetMgt = New System.Windows.Forms.ToolStripMenuItem
        Me.mnAssetComp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnTransactions = New System.Windows.Forms.ToolStripMenuItem
        Me.mAssetDisposal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnAssetRevaluation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnProcessing = New System.Windows.Forms.ToolStripMenuItem
        Me.mnRepostFA = New System.Windows.Forms.ToolStripMenuItem
        Me.mnReports = New System.Windows.Forms.ToolStripMenuItem
        Me.mnDepreciationSchedule = New System.Windows.Forms.ToolStripMenuItem
        Me.mnFASummaryList = New System.Windows.Forms.ToolStripMenuItem
        Me.msMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMenu
        '
        Me.msMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSettings, Me.mnFixedAsset, Me.mnTransactions, Me.mnProcessing, Me.mnReports})
        Me.msMenu.Location = New System.Drawing.Point(0, 0)
        Me.msMenu.Name = "msMenu"
        Me.msMenu.Size = New System.Drawing.Size(778, 24)
        Me.msMenu.TabIndex = 13
        Me.msMenu.Text = "MenuStrip2"
        '
        'mnSettings
        '
        Me.mnSettings.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnAssetClass, Me.mnParameters, Me.mnClose})
        Me.mnSettings.Name = "mnSettings"
        Me.mnSettings.Size = New System.Drawing.Size(61, 20)
        Me.mnSettings.Text = "Settings"
        '
        'mnAssetClass
        '
        Me.mnAssetClass.Name = "mnAssetClass"
        Me.mnAssetClass.Size = New System.Drawing.Size(206, 22)
        Me.mnAssetClass.Text = "Asset Class Management"
        '
        'mnParameters
        '
        Me.mnParameters.Name = "mnParameters"
        Me.mnParameters.Size = New System.Drawing.Size(206, 22)
        Me.mnParameters.Text = "Asset Parameters"
        '
        'mnClose
        '
        Me.mnClose.Name = "mnClose"
        Me.mnClose.Size = New System.Drawing.Size(206, 22)
        Me.mnClose.Text = "Close Fixed Asset"
        '
        'mnFixedAsset
        '
        Me.mnFixedAsset.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnAssetMgt, Me.mnAssetComp})
        Me.mnFixedAsset.Name = "mnFixedAsset"
        Me.mnFixedAsset.Size = New System.Drawing.Size(77, 20)
        Me.mnFixedAsset.Text = "Fixed Asset"
        '
        'mnAssetMgt
        '
        Me.mnAssetMgt.Name = "mnAssetMgt"
        Me.mnAssetMgt.Size = New System.Drawing.Size(204, 22)
        Me.mnAssetMgt.Text = "Asset Management"
        '
        'mnAssetComp
        '
        Me.mnAssetComp.Name = "mnAssetComp"
        Me.mnAssetComp.Size = New System.Drawing.Size(204, 22)
        Me.mnAssetComp.Text = "Fixed Asset Components"
        '
        'mnTransactions
        '
        Me.mnTransactions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mAssetDisposal, Me.mnAssetRevaluation})
        Me.mnTransactions.Name = "mnTransactions"
        Me.mnTransactions.Size = New System.Drawing.Size(85, 20)
        Me.mnTransactions.Text = "Transactions"
        '
        'mAssetDisposal
        '
        Me.mAssetDisposal.Name = "mAssetDisposal"
        Me.mAssetDisposal.Size = New System.Drawing.Size(167, 22)
        Me.mAssetDisposal.Text = "Asset Disposal"
        '
        'mnAssetRevaluation
        '
        Me.mnAssetRevaluation.Name = "mnAssetRevaluation"
        Me.mnAssetRevaluation.Size = New System.Drawing.Size(167, 22)
        Me.mnAssetRevaluation.Text = "Asset Revaluation"
        '
        'mnProcessing
        '
        Me.mnProcessing.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.mnProcessing.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnRepostFA})
        Me.mnProcessing.Name = "mnProcessing"
        Me.mnProcessing.Size = New System.Drawing.Size(76, 20)
        Me.mnProcessing.Text = "Processing"
        '
        'mnRepostFA
        '
        Me.mnRepostFA.Name = "mnRepostFA"
        Me.mnRepostFA.Size = New System.Drawing.Size(222, 22)
        Me.mnRepostFA.Text = "Repost Fixed Asset Postiings"
        '
        'mnReports
        '
        Me.mnReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnDepreciationSchedule, Me.mnFASummaryList})
        Me.mnReports.Name = "mnReports"
        Me.mnReports.Size = New System.Drawing.Size(59, 20)
        Me.mnReports.Text = "Reports"
        '
        'mnDepreciationSchedule
        '
        Me.mnDepreciationSchedule.Name = "mnDepreciationSchedule"
        Me.mnDepreciationSchedule.Size = New System.Drawing.Size(207, 22)
        Me.mnDepreciationSchedule.Text = "Depreciation Schedule"
        '
        'mnFASummaryList
        '
        Me.mnFASummaryList.Name = "mnFASummaryList"
        Me.mnFASummaryList.Size = New System.Drawing.Size(207, 22)
        Me.mnFASummaryList.Text = "Fixed Asset Summary List"
        '
        'frmFAMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 281)
        Me.Controls.Add(Me.msMenu)
        Me.Name = "frmFAMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fixed Asset Management Menu"
        Me.msMenu.ResumeLayout(False)
        Me.msMenu.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents msMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFixedAsset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAssetMgt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAssetComp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnTransactions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mAssetDisposal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAssetRevaluation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnProcessing As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRepostFA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDepreciationSchedule As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFASummaryList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnAssetClass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnParameters As System.Windows.Forms.ToolStripMenuItem
End Class
