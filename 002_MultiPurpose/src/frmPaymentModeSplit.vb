''' <summary>
''' Lets the user divide the POS net sales value between two payment modes given in PaymentMode as
''' "mode1/mode2", and returns the split through frmPOSQuickEntry.PaymentModeSplitStr. Load clears
''' that string, the LostFocus handlers keep the two amounts summing to the total, and Submit checks
''' the sum before storing "amount1=amount2".
''' </summary>
Public Class frmPaymentModeSplit
    Public PaymentMode As String

    Private Sub frmPaymentModeSplit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Cleared first, so closing without a valid submit leaves the caller an empty split.
            frmPOSQuickEntry.PaymentModeSplitStr = ""
            lblTotalAmount.Text = frmPOSQuickEntry.txtNetSalesValue.Text
            ' PaymentMode needs at least two "/"-separated parts; with one, PMS(1) throws and the
            ' catch shows the message.
            Dim PMS() = PaymentMode.Split("/")
            Dim mode1 As String = Trim(PMS(0).ToString)
            Dim mode2 As String = Trim(PMS(1).ToString)
            lblMode1.Text = mode1 & " Amount"
            lblMode2.Text = mode2 & " Amount"
        Catch ex As Exception
            MsgBox(ex.Message, 64, Me.Text)
        End Try
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        Try
            If IsNumeric(txtMode1.Text) = False Then MsgBox(lblMode1.Text & " amount must be numeric", 64, Me.Text) : Exit Sub
            If IsNumeric(txtMode2.Text) = False Then MsgBox(lblMode2.Text & " amount must be numeric", 64, Me.Text) : Exit Sub
            ' Exact decimal match: with total 100, amounts 30 and 70 pass and store "30=70"; 30
            ' and 60 are rejected.
            If CDec(lblTotalAmount.Text) <> CDec(txtMode1.Text) + CDec(txtMode2.Text) Then MsgBox("Payment analysis must be equal to Total Amount", 64, Me.Text) : Exit Sub
            frmPOSQuickEntry.PaymentModeSplitStr = txtMode1.Text & "=" & txtMode2.Text
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message, 64, Me.Text)
        End Try

    End Sub

    Private Sub txtMode1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMode1.LostFocus
        If IsNumeric(txtMode1.Text) = False Then MsgBox(lblMode1.Text & " must be numeric", 64, Me.Text) : Exit Sub
        ' Puts the remainder in the other box by implicit text-to-number conversion: total 100
        ' with 30 entered gives 70.
        txtMode2.Text = lblTotalAmount.Text - txtMode1.Text
    End Sub

    Private Sub txtMode1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMode1.TextChanged

    End Sub

    Private Sub txtMode2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMode2.LostFocus
        If IsNumeric(txtMode2.Text) = False Then MsgBox(lblMode2.Text & " must be numeric", 64, Me.Text) : Exit Sub
        txtMode1.Text = lblTotalAmount.Text - txtMode2.Text
    End Sub

    Private Sub txtMode2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMode2.TextChanged

    End Sub
End Class
