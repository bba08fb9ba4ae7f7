Imports System.Reflection

Public Class FlexPlusSyncTests

    ' The rows sent in one batch are deleted from the local queue with one statement.
    <Fact>
    Public Sub DeleteQueryCoversEverySentRow()
        Using form As New FlexPlusSync.Form1()
            Dim build = GetType(FlexPlusSync.Form1).GetMethod("PrepareLocalDBDeleteQuery", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim args As Object() = {"", "5=6=9"}
            build.Invoke(form, args)
            Assert.Equal("delete from FlexSyncTbl where rowid=5 or rowid=6 or rowid=9", args(0))
        End Using
    End Sub

End Class
