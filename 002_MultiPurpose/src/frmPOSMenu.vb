' Loads the POS menu form. It stops early when no base currency is set. It then queries the main
' database to decide whether the opening-balance menu is shown. Last, it seeds default QuickPOS
' settings for the company in the stock posting database when none exist. All database work goes
' through shared connections, readers and transactions on frmParent, and DBIndex is set before
' each connection call.
Imports System.IO
Imports System.Text
Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class frmPOSMenu
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmPOSMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True

            ' Without a base currency the form closes at once, and Exit Sub skips all database
            ' work.
            If frmParent.BaseCurrencyCode = "" Then
                MsgBox("There is no Base Currency set for this System, please go to System Admin and Click on Base Currency for Base Currency Settings", vbInformation, Me.Text)
                Me.Close()
                Exit Sub
            End If
            SetPOSParameters()

            'Making Changes in MAIN POS Database
            '************************************************************'
            frmParent.DBIndex = 1
            DBCONN.Cx()
            frmParent.Conn.Open()

            'Check Period File for ACCTYEAR
            DBSelect("select AcctYear from PeriodDefinition where CompanyCode='" & Replace(CStr(frmParent.CoyCode), "'", "''") & "' order by AcctYear")
            ' Years are sorted ascending, so only the earliest AcctYear is read. The
            ' opening-balance menu appears only when the current year is that first one: with
            ' stored years A and B and current year A it shows, with current year B it hides. With
            ' no rows, visibility is left unchanged.
            If frmParent.display.Read = True Then
                If frmParent.AcctYear = CStr(frmParent.display("AcctYear")) Then
                    mnOpenBalance.Visible = True
                Else
                    mnOpenBalance.Visible = False
                End If
            End If
            frmParent.Conn.Close()

            'Making changes in Stock Posting database
            '************************************************************************************************************
            frmParent.DBIndex = 3
            DBCONN.Cx()
            frmParent.Conn.Open()
            DBSelect("select * from QuickPOS where CompanyCode='" & Replace(CStr(frmParent.CoyCode), "'", "''") & "'")
            ' Only a company with no QuickPOS rows gets the five default rows, so later loads
            ' leave existing settings untouched.
            If frmParent.display.HasRows = False Then
                Try

                    'Begin Transactions
                    frmParent.DBIndex = 1
                    DBCONN.AudCx()
                    frmParent.AudConn.Open()
                    ' The audit and stock-posting transactions are both opened before any insert,
                    ' so a failing insert reaches the catch, which rolls both back.
                    frmParent.AudTx = frmParent.AudConn.BeginTransaction()
                    DBAudTransactions()

                    frmParent.DBIndex = 3
                    DBCONN.StockPostCx()
                    frmParent.StockPostConn.Open()
                    frmParent.StockTx = frmParent.StockPostConn.BeginTransaction()
                    DBStockPostTransactions()

                    DBStockPostTransQuery("insert into QuickPOS values('" & Replace(CStr(frmParent.CoyCode), "'", "''") & "','Customer','Regular')")
                    DBStockPostTransQuery("insert into QuickPOS values('" & Replace(CStr(frmParent.CoyCode), "'", "''") & "','Locations','main')")
                    DBStockPostTransQuery("insert into QuickPOS values('" & Replace(CStr(frmParent.CoyCode), "'", "''") & "','Description','POS Sales')")
                    DBStockPostTransQuery("insert into QuickPOS values('" & Replace(CStr(frmParent.CoyCode), "'", "''") & "','CustAddress','N/A')")
                    DBStockPostTransQuery("insert into QuickPOS values('" & Replace(CStr(frmParent.CoyCode), "'", "''") & "','PaymentMode','Cash')")

                    ' Audit commits before stock posting, and both connections close only after
                    ' both commits succeed.
                    frmParent.AudTx.Commit()
                    frmParent.StockTx.Commit()
                    frmParent.AudConn.Close()
                    frmParent.StockPostConn.Close()

                    ' The default location file is created only when missing and holds the bytes
                    ' of "main". GetBytes does not add the UTF-8 byte-order mark, even though the
                    ' encoding was built with it enabled.
                    If File.Exists(Application.StartupPath & "/logs/dloc.txt") = False Then
                        Dim fs As FileStream = File.Create(Application.StartupPath & "/logs/dloc.txt")
                        Dim info As Byte() = New UTF8Encoding(True).GetBytes("main")
                        fs.Write(info, 0, info.Length)
                        fs.Close()
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, vbInformation, Me.Text)
                    Try
                        frmParent.AudTx.Rollback()
                        frmParent.StockTx.Rollback()
                    Catch ex2 As Exception
                        MsgBox(ex2.Message, vbInformation, Me.Text)
                    End Try
                    If frmParent.AudConn IsNot Nothing Then frmParent.AudConn.Close()
                    If frmParent.StockPostConn IsNot Nothing Then frmParent.StockPostConn.Close()
                End Try


            End If
            ' Closes the stock-posting Conn opened with DBIndex 3, whether or not defaults were
            ' seeded.
            frmParent.Conn.Close()

        Catch ex As Exception
            ' Any other failure is shown in a message box, and the form stays open.
            MsgBox(ex.Message, vbInformation, Me.Text)
        End Try
    End Sub
End Class
