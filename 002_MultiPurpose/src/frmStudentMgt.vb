' Sets up one part of a form class: the constructor records the form's size and then runs designer
' setup, Dispose releases designer components, and the fields declared here are shared by the rest
' of the class.
Imports System.Windows.Forms.DataGridView
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStudentMgt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim i As Integer, j As Integer
    Dim dr As DataRow

    ''' <summary>
    ''' In VB.NET every name in a comma list takes the closing As Object type, so each of these
    ''' fields can hold any value, including DBNull.
    ''' </summary>
    Public ParentIDOld, TitleOld, surnameOld, surnameOld2, firstOld, firstOld2, otherNameOld, otherNameOld2 As Object
    Public HomeaddressOld, OfficeaddressOld, phoneOld, phone2Old, EmailOld, Email2Old, FaxOld, BBOld, FacebookOld, TwitterOld As Object
    Public dobOld, RegDateOld, PreviousSchool1Old, PreviousSchool2Old, SexOld, DisabilityOld, MaritalStatusOld As Object
    Public ClassOld, SubClassOld, ReligionOld, NationalityOld, Nationality2Old, StateOld, State2Old, LgOld, Lg2Old As Object

    Public VarStudentNo, FinancialDisplay As Object
    Private CW, CH As Integer

    Public Sub New()

        MyBase.New()

        ' Read before InitializeComponent, so these are the size the form has before designer
        ' settings are applied.
        CW = Me.Width
        CH = Me.Height

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call releases components, and the base class is disposed in
        ' either case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
