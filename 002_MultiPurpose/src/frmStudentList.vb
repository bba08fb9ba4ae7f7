Imports System.Drawing.Printing
''' <summary>
''' The list of students printed from frmStudentMgtLK ("Print List"): the StudentListHead and
''' StudentList tables of that screen's ds, shown in a grid under the company name, and printed a
''' line per student.
''' </summary>
Public Class frmStudentList
    Dim ListTable As DataTable
    Dim PrintRow As Integer

    Private Sub frmStudentList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            formProperties(Me)
            Me.DoubleBuffered = True
            ' Reads the DataSet from the default frmStudentMgtLK instance, so that screen must fill
            ' it first.
            ListTable = frmStudentMgtLK.ds.Tables("StudentList")
            If frmStudentMgtLK.ds.Tables("StudentListHead").Rows.Count > 0 Then
                lblTitle.Text = frmStudentMgtLK.ds.Tables("StudentListHead").Rows(0)("CompanyName") & " - List of Students"
            End If
            dgvStudents.Rows.Clear()
            For Each Row As DataRow In ListTable.Rows
                dgvStudents.Rows.Add(Row("StudentNo"), Row("StudentName"), Row("StudentClass"), Row("StudentSubClass"), _
                                     DateText(Row("DateOfBirth")), Row("Sex"), DateText(Row("RegDate")))
            Next
            lblCount.Text = "Number of Students: " & ListTable.Rows.Count
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Function DateText(ByVal Value As Object) As String
        If IsDate(Value) Then Return Format(CDate(Value), "dd/MMM/yyyy")
        Return Value & ""
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Try
            Dim Dialog As New PrintDialog
            Dialog.Document = PrintDocument1
            If Dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            PrintRow = 0
            PrintDocument1.Print()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' One line per grid row, in grid order, continuing on further pages when a page is full.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim TextFont As New Font("Courier New", 9)
        Dim Y As Single = e.MarginBounds.Top
        Dim LineHeight As Single = TextFont.GetHeight(e.Graphics)
        e.Graphics.DrawString(lblTitle.Text, New Font("Arial", 12, FontStyle.Bold), Brushes.Black, e.MarginBounds.Left, Y)
        Y += LineHeight * 2
        Do While PrintRow < dgvStudents.Rows.Count
            If Y + LineHeight > e.MarginBounds.Bottom Then
                e.HasMorePages = True
                Exit Sub
            End If
            Dim Cells As DataGridViewCellCollection = dgvStudents.Rows(PrintRow).Cells
            Dim Line As String = Convert.ToString(Cells(0).Value).PadRight(14) & Convert.ToString(Cells(1).Value).PadRight(36) & _
                                 Convert.ToString(Cells(2).Value).PadRight(12) & Convert.ToString(Cells(5).Value).PadRight(8) & Convert.ToString(Cells(4).Value)
            e.Graphics.DrawString(Line, TextFont, Brushes.Black, e.MarginBounds.Left, Y)
            Y += LineHeight
            PrintRow += 1
        Loop
        e.HasMorePages = False
    End Sub
End Class
