' Authorises a goods-received voucher by copying its pending rows from GoodsReceived2 into
' GoodsReceived and handing its stock lines to the stock posting routine. The stock-posting and
' audit connections each begin a transaction first. A separate select connection reads the pending
' rows while the inserts run through the posting query call. Detail lines are also gathered into a
' GRN table in InitialisePostings.ds, and InitialisePostings.GRN is then called with the voucher
' and posting date. Only when that call leaves ErrorInd other than "Y" are the pending rows
' deleted and both transactions committed.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports System.Data.OleDb

Partial Public Class frmAuthorisationTrans
    Inherits System.Windows.Forms.Form

#Region "Posting Modules"
    ''' <summary>
    ''' ErrorInd is ByRef, so the caller gets back the indicator that InitialisePostings.GRN sets. A
    ''' value of "Y" means posting failed and this method reached no commit.
    ''' </summary>
    Private Sub AuthoriseGRN(ByVal VoucherNumber As String, ByRef ErrorInd As String)
        Dim SDate, ErrTx As Object
        Dim GRN As DataTable
        Dim GRNRow As DataRow

        ' Defaults the posting date to today. A header row (SerialNo 0) replaces it with that
        ' voucher's TransDate, so a voucher without a header posts with today's date.
        SDate = Format(Now, "dd/MMM/yyyy")
        ' A fresh DataSet replaces any earlier one on InitialisePostings. Its GRN table, with
        ' columns mirroring the detail fields copied below, stays there for the posting call.
        InitialisePostings.ds = New DataSet
        InitialisePostings.ds.Tables.Clear()
        GRN = New DataTable("GRN")
        GRN.Columns.Add("SN")
        GRN.Columns.Add("StockItem")
        GRN.Columns.Add("ItemLocation")
        GRN.Columns.Add("ItemQty")
        GRN.Columns.Add("ItemAmount")
        GRN.Columns.Add("BulkRetFact")
        InitialisePostings.ds.Tables.Add(GRN)

        '*************************************************************************************************************
        '**********************Setup StockPosting DB Connection and begin transaction********************************
        '*************************************************************************************************************
        frmParent.DBIndex = 3
        DBCONN.StockPostCx()

        frmParent.StockPostConn.Open()
        ' The posting transaction begins before any insert is issued, and its commit is reached
        ' only on the successful-posting branch.
        frmParent.StockTx = frmParent.StockPostConn.BeginTransaction
        DBCONN.DBStockPostTransactions()

        '***********************************************************************************************************
        '**********************Settup AUDIT DB Connection and begin transaction*************************************
        '***********************************************************************************************************
        frmParent.DBIndex = 1
        DBCONN.AudCx()

        frmParent.AudConn.Open()
        frmParent.AudTx = frmParent.AudConn.BeginTransaction
        DBCONN.DBAudTransactions()

        '*********************************************************************************************************
        '**********************Setup StockPosting DB Connection for SELECT operations*****************************
        '*********************************************************************************************************
        frmParent.DBIndex = 3
        DBCONN.StockSelectCx()

        ' Reads use a connection separate from the transactional ones, and it is closed once every
        ' row has been consumed.
        frmParent.StockSelectConn.Open()
        ' Single quotes in the voucher are doubled so the SQL literal stays intact, e.g. A'1
        ' becomes A''1. Ordering by SerialNo brings header row 0 first, so SDate is set before any
        ' detail row is read.
        DBCONN.DBStockPostSelect("select * from GoodsReceived2 where CompanyCode='" & frmParent.CoyCode & "' " & _
                                                            "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & VoucherNumber.Replace("'", "''") & "' order by SerialNo asc")

        While frmParent.StockPostdisplay.Read

            ' SerialNo 0 marks the header row, which is stored with the current UID in Authorise;
            ' other serials are stock lines. A voucher with serials 0, 1 and 2 gives one header
            ' insert, two detail inserts and two GRN rows.
            If frmParent.StockPostdisplay("SerialNo") = 0 Then
                SDate = Format(frmParent.StockPostdisplay("TransDate"), "dd/MMM/yyyy")
                DBCONN.DBStockPostTransQuery("insert into GoodsReceived(CompanyCode,AcctYear,VoucherNumber,SerialNo,TransDate, ItemDesc,Authorise,Credtedby,IncludeCost) values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & SqlText(frmParent.StockPostdisplay("VoucherNumber")) & "','0','" & SDate & "', " & "'" & SqlText(frmParent.StockPostdisplay("ItemDesc")) & "','" & frmParent.UID & "', " & "'" & SqlText(frmParent.StockPostdisplay("Credtedby")) & "','" & SqlText(frmParent.StockPostdisplay("IncludeCost")) & "')")
            Else
                DBCONN.DBStockPostTransQuery("insert into GoodsReceived(CompanyCode,AcctYear,VoucherNumber,SerialNo,StockLocations, StockItem,ItemQty,ItemAmount,BulkRetFact,IncludeCost,UnitofMeasureConverted) values('" & frmParent.CoyCode & "','" & frmParent.AcctYear & "', " & "'" & SqlText(frmParent.StockPostdisplay("VoucherNumber")) & "','" & SqlText(frmParent.StockPostdisplay("SerialNo")) & "', " & "'" & SqlText(frmParent.StockPostdisplay("StockLocations")) & "','" & SqlText(frmParent.StockPostdisplay("StockItem")) & "', " & "'" & SqlText(frmParent.StockPostdisplay("ItemQty")) & "','" & SqlText(frmParent.StockPostdisplay("ItemAmount")) & "', " & "'" & SqlText(frmParent.StockPostdisplay("BulkRetFact")) & "','" & SqlText(frmParent.StockPostdisplay("IncludeCost")) & "', " & "'" & SqlText(frmParent.StockPostdisplay("UnitofMeasureConverted")) & "')")

                ' Each detail line is also queued in the GRN table so the posting call can work
                ' from the same quantities, amounts and locations that were inserted.
                GRNRow = InitialisePostings.ds.Tables("GRN").Rows.Add
                GRNRow("SN") = frmParent.StockPostdisplay("SerialNo")
                GRNRow("StockItem") = frmParent.StockPostdisplay("StockItem")
                GRNRow("ItemLocation") = frmParent.StockPostdisplay("StockLocations")
                GRNRow("ItemQty") = frmParent.StockPostdisplay("ItemQty")
                GRNRow("ItemAmount") = frmParent.StockPostdisplay("ItemAmount")
                GRNRow("BulkRetFact") = frmParent.StockPostdisplay("BulkRetFact")
            End If

        End While

        frmParent.StockSelectConn.Close()

        '****************************************************************************************************************************
        '**************************************Call Stock Posting Module**************************************************************
        '****************************************************************************************************************************
        ErrTx = ""
        ' "ADD" selects the posting action. ErrTx collects the message shown when ErrorInd comes
        ' back as "Y".
        InitialisePostings.GRN("ADD", ErrTx, ErrorInd, VoucherNumber, SDate)
        If ErrorInd = "Y" Then
            MsgBox(ErrTx, MsgBoxStyle.Information, Me.Text)
        Else
            '*********************************************************************************************************
            '**********************AFTER SUCCESSFULL POSTING: DELETE AUTHORISED RECORD AND COMMIT TRANSACT

            DBCONN.DBStockPostTransQuery("delete from GoodsReceived2 where CompanyCode='" & frmParent.CoyCode & "' " & _
                                       "and AcctYear='" & frmParent.AcctYear & "' and VoucherNumber='" & VoucherNumber.Replace("'", "''") & "'")

            '*********************************************************************************************
            ' Commit transaction in the various systems
            '********************************************************************************************
            frmParent.StockTx.Commit()
            ' The audit transaction commits right after the stock one, so the pending-row delete
            ' and the GoodsReceived inserts become permanent only on this branch.
            frmParent.AudTx.Commit()

            '************************
            '********CLOSE DB CONNECTIONS
            '************************
            frmParent.StockPostConn.Close()
            frmParent.AudConn.Close()
        End If
    End Sub

#End Region
End Class
