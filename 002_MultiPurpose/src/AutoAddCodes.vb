''' <summary>
''' Called when a ComboBox's SelectedValue is "New". Each member checks the caller's data entry
''' permission, opens the matching entry or master form through LoadDataSets (which shows it as a
''' dialog and reloads the list), then binds a plain ComboBox to the reloaded list and selects the
''' code the form handed back in frmParent.ComboBoxReturnedValue. With Mode "Grid" the caller
''' binds its own column instead. A refusal comes back in the ByRef message.
''' A class with Shared members, not a Module: LoadDataSets has members of the same names, and
''' module members would capture the unqualified calls meant for LoadDataSets.
''' </summary>
Public NotInheritable Class AutoAddCodes

    ''' <summary>
    ''' The private constructor means no instance can be made; only the Shared members are used.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Returns True only when Permission equals 1. Otherwise it puts the refusal in Msg, moves the
    ''' combo off its "New" entry and returns False.
    ''' </summary>
    Private Shared Function Allowed(ByVal cbo As Object, ByVal Permission As Object, ByRef Msg As Object) As Boolean
        ' An unset flag is Nothing, which compares as 0 and is refused.
        If Permission <> 1 Then
            Msg = "User not authorised to do Data Entry"
            ' Any exception from the SelectedValue setter is swallowed, so the refusal still
            ' reaches the caller.
            Try
                cbo.SelectedValue = ""
            Catch ex As Exception
            End Try
            Return False
        End If
        ' This clears the code left by an earlier entry form, so Rebind cannot select a stale
        ' value when this form hands nothing back.
        frmParent.ComboBoxReturnedValue = ""
        Return True
    End Function

    ''' <summary>
    ''' Binds the combo to the first table of the DataSet that LoadDataSets just refilled, then
    ''' selects the code the entry form returned. In "Grid" mode it returns at once, because the
    ''' caller rebinds its grid column itself.
    ''' </summary>
    Private Shared Sub Rebind(ByVal cbo As Object, ByVal ds As DataSet, ByVal DisplayMember As String, ByVal ValueMember As String, ByVal Mode As Object)
        If Mode = "Grid" Then Exit Sub
        ' Binding the refilled table again is what makes a code added in the entry form appear in
        ' the list.
        cbo.DataSource = ds.Tables(0)
        cbo.DisplayMember = DisplayMember
        cbo.ValueMember = ValueMember
        ' Appending "" turns Nothing into "". If the entry form closed without saving, the value
        ' is still the "" set by Allowed and matches no item.
        cbo.SelectedValue = frmParent.ComboBoxReturnedValue & ""
    End Sub

    Public Shared Sub Customers(ByVal cbo As Object, ByRef Msg As Object, ByVal CurrencyCode As Object)
        ' The customer permission flag is read from frmParent, not passed in. The list is reloaded
        ' for the given CurrencyCode, and Mode is always "", so the combo is always rebound.
        If Not Allowed(cbo, frmParent.ARPRecCustMgtDAT, Msg) Then Exit Sub
        LoadDataSets.Customers(CurrencyCode, "Add")
        Rebind(cbo, frmParent.CustomerDs, "CustName", "CustomerNo", "")
    End Sub

    ''' <summary>
    ''' The permission flag arrives from the caller as EntriesDAT, because the same loader serves
    ''' screens with different rights.
    ''' </summary>
    Public Shared Sub StockLocation(ByVal cbo As Object, ByRef Msg As Object, ByVal Mode As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.StockLocation("Add", "Y")
        Rebind(cbo, frmParent.StockLocationDs, "Description", "EntryCode", Mode)
    End Sub

    ''' <summary>
    ''' UnitOfMeasure is passed through to the stock item loader. The permission comes from
    ''' frmParent.INVStocksItMgtDAT.
    ''' </summary>
    Public Shared Sub StockItem(ByVal cbo As Object, ByRef Msg As Object, ByVal Mode As Object, ByVal UnitOfMeasure As Object)
        If Not Allowed(cbo, frmParent.INVStocksItMgtDAT, Msg) Then Exit Sub
        LoadDataSets.StockItem("Add", "Y", UnitOfMeasure, "No")
        Rebind(cbo, frmParent.StockItemDs, "StockDesc", "ItemCode", Mode)
    End Sub

    Public Shared Sub GLAccounts(ByVal cbo As Object, ByRef Msg As Object, ByVal CurrencyCode As Object, ByVal AccountGroup As Object, ByVal Mode As Object)
        If Not Allowed(cbo, frmParent.GLTrAcctMgtManGlAcctsDAT, Msg) Then Exit Sub
        ' Grid columns are loaded with a blank row, plain lists without.
        LoadDataSets.GLAccounts(CurrencyCode, "Add", AccountGroup, IIf(Mode = "Grid", "Y", "N"))
        ' In "Grid" mode the list was loaded with its blank row and is not rebound here.
        Rebind(cbo, frmParent.GLDs, "AcctName", "AcctCode", Mode)
    End Sub

    ''' <summary>
    ''' EntriesDAT serves twice: as the permission checked by Allowed and as an argument
    ''' LoadDataSets receives with TranSource.
    ''' </summary>
    Public Shared Sub SalesServiceMan(ByVal cbo As Object, ByRef Msg As Object, ByVal TranSource As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.SalesServiceMan("Add", TranSource, EntriesDAT)
        Rebind(cbo, frmParent.SalesServiceManDS, "Description", "EntryCode", "")
    End Sub

    Public Shared Sub Nationality(ByVal cbo As Object, ByRef Msg As Object, ByVal TranSource As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.Nationality("Add", TranSource, EntriesDAT)
        Rebind(cbo, frmParent.NationalityDs, "Description", "EntryCode", "")
    End Sub

    Public Shared Sub State(ByVal cbo As Object, ByRef Msg As Object, ByVal TranSource As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.State("Add", TranSource, EntriesDAT)
        Rebind(cbo, frmParent.StateDS, "Description", "EntryCode", "")
    End Sub

    Public Shared Sub LG(ByVal cbo As Object, ByRef Msg As Object, ByVal TranSource As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.LG("Add", TranSource, EntriesDAT)
        Rebind(cbo, frmParent.LGDS, "Description", "EntryCode", "")
    End Sub

    Public Shared Sub Religion(ByVal cbo As Object, ByRef Msg As Object, ByVal TranSource As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.Religion("Add", TranSource, EntriesDAT)
        Rebind(cbo, frmParent.ReligionDS, "Description", "EntryCode", "")
    End Sub

    Public Shared Sub Colour(ByVal cbo As Object, ByRef Msg As Object, ByVal TranSource As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.Colour("Add", TranSource, EntriesDAT)
        Rebind(cbo, frmParent.ColourDS, "Description", "EntryCode", "")
    End Sub

    Public Shared Sub Size(ByVal cbo As Object, ByRef Msg As Object, ByVal TranSource As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.Size("Add", TranSource, EntriesDAT)
        Rebind(cbo, frmParent.SizeDS, "Description", "EntryCode", "")
    End Sub

    Public Shared Sub Rating(ByVal cbo As Object, ByRef Msg As Object, ByVal TranSource As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.Rating("Add", TranSource, EntriesDAT)
        Rebind(cbo, frmParent.RatingDS, "Description", "EntryCode", "")
    End Sub

    Public Shared Sub Category(ByVal cbo As Object, ByRef Msg As Object, ByVal TranSource As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.Category("Add", TranSource, EntriesDAT)
        Rebind(cbo, frmParent.CategoryDS, "Description", "EntryCode", "")
    End Sub

    ''' <summary>
    ''' Msg is a String, while Allowed takes an Object ByRef. The refusal is therefore gathered in
    ''' the local m and copied back.
    ''' </summary>
    Public Shared Sub StudentClass(ByVal cbo As Object, ByRef Msg As String)
        Dim m As Object = ""
        If Allowed(cbo, frmParent.SchoolSettingsEntDefDAT, m) Then
            LoadDataSets.StudentClass("Add")
            Rebind(cbo, frmParent.StudentClassDs, "Description", "EntryCode", "")
        End If
        ' Msg is always overwritten; on success it becomes the "" that m started with.
        Msg = m
    End Sub

    Public Shared Sub StudentSubClass(ByVal cbo As Object, ByRef Msg As Object)
        If Not Allowed(cbo, frmParent.SchoolSettingsEntDefDAT, Msg) Then Exit Sub
        LoadDataSets.StudentSubClass("Add")
        Rebind(cbo, frmParent.StudentSubClassDs, "Description", "EntryCode", "")
    End Sub

    Public Shared Sub StudentSubject(ByVal cbo As Object, ByRef Msg As Object)
        If Not Allowed(cbo, frmParent.SchoolSettingsEntDefDAT, Msg) Then Exit Sub
        LoadDataSets.StudentSubject("Add")
        Rebind(cbo, frmParent.SubjectDS, "Description", "EntryCode", "")
    End Sub

    ''' <summary>
    ''' The asset class list binds its value to AssetCode rather than EntryCode.
    ''' </summary>
    Public Shared Sub AssetClass(ByVal cbo As Object, ByRef Msg As Object)
        If Not Allowed(cbo, frmParent.FAStFAClassMgtDAT, Msg) Then Exit Sub
        LoadDataSets.AssetClass("Add")
        Rebind(cbo, frmParent.AssetClassDs, "Description", "AssetCode", "")
    End Sub

    ''' <summary>
    ''' As with GLAccounts, "Grid" mode asks the loader for the list with a blank row ("Y").
    ''' </summary>
    Public Shared Sub PayItem(ByVal cbo As Object, ByRef Msg As Object, ByVal Mode As Object)
        If Not Allowed(cbo, frmParent.PAYPayrollPayItemDAT, Msg) Then Exit Sub
        LoadDataSets.PayItem("Add", IIf(Mode = "Grid", "Y", "N"))
        Rebind(cbo, frmParent.PayItemDs, "PayItemDesc", "PayItemCode", Mode)
    End Sub

    Public Shared Sub SalaryLevel(ByVal cbo As Object, ByRef Msg As Object, ByVal Mode As Object)
        ' Permission is read from frmParent.PAYPayrollSpriviRix.
        If Not Allowed(cbo, frmParent.PAYPayrollSpriviRix, Msg) Then Exit Sub
        LoadDataSets.SalaryLevel("Add", IIf(Mode = "Grid", "Y", "N"))
        Rebind(cbo, frmParent.SalaryLevelDs, "SalaryLevelDesc", "SalaryLevelCode", Mode)
    End Sub

    ''' <summary>
    ''' Callers use the name StocItemGroup; it loads through LoadDataSets.StockItemGroup and rebinds
    ''' to StocItemGroupDS.
    ''' </summary>
    Public Shared Sub StocItemGroup(ByVal cbo As Object, ByRef Msg As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.StockItemGroup("Add")
        Rebind(cbo, frmParent.StocItemGroupDS, "Description", "EntryCode", "")
    End Sub

    Public Shared Sub StocItemSubGroup(ByVal cbo As Object, ByRef Msg As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.StockItemSubGroup("Add")
        Rebind(cbo, frmParent.StocItemSubGroupDS, "Description", "EntryCode", "")
    End Sub

    ''' <summary>
    ''' The brand list needs the caller's EntriesDAT flag only for the permission check; the loader
    ''' takes no flag.
    ''' </summary>
    Public Shared Sub StockItemBrand(ByVal cbo As Object, ByRef Msg As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.StockItemBrand("Add")
        Rebind(cbo, frmParent.StocItemBrandDS, "Description", "EntryCode", "")
    End Sub

    ''' <summary>
    ''' This is the only loader given TranSource, EntriesDAT and the grid flag together.
    ''' </summary>
    Public Shared Sub OfferingType(ByVal cbo As Object, ByRef Msg As Object, ByVal TranSource As Object, ByVal EntriesDAT As Object, ByVal Mode As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.OfferingType("Add", TranSource, EntriesDAT, IIf(Mode = "Grid", "Y", "N"))
        Rebind(cbo, frmParent.OfferingTypeDS, "Description", "EntryCode", Mode)
    End Sub

    ''' <summary>
    ''' Mode is not taken, so the combo is always rebound.
    ''' </summary>
    Public Shared Sub ChurchBranchType(ByVal cbo As Object, ByRef Msg As Object, ByVal TranSource As Object, ByVal EntriesDAT As Object)
        If Not Allowed(cbo, EntriesDAT, Msg) Then Exit Sub
        LoadDataSets.ChurchBranchType("Add", TranSource, EntriesDAT)
        Rebind(cbo, frmParent.ChurchBranchTypeDS, "Description", "EntryCode", "")
    End Sub

End Class
