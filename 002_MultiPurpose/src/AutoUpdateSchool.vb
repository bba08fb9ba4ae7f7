''' <summary>
''' The "School Module" counterpart of AutoUpdateClass: brings the school database up to the
''' tables and columns of TableCreation and stores the school date.
''' </summary>
Public Class AutoUpdateSchool
    Public Shared Sub AutoUpdate(ByVal LastUpdateDate As Object, ByRef msg As Object)
        Try
            TableCreation.UpdateSchema(6, Nothing)
            TableCreation.SetUpdateDate("School Module", frmParent.LastUpdateDateSchool)
        Catch ex As Exception
            msg = "The school database could not be updated from " & LastUpdateDate & ": " & ex.Message
        End Try
    End Sub
End Class
