''' <summary>
''' Called by frmParent.UpdateTables when the program's LastUpdateDate is newer than the one
''' stored for "Main Modules": brings an older database up to the tables and columns of
''' TableCreation and stores the program's date. A failure is returned in msg, which stops
''' start-up with that message.
''' </summary>
Public Class AutoUpdateClass
    Public Shared Sub AutoUpdate(ByVal LastUpdateDate As Object, ByRef msg As Object)
        Try
            TableCreation.UpdateSchema(1, Nothing)
            TableCreation.SetUpdateDate("Main Modules", frmParent.LastUpdateDate)
        Catch ex As Exception
            msg = "The database could not be updated from " & LastUpdateDate & ": " & ex.Message
        End Try
    End Sub
End Class
