' Holds public ArrayList collections that any code with the form can fill and read, builds the
' designer controls when constructed, and frees the designer's components on disposal.
Partial Public Class frmParent
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Public Words As New ArrayList
    ''' <summary>
    ''' Each list starts empty, and nothing here keeps the lists the same length.
    ''' </summary>
    Public ArrDesc As New ArrayList
    Public ArrValue As New ArrayList
    Public ArrFieldName As New ArrayList
    Public ArrGrpIndNo As New ArrayList
    Public ArrGroupName As New ArrayList
    Public ArrControlType As New ArrayList
    Public ArrNumericCheck As New ArrayList
    Public ArrModuleName As New ArrayList

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are freed only on an explicit Dispose, and only if the container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
