' Runs the first-use choice between desktop and PDA modes. Desktop sets company code 01 and shows
' frmFirstUse modally before this form closes. PDA sets frmParent.DBType and creates DBPDA.mdb
' under the logs folder when it is missing. If DBSystem.mdb is also missing, it is copied from
' frmParent.SourceFile and a DBSettings row is inserted through OleDb.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Public Class frmSoftwareMode
    Dim Accessdata As OleDbConnection
    Dim strquery As String
    Dim AccessTabledata As OleDbCommand
    Dim AccessDisplay As OleDbDataReader
    Dim data As SqlConnection
    Dim Tabledata As SqlCommand
    Dim Display As SqlDataReader
    Dim da As SqlDataAdapter

    Private Sub frmSoftwareMode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            frmParent.SystemTemplate = "Blue"
            FormDesign.formProperties(Me)
            Me.DoubleBuffered = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    Private Sub btnDesktop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDesktop.Click
        frmFirstUse.CompanyCode = "01"
        frmFirstUse.ShowDialog()
        ' First use only hides this dialog; closing it ends the mode choice, as the PDA path does.
        Me.Close()

    End Sub

    Private Sub btnPDA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPDA.Click
        Dim sysRes, strcomp
        frmParent.DBType = "PDA"
        If Not System.IO.File.Exists(Application.StartupPath & "/logs/DBPDA.mdb") Then
            ' sysRes starts empty. If it is Y after CreateDatabase, the handler returns without
            ' closing, so the mode choice stays open.
            sysRes = ""
            CreateDatabase(sysRes, "Local", frmParent.DBType, "")
            If sysRes = "Y" Then
                Exit Sub
            End If
        End If

        If Not System.IO.File.Exists(Application.StartupPath & "/logs/DBSystem.mdb") Then
            strcomp = Application.StartupPath & "/logs/DBSystem.mdb"
            ' File.Copy throws if the source is missing, and nothing in this handler catches it.
            System.IO.File.Copy(frmParent.SourceFile, strcomp)
            DBSystem()
            Accessdata = New OleDbConnection(frmParent.SystemQueryString)
            Accessdata.Open()
            ' Values follow table column order: the DB type, Local, an empty field, Blue, the date
            ' format, the current date-time and date each passed through frmParent.Crypt, three
            ' empty fields, and 1.
            strquery = "insert into DBSettings values ('" & frmParent.DBType & "','Local', " & "'','Blue','dd/MMM/yyyy','" & frmParent.Crypt(Format(Now, "dd-MMM-yyyy H:mm:ss")) & "', " & "'" & frmParent.Crypt(Format(Now, "dd-MMM-yyyy")) & "','','','','1')"
            AccessTabledata = New OleDbCommand(strquery, Accessdata)
            AccessTabledata.ExecuteNonQuery()
            Accessdata.Close()
        End If
        ' Also reached when both files already exist, so later runs only set DBType and close.
        Me.Close()
    End Sub
End Class
