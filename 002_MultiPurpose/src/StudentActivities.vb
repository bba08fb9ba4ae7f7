''' <summary>
''' The activity history of a student (StudentActivities, school database 6), which
''' frmStudentMgt's Activities page lists: registration, invoices, promotions.
''' </summary>
Module StudentActivityLog

    ''' <summary>
    ''' Writes one activity inside the caller's open school transaction (frmParent.Conn / Tx on
    ''' database 6, as DBTransactions binds it). "MODIFY" and "DELETE" first remove the student's
    ''' earlier row of the same activity type and reference; "ADD" and "MODIFY" then add the row.
    ''' </summary>
    Public Sub StudentActivities(ByVal VarAction As Object, ByVal StudentNo As Object, ByVal ActivityDate As Object, ByVal AcademicSession As Object, _
                                 ByVal StudentClass As Object, ByVal Term As Object, ByVal ActivityType As Object, ByVal Description As Object, ByVal ReferenceNo As Object)
        If VarAction = "MODIFY" Or VarAction = "DELETE" Then
            NewCommand("delete from StudentActivities where CompanyCode=? and StudentNo=? and ActivityType=? and ReferenceNo=?", _
                       frmParent.Conn, frmParent.Tx, frmParent.CoyCode & "", StudentNo & "", ActivityType & "", ReferenceNo & "").ExecuteNonQuery()
        End If
        If VarAction = "ADD" Or VarAction = "MODIFY" Then
            NewCommand("insert into StudentActivities(CompanyCode,StudentNo,ActivityDate,AcademicSession,StudentClass,Term,ActivityType,ActivityDescription,ReferenceNo) " & _
                       "values(?,?,?,?,?,?,?,?,?)", frmParent.Conn, frmParent.Tx, frmParent.CoyCode & "", StudentNo & "", CDate(ActivityDate), _
                       AcademicSession & "", StudentClass & "", Term & "", ActivityType & "", Description & "", ReferenceNo & "").ExecuteNonQuery()
        End If
    End Sub

End Module
