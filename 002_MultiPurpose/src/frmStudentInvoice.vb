''' <summary>
''' Lists the students of a chosen class and either passes the checked ones to the invoice-items
''' dialog or builds report rows for their existing invoices. On load it fills the class combo from
''' Entries, then reads the academic session description and the invoice footer texts into public
''' fields that the print path copies into each heading row. The print path loads the company's
''' StudentInvoice rows and class entries into Invoiceds, fills the RptInvoiceHeading and
''' RptInvoiceItems tables of a new SchoolDataset held in ds, then shows frmStudentInvoiceRpt. Each
''' DBCONN.DBSelect read follows the same order: set frmParent.DBIndex, call DBCONN.Cx, open
''' frmParent.Conn, read frmParent.display, then close the connection.
''' </summary>
Public Class frmStudentInvoice
    Dim item As ListViewItem
    Dim i, j As Integer
    Dim li As ListViewItem
    ''' <summary>
    ''' Filled by the print path: table 0 holds the StudentInvoice rows and table 1 the class
    ''' entries, matching the order of the two queries in the batch.
    ''' </summary>
    Public Invoiceds As DataSet
    ''' <summary>
    ''' Rebuilt as a new SchoolDataset on every print, so rows from an earlier print never carry
    ''' over.
    ''' </summary>
    Public ds As DataSet

    ''' <summary>
    ''' The footer texts are read once on load from the company's InvoiceParameters row and stay
    ''' Nothing when no such row exists.
    ''' </summary>
    Public InvFooter
    Public RecFooter
    Public PageFooter
    ''' <summary>
    ''' This is the description of the current academic session entry, and it is copied into each
    ''' heading row's ClassYear.
    ''' </summary>
    Public AcademicSessionName

    ''' <summary>
    ''' Cleared for each checked student, then filled with the invoice numbers of that student's
    ''' heading rows and deduplicated before the item rows are built.
    ''' </summary>
    Public ArrInvoiceNo As New ArrayList

    ''' <summary>
    ''' This is the size the form was last scaled from; the Resize handler passes it to
    ''' ResizeControl and then stores the new size.
    ''' </summary>
    Dim CW As Integer = Me.Width
    Dim CH As Integer = Me.Height

    Private Sub frmStudentInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Call formProperties(Me)
            Me.DoubleBuffered = True
            tbrButtons.ImageList = frmParent.ImageList1

            ' With no academic session set, the form closes before running any query.
            If frmParent.AcademicSession = "" Then
                MsgBox("Academic Session is not present in the system, please goto parameters and do appropriate settings", MsgBoxStyle.Information, Text)
                Me.Close()
                Exit Sub
            End If

            Dim sSQL As String = " 01select * from Entries where CompanyCode='" & SqlValue(frmParent.CoyCode) & "' " & "and EntryType='Student Class'"
            Dim dsClass As DataSet = Nothing
            DBCONN.LoadDataset(sSQL, dsClass, "", "M")
            cmbClass.DataSource = dsClass.Tables(0)
            cmbClass.DisplayMember = "Description"
            cmbClass.ValueMember = "EntryCode"
            ' No class matches an empty value unless one has an empty EntryCode, so the form
            ' normally opens with no class chosen and an empty student list.
            cmbClass.SelectedValue = ""


            '___________________Academic Session
            frmParent.DBIndex = 1
            DBCONN.Cx()
            frmParent.Conn.Open()
            ' Only the first matching row is read, and if none matches, AcademicSessionName stays
            ' Nothing.
            DBCONN.DBSelect("select * from Entries where CompanyCode='" & SqlValue(frmParent.CoyCode) & "' " & "and EntryType='Academic Session' and EntryCode='" & SqlValue(frmParent.AcademicSession) & "'")
            If frmParent.display.Read = True Then
                AcademicSessionName = frmParent.display.Item("Description")
            End If
            frmParent.Conn.Close()

            '____________________invoice Parameters 
            frmParent.DBIndex = 6
            DBCONN.Cx()
            frmParent.Conn.Open()
            DBCONN.DBSelect("select * from InvoiceParameters where CompanyCode='" & SqlValue(frmParent.CoyCode) & "'")
            If frmParent.display.Read = True Then
                InvFooter = frmParent.display.Item("InvFooter")
                RecFooter = frmParent.display.Item("RecFooter")
                PageFooter = frmParent.display.Item("PageFooter")
            End If
            frmParent.Conn.Close()
        Catch ex As Exception
            MsgBox(ex.Message, 64, Me.Text)
        End Try
    End Sub

    Private Sub cmbClass_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbClass.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user's choice, so the programmatic selection made
    ''' during load does not trigger this query. Each present student becomes one item with
    ''' StudentNo as its text and the joined name as sub-item 1, which the toolbar paths read back.
    ''' </summary>
    Private Sub cmbClass_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbClass.SelectionChangeCommitted
        lvwStudent.Items.Clear()
        frmParent.DBIndex = 6
        DBCONN.Cx()
        frmParent.Conn.Open()
        DBCONN.DBSelect("select * from Students where CompanyCode='" & SqlValue(frmParent.CoyCode) & "' " & "and StudentClass='" & SqlValue(cmbClass.SelectedValue) & "' and StudentStatus='Present'")
        Do While frmParent.display.Read = True
            li = lvwStudent.Items.Add(frmParent.display.Item("StudentNo"))
            li.SubItems.Add(frmParent.display.Item("Surname") & " " & frmParent.display.Item("FirstName") & " " & frmParent.display.Item("OtherName"))
        Loop
        frmParent.Conn.Close()
    End Sub

    ''' <summary>
    ''' The checkbox sets every listed student's check state to match its own.
    ''' </summary>
    Private Sub chkselect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkselect.CheckedChanged
        If chkselect.Checked = False Then
            For i = 0 To lvwStudent.Items.Count - 1
                lvwStudent.Items(i).Checked = False
            Next
        End If
        If chkselect.Checked = True Then
            For i = 0 To lvwStudent.Items.Count - 1
                lvwStudent.Items(i).Checked = True
            Next
        End If
    End Sub

    Private Sub tbrButtons_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrButtons.ButtonClick
        Dim clsButton As ToolBarButton = e.Button
        If clsButton.Equals(tbrNew) = True Then
            ' The operation is allowed only when the permission flag equals exactly 1.
            If frmParent.SchoolSchoolInvoiceDAT <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            Dim u
            u = 0
            ' The checks run in this order: at least one checked student, then a class, then a
            ' term.
            For i = 0 To lvwStudent.Items.Count - 1
                If lvwStudent.Items.Item(i).Checked Then
                    u += 1
                End If
            Next
            If u = 0 Then
                MsgBox("There are no Checked Students In The List", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' An unselected combo returns Nothing, which VB compares as equal to "", so this check
            ' also catches a missing selection.
            If cmbClass.SelectedValue = "" Then
                MsgBox("Please Select Class", MsgBoxStyle.Information)
                Exit Sub
            End If
            If cmbTerm.SelectedItem = "" Then
                MsgBox("Please Select Term", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' The lists on the dialog's default instance are cleared first, so students from an
            ' earlier run are not included. ArrStudentNo and ArrStudentName are then filled in the
            ' same order, so the same index refers to the same student.
            frmStudentInvoiceItems.ArrStudentNo.Clear()
            frmStudentInvoiceItems.ArrStudentName.Clear()
            frmStudentInvoiceItems.StudentClass = cmbClass.SelectedValue
            frmStudentInvoiceItems.StudentClassName = Me.cmbClass.Text
            frmStudentInvoiceItems.StudentTerm = Me.cmbTerm.SelectedItem
            For Each item In lvwStudent.CheckedItems
                If item.Checked = True Then
                    frmStudentInvoiceItems.ArrStudentNo.Add(String.Format(item.SubItems(0).Text))
                    frmStudentInvoiceItems.ArrStudentName.Add(String.Format(item.SubItems(1).Text))
                End If
            Next
            ' ShowDialog is modal, so this handler waits until the items dialog closes.
            frmStudentInvoiceItems.ShowDialog()
        End If

        If clsButton.Equals(tbrPrint) Then
            ' Printing requires the enquiry permission flag to equal 1.
            If frmParent.SchoolSchoolInvoiceENQ <> 1 Then
                MsgBox("User not allowed to perform this operation", MsgBoxStyle.Information, "Permission Denied")
                Exit Sub
            End If
            Try
                Dim u As Object = 0
                For i = 0 To lvwStudent.Items.Count - 1
                    If lvwStudent.Items.Item(i).Checked Then
                        u += 1
                    End If
                Next
                If u = 0 Then
                    MsgBox("There are no Checked Students In The List", MsgBoxStyle.Information)
                    Exit Sub
                End If
                If cmbClass.SelectedValue = "" Then
                    MsgBox("Please Select Class", MsgBoxStyle.Information)
                    Exit Sub
                End If
                If cmbTerm.SelectedItem = "" Then
                    MsgBox("Please Select Term", MsgBoxStyle.Information)
                    Exit Sub
                End If

                ' The invoice query fetches rows for every student of the company, and each
                ' checked student is filtered from this set in memory.
                Dim SqlString = " 06select * from StudentInvoice where CompanyCode='" & SqlValue(frmParent.CoyCode) & "'; " & _
                "01select * from Entries where CompanyCode='" & SqlValue(frmParent.CoyCode) & "' and EntryType='Student Class'"
                Invoiceds = Nothing
                DBCONN.LoadDataset(SqlString, Invoiceds, "", "M")

                ds = New SchoolDataset
                Dim InvoiceRow As DataRow
                Dim ClassName As Object
                Dim sRows As DataRow()
                Dim IClassArray As DataRow()
                For Each item In Me.lvwStudent.CheckedItems
                    If item.Checked = True Then
                        ArrInvoiceNo.Clear()
                        ' Rows with SN=0 are taken as invoice headings for this student, the
                        ' current session and the chosen term. A single student without one stops
                        ' the whole print: rows already added stay in ds and the report is not
                        ' shown.
                        sRows = Invoiceds.Tables(0).Select("StudentNo='" & String.Format(item.SubItems(0).Text) & "' " & "and SN=0 and AcademicSession='" & frmParent.AcademicSession & "' " & " and Term='" & cmbTerm.SelectedItem & "'")
                        If sRows.GetUpperBound(0) < 0 Then
                            MsgBox("Invoice not found for one or more checked Students", MsgBoxStyle.Information, Me.Text)
                            Exit Sub
                        End If
                        For i = 0 To sRows.GetUpperBound(0)
                            ArrInvoiceNo.Add(sRows(i).Item("InvoiceNo"))
                            ClassName = sRows(i).Item("SudentClass")
                            ' The class code is looked up in the Entries table and only the first
                            ' match is used. If none matches, ClassName keeps the raw code read
                            ' from the invoice row.
                            IClassArray = Invoiceds.Tables(1).Select("EntryCode='" & sRows(i).Item("SudentClass") & "'")
                            For j = 0 To IClassArray.GetUpperBound(0)
                                ClassName = IClassArray(j).Item("Description")
                                Exit For
                            Next
                            ' admin_no is set to the invoice number, the same value the item rows
                            ' below store, which ties the items to their heading.
                            InvoiceRow = Me.ds.Tables("RptInvoiceHeading").Rows.Add
                            InvoiceRow.Item("admin_no") = sRows(i).Item("InvoiceNo")
                            InvoiceRow.Item("StudentNo") = String.Format(item.SubItems(0).Text)
                            InvoiceRow.Item("InvoiceNo") = sRows(i).Item("InvoiceNo")
                            InvoiceRow.Item("schname") = frmParent.CoyName
                            InvoiceRow.Item("InvoiceDate") = sRows(i).Item("InvoiceDate")
                            InvoiceRow.Item("st_name") = String.Format(item.SubItems(1).Text)
                            InvoiceRow.Item("term") = sRows(i).Item("Term")
                            InvoiceRow.Item("class") = ClassName
                            InvoiceRow.Item("ClassYear") = AcademicSessionName
                            InvoiceRow.Item("DueDate") = sRows(i).Item("DueDate")
                            InvoiceRow.Item("Total") = sRows(i).Item("TransAmount")
                            InvoiceRow.Item("InvFooter") = InvFooter
                            InvoiceRow.Item("PageFooter") = PageFooter
                        Next
                        ' Each entry is compared with every later one, scanning backwards so
                        ' RemoveAt does not shift unchecked entries into an index already passed.
                        ' Example: A,B,A,A loses index 3 and then index 2, leaving A,B.
                        For i = 0 To ArrInvoiceNo.Count - 2
                            For j = ArrInvoiceNo.Count - 1 To i + 1 Step -1
                                If ArrInvoiceNo(i).ToString = ArrInvoiceNo(j).ToString Then
                                    ArrInvoiceNo.RemoveAt(j)
                                End If
                            Next
                        Next
                        For j = 0 To ArrInvoiceNo.Count - 1
                            Dim StudentNo As Object
                            Dim Inv_No As Object
                            StudentNo = String.Format(item.SubItems(0).Text)
                            Inv_No = ArrInvoiceNo(j).ToString
                            ' Rows with SN<>0 under this invoice number are its line items, sorted
                            ' by SN so the report lists them in item order.
                            sRows = Invoiceds.Tables(0).Select("SN<>0 and InvoiceNo='" & ArrInvoiceNo(j).ToString & "'", "SN ASC")
                            For i = 0 To sRows.GetUpperBound(0)
                                InvoiceRow = Me.ds.Tables("RptInvoiceItems").Rows.Add
                                InvoiceRow.Item("admin_no") = ArrInvoiceNo(j).ToString
                                InvoiceRow.Item("ItemNo") = sRows(i).Item("SN")
                                InvoiceRow.Item("ItemDesc") = sRows(i).Item("ItemDesc")
                                InvoiceRow.Item("Qty") = sRows(i).Item("Qty")
                                InvoiceRow.Item("UnitCost") = sRows(i).Item("UnitCost")
                                InvoiceRow.Item("Item_Amount") = sRows(i).Item("TransAmount")
                            Next
                        Next
                    End If
                Next
                ' Closing the default instance first makes Show open a fresh report form instead
                ' of reusing one that is already open.
                frmStudentInvoiceRpt.Close()
                frmStudentInvoiceRpt.Show()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

        If clsButton.Equals(tbrClose) Then
            Me.Close()
        End If

    End Sub

    Private Sub frmStudentInvoice_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Dim PW As Double = (Me.Width - CW) / CW
        Dim PH As Double = (Me.Height - CH) / CH
        ' ResizeControl must receive the previous size before CW and CH are overwritten, because
        ' each resize scales from the size just before it.
        ResizeControl(Me, CW, CH)
        CW = Me.Width
        CH = Me.Height
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can be placed inside a quoted SQL literal, for
    ''' example O'Neil becomes O''Neil. A value of Nothing converts to an empty string.
    ''' </summary>
    Private Function SqlValue(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
End Class
