<Collection("Program")>
Public Class DebugTmp
    <Fact>
    Public Sub Dbg()
        Run(Sub()
                FirstStart()
                Dim m = Forms.frmParent
                Console.Error.WriteLine("before: main enabled=" & m.Enabled & " pan=" & m.PanButtons.Enabled & " panparent=" & m.PanButtons.Parent.Name)
                Login("Admin", AdminPassword)
                Console.Error.WriteLine("after: main enabled=" & m.Enabled & " pan=" & m.PanButtons.Enabled & " UID=" & m.UID)
                Application.DoEvents()
                Console.Error.WriteLine("after doevents: main enabled=" & m.Enabled & " pan=" & m.PanButtons.Enabled)
                Throw New Exception("show")
            End Sub)
    End Sub
End Class
