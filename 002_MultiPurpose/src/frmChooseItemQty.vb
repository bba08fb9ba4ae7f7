''' <summary>
''' Asks the quantity of a merchandise item on frmSales, in whole units (UnitOfMeasure) and loose
''' alternate units (AltUnitOfMeasure, BulkRetFact of them in a unit), with the two selling prices
''' it may change. The caller sets ItemCode, the units, BulkRetFact, UnitPrice, AltUnitPrice and
''' txtStockDesc before ShowDialog and reads UnitQty, AltUnitQty, the prices, ScreenQty and
''' ScreenPrice after it; a cancel leaves both quantities 0.
''' </summary>
Public Class frmChooseItemQty
    Public ItemCode, UnitOfMeasure, AltUnitOfMeasure, BulkRetFact As Object
    Public UnitPrice, AltUnitPrice As Object
    Public ScreenQty, ScreenPrice, UnitQty, AltUnitQty As Object

    ''' <summary>
    ''' The dialog is hidden, not disposed, between uses, so it is set up each time it shows.
    ''' </summary>
    Private Sub frmChooseItemQty_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        UnitQty = 0 : AltUnitQty = 0
        ScreenQty = "" : ScreenPrice = ""
        Dim HasUnit As Boolean = UnitOfMeasure & "" <> ""
        Dim HasAltUnit As Boolean = AltUnitOfMeasure & "" <> ""
        lblUnitQty.Text = IIf(HasUnit, "Qty (" & UnitOfMeasure & ")", "Amount")
        lblAltUnitQty.Text = "Qty (" & AltUnitOfMeasure & ")"
        txtUnitQty.Visible = HasUnit
        txtUnitQty.Text = IIf(HasUnit, "1", "0")
        txtUnitPrice.Text = Format(Val(UnitPrice & ""), "Standard")
        lblAltUnitQty.Visible = HasAltUnit : txtAltUnitQty.Visible = HasAltUnit
        lblAltUnitPrice.Visible = HasAltUnit : txtAltUnitPrice.Visible = HasAltUnit
        txtAltUnitQty.Text = "0"
        txtAltUnitPrice.Text = Format(Val(AltUnitPrice & ""), "Standard")
        lblBulk.Text = IIf(HasAltUnit, "1 " & UnitOfMeasure & " = " & BulkRetFact & " " & AltUnitOfMeasure, "")
        If HasUnit Then txtUnitQty.Focus() Else txtUnitPrice.Focus()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        For Each Box As TextBox In New TextBox() {txtUnitQty, txtUnitPrice, txtAltUnitQty, txtAltUnitPrice}
            If Box.Visible And Not IsNumeric(Box.Text) Then
                MsgBox("Quantities and prices must be numeric", MsgBoxStyle.Information, Me.Text)
                Box.Focus()
                Exit Sub
            End If
            If Box.Visible AndAlso CDbl(Box.Text) < 0 Then
                MsgBox("Quantities and prices must not be less than zero", MsgBoxStyle.Information, Me.Text)
                Box.Focus()
                Exit Sub
            End If
        Next
        UnitQty = CInt(Val(txtUnitQty.Text))
        AltUnitQty = IIf(txtAltUnitQty.Visible, CInt(Val(txtAltUnitQty.Text)), 0)
        If UnitOfMeasure & "" <> "" And UnitQty = 0 And AltUnitQty = 0 Then
            MsgBox("Quantity must be greater than zero", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        UnitPrice = CDbl(txtUnitPrice.Text)
        AltUnitPrice = IIf(txtAltUnitPrice.Visible, CDbl(Val(Replace(txtAltUnitPrice.Text, ",", ""))), 0)
        ScreenQty = QtyText(UnitQty, AltUnitQty, UnitOfMeasure, AltUnitOfMeasure)
        ScreenPrice = Format(UnitPrice, "Standard")
        If AltUnitQty > 0 Then ScreenPrice = ScreenPrice & " / " & Format(AltUnitPrice, "Standard")
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        UnitQty = 0 : AltUnitQty = 0
        Me.Close()
    End Sub

    ''' <summary>
    ''' The quantity as the sales grid shows it: 2 and 5 in "Box" and "Pc" give "2 Box, 5 Pc".
    ''' </summary>
    Public Shared Function QtyText(ByVal UnitQty As Object, ByVal AltUnitQty As Object, ByVal Unit As Object, ByVal AltUnit As Object) As String
        Dim Text As String = ""
        If Val(UnitQty & "") > 0 Then Text = UnitQty & " " & Unit
        If Val(AltUnitQty & "") > 0 Then
            If Text <> "" Then Text = Text & ", "
            Text = Text & AltUnitQty & " " & AltUnit
        End If
        Return Text
    End Function
End Class
