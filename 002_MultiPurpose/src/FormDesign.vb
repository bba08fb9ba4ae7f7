' Gives the program's forms a colour theme and, under Mono, the combo box and DataGridView
' behaviour the forms expect of .NET. formProperties is the entry point: it themes the form's
' controls, extends the title, sets the icon and a gradient painter, then patches bound combo
' boxes on every runtime and grids only under Mono. Each theme method reads the template name in
' frmParent.SystemTemplate and leaves properties untouched for names it does not list. The
' remaining helpers set button images and tooltips, stripe list views, scale controls to a new
' form size and release report documents.
Imports System
Imports System.Drawing
Imports System.Windows.Forms

Public Class FormDesign
    ''' <summary>
    ''' Theming runs first, then the title, icon and painter, and last the list and grid hooks. A
    ''' second call on the same form adds the suffix to the title again and adds a second Paint
    ''' handler.
    ''' </summary>
    Public Shared Sub formProperties(ByVal Formname As Form)
        ControlProperties(Formname)
        Formname.Text = Formname.Text & " --- Flex+ ERP Business Solution"
        ' The icon is made from a bitmap in frmParent's ImageList1 through GetHicon; the CType
        ' throws if that image is not a Bitmap.
        Formname.Icon = System.Drawing.Icon.FromHandle(CType(frmParent.ImageList1.Images(7), Bitmap).GetHicon)
        frmParent.PaintFormName = Formname
        AddHandler Formname.Paint, AddressOf Formname_Paint
        ' BoundLists runs on every runtime, while GridBehaviour returns at once unless Mono is
        ' running.
        BoundLists(Formname)
        GridBehaviour(Formname)
    End Sub
    ''' <summary>
    ''' Bound combo boxes (nested ones too) behave under Mono as the forms expect of .NET:
    ''' - A sorted one that has or gets a DataSource keeps its data's order (the queries order it): Mono sorts the
    '''   items it shows while SelectedValue follows the data's order, so the value saved would be another record's.
    '''   Lists of plain items keep sorting.
    ''' - Emptied (SelectedValue = "" or SelectedIndex = -1), it stays empty: Mono moves the list's position to -1,
    '''   which the list turns into its first item ("--New...--" in most lists), so that item would be saved. .NET
    '''   leaves the position as it was, as this does by unhooking the list while the emptying runs.
    ''' </summary>
    Public Shared Sub BoundLists(ByVal Parent As Control)
        ' Looks up the runtime's non-public data_manager field on ListControl. Where the runtime
        ' has no field by that name, GetField gives Nothing, and every box below keeps only the
        ' unsorting hook.
        Dim DataManager = GetType(ListControl).GetField("data_manager", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        ' Children are walked before the box test, so controls inside any container, at any depth,
        ' are reached.
        For Each C As Control In Parent.Controls
            BoundLists(C)
            Dim Box As ComboBox = TryCast(C, ComboBox)
            If Box Is Nothing Then Continue For
            ' Every form's Load calls formProperties before it binds its lists.
            If Box.Sorted Then AddHandler Box.DataSourceChanged, AddressOf UnsortBoundList
            If DataManager Is Nothing Then Continue For
            ' Holds the list's manager while it is detached. Each box gets its own copy, because
            ' the variable is declared inside the loop body and captured per iteration.
            Dim Unhooked As Object = Nothing
            ' Puts the saved manager back only if the field is still empty, so a manager the box
            ' got in the meantime is not overwritten, and then forgets the saved one.
            Dim Rehook = Sub()
                             If Unhooked IsNot Nothing AndAlso DataManager.GetValue(Box) Is Nothing Then DataManager.SetValue(Box, Unhooked)
                             Unhooked = Nothing
                         End Sub
            ' Mono raises SelectedValueChanged before SelectedIndexChanged, whose first step moves the list's position.
            AddHandler Box.SelectedValueChanged, Sub(s, e)
                                                     ' Restores any manager left detached by an earlier
                                                     ' emptying that raised no SelectedIndexChanged,
                                                     ' before this change is looked at.
                                                     Rehook()
                                                     If Box.SelectedIndex = -1 Then Unhooked = DataManager.GetValue(Box) : DataManager.SetValue(Box, Nothing)
                                                 End Sub
            AddHandler Box.SelectedIndexChanged, Sub(s, e) Rehook()
        Next
    End Sub
    ''' <summary>
    ''' sender is typed Object and read late-bound. Once a DataSource is set the box stops sorting,
    ''' and it stays unsorted if the DataSource is later cleared.
    ''' </summary>
    Private Shared Sub UnsortBoundList(ByVal sender As Object, ByVal e As EventArgs)
        If sender.DataSource IsNot Nothing Then sender.Sorted = False
    End Sub
    ''' <summary>
    ''' Gives the grids of a form (nested ones too), under Mono, the DataGridView behaviour of .NET that the forms
    ''' rely on: RowValidating and RowValidated are raised when the user leaves a row other than the untouched new row
    ''' (for another row, once the move is done, with the row left as CurrentRow while they run; Cancel takes the user
    ''' back there) or leaves the grid; a drop-down cell keeps the ValueMember of the item picked (an empty one stays
    ''' empty until one is picked) and shows its DisplayMember; a row made before the column got its list gets that
    ''' list when its drop-down opens; a click gives the grid the keyboard focus; the Delete key on selected rows raises
    ''' UserDeletingRow for each (a row whose Cancel is set stays) and UserDeletedRow for each one removed.
    ''' </summary>
    Public Shared Sub GridBehaviour(ByVal Parent As Control)
        ' Mono is detected by its Mono.Runtime type, so on .NET no grid gets any of these
        ' handlers.
        If Type.GetType("Mono.Runtime") Is Nothing Then Exit Sub
        For Each Child As Control In Parent.Controls
            ' A grid is patched but not searched further; every other control is searched for
            ' grids inside it.
            If TypeOf Child Is DataGridView Then MonoGrid(Child) Else GridBehaviour(Child)
        Next
    End Sub
    Private Shared Sub MonoGrid(ByVal Grid As DataGridView)
        ' Per-grid state shared by the handlers: Row is the row last seen as current (-1 for none
        ' or unknown), Pending marks a row check already queued, and Picked carries a drop-down's
        ' SelectedValue from CellValidating to CellEndEdit.
        Dim Row As Integer = -1, Pending As Boolean, Picked As Object = Nothing
        ' The form's BindingContext is made now: made at the first drop-down opened, it rebinds the grid, which ends that edit.
        Grid.BindingContext = Grid.BindingContext
        ' Raises one of the grid's events through its protected On... method, as the grid itself does.
        Dim Raise = Sub(Method As String, Args As EventArgs) GetType(DataGridView).GetMethod(Method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Grid, {Args})
        ' Returns True when a RowValidating handler cancelled and False otherwise, the untouched
        ' new row included. The event arguments come from CurrentCell, so the caller must make the
        ' row being left current first. RowValidated is raised only when nothing cancelled.
        Dim Validate = Function() As Boolean
                           ' The new line, left untouched, is not checked: Mono keeps no value that a check sets in it.
                           If Grid.CurrentRow.IsNewRow Then Return False
                           Dim e As New DataGridViewCellCancelEventArgs(Grid.CurrentCell.ColumnIndex, Grid.CurrentCell.RowIndex)
                           ' The names passed to Raise must be protected DataGridView methods; any
                           ' other name makes GetMethod give Nothing and the Invoke throws.
                           Raise("OnRowValidating", e)
                           If Not e.Cancel Then Raise("OnRowValidated", New DataGridViewCellEventArgs(e.ColumnIndex, e.RowIndex))
                           Return e.Cancel
                       End Function
        ' One move can raise CurrentCellChanged several times; Pending folds those into a single
        ' check, which BeginInvoke runs after the move has finished. BeginInvoke needs a window
        ' handle, so no check is queued before the handle exists.
        AddHandler Grid.CurrentCellChanged, Sub(s, e)
                                                If Pending OrElse Grid.CurrentCell Is Nothing OrElse Not Grid.IsHandleCreated Then Exit Sub
                                                Pending = True
                                                Grid.BeginInvoke(New MethodInvoker(Sub()
                                                                                       Pending = False
                                                                                       If Grid.CurrentCell Is Nothing Then Exit Sub
                                                                                       ' Row is range-checked because rows may have gone
                                                                                       ' since it was stored, and it must differ from the
                                                                                       ' new row, or there is nothing to validate.
                                                                                       If Row >= 0 AndAlso Row < Grid.Rows.Count AndAlso Row <> Grid.CurrentCell.RowIndex Then
                                                                                           ' The row left is current again (Mono's field, without a move) while it is validated.
                                                                                           Dim Target = Grid.CurrentCell, Current = GetType(DataGridView).GetField("currentCell", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                                                                                           ' Setting Mono's private currentCell field makes
                                                                                           ' CurrentRow report the row being left, without the
                                                                                           ' events or edit handling that assigning CurrentCell
                                                                                           ' would bring.
                                                                                           Current.SetValue(Grid, Grid.Rows(Row).Cells(Target.ColumnIndex))
                                                                                           Dim Cancel = Validate()
                                                                                           Current.SetValue(Grid, Target)
                                                                                           ' Example: Row is 2 and the user clicks row 5,
                                                                                           ' column 1. Row 2's cell in column 1 is made current
                                                                                           ' and validated, then row 5's cell is restored. If a
                                                                                           ' handler cancels, CurrentCell is really moved back
                                                                                           ' to row 2, and Row becomes 2. That move queues a
                                                                                           ' new check, which finds Row equal to the current
                                                                                           ' row and does nothing.
                                                                                           If Cancel Then Grid.CurrentCell = Grid.Rows(Row).Cells(Target.ColumnIndex)
                                                                                       End If
                                                                                       ' Records the row now current, so the next move
                                                                                       ' validates this row.
                                                                                       Row = Grid.CurrentCell.RowIndex
                                                                                   End Sub))
                                            End Sub
        ' After any removal the stored index may point at another row or at none, so it is
        ' dropped; the next move then validates nothing.
        AddHandler Grid.RowsRemoved, Sub(s, e) Row = -1
        ' A click gives the grid the keyboard focus, as in .NET; Mono leaves it where a closed dialog put it.
        AddHandler Grid.MouseDown, Sub(s, e) If Not Grid.ContainsFocus Then Grid.Focus()
        ' Mono's own Delete key step, which follows, removes the selected rows without these events: it finds none selected.
        AddHandler Grid.KeyDown, Sub(s, e)
                                     ' Only grids without a DataSource that allow deleting are
                                     ' handled here; for bound grids the key is left to Mono's own
                                     ' step.
                                     If e.KeyCode <> Keys.Delete OrElse Not Grid.AllowUserToDeleteRows OrElse Grid.DataSource IsNot Nothing Then Exit Sub
                                     ' The selection is copied first because removing rows changes
                                     ' SelectedRows while the loop runs; the new row can't be
                                     ' deleted and is left out.
                                     For Each Line As DataGridViewRow In Grid.SelectedRows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToArray()
                                         Dim Asked As New DataGridViewRowCancelEventArgs(Line)
                                         Raise("OnUserDeletingRow", Asked)
                                         If Asked.Cancel Then Continue For
                                         Grid.Rows.Remove(Line)
                                         Raise("OnUserDeletedRow", New DataGridViewRowEventArgs(Line))
                                     Next
                                     ' Rows kept by Cancel are deselected as well, so they stay in
                                     ' the grid.
                                     Grid.ClearSelection()
                                 End Sub
        ' A toolbar takes the focus under Mono only; in .NET a click on it leaves the grid's row unvalidated.
        AddHandler Grid.Leave, Sub(s, e) If Grid.CurrentCell IsNot Nothing AndAlso Not TypeOf Grid.FindForm().ActiveControl Is ToolBar Then Validate()
        ' Each time an edit starts, a drop-down cell whose column has a list is given that list,
        ' so rows made before the column was bound still show the items.
        AddHandler Grid.CellBeginEdit, Sub(s, e)
                                           Dim Cell = TryCast(Grid.CurrentCell, DataGridViewComboBoxCell), Col = TryCast(Grid.Columns(e.ColumnIndex), DataGridViewComboBoxColumn)
                                           If Cell IsNot Nothing AndAlso Col IsNot Nothing AndAlso Col.DataSource IsNot Nothing Then Cell.DataSource = Col.DataSource : Cell.DisplayMember = Col.DisplayMember : Cell.ValueMember = Col.ValueMember
                                       End Sub
        ' Mono's editing combo keeps the item of the cell edited before, so an empty cell would take it unpicked.
        AddHandler Grid.EditingControlShowing, Sub(s, e) If TypeOf e.Control Is ComboBox AndAlso Convert.ToString(Grid.CurrentCell.Value) = "" Then CType(e.Control, ComboBox).SelectedIndex = -1
        ' The combo's SelectedValue is read here, while the editing control still holds it. It is
        ' Nothing for other editors and for a combo with nothing picked.
        AddHandler Grid.CellValidating, Sub(s, e) Picked = If(TypeOf Grid.EditingControl Is ComboBox, CType(Grid.EditingControl, ComboBox).SelectedValue, Nothing)
        ' Writes the picked value into the cell after the edit ends, only in drop-down columns.
        ' When nothing was picked the cell keeps its value, so an empty cell stays empty.
        AddHandler Grid.CellEndEdit, Sub(s, e) If Picked IsNot Nothing AndAlso TypeOf Grid.Columns(e.ColumnIndex) Is DataGridViewComboBoxColumn Then Grid.CurrentCell.Value = Picked
        ' When ShownText finds an item, its display text replaces the stored value for drawing
        ' only; otherwise normal formatting applies.
        AddHandler Grid.CellFormatting, Sub(s, e)
                                            Dim Text = ShownText(Grid, e.ColumnIndex, e.Value)
                                            If Text IsNot Nothing Then e.Value = Text : e.FormattingApplied = True
                                        End Sub
    End Sub
    ''' <summary>The text that a drop-down column's list shows for the item whose value is Value; Nothing when none.</summary>
    Private Shared Function ShownText(ByVal Grid As DataGridView, ByVal Column As Integer, ByVal Value As Object) As Object
        ' Columns that are not drop-downs, columns with no list or no ValueMember, and empty
        ' values give Nothing without searching.
        Dim Combo = TryCast(Grid.Columns(Column), DataGridViewComboBoxColumn)
        If Combo Is Nothing OrElse Combo.DataSource Is Nothing OrElse Combo.ValueMember = "" OrElse Convert.ToString(Value) = "" Then Return Nothing
        ' The list is read through the grid's BindingContext, which gives the same CurrencyManager
        ' for the same DataSource.
        Dim List = CType(Grid.BindingContext(Combo.DataSource), CurrencyManager)
        ' Searches in list order and returns the first item that matches. Values are compared as
        ' strings, so a cell value of 12 (Integer) matches an item whose ValueMember holds "12".
        For Each Item In List.List
            If Convert.ToString(List.GetItemProperties()(Combo.ValueMember).GetValue(Item)) = Convert.ToString(Value) Then Return List.GetItemProperties()(Combo.DisplayMember).GetValue(Item)
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Paints the form with a horizontal gradient from the template's colour at the left to white.
    ''' Templates not listed, like an unset one, keep LightSteelBlue, the same as "Blue".
    ''' </summary>
    Public Shared Sub Formname_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim Forecolor As Color = Color.LightSteelBlue
        Select Case frmParent.SystemTemplate
            Case "Gray"
                Forecolor = Color.Gray
            Case "Blue"
                Forecolor = Color.LightSteelBlue
            Case "Red"
                Forecolor = Color.Red
            Case "Green"
                Forecolor = Color.DarkSeaGreen
            Case "Yellow"
                Forecolor = Color.Yellow
            Case "Purple"
                Forecolor = Color.Purple
            Case "Orange"
                Forecolor = Color.DarkOrange
            Case "Brown"
                Forecolor = Color.Chocolate
        End Select

        ' The gradient ends at the form's outer width, which is wider than the client area it
        ' fills, so the right edge is not quite pure white.
        Dim Ww = sender.Width
        Dim g As Graphics = e.Graphics
        g.FillRectangle( _
            New Drawing2D.LinearGradientBrush( _
            New Point(0, 0), _
            New Point(Ww, 0), _
            Forecolor, _
            Color.White), _
            sender.ClientRectangle)

    End Sub
    ''' <summary>
    ''' Themes only the form's direct children, by type. Each test is a separate If, so a control is
    ''' checked against every type. GroupBoxes and TabControls go on into their own children;
    ''' PanelControls has an empty body, so panels and their contents keep their own colours.
    ''' </summary>
    Public Shared Sub ControlProperties(ByVal Formname As Object)
        For Each ControlName As Control In Formname.Controls
            If TypeOf ControlName Is Button Then ButtonControl(ControlName)
            If TypeOf ControlName Is Label Then LabelControl(ControlName)
            If TypeOf ControlName Is TextBox Then TextboxControl(ControlName)
            If TypeOf ControlName Is ComboBox Then ComboControl(ControlName)
            If TypeOf ControlName Is CheckBox Then CheckBoxControl(ControlName)
            If TypeOf ControlName Is RadioButton Then RadioButtonControl(ControlName)
            If TypeOf ControlName Is ListView Then ListViewControl(ControlName)
            If TypeOf ControlName Is TreeView Then TreeViewControl(ControlName)
            If TypeOf ControlName Is GroupBox Then GroupBoxControl(ControlName)
            If TypeOf ControlName Is MenuStrip Then MenuStripControl(ControlName)
            If TypeOf ControlName Is DateTimePicker Then DateTimePickerControl(ControlName)
            If TypeOf ControlName Is DataGridView Then DataGridViewControl(ControlName)
            If TypeOf ControlName Is TabControl Then TabControls(ControlName)
            If TypeOf ControlName Is Panel Then PanelControls(ControlName)
            If TypeOf ControlName Is ToolBar Then ToolBarControl(ControlName)
            If TypeOf ControlName Is UserControl Then UserControl(ControlName)
        Next
    End Sub
    ''' <summary>
    ''' Rows size to the displayed headers and headers use the colours set here rather than the
    ''' system style. "Purple", "Orange", "Brown" and unknown templates leave the grid's colours as
    ''' they are.
    ''' </summary>
    Public Shared Sub DataGridViewControl(ByVal ControlName As DataGridView)
        ControlName.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedHeaders
        ControlName.ColumnHeadersHeight = 18
        ControlName.BorderStyle = BorderStyle.None
        ControlName.EnableHeadersVisualStyles = False
        Select Case frmParent.SystemTemplate
            Case "Gray"
                ControlName.AlternatingRowsDefaultCellStyle.BackColor = Color.Silver
                ControlName.AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.Silver
                ControlName.BackgroundColor = Color.Silver
                ControlName.ForeColor = Color.Black
            Case "Blue"
                ControlName.AlternatingRowsDefaultCellStyle.BackColor = Color.AliceBlue
                ControlName.AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.Black
                ControlName.BackgroundColor = Color.AliceBlue
                ControlName.ForeColor = Color.Black
            Case "Red"
                ControlName.AlternatingRowsDefaultCellStyle.BackColor = Color.BurlyWood
                ControlName.AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.BurlyWood
                ControlName.BackgroundColor = Color.BurlyWood
                ControlName.ForeColor = Color.Black
            Case "Green"
                ControlName.AlternatingRowsDefaultCellStyle.BackColor = Color.DarkSeaGreen
                ControlName.AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.DarkSeaGreen
                ControlName.BackgroundColor = Color.DarkSeaGreen
                ControlName.ForeColor = Color.Black
            Case "Yellow"
                ControlName.AlternatingRowsDefaultCellStyle.BackColor = Color.Goldenrod
                ControlName.AlternatingRowsDefaultCellStyle.SelectionBackColor = Color.Goldenrod
                ControlName.BackgroundColor = Color.Goldenrod
                ControlName.ForeColor = Color.Black
        End Select
    End Sub
    ''' <summary>
    ''' Every listed template gives black text; the font is set for each template, unknown ones
    ''' included.
    ''' </summary>
    Public Shared Sub LabelControl(ByVal ControlName As Label)
        ControlName.BackColor = Color.Transparent
        ControlName.Font = New Font("Corbel", 9, FontStyle.Regular)
        Select Case frmParent.SystemTemplate
            Case "Gray"
                ControlName.ForeColor = Color.Black
            Case "Blue"
                ControlName.ForeColor = Color.Black
            Case "Red"
                ControlName.ForeColor = Color.Black
            Case "Green"
                ControlName.ForeColor = Color.Black
            Case "Yellow"
                ControlName.ForeColor = Color.Black
        End Select
    End Sub
    ''' <summary>
    ''' Transparent is set first and kept by templates not listed; the listed five replace it with a
    ''' solid colour.
    ''' </summary>
    Public Shared Sub UserControl(ByVal ControlName As UserControl)
        ControlName.BackColor = Color.Transparent
        ControlName.Font = New Font("Corbel", 9, FontStyle.Regular)
        Select Case frmParent.SystemTemplate
            Case "Gray"
                ControlName.BackColor = Color.DimGray
            Case "Blue"
                ControlName.BackColor = Color.AliceBlue
            Case "Red"
                ControlName.BackColor = Color.BurlyWood
            Case "Green"
                ControlName.BackColor = Color.DarkSeaGreen
            Case "Yellow"
                ControlName.BackColor = Color.Goldenrod
        End Select
    End Sub
    ''' <summary>
    ''' Text boxes get a flat single border on every template; only the listed five change their
    ''' colours.
    ''' </summary>
    Public Shared Sub TextboxControl(ByVal ControlName As TextBox)
        ControlName.BorderStyle = BorderStyle.FixedSingle
        Select Case frmParent.SystemTemplate
            Case "Gray"
                ControlName.BackColor = Color.DimGray
                ControlName.ForeColor = Color.Yellow
            Case "Blue"
                ControlName.BackColor = Color.AliceBlue
                ControlName.ForeColor = Color.Black
            Case "Red"
                ControlName.BackColor = Color.BurlyWood
                ControlName.ForeColor = Color.Black
            Case "Green"
                ControlName.BackColor = Color.DarkSeaGreen
                ControlName.ForeColor = Color.Black
            Case "Yellow"
                ControlName.BackColor = Color.Goldenrod
                ControlName.ForeColor = Color.Black
        End Select
    End Sub
    ''' <summary>
    ''' Same colour scheme as text boxes; unknown templates leave the box as designed.
    ''' </summary>
    Public Shared Sub ComboControl(ByVal ControlName As ComboBox)
        Select Case frmParent.SystemTemplate
            Case "Gray"
                ControlName.BackColor = Color.DimGray
                ControlName.ForeColor = Color.Yellow
            Case "Blue"
                ControlName.BackColor = Color.AliceBlue
                ControlName.ForeColor = Color.Black
            Case "Red"
                ControlName.BackColor = Color.BurlyWood
                ControlName.ForeColor = Color.Black
            Case "Green"
                ControlName.BackColor = Color.DarkSeaGreen
                ControlName.ForeColor = Color.Black
            Case "Yellow"
                ControlName.BackColor = Color.Goldenrod
                ControlName.ForeColor = Color.Black
        End Select
    End Sub
    Public Shared Sub CheckBoxControl(ByVal ControlName As CheckBox)
        ControlName.BackColor = Color.Transparent
    End Sub
    Public Shared Sub RadioButtonControl(ByVal ControlName As RadioButton)
        ControlName.BackColor = Color.Transparent
    End Sub
    Public Shared Sub ListViewControl(ByVal ControlName As ListView)
        Select Case frmParent.SystemTemplate
            Case "Gray"
                ControlName.BackColor = Color.DimGray
                ControlName.ForeColor = Color.Yellow
            Case "Blue"
                ControlName.BackColor = Color.AliceBlue
                ControlName.ForeColor = Color.Black
            Case "Red"
                ControlName.BackColor = Color.BurlyWood
                ControlName.ForeColor = Color.Black
            Case "Green"
                ControlName.BackColor = Color.DarkSeaGreen
                ControlName.ForeColor = Color.Black
            Case "Yellow"
                ControlName.BackColor = Color.Goldenrod
                ControlName.ForeColor = Color.Black
        End Select
    End Sub
    Public Shared Sub TreeViewControl(ByVal ControlName As TreeView)
        Select Case frmParent.SystemTemplate
            Case "Gray"
                ControlName.BackColor = Color.DimGray
                ControlName.ForeColor = Color.Yellow
            Case "Blue"
                ControlName.BackColor = Color.AliceBlue
                ControlName.ForeColor = Color.Black
            Case "Red"
                ControlName.BackColor = Color.BurlyWood
                ControlName.ForeColor = Color.Black
            Case "Green"
                ControlName.BackColor = Color.DarkSeaGreen
                ControlName.ForeColor = Color.Black
            Case "Yellow"
                ControlName.BackColor = Color.Goldenrod
                ControlName.ForeColor = Color.Black
        End Select
    End Sub
    ''' <summary>
    ''' The second loop casts each child to TabPage, colours the page, and themes the page's direct
    ''' children. Nested TabControls come back here, and GroupBoxes go through GroupBoxControl, so
    ''' themes reach any depth through those two containers.
    ''' </summary>
    Public Shared Sub TabControls(ByVal ControlName As Object)
        For Each ControlName1 As Control In ControlName.Controls
            If TypeOf ControlName1 Is Button Then ButtonControl(ControlName1)
            If TypeOf ControlName1 Is Label Then LabelControl(ControlName1)
            If TypeOf ControlName1 Is TextBox Then TextboxControl(ControlName1)
            If TypeOf ControlName1 Is ComboBox Then ComboControl(ControlName1)
            If TypeOf ControlName1 Is CheckBox Then CheckBoxControl(ControlName1)
            If TypeOf ControlName1 Is RadioButton Then RadioButtonControl(ControlName1)
            If TypeOf ControlName1 Is ListView Then ListViewControl(ControlName1)
            If TypeOf ControlName1 Is TreeView Then TreeViewControl(ControlName1)
            If TypeOf ControlName1 Is GroupBox Then GroupBoxControl(ControlName1)
            If TypeOf ControlName1 Is MenuStrip Then MenuStripControl(ControlName1)
            If TypeOf ControlName1 Is DateTimePicker Then DateTimePickerControl(ControlName1)
            If TypeOf ControlName1 Is TabControl Then TabControls(ControlName1)
            If TypeOf ControlName1 Is DataGridView Then DataGridViewControl(ControlName1)
        Next
        For Each ControlName2 As TabPage In ControlName.Controls
            Select Case frmParent.SystemTemplate
                Case "Gray"
                    ControlName2.BackColor = Color.DimGray
                    ControlName2.ForeColor = Color.Yellow
                Case "Blue"
                    ControlName2.BackColor = Color.AliceBlue
                    ControlName2.ForeColor = Color.Black
                Case "Red"
                    ControlName2.BackColor = Color.BurlyWood
                    ControlName2.ForeColor = Color.Black
                Case "Green"
                    ControlName2.BackColor = Color.DarkSeaGreen
                    ControlName2.ForeColor = Color.Black
                Case "Yellow"
                    ControlName2.BackColor = Color.Goldenrod
                    ControlName2.ForeColor = Color.Black
            End Select
            For Each ControlName1 As Control In ControlName2.Controls
                If TypeOf ControlName1 Is Button Then ButtonControl(ControlName1)
                If TypeOf ControlName1 Is Label Then LabelControl(ControlName1)
                If TypeOf ControlName1 Is TextBox Then TextboxControl(ControlName1)
                If TypeOf ControlName1 Is ComboBox Then ComboControl(ControlName1)
                If TypeOf ControlName1 Is CheckBox Then CheckBoxControl(ControlName1)
                If TypeOf ControlName1 Is RadioButton Then RadioButtonControl(ControlName1)
                If TypeOf ControlName1 Is ListView Then ListViewControl(ControlName1)
                If TypeOf ControlName1 Is TreeView Then TreeViewControl(ControlName1)
                If TypeOf ControlName1 Is GroupBox Then GroupBoxControl(ControlName1)
                If TypeOf ControlName1 Is MenuStrip Then MenuStripControl(ControlName1)
                If TypeOf ControlName1 Is DateTimePicker Then DateTimePickerControl(ControlName1)
                If TypeOf ControlName1 Is TabControl Then TabControls(ControlName1)
                If TypeOf ControlName1 Is DataGridView Then DataGridViewControl(ControlName1)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Controls inside the group box are themed by the same type tests as a form's, and nested
    ''' group boxes and tab controls are followed. The box itself is made transparent for every
    ''' template.
    ''' </summary>
    Public Shared Sub GroupBoxControl(ByVal ControlName As Object)
        ControlName.BackColor = Color.Transparent
        For Each ControlName1 As Control In ControlName.Controls
            If TypeOf ControlName1 Is Button Then ButtonControl(ControlName1)
            If TypeOf ControlName1 Is Label Then LabelControl(ControlName1)
            If TypeOf ControlName1 Is TextBox Then TextboxControl(ControlName1)
            If TypeOf ControlName1 Is ComboBox Then ComboControl(ControlName1)
            If TypeOf ControlName1 Is CheckBox Then CheckBoxControl(ControlName1)
            If TypeOf ControlName1 Is RadioButton Then RadioButtonControl(ControlName1)
            If TypeOf ControlName1 Is ListView Then ListViewControl(ControlName1)
            If TypeOf ControlName1 Is TreeView Then TreeViewControl(ControlName1)
            If TypeOf ControlName1 Is GroupBox Then GroupBoxControl(ControlName1)
            If TypeOf ControlName1 Is MenuStrip Then MenuStripControl(ControlName1)
            If TypeOf ControlName1 Is DateTimePicker Then DateTimePickerControl(ControlName1)
            If TypeOf ControlName1 Is DataGridView Then DataGridViewControl(ControlName1)
            If TypeOf ControlName1 Is TabControl Then TabControls(ControlName1)
        Next
    End Sub
    Public Shared Sub MenuStripControl(ByVal ControlName As MenuStrip)
        Select Case frmParent.SystemTemplate
            Case "Gray"
                ControlName.BackColor = Color.Silver
                ControlName.ForeColor = Color.Black
            Case "Blue"
                ControlName.BackColor = Color.AliceBlue
                ControlName.ForeColor = Color.Black
            Case "Red"
                ControlName.BackColor = Color.BurlyWood
                ControlName.ForeColor = Color.Black
            Case "Green"
                ControlName.BackColor = Color.DarkSeaGreen
                ControlName.ForeColor = Color.Black
            Case "Yellow"
                ControlName.BackColor = Color.Goldenrod
                ControlName.ForeColor = Color.Black
        End Select
    End Sub
    ''' <summary>
    ''' AutoSize is turned off so the fixed Size set below holds. Toolbars are themed only when they
    ''' sit directly on the form.
    ''' </summary>
    Public Shared Sub ToolBarControl(ByVal ControlName As ToolBar)
        ControlName.AutoSize = False
        ControlName.ButtonSize = New Size(5, 12)
        ' Mono keeps that size as it is, too small for the buttons' text, which .NET widens them to show.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then ControlName.ButtonSize = Size.Empty
        ControlName.DropDownArrows = True
        ControlName.TextAlign = ToolBarTextAlign.Right
        ControlName.Size = New Size(896, 26)
        Select Case frmParent.SystemTemplate
            Case "Gray"
                ControlName.BackColor = Color.Silver
                ControlName.ForeColor = Color.Black
            Case "Blue"
                ControlName.BackColor = Color.AliceBlue
                ControlName.ForeColor = Color.Black
            Case "Red"
                ControlName.BackColor = Color.BurlyWood
                ControlName.ForeColor = Color.Black
            Case "Green"
                ControlName.BackColor = Color.DarkSeaGreen
                ControlName.ForeColor = Color.Black
            Case "Yellow"
                ControlName.BackColor = Color.Goldenrod
                ControlName.ForeColor = Color.Black
        End Select
    End Sub
    ''' <summary>
    ''' For "Blue" only the calendar's month background is coloured, not BackColor.
    ''' </summary>
    Public Shared Sub DateTimePickerControl(ByVal ControlName As DateTimePicker)
        Select Case frmParent.SystemTemplate
            Case "Gray"
                ControlName.BackColor = Color.DimGray
                ControlName.ForeColor = Color.Yellow
            Case "Blue"
                ControlName.CalendarMonthBackground = Color.AliceBlue
                ControlName.ForeColor = Color.Black
            Case "Red"
                ControlName.BackColor = Color.BurlyWood
                ControlName.ForeColor = Color.Black
            Case "Green"
                ControlName.BackColor = Color.DarkSeaGreen
                ControlName.ForeColor = Color.Black
            Case "Yellow"
                ControlName.BackColor = Color.Goldenrod
                ControlName.ForeColor = Color.Black
        End Select
    End Sub
    ''' <summary>
    ''' Buttons with no text are skipped, so their colours and cursor stay as designed.
    ''' </summary>
    Public Shared Sub ButtonControl(ByVal ControlName As Button)
        If ControlName.Text = "" Then Exit Sub
        ControlName.Cursor = Cursors.Hand

        Select Case frmParent.SystemTemplate
            Case "Gray"
                ControlName.BackColor = Color.DimGray
                ControlName.ForeColor = Color.Yellow
            Case "Blue"
                ControlName.BackColor = Color.Black
                ControlName.ForeColor = Color.Yellow
            Case "Red"
                ControlName.BackColor = Color.DarkRed
                ControlName.ForeColor = Color.Yellow
            Case "Green"
                ControlName.BackColor = Color.DarkGreen
                ControlName.ForeColor = Color.Yellow
            Case "Yellow"
                ControlName.BackColor = Color.DarkGoldenrod
                ControlName.ForeColor = Color.Black
        End Select
    End Sub
    Public Shared Sub PanelControls(ByVal ControlName As Panel)
    End Sub
    ''' <summary>
    ''' Colours only the items present now, so it must run again after items are added or removed.
    ''' Even indexes are transparent and odd ones take the template colour; "Yellow" and unknown
    ''' templates leave odd items unchanged.
    ''' </summary>
    Public Shared Sub AlternateListView(ByVal ListViewName As ListView)
        For Each i As ListViewItem In ListViewName.Items
            If i.Index Mod 2 = 0 Then
                i.BackColor = Color.Transparent
            Else
                Select Case frmParent.SystemTemplate
                    Case "Gray"
                        i.BackColor = Color.LightGray
                    Case "Blue"
                        i.BackColor = Color.AliceBlue
                    Case "Red"
                        i.BackColor = Color.BurlyWood
                    Case "Green"
                        i.BackColor = Color.DarkSeaGreen
                End Select
            End If
        Next
    End Sub
    ''' <summary>
    ''' VarAction is returned ByRef as "ADD", "MODIFY" or "DELETE" for the caller to keep. An
    ''' operation string not listed leaves the button and VarAction unchanged. Each call makes a new
    ''' ToolTip.
    ''' </summary>
    Public Shared Sub ActionButton(ByVal btnAction As Button, ByVal ButtonOperation As String, ByRef VarAction As String)
        Dim ToolTipActionButton As New ToolTip
        Select Case ButtonOperation
            Case "ADD Visible"
                btnAction.Visible = True
                btnAction.BackgroundImage = frmParent.PicSaveIcon.Image
                VarAction = "ADD"
                ToolTipActionButton.SetToolTip(btnAction, "Save Record")
            Case "MODIFY Visible"
                btnAction.Visible = True
                btnAction.BackgroundImage = frmParent.PicSaveIcon.Image
                VarAction = "MODIFY"
                ToolTipActionButton.SetToolTip(btnAction, "Save Record")
            Case "DELETE Visible"
                btnAction.Visible = True
                btnAction.BackgroundImage = frmParent.PicDeleteIcon.Image
                VarAction = "DELETE"
                ToolTipActionButton.SetToolTip(btnAction, "Delete Record")
        End Select
    End Sub
    ''' <summary>
    ''' A name not listed leaves the button's image and tooltip unchanged; each call makes a new
    ''' ToolTip.
    ''' </summary>
    Public Shared Sub ButtonImages(ByVal ButtonName As String, ByVal btnButton As Button)
        Dim ToolTipButtonName = New ToolTip
        Select Case ButtonName
            Case "Close"
                btnButton.BackgroundImage = frmParent.PicCloseIcon.Image
                ToolTipButtonName.SetToolTip(btnButton, "Close Program")
            Case "Print"
                btnButton.BackgroundImage = frmParent.PicPrintIcon.Image
                ToolTipButtonName.SetToolTip(btnButton, "Print Record")
            Case "New"
                btnButton.BackgroundImage = frmParent.PicNewIcon.Image
                ToolTipButtonName.SetToolTip(btnButton, "New Record")
            Case "LookUp"
                btnButton.BackgroundImage = frmParent.PicLKIcon.Image
                ToolTipButtonName.SetToolTip(btnButton, "Record Lookup")
            Case "Search"
                btnButton.BackgroundImage = frmParent.PicSearchIcon.Image
                ToolTipButtonName.SetToolTip(btnButton, "Search Record")
            Case "Process"
                btnButton.BackgroundImage = frmParent.PicProcessIcon.Image
                ToolTipButtonName.SetToolTip(btnButton, "Process Operation")
        End Select
    End Sub
    ''' <summary>
    ''' CW and CH are the width and height the controls were laid out for. Each scale is the form's
    ''' growth as a fraction of that size, and it is added to each direct child's size and position.
    ''' Example: CW 800 and a form 1000 wide give 0.25, so a width of 100 becomes 125 and a Left of
    ''' 40 becomes 50.
    ''' </summary>
    Public Shared Sub ResizeControl(ByVal FormName As Form, ByVal CW As Integer, ByVal CH As Integer)
        Dim iWScale As Double
        Dim iHScale As Double
        ' A CW or CH of zero makes the fraction infinite or undefined, and the CInt conversions
        ' below then throw.
        iWScale = CDbl(FormName.Width - CW) / CDbl(CW)
        iHScale = CDbl(FormName.Height - CH) / CDbl(CH)
        'Enumerate and loop through the form's controls:
        For Each c As Control In FormName.Controls
            With c
                ' The fraction is applied to the control's current values, so each call scales
                ' from wherever the controls are now.
                .Width += CInt(c.Width * iWScale)
                .Height += CInt(c.Height * iHScale)
                .Left += CInt(c.Left * iWScale)
                .Top += CInt(c.Top * iHScale)
            End With
        Next

    End Sub

    ''' <summary>
    ''' Takes a report document off its viewer, closes and disposes it, and clears the reference, so
    ''' that no report engine job is left behind when a new report replaces it or the form closes.
    ''' </summary>
    Public Shared Sub ReleaseReport(ByVal Viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer, ByRef Report As Object)
        ' Report is ByRef and late-bound: the caller's variable is cleared at the end, so a second
        ' call finds Nothing and returns.
        If Report Is Nothing Then Exit Sub
        ' The viewer lets go of the document before it is closed, so it does not keep a reference
        ' to a closed report.
        Viewer.ReportSource = Nothing
        Report.Close()
        Report.Dispose()
        Report = Nothing
    End Sub
End Class
