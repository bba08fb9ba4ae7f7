' Declares the controls and working fields of a Windows Forms stock item form: date pickers,
' opening quantity text boxes, an opening location list, brand, discount, bulk quantity and second
' unit price inputs, plus public late-bound fields. The constructor builds the controls through
' InitializeComponent, and the Dispose override releases the form's component container before the
' base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStockItem
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dtpManDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtpExpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LinkMutipleStock As System.Windows.Forms.LinkLabel
    Friend WithEvents txtAltOpenQty As System.Windows.Forms.TextBox
    Friend WithEvents lblAltOpenQty As System.Windows.Forms.Label
    Friend WithEvents txtOpenQty As System.Windows.Forms.TextBox
    Friend WithEvents lblOpenQty As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents tabOpeningBalance As System.Windows.Forms.GroupBox
    Friend WithEvents cmbOpeningLocation As System.Windows.Forms.ComboBox
    Friend WithEvents chkRemove As System.Windows.Forms.CheckBox
    Friend WithEvents cmbBrand As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDiscountRate As System.Windows.Forms.TextBox
    Friend WithEvents lblDiscountRate As System.Windows.Forms.Label
    Friend WithEvents txtBulkQty As System.Windows.Forms.TextBox
    Friend WithEvents lblBulkQty As System.Windows.Forms.Label
    Friend WithEvents txtUnitPrice2 As System.Windows.Forms.TextBox
    Friend WithEvents lblUnitPrice2 As System.Windows.Forms.Label
    Friend WithEvents LinkExport As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Public, so code outside the form can supply or read this data set; dr is only reachable
    ''' inside the class.
    ''' </summary>
    Public ds As DataSet
    Dim dr As DataRow
    Dim MyLen As Integer
    ''' <summary>
    ''' Both i and MyPos are Object, because As Object covers every name in the list.
    ''' </summary>
    Dim i, MyPos As Object
    ''' <summary>
    ''' Every name in this list is Object, so each can hold a value of any type, and conversions and
    ''' comparisons on them are resolved at run time.
    ''' </summary>
    Public VarAction, descOld, UPCOld, UnitOld, AltUnitOld, BulkRetFactorOld, RemoveOld, ItemGroupOld, ItemSubGroupOld As Object
    Public ItemBrandOld As Object
    Public ReorderOld, DangerOld, ReserveOld, MaximumOld, DiscountRateOld, UnitPriceold, UnitPrice2old, BulkQtyold, AltUnitPriceOld, UnitCostPriceold, AltUnitCostPriceOld, ManDateOld, ExpDateOld As Object
    Public AddItem, RestrictModification, RetrGRNAuth, RetrCredtedby As Object

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Runs only on explicit disposal and only when the container exists, so Dispose is never
        ' called on Nothing.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always runs, so the base form releases its own resources even when there is no component
        ' container.
        MyBase.Dispose(disposing)
    End Sub

End Class
