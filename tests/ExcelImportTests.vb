Imports System.IO
Imports System.IO.Compression
Imports System.Reflection
Imports MultiPurpose

' frmLoadExcel as the stock item window opens it ("Load Stock Items from Excel"): a real .xlsx workbook whose
' first row names StockItems fields is picked in the file dialog, previewed and loaded in one transaction.
<Collection("Program")>
Public Class ExcelImportTests

    Private Const Db As String = "logs/DBAdmin.mdb"

    ' A one-sheet .xlsx workbook at Target: each row's strings as inline strings, its numbers as numbers.
    Private Shared Sub WriteWorkbook(ByVal Target As String, ByVal ParamArray Sheet As Object()())
        Dim Rels = "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships"">"
        Dim Data As New Text.StringBuilder
        For Each Row In Sheet
            Data.Append("<row>")
            For Each v In Row
                Data.Append(If(TypeOf v Is String, "<c t=""inlineStr""><is><t>" & Security.SecurityElement.Escape(v) & "</t></is></c>", "<c><v>" & v & "</v></c>"))
            Next
            Data.Append("</row>")
        Next
        Dim Parts As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/>" &
                                    "<Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/>" &
                                    "<Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", Rels & "<Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships"">" &
                                "<sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", Rels & "<Relationship Id=""rId1"" Type=""http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>" & Data.ToString() & "</sheetData></worksheet>"}}
        Using Zip As New ZipArchive(File.Create(Target), ZipArchiveMode.Create)
            For Each p In Parts
                Using w As New StreamWriter(Zip.CreateEntry(p.Key).Open())
                    w.Write("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>" & p.Value)
                End Using
            Next
        End Using
    End Sub

    ' A private field of Owner or of its base classes (the file dialog's own controls).
    Private Shared Function Field(ByVal Owner As Object, ByVal Name As String) As Object
        Dim t As Type = Owner.GetType()
        While t.GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic) Is Nothing
            t = t.BaseType
        End While
        Return t.GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Owner)
    End Function

    ' The file dialog answered as a user does: the folder typed and opened (the dialog starts in the last folder it
    ' showed, which may be gone), then the file name items.xlsx typed and opened.
    Private Shared Sub PickItemsBook()
        Dialogs("DialogForm") = Sub(d)
                                    Dim Owner = Field(d, "owner")
                                    For Each Name In {Folder, "items.xlsx"}
                                        DirectCast(Field(Owner, "fileNameComboBox"), ComboBox).Text = Name
                                        Click(DirectCast(Field(Owner, "openSaveButton"), Button))
                                    Next
                                End Sub
    End Sub

    ' Excel load: two items in a workbook go into StockItems under the company, with one audit row; the
    ' file name and preview are shown and the window closes with the count.
    <Fact>
    Public Sub StockItemsAreLoadedFromAnExcelWorkbook()
        Run(Sub()
                LoggedIn()
                Dim Book = Path.Combine(Folder, "items.xlsx")
                WriteWorkbook(Book, {"ItemCode", "StockDesc", "ItemType", "UnitOfMeasure", "BulkRetFactor", "UnitPrice"},
                              {"X001", "Rice 50kg", "Merchandise", "BAG", 1, 45000}, {"X002", "Beans & Peas", "Merchandise", "BAG", 1, 38000.5})
                Dim Preview As Integer = -1, FileShown As String = Nothing
                PickItemsBook()
                Dialogs("frmLoadExcel") = Sub(f)
                                              Dim x = DirectCast(f, frmLoadExcel)
                                              Click(x.btnBrowse)
                                              Preview = x.dgvPreview.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                                              FileShown = x.txtFile.Text
                                              Click(x.btnLoad)
                                          End Sub
                Click(Forms.frmParent.PicInventory)
                Forms.frmInventoryMenu.mnStockItem.PerformClick()
                Dim s = Forms.frmStockItem
                Raise(s.LinkLoad, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(s.LinkLoad.Links(0)))
                Assert.Equal({"2 rows loaded into StockItems successfully"}, Messages.ToArray())
                Assert.Equal(2, Preview)
                Assert.Equal(Book, FileShown)
                Assert.False(Application.OpenForms.OfType(Of frmLoadExcel).Any())
                Dim Items = Rows(Db, "select CompanyCode,ItemCode,StockDesc,ItemType,UnitOfMeasure,BulkRetFactor,UnitPrice from StockItems order by ItemCode")
                Assert.Equal({Forms.frmParent.CoyCode & " X001 Rice 50kg Merchandise BAG 1 45000", Forms.frmParent.CoyCode & " X002 Beans & Peas Merchandise BAG 1 38000.5"},
                             Items.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)))).ToArray())
                Dim Audit = Rows(Db, "select UserId,OpMode,TransMemo from GlStatement where TransSource='Stock Item Excel Load'").Rows
                Assert.Equal({"Admin", "Loaded 2 rows into StockItems", "File=" & Book}, Audit.Cast(Of DataRow).Single().ItemArray.Select(Function(v) CStr(v)).ToArray())
            End Sub)
    End Sub

    ' Excel load: the demo plan's limit of 25 stock items holds for a workbook too: 26 items are refused, none loaded.
    <Fact>
    Public Sub ExcelLoadKeepsTheDemoLimitOfStockItems()
        Run(Sub()
                LoggedIn()
                WriteWorkbook(Path.Combine(Folder, "items.xlsx"), {New Object() {"ItemCode", "StockDesc"}}.Concat(Enumerable.Range(1, 26).Select(Function(i) New Object() {"X" & i, "Item " & i})).ToArray())
                PickItemsBook()
                Dialogs("frmLoadExcel") = Sub(f)
                                              Dim x = DirectCast(f, frmLoadExcel)
                                              Click(x.btnBrowse) : Click(x.btnLoad) : Click(x.btnClose)
                                          End Sub
                Click(Forms.frmParent.PicInventory)
                Forms.frmInventoryMenu.mnStockItem.PerformClick()
                Raise(Forms.frmStockItem.LinkLoad, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Forms.frmStockItem.LinkLoad.Links(0)))
                Assert.Equal({"Maximum number of Stock Items allowed in the system for the PLAN purchased is 25. You cannot register more than 25 Stock Items"}, Messages.ToArray())
                Assert.Equal(0L, Rows(Db, "select count(*) from StockItems").Rows(0)(0))
            End Sub)
    End Sub

End Class
