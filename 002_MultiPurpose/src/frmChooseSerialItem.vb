''' <summary>
''' Partial class; the designer file sets its size, centring and disposal.
''' Chosen on frmSales for a "Serialised" stock item: the serial number of each unit sold is
''' entered, one a line, and OK puts that many units at the unit price on the current sales line.
''' The serial numbers stay in SerialNumbers and on the line's quantity text.
''' </summary>
Public Class frmChooseSerialItem
    Public SerialNumbers As New List(Of String)
    Dim UnitOfMeasure As Object = ""
    Dim BulkRetFact As Object = 1

    ''' <summary>
    ''' The dialog is hidden, not disposed, between uses, so it is set up each time it shows from
    ''' the stock item on frmSales' current line.
    ''' </summary>
    Private Sub frmChooseSerialItem_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        Try
            SerialNumbers.Clear()
            dgvSerials.Rows.Clear()
            txtStockDesc.Text = "" : txtUnitPrice.Text = Format(0, "Standard")
            UnitOfMeasure = "" : BulkRetFact = 1
            Dim ItemCode As Object = frmSales.dgvSales.CurrentRow.Cells("clmStockItem").Value & ""
            Dim Items() As DataRow = frmParent.StockItemDs.Tables(0).Select("ItemCode='" & Replace(ItemCode, "'", "''") & "'")
            If Items.GetUpperBound(0) >= 0 Then
                txtStockDesc.Text = Items(0)("StockDesc") & ""
                txtUnitPrice.Text = Format(Val(Items(0)("UnitPrice") & ""), "Standard")
                UnitOfMeasure = Items(0)("UnitOfMeasure") & ""
                If Val(Items(0)("BulkRetFactor") & "") > 0 Then BulkRetFact = Items(0)("BulkRetFactor")
            End If
            dgvSerials.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        dgvSerials.EndEdit()
        If Not IsNumeric(txtUnitPrice.Text) Then
            MsgBox("Unit Price must be numeric", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        SerialNumbers.Clear()
        For Each Row As DataGridViewRow In dgvSerials.Rows
            Dim Serial As String = (Row.Cells("clmSerialNo").Value & "").Trim()
            If Serial = "" Then Continue For
            If SerialNumbers.Contains(Serial) Then
                MsgBox("Serial Number-> " & Serial & " is entered twice", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            SerialNumbers.Add(Serial)
        Next
        If SerialNumbers.Count = 0 Then
            MsgBox("Enter the serial number of each unit sold", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim Price As Double = CDbl(txtUnitPrice.Text)
        With frmSales.dgvSales.CurrentRow
            .Cells("clmQty").Value = SerialNumbers.Count & " " & UnitOfMeasure & " (" & String.Join(", ", SerialNumbers.ToArray()) & ")"
            .Cells("clmPrice").Value = Format(Price, "Standard")
            .Cells("clmUnitQty").Value = SerialNumbers.Count
            .Cells("clmAltUnitQty").Value = 0
            .Cells("clmUnitSellPrice").Value = Price
            .Cells("clmAltUnitSellPrice").Value = 0
            .Cells("clmBulkRetFact").Value = BulkRetFact
            .Cells("clmTotal").Value = Format(SerialNumbers.Count * Price, "Standard")
        End With
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
