' Declares the designer-managed half of the frmCustomers form. It holds the controls: a number
' text box with a lookup button, three tab pages of text boxes, combo boxes and date pickers, two
' date pickers with a display button feeding a seven-column grid, a progress bar, print and
' balance links, and a four-button toolbar. Next to the controls it keeps public DataSet and
' Object fields as state other code can read or write. The constructor builds the controls, and
' Dispose releases the component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCustomers
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control is declared WithEvents, so a method elsewhere in the class can bind to its
    ''' events with a Handles clause. Each field is Nothing until the constructor has run
    ''' InitializeComponent.
    ''' </summary>
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtCustomerNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The tab pages are named TabPage1, TabPage2 and TabPage4, with no TabPage3 among these
    ''' fields, so code that picks a tab should use the field and not a guessed index.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbLg As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbMaritalStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dtpdob As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbState As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNationality As System.Windows.Forms.ComboBox
    Friend WithEvents cmbsex As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents frmst_reg As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtotherName As System.Windows.Forms.TextBox
    Friend WithEvents txtfirst As System.Windows.Forms.TextBox
    Friend WithEvents txtsurname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtphone2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents txtHomeAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtTwitter As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtFacebook As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtBB As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmbReligion As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbRating As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cmbCurrency As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtOpeningBalance As System.Windows.Forms.TextBox
    Friend WithEvents lblOpeningBalance As System.Windows.Forms.Label
    Friend WithEvents txtCurBalance As System.Windows.Forms.TextBox
    Friend WithEvents lblCurBalance As System.Windows.Forms.Label
    Friend WithEvents txtOfficeAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtOtherInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents dtpStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dgvCustomer As System.Windows.Forms.DataGridView
    Friend WithEvents cmbSize As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbColour As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents dtpWedAnniversary As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' ToolBarButton raises no Click event of its own, so a click on tbrSave, tbrDelete, tbrClose
    ''' or tbrNew reaches code through the toolbar's ButtonClick event, where e.Button tells the
    ''' buttons apart.
    ''' </summary>
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents LinkPrint As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' These typed column fields let code name a grid column directly instead of looking it up by
    ''' index or header text.
    ''' </summary>
    Friend WithEvents clmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTransSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmQty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblCustomerName As System.Windows.Forms.Label
    Friend WithEvents cmbSubAcct2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cmbSubAcct1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents LinkCustomerBalances As System.Windows.Forms.LinkLabel
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtLoyaltyCode As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label

    ''' <summary>
    ''' A single As clause types both names, so ds and ds2 are both DataSet. Both stay Nothing until
    ''' something assigns them.
    ''' </summary>
    Public ds, ds2 As DataSet
    Dim dr As DataRow

    Public SubAcctDs As DataSet

    ''' <summary>
    ''' MyLen is an Integer, but i and MyPos share the trailing As Object. A loop counter kept in i
    ''' is therefore boxed, and arithmetic on it is resolved at run time.
    ''' </summary>
    Dim MyLen As Integer, i, MyPos As Object
    ''' <summary>
    ''' VarAction, prefix and the fields below are typed Object. Any value can be stored in them,
    ''' and member access or operators on them are late-bound, which compiles only with Option
    ''' Strict Off.
    ''' </summary>
    Public VarAction As Object
    Public prefix As Object

    Public TitleOld As Object
    Public surnameOld As Object
    Public firstOld As Object
    Public otherNameOld As Object
    Public dobOld As Object
    Public WedAnniversaryOld As Object
    Public OtherInfoOld As Object
    Public HomeaddressOld As Object
    Public OfficeaddressOld As Object
    Public phoneOld As Object
    Public phone2Old As Object
    Public EntriesDAT As Object
    Public EmailOld As Object
    Public Email2Old As Object
    Public FaxOld As Object
    Public BBOld As Object
    Public FacebookOld As Object
    Public TwitterOld As Object
    Public AddItem As Object
    Public AddItemCurrencyCode As Object
    Public TranSource As Object
    ''' <summary>
    ''' As in the declarations above, one As clause covers the whole list, so all four names here
    ''' are Object, and likewise on the next line.
    ''' </summary>
    Public ColourOld, SizeOld, RatingOld, CurrencyOld As Object
    Public SexOld, MaritalStatusOld, ReligionOld, NationalityOld, StateOld As Object
    Public LgOld As Object
    Public SubAcct1Old, SubAcct2Old As Object
    Public CategoryOld As Object
    Public LoyaltyCodeOld As Object

    Public RetrGRNAuth As Object
    Public RetrCredtedby As Object

    ''' <summary>
    ''' InitializeComponent runs first, so any code added to this constructor that touches a control
    ''' field must come after that call, or it will meet Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container can be Nothing when no component was registered with it, so it
        ' is disposed only when it exists and only on the explicit disposing path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form is told to dispose whether disposing is True or False. This lets it
        ' release its window resources on both the explicit path and the finalizer path.
        MyBase.Dispose(disposing)
    End Sub

End Class
