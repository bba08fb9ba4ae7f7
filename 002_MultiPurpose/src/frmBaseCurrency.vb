''' <summary>
''' Lets the user choose the company's base currency from the currencies registered in Entries and
''' saves the choice to SystemParameters, with an audit record. On load the combo box is filled with
''' "Description = Code" items, and the item matching the parent form's current base currency is
''' preselected. Choosing an item sets CurrencyCode to the code part. Save inserts or updates the
''' BaseCurrency parameter, logs the change, commits, and copies the code and name back onto
''' frmParent. Queries run through connections and readers held on frmParent, opened just before a
''' query and closed after reading.
''' </summary>
Public Class frmBaseCurrency

    ''' <summary>
    ''' Untyped, so it holds an Object; it starts as the parent's base currency code and is replaced
    ''' only when the user commits a combo selection, so saving without a change writes the existing
    ''' code back.
    ''' </summary>
    Public CurrencyCode

    Private Function SqlText(ByVal Value As Object) As String
        ' Doubles single quotes so a value can sit inside an SQL string literal; for example,
        ' O'Brien becomes O''Brien.
        Return Replace(Convert.ToString(Value), "'", "''")
    End Function

    Private Sub frmBaseCurrency_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
            frmParent.DBIndex = 1
            DBCONN.Cx()

            ' The list must be filled before the preselection below, because that step matches
            ' against the items it adds.
            Call LoadList()
            CurrencyCode = frmParent.BaseCurrencyCode

            frmParent.Conn.Open()
            DBCONN.DBSelect("select * from Entries where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
                               "and EntryType='Currency' and EntryCode='" & SqlText(CurrencyCode) & "'")

            ' A matching entry lets the combo select the built "Description = Code" text; with no
            ' match, the raw code is only shown as text.
            If frmParent.display.Read = True Then
                cmbCurrency.SelectedItem = frmParent.display("Description") & " = " & frmParent.display("EntryCode")
            Else
                cmbCurrency.Text = CurrencyCode
            End If

            frmParent.Conn.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub LoadList()
        Dim LocalCount = 0
        frmParent.Conn.Open()
        DBCONN.DBSelect("select * from Entries where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
                           "and EntryType='Currency'")
        ' Counts rows as it adds them, so an empty currency list can be reported after the
        ' connection is closed.
        While frmParent.display.Read = True
            cmbCurrency.Items.Add(frmParent.display("Description") & " = " & frmParent.display("EntryCode"))
            LocalCount += 1
        End While
        frmParent.Conn.Close()
        If LocalCount = 0 Then
            MsgBox("There are no Currency Registered in the System, Please GOTO Entries Definitions under SYSTEM ADMIN to register Currencies")
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            frmParent.DBIndex = 1
            DBCONN.AudCx()
            frmParent.AudConn.Open()
            ' The transaction starts before the parameter write and audit call, and Commit comes
            ' only after both return without an exception.
            frmParent.AudTx = frmParent.AudConn.BeginTransaction
            DBCONN.DBAudTransactions()

            DBCONN.Cx2()
            Call UpdateParameter()

            Dim Action = "Updated Base Currency"
            Dim Description = ""
            ' Produces audit text such as "Currency Code=USD".
            Description = "Currency Code=" & CurrencyCode

            AutoVoucherNo.AuditTransaction("Base Currency", Action, Description)
            frmParent.AudTx.Commit()
            frmParent.AudConn.Close()

            MsgBox("Base Currency Updated Successfully", MsgBoxStyle.Information, Me.Text)

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            ' Rollback has its own handler, so a failure there is reported in a message box
            ' instead of escaping the click handler.
            Try
                frmParent.AudTx.Rollback()
            Catch exp As Exception
                MsgBox(exp.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End Try
    End Sub
    Private Sub UpdateParameter()
        frmParent.Conn2.Open()
        DBCONN.DBSelect2("select * from SystemParameters where CompanyCode='" & SqlText(frmParent.CoyCode) & "' " & _
                            "and ModuleName='System Admin' and FieldName='BaseCurrency'")
        ' With no BaseCurrency row yet, a complete row is inserted with fixed values for the other
        ' columns; otherwise only ParamValue changes.
        If frmParent.display2.Read = False Then
            DBCONN.DBAudTransQuery("insert into SystemParameters values('" & SqlText(frmParent.CoyCode) & "', " & _
                                                                            "'Currency Code','" & SqlText(CurrencyCode) & "','BaseCurrency','System Admin',1,'Select Value','ComboBox','N')")
        Else
            DBCONN.DBAudTransQuery("update SystemParameters set ParamValue='" & SqlText(CurrencyCode) & "' " & _
                                   "where CompanyCode='" & SqlText(frmParent.CoyCode) & "' and ModuleName='System Admin' and FieldName='BaseCurrency'")
        End If
        frmParent.Conn2.Close()
        ' Updates the parent's in-memory value so the rest of the program sees the new currency
        ' without reloading parameters.
        frmParent.BaseCurrencyCode = CurrencyCode
        ' Items read "Description = Code"; the name goes with the code, as login sets both.
        If cmbCurrency.SelectedItem IsNot Nothing Then frmParent.BaseCurrencyName = Trim(CStr(cmbCurrency.SelectedItem).Split("="c)(0))
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectedIndexChanged
    End Sub

    Private Sub cmbCurrency_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCurrency.SelectionChangeCommitted
        ' Items are built as "Description = Code", so the part after the last "=" is the code. For example,
        ' "US Dollar = USD" gives "USD" once trimmed.
        Dim SplitStr() As String = cmbCurrency.SelectedItem.Split("=")
        CurrencyCode = Trim(SplitStr(UBound(SplitStr)).ToString)
    End Sub
End Class
