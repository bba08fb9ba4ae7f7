' Declares the controls and form-level working state of a Windows Forms window for member records,
' together with its constructor and its disposal. The controls are spread over tabs: text boxes,
' combo boxes and date pickers for personal and contact details, a picture box with a file dialog,
' two list views with their own buttons, a toolbar, and two date-ranged grids with progress bars.
' Every control is a Friend WithEvents field, so Handles clauses in this partial class can bind to
' it and code in the same assembly can reach it. The constructor must run InitializeComponent
' before any of these fields is used, because until then they are all Nothing.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmmembers
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents is what lets a Handles clause bind to these controls. Assigning a new control to
    ''' one of these fields moves its handlers to that control, and setting the field to Nothing
    ''' detaches them.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents btnLookup As System.Windows.Forms.Button
    Friend WithEvents txtMemberNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtotherName As System.Windows.Forms.TextBox
    Friend WithEvents txtfirst As System.Windows.Forms.TextBox
    Friend WithEvents txtsurname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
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
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbLg As System.Windows.Forms.ComboBox
    Friend WithEvents PicMembers As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lvwGroup As System.Windows.Forms.ListView
    Friend WithEvents clmGroupCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnGroup As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lblsub As System.Windows.Forms.Label
    Friend WithEvents lvwDept As System.Windows.Forms.ListView
    Friend WithEvents clmDeptCode As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnDept As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents txtaddress As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbDept As System.Windows.Forms.ComboBox
    Friend WithEvents cmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents txtphone2 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtEmail2 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents clmGroupDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmDeptDesc As System.Windows.Forms.ColumnHeader
    Friend WithEvents fdimage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dtpMembershipDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbBornAgain As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents tbrButtons As System.Windows.Forms.ToolBar
    Friend WithEvents tbrSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrDelete As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrClose As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbrNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents btnActivityDisplay As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents dtpActEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents dtpActStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgvActivities As System.Windows.Forms.DataGridView
    Friend WithEvents clmActDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmActType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnFinDisplay As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents dtpFinEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents dtpFinStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dgvFinStatement As System.Windows.Forms.DataGridView
    Friend WithEvents clmDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmVoucherNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmTransSource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDebit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmCredit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmBalance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txtCurBalance As System.Windows.Forms.TextBox
    Friend WithEvents lblCurBalance As System.Windows.Forms.Label

    ''' <summary>
    ''' These are form-level scratch fields, not locals, so their values persist between calls. A
    ''' method that reads one without setting it first sees whatever value the last user left
    ''' behind.
    ''' </summary>
    Dim i As Integer
    Dim j As Integer
    Dim li As ListViewItem
    Dim item As ListViewItem
    Dim dr As DataRow
    ''' <summary>
    ''' Neither name has an As clause, so both are Object and are used through late binding. That
    ''' only compiles with Option Strict Off.
    ''' </summary>
    Public VarAction, Memberfix
    ''' <summary>
    ''' None of these eighteen names has an As clause, so each is Object and starts as Nothing. Any
    ''' comparison against current control values has to allow for Nothing until something is
    ''' assigned.
    ''' </summary>
    Public TitleOld, surnameOld, firstOld, otherNameOld, dobOld, addressOld, phoneOld, phone2Old, EmailOld, Email2Old, FaxOld, MembershipDateOld, SexOld, MaritalStatusOld, NationalityOld, StateOld, LgOld, BornAgainOld
    ''' <summary>
    ''' As New with two names gives each name its own ArrayList, created when the form instance is
    ''' built. ArrGroup and ArrDept therefore never share contents and are never Nothing unless they
    ''' are reassigned.
    ''' </summary>
    Public ArrGroup, ArrDept As New ArrayList

    ''' <summary>
    ''' InitializeComponent creates and lays out every control declared above. Code placed after
    ''' this call may use them, but code placed before it would find them Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call and False during finalization, so
        ' the component container is released only in the first case. components stays Nothing
        ' when the designer added no component that needs it, which is why it is checked.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs last and in both cases. It releases the form's window handle and its
        ' child controls after the component container has been disposed.
        MyBase.Dispose(disposing)
    End Sub

End Class
