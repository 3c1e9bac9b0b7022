Imports System.Reflection

''' <summary>
''' Stores, purchases and accounts, entered through their forms from the main menu as a user does.
''' Search dialogs and the report viewer are modal: OnDialog acts on them from a timer that runs in
''' their modal loop. The forms' controls are private, so they are reached by name.
''' </summary>
Public Class StoresAccountsTests

    ''' <summary>
    ''' Looks up a control by name as an instance property, public or not, and casts it to T. If no
    ''' such property exists, GetProperty gives Nothing and the GetValue call throws. A wrong T
    ''' makes the cast throw, so a misspelt name fails the test at once.
    ''' </summary>
    Private Shared Function Ctl(Of T)(ByVal owner As Object, ByVal name As String) As T
        Return CType(owner.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(owner, Nothing), T)
    End Function

    ''' <summary>
    ''' The arguments come in name, text pairs and are applied in the order given. An odd count
    ''' leaves the last name without a text, and reading index i + 1 then throws.
    ''' </summary>
    Private Shared Sub SetText(ByVal owner As Object, ByVal ParamArray nameTexts() As String)
        For i As Integer = 0 To nameTexts.Length - 1 Step 2
            Ctl(Of Control)(owner, nameTexts(i)).Text = nameTexts(i + 1)
        Next
    End Sub

    ''' <summary>
    ''' Returns the owner's MessageLabel text as it stands after the click, so it works only on
    ''' forms that have a MessageLabel. Callers compare it with messages such as "Group Information
    ''' Saved".
    ''' </summary>
    Private Shared Function Click(ByVal owner As Object, ByVal button As String) As String
        Ctl(Of Button)(owner, button).PerformClick()
        Return Ctl(Of Label)(owner, "MessageLabel").Text
    End Function

    ''' <summary>Chooses value in the combo and raises SelectionChangeCommitted, as a pick with the mouse does.</summary>
    Private Shared Sub Pick(ByVal owner As Object, ByVal combo As String, ByVal value As Object)
        Dim cb As ComboBox = Ctl(Of ComboBox)(owner, combo)
        ' A String is typed into the combo as its Text. Any other value, such as a head number, is
        ' matched against the bound SelectedValue.
        If TypeOf value Is String Then cb.Text = CStr(value) Else cb.SelectedValue = value
        ' Setting Text or SelectedValue from code does not raise SelectionChangeCommitted, so the
        ' protected OnSelectionChangeCommitted is invoked by reflection. This runs the form's
        ' handlers just as a user's pick would.
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cb, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>Once the next dialog that matches is showing, runs act on it, and closes it if act left it open.</summary>
    Private Shared Sub OnDialog(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        ' A Windows Forms timer ticks on the UI thread. It keeps ticking while a dialog's
        ' ShowDialog loop pumps messages, so this handler can reach a modal form that would
        ' otherwise block the test. OnDialog must therefore be called before the action that opens
        ' the dialog.
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub(s, e)
                               ' Each tick takes the first open form that is visible, modal and
                               ' accepted by match. Until one shows up, the tick returns and the
                               ' timer keeps polling every 20 ms.
                               Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Visible AndAlso x.Modal AndAlso match(x))
                               If f Is Nothing Then Return
                               ' The timer is stopped and disposed before act runs. If act opens
                               ' another dialog that matches, it is not handled a second time, and
                               ' each OnDialog call acts on exactly one dialog.
                               t.Stop() : t.Dispose()
                               Try
                                   act(f)
                               Finally
                                   ' Closing a dialog that act left open ends its modal loop, even
                                   ' when act threw, so the code that opened it can return instead
                                   ' of hanging.
                                   If f.Visible Then f.Close()
                               End Try
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Clicks the owner's search button; in the dialog T it opens, chooses the row whose column col shows text, then Edit.</summary>
    Private Shared Sub Search(Of T As Form)(ByVal owner As Object, ByVal button As String, ByVal grid As String, ByVal col As Integer, ByVal text As String, Optional ByVal first As Action(Of T) = Nothing)
        ' The handler is registered before the button is clicked, because the click blocks inside
        ' the search dialog until the handler closes it.
        OnDialog(Function(f) TypeOf f Is T, Sub(f)
                                                 ' The optional first action runs on the typed dialog
                                                 ' before any row is looked for, for example to set a
                                                 ' head or a date range so that the wanted row is
                                                 ' listed.
                                                 If first IsNot Nothing Then first(CType(f, T))
                                                 Dim g As GridFix.EntryGrid = Ctl(Of GridFix.EntryGrid)(f, grid)
                                                 ' Matches the cell text with Convert.ToString, so a
                                                 ' DBNull cell reads as an empty string. First throws
                                                 ' if no row of that column shows the text.
                                                 g.CurrentCell = g.Rows.Cast(Of DataGridViewRow)().First(Function(r) Convert.ToString(r.Cells(col).Value) = text).Cells(col)
                                                 Ctl(Of ToolStripMenuItem)(f, "editToolStripMenuItem").PerformClick()
                                             End Sub)
        ' When the owner's button reads "Clear", one click is made first. The second click then
        ' meets the button in its search state and opens the dialog.
        If Ctl(Of Button)(owner, button).Text = "Clear" Then Ctl(Of Button)(owner, button).PerformClick()
        Ctl(Of Button)(owner, button).PerformClick()
    End Sub

    ''' <summary>Runs click, closes the report viewer it opens and gives the report shown.</summary>
    Private Shared Function ReportShown(ByVal click As Action) As String
        ' Captured by the handler's lambda. If no report viewer opens during click, it is still
        ' Nothing when returned.
        Dim shown As String = Nothing
        ' Only the viewer's RichTextBox text is read here. OnDialog closes the viewer afterwards,
        ' and that lets click return.
        OnDialog(Function(f) TypeOf f Is ReportViewerForm, Sub(f) shown = Ctl(Of RichTextBox)(f, "ReportEditorRichTextBox").Text)
        click()
        Return shown
    End Function

    ''' <summary>Clicks the Stores menu's report entry, types the texts into the input boxes it asks with and gives the report shown.</summary>
    Private Shared Function StoresReport(ByVal menu As MainMenuForm, ByVal caption As String, ByVal ParamArray typed() As String) As String
        Dim shown As String = Nothing
        ' The texts are answered in the order the input boxes appear. For example, "All", then the
        ' from date, then the to date for the stores reports.
        Dim texts As New Queue(Of String)(typed)
        Dialogs(Sub(f)
                    If TypeOf f Is ReportViewerForm Then
                        shown = Ctl(Of RichTextBox)(f, "ReportEditorRichTextBox").Text
                        f.Close()
                    Else
                        ' Each non-viewer dialog must hold exactly one TextBox, or Single throws.
                        ' More input boxes than queued texts make Dequeue throw.
                        f.Controls.OfType(Of TextBox)().Single().Text = texts.Dequeue()
                        ' Setting DialogResult on a modal form closes it and returns OK to the
                        ' code that showed it, so no button is clicked.
                        f.DialogResult = DialogResult.OK
                    End If
                End Sub, Sub() OpenFromMenu(Of MainMenuForm)(menu, "Stores", caption))
        Return shown
    End Function

    Private Shared Function Value(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Return Sql(text, values).ExecuteScalar()
    End Function

    ' ---- Entering data through the forms ----

    Private Shared Function AddItem(ByVal menu As MainMenuForm, ByVal name As String, ByVal price As String) As Integer
        ' A unit "Nos" and a group "Stationery" are made only when none exist yet. Later AddItem
        ' calls reuse them, and every item picks them by those names.
        If UnitsClass.GetUnits().Tables(0).Rows.Count = 0 Then
            Dim units As UnitsForm = OpenFromMenu(Of UnitsForm)(menu, "Stores", "Units")
            ' The first column is left null and only the unit name is given. The grid's bound
            ' table is filled directly and then saved with the form's button.
            CType(units.UnitsDataGridView.DataSource, DataTable).Rows.Add(DBNull.Value, "Nos")
            units.SaveButton.PerformClick()
            units.Close()
        End If
        If Item_GroupsClass.GetGroupsList().Count = 0 Then
            Dim groups As ItemGroupsForm = OpenFromMenu(Of ItemGroupsForm)(menu, "Stores", "Item Groups")
            SetText(groups, "GroupNameTextBox", "Stationery")
            Assert.Equal("Group Information Saved", Click(groups, "SaveButton"))
            groups.Close()
        End If
        Dim items As ItemMasterForm = OpenFromMenu(Of ItemMasterForm)(menu, "Stores", "Items")
        ' Every item starts with an opening balance of 10. The stock report test counts from that
        ' figure.
        SetText(items, "ItemNameTextBox", name, "SalePriceTextBox", price, "OPBalTextBox", "10")
        Pick(items, "GroupComboBox", "Stationery")
        Pick(items, "PurchaseUnitsComboBox", "Nos")
        Pick(items, "SaleUnitsComboBox", "Nos")
        Assert.Equal("Item Information Saved", Click(items, "SaveButton"))
        items.Close()
        ' The new item's code is read back by its name, so two items with the same name would
        ' return whichever row the query gives first.
        Return Value("Select itemCode from item_master where itemName=@p0", name)
    End Function

    ''' <summary>A ledger through SubHeadsForm; gives its SHNo.</summary>
    Private Shared Function AddLedger(ByVal menu As MainMenuForm, ByVal name As String, ByVal head As Integer, ByVal opBal As String, ByVal type As String) As Integer
        ' The ledger is made through the Accounts menu and reached by its SHName. Callers later
        ' refer to it by that name in combo picks and queries.
        Dim form As SubHeadsForm = OpenFromMenu(Of SubHeadsForm)(menu, "Accounts", "Sub Heads")
        ' The opening-balance type ("Dr" or "Cr") is typed into its combo as text. The head, a
        ' number, is picked by SelectedValue in the next step.
        SetText(form, "SubHeadNameTextBox", name, "OPBalTextBox", opBal, "OPBalTypeComboBox", type)
        Pick(form, "HeadComboBox", head)
        ' The save message is not checked here. The SHNo read back afterwards is the only sign the
        ' save worked, and it is Nothing if the save failed.
        Click(form, "SaveButton")
        form.Close()
        Return Value("Select SHNo from subheads where SHName=@p0", name)
    End Function

    ''' <summary>
    ''' Each item code given becomes one row of the supplier's items grid. PurchaseForm later lists
    ''' these items for the supplier.
    ''' </summary>
    Private Shared Sub AddSupplier(ByVal menu As MainMenuForm, ByVal name As String, ByVal opBal As String, ByVal ParamArray items() As Integer)
        Dim form As SupplierMasterForm = OpenFromMenu(Of SupplierMasterForm)(menu, "Stores", "Suppliers")
        SetText(form, "SupplierNameTextBox", name, "AddressTextBox", "1 Market Road", "MobileTextBox", "9800000001", "OPBalTextBox", opBal, "OPBalTypeComboBox", "Cr")
        ' The head combo is asserted to come up as "Sundry Creditors" without being picked. The
        ' supplier test finds the ledger made by the save under head 31.
        Assert.Equal("Sundry Creditors", Ctl(Of ComboBox)(form, "HeadComboBox").Text)
        ' Each row's first column is left null and the second holds the item code.
        AddRows(form, items.Select(Function(code) New Object() {DBNull.Value, code}).ToArray())
        Assert.Equal("Supplier Information Saved", Click(form, "SaveButton"))
        form.Close()
    End Sub

    ''' <summary>
    ''' Rows typed into a bound grid. (Mono's grid lags a row behind rows added to its bound table,
    ''' so the table is filled while unbound; the form reads the same table and grid.)
    ''' </summary>
    Private Shared Sub AddRows(ByVal form As Form, ByVal ParamArray rows()() As Object)
        ' The table is taken from DataSource before unbinding, so the same DataTable object is
        ' filled and then bound again.
        Dim grid As GridFix.EntryGrid = Ctl(Of GridFix.EntryGrid)(form, "ItemsDataGridView")
        Dim table As DataTable = CType(grid.DataSource, DataTable)
        grid.DataSource = Nothing
        For Each r() As Object In rows
            table.Rows.Add(r)
        Next
        ' Rebinding makes the grid show every added row at once. The form's save reads those rows
        ' from the table.
        grid.DataSource = table
    End Sub

    ''' <summary>Item lines (item code, qty, rate) of a purchase or store bill.</summary>
    Private Shared Sub FillLines(ByVal form As Form, ByVal lines(,) As Double)
        Dim rows As New List(Of Object())
        For i As Integer = 0 To lines.GetLength(0) - 1
            ' Each line becomes null, item code, qty, rate and amount, with amount = qty × rate.
            ' For example, {notebook, 10, 30} and {pencil, 20, 2} give 300 and 40, or 340 in all.
            rows.Add(New Object() {DBNull.Value, CInt(lines(i, 0)), lines(i, 1), lines(i, 2), lines(i, 1) * lines(i, 2)})
        Next
        AddRows(form, rows.ToArray())
    End Sub

    ''' <summary>
    ''' The supplier "Sri Traders" and the ledger "Purchases A/c" are picked by name, so both must
    ''' be added before this is called.
    ''' </summary>
    Private Shared Sub SavePurchase(ByVal menu As MainMenuForm, ByVal invNo As String, ByVal tax As String, ByVal lines(,) As Double)
        Dim form As PurchaseForm = OpenFromMenu(Of PurchaseForm)(menu, "Stores", "Purchase")
        Pick(form, "SupplierComboBox", "Sri Traders")
        Pick(form, "PurchaseComboBox", "Purchases A/c")
        SetText(form, "InvNoTextBox", invNo, "DiscountTextBox", "0")
        FillLines(form, lines)
        ' The tax is typed after the lines. With the lines above and tax 10, the purchase journal
        ' asserted later is 340 + 10 = 350.
        SetText(form, "TaxTextBox", tax)
        ' The save is proven by one more row in purchase_master, not by the message label.
        Dim before As Object = Value("Select count(*) from purchase_master")
        Click(form, "SaveButton")
        Assert.Equal(before + 1, Value("Select count(*) from purchase_master"))
        form.Close()
    End Sub

    Private Shared Sub SaveStoreBill(ByVal menu As MainMenuForm, ByVal lines(,) As Double)
        ' The bills are counted before the form opens and compared after the save, so each call
        ' must add exactly one store_usage row.
        Dim bills As Integer = CInt(Value("Select count(*) from store_usage"))
        Dim form As StoresForm = OpenFromMenu(Of StoresForm)(menu, "Stores", "Stores Issue")
        ' AdmNo 101 is the student that AddStudent inserts. Tests add that student before any
        ' store bill.
        SetText(form, "AdmNoTextBox", "101", "RemarksTextBox", "Books", "TaxTextBox", "0")
        Pick(form, "LedgerAccountComboBox", "Stores Sales")
        ' The cash account is not picked. It is asserted to come up as "Cash" by default.
        Assert.Equal("Cash", Ctl(Of ComboBox)(form, "CashAccountComboBox").Text)
        FillLines(form, lines)
        ' A discount of 5 is typed after the lines. {notebook, 2, 40} and {pencil, 3, 5} give 80 +
        ' 15 = 95, less 5, for a bill of 90, the amount the stores tests assert.
        SetText(form, "DiscountTextBox", "5")
        Click(form, "SaveButton")
        Assert.Equal(bills + 1, CInt(Value("Select count(*) from store_usage")))
        form.Close()
    End Sub

    ''' <summary>A receipt or payment in cash against the ledger of the head.</summary>
    Private Shared Function CashVoucher(Of T As Form)(ByVal menu As MainMenuForm, ByVal caption As String, ByVal head As Integer, ByVal ledger As String, ByVal amountBox As String, ByVal amount As String) As String
        ' T selects the receipt or payment form. amountBox names its amount field, because the two
        ' forms call it RecAmountTextBox and PaidAmountTextBox.
        Dim form As T = OpenFromMenu(Of T)(menu, "Accounts", caption)
        ' The head is picked by number first, then the ledger by name, so the ledger combo is
        ' chosen after the head's pick has been handled.
        Pick(form, "HeadComboBox", head)
        Pick(form, "SubHeadComboBox", ledger)
        SetText(form, amountBox, amount, "NarrationTextBox", caption & " " & ledger)
        Dim result As String = Click(form, "SaveButton")
        form.Close()
        Return result
    End Function

    ''' <summary>
    ''' Types the amount into a line of a JV or contra grid: a new line at the end gets the head and the
    ''' ledger picked with F3 first; a loaded line (index) is only retyped.
    ''' </summary>
    Private Shared Sub VoucherLine(ByVal form As Form, ByVal index As Integer, ByVal head As Integer, ByVal ledger As String, ByVal column As Integer, ByVal amount As Double)
        Dim grid As GridFix.EntryGrid = Ctl(Of GridFix.EntryGrid)(form, "AccountsDataGridView")
        Dim table As DataTable = CType(grid.DataSource, DataTable)
        ' An index below zero means the table's last row, the blank line at the end of the entry
        ' grid.
        If index < 0 Then index = table.Rows.Count - 1
        Dim row As DataRow = table.Rows(index)
        ' A Nothing ledger leaves head and ledger untouched and retypes only the amount of a
        ' loaded line.
        If ledger IsNot Nothing Then
            row("HeadAccount") = head
            row("SubHeadAccount") = ledger
            ' SubHeadId is looked up by SHName, so the ledger must already exist. Otherwise the
            ' lookup gives Nothing.
            row("SubHeadId") = Value("Select SHNo from subheads where SHName=@p0", ledger)
        End If
        row(column) = amount
        ' The current cell is moved to the typed cell so the form's end-edit handling sees the
        ' same position a user's edit would leave.
        grid.CurrentCell = grid.Rows(index).Cells(column)
        ' The protected OnCellEndEdit is invoked by reflection with the row and column just
        ' written. This raises CellEndEdit as if the user had finished typing, and runs the form's
        ' line handling.
        GetType(GridFix.EntryGrid).GetMethod("OnCellEndEdit", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, New Object() {New DataGridViewCellEventArgs(column, index)})
    End Sub

    ''' <summary>
    ''' T is JVForm or ContraForm. debit and credit are ledger names, and each gets one line of the
    ''' same amount.
    ''' </summary>
    Private Shared Function SaveJV(Of T As Form)(ByVal menu As MainMenuForm, ByVal caption As String, ByVal debitHead As Integer, ByVal debit As String, ByVal creditHead As Integer, ByVal credit As String, ByVal amount As Double) As String
        Dim form As T = OpenFromMenu(Of T)(menu, "Accounts", caption)
        ' Column 3 holds the debit amount and column 4 the credit.
        VoucherLine(form, -1, debitHead, debit, 3, amount)
        ' This call also uses index -1. It lands on a new row only because the table has gained a
        ' row after the debit line's end-edit. The journal test reads a third row afterwards.
        VoucherLine(form, -1, creditHead, credit, 4, amount)
        SetText(form, "NarrationTextBox", caption & " entry")
        Dim result As String = Click(form, "SaveButton")
        form.Close()
        Return result
    End Function

    ''' <summary>
    ''' Gives the ledger report text for one account over the last 30 days, so all vouchers entered
    ''' today fall inside it.
    ''' </summary>
    Private Shared Function Ledger(ByVal menu As MainMenuForm, ByVal account As String) As String
        Dim form As LedgerForm = OpenFromMenu(Of LedgerForm)(menu, "Accounts", "Ledger")
        Ctl(Of ComboBox)(form, "AccountComboBox").Text = account
        ' The dates are set before Show is clicked, and the report is read from ReportEditor once
        ' the click returns.
        Ctl(Of DateTimePicker)(form, "FromDateTimePicker").Value = Today.AddDays(-30)
        Ctl(Of DateTimePicker)(form, "ToDateTimePicker").Value = Today
        Ctl(Of Button)(form, "ShowButton").PerformClick()
        Dim text As String = Ctl(Of RichTextBox)(form, "ReportEditor").Text
        form.Close()
        Return text
    End Function

    ''' <summary>
    ''' Inserts a student straight through StudentAdminClass rather than a form, and asserts Insert
    ''' returns 1. The admission number is the AdmNo typed on store bills, and the photo is an empty
    ''' byte array.
    ''' </summary>
    Private Shared Sub AddStudent(ByVal adminNo As String)
        Dim s As New StudentAdminClass_Properties
        s.admin_no1 = adminNo : s.academicyear = acadamicyear : s.admindate = Today
        s.Admission_For = "I" : s.joinedclass = "I" : s.first_name = "Asha" : s.last_name = "Rao"
        s.dob = New Date(2019, 5, 1) : s.effect_date = Today : s.yea = "I" : s.sec = "A" : s.status = "Y"
        s.Photo = New Byte() {}
        Assert.Equal(1, StudentAdminClass.Insert(s))
    End Sub

    ''' <summary>
    ''' A supplier, two purchases, a store bill, a receipt, a payment, a journal and a contra, all
    ''' today. Gives the item codes of Notebook and Pencil.
    ''' </summary>
    Private Shared Function EnterTheBooks(ByVal menu As MainMenuForm) As Integer()
        ' Both items start with an opening balance of 10 and use the unit "Nos" and the group
        ' "Stationery".
        Dim notebook As Integer = AddItem(menu, "Notebook", "40")
        Dim pencil As Integer = AddItem(menu, "Pencil", "5")
        ' Heads 26, 30, 37 and 31 are the numbers these tests use for the purchase account, the
        ' sale account, the fee ledger and the supplier ledger.
        AddLedger(menu, "Purchases A/c", 26, "0", "Dr")
        AddLedger(menu, "Stores Sales", 30, "0", "Cr")
        ' A ledger saved with no opening balance (its type is left empty).
        AddLedger(menu, "Tuition Fee", 37, "", "")
        AddSupplier(menu, "Sri Traders", "1000", notebook, pencil)
        ' A-1 is 10×30 + 20×2 = 340 plus tax 10, or 350. A-2 is 5×30 = 150 with no tax.
        SavePurchase(menu, "A-1", "10", New Double(,) {{notebook, 10, 30}, {pencil, 20, 2}})
        SavePurchase(menu, "A-2", "0", New Double(,) {{notebook, 5, 30}})
        AddStudent("101")
        ' The store bill is 95 less the discount of 5, or 90.
        SaveStoreBill(menu, New Double(,) {{notebook, 2, 40}, {pencil, 3, 5}})
        ' The receipt is 500 and the payment 200. Then a journal of 25 debits the purchase account
        ' against the supplier, and a contra of 100 moves money from Cash to Bank.
        Assert.Equal("Receipt Information Saved", CashVoucher(Of ReceiptForm)(menu, "Receipt", 37, "Tuition Fee", "RecAmountTextBox", "500"))
        Assert.Equal("Payment Information Saved", CashVoucher(Of PaymentForm)(menu, "Payment", 31, "Sri Traders", "PaidAmountTextBox", "200"))
        Assert.Equal("JV Information Saved", SaveJV(Of JVForm)(menu, "Journal", 26, "Purchases A/c", 31, "Sri Traders", 25))
        Assert.Equal("Contra Information Saved", SaveJV(Of ContraForm)(menu, "Contra", 10, "Bank", 12, "Cash", 100))
        ' The codes come back in the order Notebook, Pencil. The stock test indexes them as 0 and
        ' 1.
        Return New Integer() {notebook, pencil}
    End Function

    ' ---- Stores and purchases ----

    <Fact>
    Public Sub UnitsFormSavesAddedChangedAndDeletedUnits()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim form As UnitsForm = OpenFromMenu(Of UnitsForm)(menu, "Stores", "Units")
        ' Rows are added straight to the bound table with a null first column. One Save stores
        ' both.
        CType(form.UnitsDataGridView.DataSource, DataTable).Rows.Add(DBNull.Value, "Nos")
        CType(form.UnitsDataGridView.DataSource, DataTable).Rows.Add(DBNull.Value, "Box")
        form.SaveButton.PerformClick()
        form.Close()
        form = OpenFromMenu(Of UnitsForm)(menu, "Stores", "Units")
        Dim table As DataTable = CType(form.UnitsDataGridView.DataSource, DataTable)
        ' The units are renamed and deleted on a reopened form, so this save updates and deletes
        ' rows that were read from the database.
        table.Rows(0)("UnitName") = "Pieces"
        table.Rows(1).Delete()
        form.SaveButton.PerformClick()
        ' Only "Pieces" is left. "Box" was deleted and "Nos" was renamed.
        Assert.Equal("Pieces", String.Join(",", UnitsClass.GetUnits().Tables(0).AsEnumerable().Select(Function(r) r("UnitName"))))
        ' A unit added and saved can be changed and saved again on the same form.
        table.Rows.Add(DBNull.Value, "Kg")
        ' Saving a new unit and then renaming it on the same form must update that row. A second
        ' insert would show three names instead of "Pieces,Kgs".
        form.SaveButton.PerformClick()
        table.Rows(1)("UnitName") = "Kgs"
        form.SaveButton.PerformClick()
        Assert.Equal("Pieces,Kgs", String.Join(",", UnitsClass.GetUnits().Tables(0).AsEnumerable().Select(Function(r) r("UnitName"))))
    End Sub

    <Fact>
    Public Sub ItemGroupsFormAddsFindsChangesDeletesAndRefusesADuplicate()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim form As ItemGroupsForm = OpenFromMenu(Of ItemGroupsForm)(menu, "Stores", "Item Groups")
        SetText(form, "GroupNameTextBox", "Stationery")
        Assert.Equal("Group Information Saved", Click(form, "SaveButton"))
        SetText(form, "GroupNameTextBox", "stationery")
        ' Duplicate names are refused regardless of case: "stationery" is refused after
        ' "Stationery" was saved.
        Assert.Equal({"Group Name already exists"}, Answering(Sub() Click(form, "SaveButton")))
        Assert.Equal("Group Information already exists", Ctl(Of Label)(form, "MessageLabel").Text)
        ' Finds the group in the search grid's column 2 and loads it into the form for editing.
        Search(Of ItemGroupsSearchForm)(form, "fsButton1", "GroupsDataGridView", 2, "Stationery")
        SetText(form, "GroupNameTextBox", "Books")
        Assert.Equal("Group Information Modified", Click(form, "SaveButton"))
        Assert.Equal("Books", Item_GroupsClass.GetGroupsList().Single().GroupName)
        Search(Of ItemGroupsSearchForm)(form, "fsButton1", "GroupsDataGridView", 2, "Books")
        ' Clear on a found group deletes it, so the list afterwards is empty.
        Click(form, "ClearButton")
        Assert.Empty(Item_GroupsClass.GetGroupsList())
    End Sub

    <Fact>
    Public Sub ItemMasterFormAddsFindsChangesDeletesAndRefusesADuplicate()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim code As Integer = AddItem(menu, "Notebook", "40")
        Dim form As ItemMasterForm = OpenFromMenu(Of ItemMasterForm)(menu, "Stores", "Items")
        SetText(form, "ItemNameTextBox", "Notebook", "SalePriceTextBox", "1", "OPBalTextBox", "0")
        Pick(form, "GroupComboBox", "Stationery") : Pick(form, "PurchaseUnitsComboBox", "Nos") : Pick(form, "SaleUnitsComboBox", "Nos")
        ' The same item name is refused even with a different price and opening balance.
        Assert.Equal({"Item Name already exists"}, Answering(Sub() Click(form, "SaveButton")))
        Search(Of ItemMasterSearchForm)(form, "fsButton1", "ItemsDataGridView", 1, "Notebook")
        ' The found item shows its saved price of 40, not the 1 typed for the refused duplicate.
        Assert.Equal("40", Ctl(Of TextBox)(form, "SalePriceTextBox").Text)
        SetText(form, "SalePriceTextBox", "45")
        Assert.Equal("Item Information Modified", Click(form, "SaveButton"))
        Assert.Equal(45.0, item_masterClass.GetItemById(code).sale_Price)
        Search(Of ItemMasterSearchForm)(form, "fsButton1", "ItemsDataGridView", 1, "Notebook")
        Click(form, "ClearButton")
        ' Clear on the found item deletes it. Notebook was the only item, so the list is empty.
        Assert.Empty(item_masterClass.GetItemsList())
    End Sub

    <Fact>
    Public Sub SupplierMasterFormMakesItsLedgerAccountThenFindsChangesDeletes()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim code As Integer = AddItem(menu, "Notebook", "40")
        AddSupplier(menu, "Sri Traders", "1000", code)
        ' Saving the supplier made a ledger with its name under head 31, carrying the supplier's
        ' opening balance of 1000.
        Assert.Equal(31, Value("Select HNo from subheads where SHName='Sri Traders'"))
        Assert.Equal(1000.0, Value("Select OPBal from subheads where SHName='Sri Traders'"))
        Dim form As SupplierMasterForm = OpenFromMenu(Of SupplierMasterForm)(menu, "Stores", "Suppliers")
        Search(Of SupplierMasterSearchForm)(form, "fsButton1", "SuppliersDataGridView", 1, "Sri Traders")
        Assert.Equal("1000", Ctl(Of TextBox)(form, "OPBalTextBox").Text)
        ' The new row at the end of the grid is not counted, which leaves the one item code given
        ' to AddSupplier.
        Assert.Equal(1, Ctl(Of GridFix.EntryGrid)(form, "ItemsDataGridView").Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        SetText(form, "SupplierNameTextBox", "Sri Traders & Co", "OPBalTextBox", "1200")
        Assert.Equal("Supplier Information Modified", Click(form, "SaveButton"))
        Assert.Equal(1200.0, Value("Select OPBal from subheads where SHName='Sri Traders & Co'"))
        Search(Of SupplierMasterSearchForm)(form, "fsButton1", "SuppliersDataGridView", 1, "Sri Traders & Co")
        Click(form, "ClearButton")
        ' Deleting the supplier removes its ledger, so no ledger is left under head 31.
        Assert.Equal(0, Value("Select count(*) from subheads where HNo=31"))
        ' The same name and mobile again is refused.
        AddSupplier(menu, "Sri Traders", "0", code)
        form = OpenFromMenu(Of SupplierMasterForm)(menu, "Stores", "Suppliers")
        SetText(form, "SupplierNameTextBox", "Sri Traders", "AddressTextBox", "x", "MobileTextBox", "9800000001", "OPBalTextBox", "0")
        AddRows(form, New Object() {DBNull.Value, code})
        Assert.Equal({"Supplier already exists"}, Answering(Sub() Click(form, "SaveButton")))
        ' After a change is saved, the next supplier typed is a new one and the changed one stays.
        Search(Of SupplierMasterSearchForm)(form, "fsButton1", "SuppliersDataGridView", 1, "Sri Traders")
        SetText(form, "AddressTextBox", "2 Market Road")
        Assert.Equal("Supplier Information Modified", Click(form, "SaveButton"))
        SetText(form, "SupplierNameTextBox", "Ravi Stores", "AddressTextBox", "3 Mill Road", "MobileTextBox", "9800000002", "OPBalTextBox", "0", "OPBalTypeComboBox", "Cr")
        ' The row is added through the grid's own Rows here, not through the bound table.
        Ctl(Of GridFix.EntryGrid)(form, "ItemsDataGridView").Rows.Add(DBNull.Value, code)
        Assert.Equal("Supplier Information Saved", Click(form, "SaveButton"))
        ' Reading rows in supplier_id order shows the changed supplier kept its new address and
        ' Ravi Stores was added as a second supplier.
        Assert.Equal("Sri Traders,2 Market Road;Ravi Stores,3 Mill Road", String.Join(";", Sql("Select supplier_name, address from supplier_master order by supplier_id").ExecuteReader().Cast(Of Common.DbDataRecord).Select(Function(r) r(0) & "," & r(1))))
    End Sub

    <Fact>
    Public Sub PurchaseFormSavesAnInvoiceWithItsJournalThenFindsChangesDeletes()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim notebook As Integer = AddItem(menu, "Notebook", "40")
        Dim pencil As Integer = AddItem(menu, "Pencil", "5")
        Dim purchases As Integer = AddLedger(menu, "Purchases A/c", 26, "0", "Dr")
        AddSupplier(menu, "Sri Traders", "0", notebook, pencil)
        ' The purchase is 10×30 + 20×2 = 340 plus tax 10, or 350, posted as journal 1.
        SavePurchase(menu, "A-1", "10", New Double(,) {{notebook, 10, 30}, {pencil, 20, 2}})
        Assert.Equal(2L, Convert.ToInt64(Value("Select count(*) from purchase_details")))
        ' The purchase account is credited and the supplier's ledger debited, each with the bill
        ' amount.
        Assert.Equal(350.0, Value("Select amount from Vouchers where transType='JV' and transNo=1 and credit=@p0", purchases))
        Assert.Equal(350.0, Value("Select amount from Vouchers where transType='JV' and transNo=1 and debit=(Select SHNo from subheads where SHName='Sri Traders')"))
        Dim form As PurchaseForm = OpenFromMenu(Of PurchaseForm)(menu, "Stores", "Purchase")
        ' After one purchase, the form offers the next number, 2.
        Assert.Equal("2", Ctl(Of TextBox)(form, "PurchaseIdTextBox").Text)
        Search(Of PurchaseSearchForm)(form, "fsButton1", "PurchaseDataGridView", 3, "A-1")
        Assert.Equal("350", Ctl(Of TextBox)(form, "BillAmountTextBox").Text)
        SetText(form, "TaxTextBox", "20")
        Click(form, "SaveButton")
        ' With tax 20 the bill becomes 340 + 20 = 360. The debit and the credit lines of voucher 1
        ' sum to 720.
        Assert.Equal(720.0, Convert.ToDouble(Value("Select sum(amount) from Vouchers where transNo=1")))
        Search(Of PurchaseSearchForm)(form, "fsButton1", "PurchaseDataGridView", 3, "A-1")
        Click(form, "ClearButton")
        ' Deleting the purchase removes both its voucher lines and its detail lines, so both
        ' counts are zero.
        Assert.Equal(0L, Convert.ToInt64(Value("Select count(*) from Vouchers")) + Convert.ToInt64(Value("Select count(*) from purchase_details")))
    End Sub

    <Fact>
    Public Sub AClickOnTheNewRowOfAPurchaseFoundBySearchTypesANewLine()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim notebook As Integer = AddItem(menu, "Notebook", "40")
        Dim pencil As Integer = AddItem(menu, "Pencil", "5")
        AddLedger(menu, "Purchases A/c", 26, "0", "Dr")
        AddSupplier(menu, "Sri Traders", "0", notebook, pencil)
        SavePurchase(menu, "A-1", "0", New Double(,) {{notebook, 10, 30}, {pencil, 20, 2}})
        Dim form As PurchaseForm = OpenFromMenu(Of PurchaseForm)(menu, "Stores", "Purchase")
        Search(Of PurchaseSearchForm)(form, "fsButton1", "PurchaseDataGridView", 3, "A-1")
        ' The user's click on the new row's Qty, typing 5 there, then a click on Modify.
        Dim grid As GridFix.EntryGrid = Ctl(Of GridFix.EntryGrid)(form, "ItemsDataGridView")
        ' Aims at the middle of the Qty cell (column 2) of the grid's new row, as a user's click
        ' would.
        Dim box = grid.GetCellDisplayRectangle(2, grid.NewRowIndex, False)
        Raise(grid, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, box.X + box.Width \ 2, box.Y + box.Height \ 2, 0))
        grid.BeginEdit(True)
        grid.EditingControl.Text = "5"
        ' Moving the active control to the Save button takes focus from the grid, which ends the
        ' edit as a click on Modify would.
        form.ActiveControl = Ctl(Of Button)(form, "SaveButton")
        ' The two loaded lines keep their quantities of 10 and 20, and the typed 5 becomes a third
        ' line.
        Assert.Equal({10.0, 20.0, 5.0}, CType(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) CDbl(r("qty"))).ToArray())
    End Sub

    <Fact>
    Public Sub ChangingOrDeletingAPurchaseOrStoreBillLeavesOtherVouchersOfItsNumber()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim notebook As Integer = AddItem(menu, "Notebook", "40")
        Dim purchases As Integer = AddLedger(menu, "Purchases A/c", 26, "0", "Dr")
        AddLedger(menu, "Stores Sales", 30, "0", "Cr")
        AddSupplier(menu, "Sri Traders", "0", notebook)
        AddStudent("101")
        ' Contra 1 and 2 come first; the purchase is then JV 1 and the store bill JV 2.
        SaveJV(Of ContraForm)(menu, "Contra", 10, "Bank", 12, "Cash", 100)
        SaveJV(Of ContraForm)(menu, "Contra", 10, "Bank", 12, "Cash", 60)
        SavePurchase(menu, "A-1", "0", New Double(,) {{notebook, 10, 30}})
        SaveStoreBill(menu, New Double(,) {{notebook, 2, 40}})
        ' Lists every contra line as transNo, debit, credit and amount in transID order, so any
        ' change to a contra alters the string.
        Dim contras As Func(Of String) = Function() String.Join(";", Sql("Select transNo, debit, credit, amount from Vouchers where transType='Contra' order by transID").ExecuteReader().Cast(Of Common.DbDataRecord).Select(Function(r) r(0) & "," & r(1) & "," & r(2) & "," & r(3)))
        Dim before As String = contras()
        Dim purchase As PurchaseForm = OpenFromMenu(Of PurchaseForm)(menu, "Stores", "Purchase")
        Search(Of PurchaseSearchForm)(purchase, "fsButton1", "PurchaseDataGridView", 3, "A-1")
        SetText(purchase, "TaxTextBox", "20")
        Click(purchase, "SaveButton")
        ' With tax 20, the bill of 10×30 = 300 becomes 320.
        Assert.Equal(320.0, Value("Select amount from Vouchers where transType='JV' and transNo=1 and credit=@p0", purchases))
        Dim store As StoresForm = OpenFromMenu(Of StoresForm)(menu, "Stores", "Stores Issue")
        Search(Of StoresSearchForm)(store, "fsButton1", "StoreDataGridView", 1, "101")
        SetText(store, "DiscountTextBox", "0")
        Click(store, "SaveButton")
        ' With the discount now 0, the store bill line is 2×40 = 80.
        Assert.Equal(80.0, Value("Select amount from Vouchers where transType='JV' and transNo=2 and debit=0"))
        Assert.Equal(before, contras())
        Search(Of PurchaseSearchForm)(purchase, "fsButton1", "PurchaseDataGridView", 3, "A-1")
        Click(purchase, "ClearButton")
        Search(Of StoresSearchForm)(store, "fsButton1", "StoreDataGridView", 1, "101")
        Click(store, "ClearButton")
        ' Deleting the purchase and the store bill removes every JV line, while the contras of the
        ' same numbers stay unchanged.
        Assert.Equal(0, CInt(Value("Select count(*) from Vouchers where transType='JV'")))
        Assert.Equal(before, contras())
    End Sub

    <Fact>
    Public Sub PurchaseReportsShowPurchasesBySupplierAndByAccount()
        Dim menu As MainMenuForm = StartAsAdmin()
        EnterTheBooks(menu)
        Dim form As PurchaseReportsForm = OpenFromMenu(Of PurchaseReportsForm)(menu, "Stores", "Purchase Reports")
        ' The radio button picks the report kind before Show is clicked.
        Ctl(Of RadioButton)(form, "SupplierRadioButton").Checked = True
        Dim report As String = ReportShown(Sub() Ctl(Of Button)(form, "ShowButton").PerformClick())
        Assert.Contains("Purchases By Supplier", report)
        Assert.Contains("A-2", report)
        ' The supplier report includes A-2 and the figure 490.00.
        Assert.Contains("490.00", report)
        ' The purchase accounts of the purchase form are offered, with All.
        Assert.Equal({"Purchases A/c", "All"}, Ctl(Of ComboBox)(form, "PurchaseAccountComboBox").Items.Cast(Of SubHeads_Properties).Select(Function(h) h.SHName).ToArray())
        Ctl(Of RadioButton)(form, "PurchaseAccountRadioButton").Checked = True
        Ctl(Of ComboBox)(form, "PurchaseAccountComboBox").SelectedIndex = 0
        report = ReportShown(Sub() Ctl(Of Button)(form, "ShowButton").PerformClick())
        Assert.Contains("Purchase Name: Purchases A/c", report)
        ' In the account report, A-1 shows 350 (340 plus tax 10) and A-2 shows 150 (5×30, no tax).
        Assert.Matches("A-1.+350\.00", report)
        Assert.Matches("A-2.+150\.00", report)
    End Sub

    <Fact>
    Public Sub StoresFormSavesABillWithItsVouchersThenFindsChangesDeletes()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim codes() As Integer = EnterTheBooks(menu)
        ' Only one store bill exists after EnterTheBooks, so each of these queries reads that
        ' bill.
        Dim bill As Integer = Value("Select trans_id from store_usage")
        Dim transNo As Integer = Value("Select acc_transNo from store_usage")
        ' The sale account (head 26 in this query) is credited with the net bill of 90.
        Assert.Equal(90.0, Value("Select amount from Vouchers where transType='JV' and transNo=@p0 and credit=26", transNo))
        Dim form As StoresForm = OpenFromMenu(Of StoresForm)(menu, "Stores", "Stores Issue")
        Search(Of StoresSearchForm)(form, "fsButton1", "StoreDataGridView", 1, "101")
        ' The found bill shows 90, its amount after the discount of 5.
        Assert.Equal("90", Ctl(Of TextBox)(form, "BillAmountTextBox").Text)
        Assert.Equal("Stores Sales", Ctl(Of ComboBox)(form, "LedgerAccountComboBox").Text)
        SetText(form, "DiscountTextBox", "0")
        Click(form, "SaveButton")
        ' With the discount set to 0, the voucher line rises to 80 + 15 = 95.
        Assert.Equal(95.0, Value("Select amount from Vouchers where transNo=@p0 and debit=0 and transType='JV'", transNo))
        Search(Of StoresSearchForm)(form, "fsButton1", "StoreDataGridView", 1, "101")
        Click(form, "ClearButton")
        Assert.Null(Value("Select trans_id from store_usage where trans_id=@p0", bill))
        ' Deleting the bill removes its store_usage row and every JV line of its voucher number.
        Assert.Equal(0L, Convert.ToInt64(Value("Select count(*) from Vouchers where transType='JV' and transNo=@p0", transNo)))
    End Sub

    <Fact>
    Public Sub StoresByDateFromTheMenuListsEachIssuedLine()
        Dim menu As MainMenuForm = StartAsAdmin()
        EnterTheBooks(menu)
        Dim report As String = StoresReport(menu, "Stores By Date", "All", Today.ToString("dd/MM/yyyy"), Today.ToString("dd/MM/yyyy"))
        ' Each line shows qty, rate and amount: Notebook 2 × 40 = 80, Pencil 3 × 5 = 15.
        Assert.Matches("Notebook\s+2\.0\s+40\S*\s+80\.00", report)
        Assert.Matches("Pencil\s+3\.0\s+5\S*\s+15\.00", report)
    End Sub

    <Fact>
    Public Sub StoresSummaryFromTheMenuTotalsEachItemOfTheSaleAccount()
        Dim menu As MainMenuForm = StartAsAdmin()
        EnterTheBooks(menu)
        Dim report As String = StoresReport(menu, "Stores Summary", "Stores Sales", Today.ToString("dd/MM/yyyy"), Today.ToString("dd/MM/yyyy"))
        Assert.Contains("Sale Account: Stores Sales", report)
        ' The summary totals each item's qty and amount for the sale account "Stores Sales".
        Assert.Matches("Notebook\s+2\.0\s+80\.00", report)
        Assert.Matches("Pencil\s+3\.0\s+15\.00", report)
    End Sub

    <Fact>
    Public Sub StoresByBillFromTheMenuShowsEachBillNet()
        Dim menu As MainMenuForm = StartAsAdmin()
        EnterTheBooks(menu)
        Dim report As String = StoresReport(menu, "Stores By Bill", "All", Today.ToString("dd/MM/yyyy"), Today.ToString("dd/MM/yyyy"))
        ' The bill's figures appear in order: 95 gross, 0, 5 discount and 90 net.
        Assert.Matches("95\.00\s+0\.00\s+5\.00\s+90\.00", report)
    End Sub

    <Fact>
    Public Sub StoresStockFromTheMenuIsOpeningPlusPurchasedLessIssued()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim codes() As Integer = EnterTheBooks(menu)
        SaveStoreBill(menu, New Double(,) {{codes(0), 1, 40}, {codes(1), 4, 5}})
        ' Opening 10 each; bought 15 notebooks and 20 pencils; issued 3 and 7.
        Dim report As String = StoresReport(menu, "Stores Stock", "All", Today.ToString("dd/MM/yyyy"), Today.ToString("dd/MM/yyyy"))
        ' Closing stock is opening plus purchased less issued: Notebook 10 + 15 − 3 = 22, Pencil
        ' 10 + 20 − 7 = 23.
        Assert.Matches("Notebook\s+10\.0\s+\S+\s+15\.0\s+3\.0\s+22\.0", report)
        Assert.Matches("Pencil\s+10\.0\s+\S+\s+20\.0\s+7\.0\s+23\.0", report)
    End Sub

    ' ---- Accounts ----

    <Fact>
    Public Sub OverHeadsHeadsAndSubHeadsFormsKeepGroupsHeadsAndLedgers()
        Dim menu As MainMenuForm = StartAsAdmin()
        Dim over As OverHeadsForm = OpenFromMenu(Of OverHeadsForm)(menu, "Accounts", "Over Heads")
        SetText(over, "OverHeadNameTextBox", "Fixed Assets")
        ' The group is picked by value, 3, not by its name.
        Pick(over, "OverHeadComboBox", 3)
        Assert.Equal("Over Head Information Saved", Click(over, "SaveButton"))
        Search(Of OverHeadsSearchForm)(over, "fsButton1", "OverHeadsDataGridView", 2, "Fixed Assets")
        SetText(over, "OverHeadNameTextBox", "Current Assets")
        Assert.Equal("Over Head Information Modified", Click(over, "SaveButton"))
        ' The next over head typed is a new one; the changed one stays (and is found below).
        SetText(over, "OverHeadNameTextBox", "Investments")
        Pick(over, "OverHeadComboBox", 3)
        Assert.Equal("Over Head Information Saved", Click(over, "SaveButton"))
        Search(Of OverHeadsSearchForm)(over, "fsButton1", "OverHeadsDataGridView", 2, "Investments")
        Click(over, "ClearButton")
        Search(Of OverHeadsSearchForm)(over, "fsButton1", "OverHeadsDataGridView", 2, "Current Assets")
        Click(over, "ClearButton")
        ' After both typed over heads are deleted, four over heads are listed.
        Assert.Equal(4, OverHeadsClass.GetOverHeadsList().Count)

        Dim heads As HeadsForm = OpenFromMenu(Of HeadsForm)(menu, "Accounts", "Heads")
        SetText(heads, "HeadNameTextBox", "Deposits")
        Pick(heads, "OverHeadComboBox", "Asset")
        Click(heads, "SaveButton")
        Search(Of HeadsSearchForm)(heads, "fsButton1", "HeadsDataGridView", 2, "Deposits")
        Assert.Equal("Asset", Ctl(Of ComboBox)(heads, "OverHeadComboBox").Text)
        SetText(heads, "HeadNameTextBox", "Security Deposits")
        Click(heads, "SaveButton")
        Dim head As Integer = Value("Select HId from heads where HName='Security Deposits'")

        Dim ledger As Integer = AddLedger(menu, "Electricity Deposit", head, "2500", "Dr")
        Dim subs As SubHeadsForm = OpenFromMenu(Of SubHeadsForm)(menu, "Accounts", "Sub Heads")
        ' The search dialog's head combo is set to the new head before its grid is searched for
        ' the ledger.
        Search(Of SubHeadsSearchForm)(subs, "fsButton1", "SubHeadsDataGridView", 2, "Electricity Deposit", Sub(s) Pick(s, "HeadComboBox", head))
        Assert.Equal("2500", Ctl(Of TextBox)(subs, "OPBalTextBox").Text)
        SetText(subs, "OPBalTextBox", "3000")
        Click(subs, "SaveButton")
        Assert.Equal(3000.0, SubHeadsClass.GetSubHeadById(ledger).OPBal)
        ' A head with ledgers is kept; the ledger goes, then the head.
        Search(Of HeadsSearchForm)(heads, "fsButton1", "HeadsDataGridView", 2, "Security Deposits")
        ' A head that still has ledgers is not deleted; the reply is "Sub Heads exists".
        Assert.Equal({"Sub Heads exists"}, Answering(Sub() Click(heads, "ClearButton")))
        Search(Of SubHeadsSearchForm)(subs, "fsButton1", "SubHeadsDataGridView", 2, "Electricity Deposit", Sub(s) Pick(s, "HeadComboBox", head))
        Click(subs, "ClearButton")
        Click(heads, "ClearButton")
        ' Once its ledger is gone, the head's Clear deletes it, and GetHeadById gives Nothing.
        Assert.Null(HeadsClass.GetHeadById(head))
    End Sub

    <Fact>
    Public Sub ReceiptAndPaymentFormsNumberSaveFindChangeAndDeleteVouchers()
        Dim menu As MainMenuForm = StartAsAdmin()
        AddLedger(menu, "Tuition Fee", 37, "0", "Cr")
        AddLedger(menu, "Electricity", 26, "0", "Dr")
        Assert.Equal("Receipt Information Saved", CashVoucher(Of ReceiptForm)(menu, "Receipt", 37, "Tuition Fee", "RecAmountTextBox", "500"))
        Assert.Equal("Receipt Information Saved", CashVoucher(Of ReceiptForm)(menu, "Receipt", 37, "Tuition Fee", "RecAmountTextBox", "300"))
        Assert.Equal("Payment Information Saved", CashVoucher(Of PaymentForm)(menu, "Payment", 26, "Electricity", "PaidAmountTextBox", "120"))
        ' Receipts are numbered 1 and 2 in their own series, and payments start again at 1.
        Assert.Equal({1, 2}, Sql("Select transNo from Vouchers where transType='Receipt' and debit=26 order by transNo").ExecuteReader().Cast(Of Common.DbDataRecord).Select(Function(r) r.GetInt32(0)).ToArray())
        Assert.Equal(1, Value("Select transNo from Vouchers where transType='Payment' and credit=26"))

        Dim receipt As ReceiptForm = OpenFromMenu(Of ReceiptForm)(menu, "Accounts", "Receipt")
        ' After two receipts, the form offers the next number, 3.
        Assert.Equal("3", Ctl(Of TextBox)(receipt, "ReceiptNoTextBox").Text)
        ' Receipts are found by their number in column 3 of the search grid.
        Search(Of ReceiptSearchForm)(receipt, "SearchButton", "ReceiptDataGridView", 3, "2")
        Assert.Equal("Tuition Fee", Ctl(Of ComboBox)(receipt, "SubHeadComboBox").Text)
        SetText(receipt, "RecAmountTextBox", "350")
        Assert.Equal("Receipt Information Modified", Click(receipt, "SaveButton"))
        Assert.Equal(350.0, Value("Select amount from Vouchers where transType='Receipt' and transNo=2"))
        Search(Of ReceiptSearchForm)(receipt, "SearchButton", "ReceiptDataGridView", 3, "1")
        ' Deleting receipt 1 reports "Receipt Information Deleted".
        Assert.Equal("Receipt Information Deleted", Click(receipt, "ClearButton"))

        Dim payment As PaymentForm = OpenFromMenu(Of PaymentForm)(menu, "Accounts", "Payment")
        Assert.Equal("2", Ctl(Of TextBox)(payment, "VoucherNoTextBox").Text)
        Search(Of PaymentSearchForm)(payment, "SearchButton", "PaymentDataGridView", 3, "1")
        Assert.Equal("Electricity", Ctl(Of ComboBox)(payment, "SubHeadComboBox").Text)
        SetText(payment, "PaidAmountTextBox", "150")
        Click(payment, "SaveButton")
        Assert.Equal(150.0, Value("Select amount from Vouchers where transType='Payment'"))
        Search(Of PaymentSearchForm)(payment, "SearchButton", "PaymentDataGridView", 3, "1")
        Click(payment, "ClearButton")
        ' Only receipt 2 is left, at its changed amount of 350. The payment and receipt 1 were
        ' deleted.
        Assert.Equal(350.0, Convert.ToDouble(Value("Select sum(amount) from Vouchers")))
    End Sub

    <Fact>
    Public Sub PaymentAfterAChequePaymentIsInCashWithTheNextNumber()
        Dim menu As MainMenuForm = StartAsAdmin()
        AddLedger(menu, "Electricity", 26, "0", "Dr")
        AddLedger(menu, "City Bank", 10, "0", "Dr")
        Dim form As PaymentForm = OpenFromMenu(Of PaymentForm)(menu, "Accounts", "Payment")
        Pick(form, "ModeofPaymentComboBox", "Cheque")
        Pick(form, "HeadComboBox", 26) : Pick(form, "SubHeadComboBox", "Electricity")
        Pick(form, "PaymentAccComboBox", "City Bank")
        ' The amount "12o" is not a number, so the save is refused with the message below.
        SetText(form, "PaidAmountTextBox", "12o", "NarrationTextBox", "June bill", "ChqDDNoTextBox", "456", "DrawBankTextBox", "State Bank")
        Assert.Equal("Paid Amount must be a number.", Click(form, "SaveButton"))
        SetText(form, "PaidAmountTextBox", "120")
        Assert.Equal("Payment Information Saved", Click(form, "SaveButton"))
        ' The corrected amount saves, and the form moves on to voucher 2.
        Assert.Equal("2", Ctl(Of TextBox)(form, "VoucherNoTextBox").Text)
        Pick(form, "HeadComboBox", 26) : Pick(form, "SubHeadComboBox", "Electricity")
        SetText(form, "PaidAmountTextBox", "80", "NarrationTextBox", "July bill")
        Assert.Equal("Payment Information Saved", Click(form, "SaveButton"))
        ' Voucher 2 is saved without a mode or account being picked, so it is a cash payment,
        ' credited to the Cash ledger.
        Assert.Equal("Cash", Value("Select paymentMode from Vouchers where transType='Payment' and transNo=2"))
        Assert.Equal("Cash", Value("Select SHName from subheads where SHNo=(Select credit from Vouchers where transType='Payment' and transNo=2)"))
        ' The cheque payment, found again, shows and keeps the bank it was paid from.
        Search(Of PaymentSearchForm)(form, "SearchButton", "PaymentDataGridView", 3, "1")
        Assert.Equal("City Bank", Ctl(Of ComboBox)(form, "PaymentAccComboBox").Text)
        ' Re-saving the found cheque payment keeps City Bank as its credit account.
        Click(form, "SaveButton")
        Assert.Equal("City Bank", Value("Select SHName from subheads where SHNo=(Select credit from Vouchers where transType='Payment' and transNo=1)"))
    End Sub

    <Fact>
    Public Sub JVAndContraFormsSaveFindChangeAndDeleteVouchers()
        Dim menu As MainMenuForm = StartAsAdmin()
        AddLedger(menu, "Electricity", 26, "0", "Dr")
        AddLedger(menu, "Outstanding Bills", 31, "0", "Cr")
        Assert.Equal("JV Information Saved", SaveJV(Of JVForm)(menu, "Journal", 26, "Electricity", 31, "Outstanding Bills", 75))
        Assert.Equal("Contra Information Saved", SaveJV(Of ContraForm)(menu, "Contra", 10, "Bank", 12, "Cash", 100))
        Dim jv As JVForm = OpenFromMenu(Of JVForm)(menu, "Accounts", "Journal")
        Assert.Equal("2", Ctl(Of TextBox)(jv, "JVNoTextBox").Text)
        Search(Of JV_SearchForm)(jv, "SearchButton", "JVDataGridView", 1, "1")
        ' The found journal 1 shows its total debit of 75.
        Assert.Equal("75", Ctl(Of TextBox)(jv, "TotalDebitTextBox").Text)
        ' The loaded lines are retyped in place: row 0 with the debit and row 1 with the credit,
        ' both 80.
        VoucherLine(jv, 0, 0, Nothing, 3, 80)
        VoucherLine(jv, 1, 0, Nothing, 4, 80)
        SetText(jv, "NarrationTextBox", "Electricity bill for June")
        Assert.Equal("JV Information Modified", Click(jv, "SaveButton"))
        Assert.Equal(80.0, Value("Select amount from Vouchers where transType='JV' and credit=(Select SHNo from subheads where SHName='Outstanding Bills')"))
        Assert.Equal(80.0, Value("Select amount from Vouchers where transType='JV' and debit=(Select SHNo from subheads where SHName='Electricity')"))
        Assert.Equal("Electricity bill for June", Value("Select narration from Vouchers where transType='JV' and debit<>0"))

        Dim contra As ContraForm = OpenFromMenu(Of ContraForm)(menu, "Accounts", "Contra")
        Assert.Equal("2", Ctl(Of TextBox)(contra, "JVNoTextBox").Text)
        Search(Of Contra_SearchForm)(contra, "SearchButton", "JVDataGridView", 1, "1")
        VoucherLine(contra, 0, 0, Nothing, 3, 120)
        VoucherLine(contra, 1, 0, Nothing, 4, 120)
        Assert.Equal("Contra Information Modified", Click(contra, "SaveButton"))
        ' Contra 1's two lines, each changed from 100 to 120, sum to 240.
        Assert.Equal(240.0, Convert.ToDouble(Value("Select sum(amount) from Vouchers where transType='Contra'")))
        ' A changed date alone moves every line of the voucher.
        Search(Of Contra_SearchForm)(contra, "SearchButton", "JVDataGridView", 1, "1")
        Ctl(Of DateTimePicker)(contra, "TransDateTimePicker").Value = Date.Today.AddDays(-1)
        Assert.Equal("Contra Information Modified", Click(contra, "SaveButton"))
        ' Both contra lines were moved to yesterday, so both dates come before today's date in
        ' yyyy-MM-dd.
        Assert.Equal(2L, Convert.ToInt64(Value("Select count(*) from Vouchers where transType='Contra' and tDate<'" & Date.Today.ToString("yyyy-MM-dd") & "'")))
        ' The search dialog's from date is moved back a day and Show is clicked, so the moved
        ' contra is listed before it is looked for.
        Search(Of Contra_SearchForm)(contra, "SearchButton", "JVDataGridView", 1, "1", Sub(f)
                                                                                             Ctl(Of DateTimePicker)(f, "FromDateTimePicker").Value = Date.Today.AddDays(-1)
                                                                                             Ctl(Of Button)(f, "ShowButton").PerformClick()
                                                                                         End Sub)
        Click(contra, "ClearButton")
        Search(Of JV_SearchForm)(jv, "SearchButton", "JVDataGridView", 1, "1")
        Click(jv, "ClearButton")
        Assert.Equal(0L, Convert.ToInt64(Value("Select count(*) from Vouchers")))
        ' A last line given a ledger but no amount posts no amount, not the amount of the line before.
        jv = OpenFromMenu(Of JVForm)(menu, "Accounts", "Journal")
        VoucherLine(jv, -1, 26, "Electricity", 3, 75)
        VoucherLine(jv, -1, 31, "Outstanding Bills", 4, 75)
        ' A third row is given head, ledger and id directly, with no amount typed.
        Dim picked As DataRow = CType(Ctl(Of GridFix.EntryGrid)(jv, "AccountsDataGridView").DataSource, DataTable).Rows(2)
        picked("HeadAccount") = 26 : picked("SubHeadAccount") = "Electricity" : picked("SubHeadId") = Value("Select SHNo from subheads where SHName='Electricity'")
        SetText(jv, "NarrationTextBox", "July bill")
        Assert.Equal("JV Information Saved", Click(jv, "SaveButton"))
        ' Only the two lines of 75 are posted, 150 in all. The third line adds no amount.
        Assert.Equal(150.0, Convert.ToDouble(Value("Select sum(amount) from Vouchers where transType='JV'")))
    End Sub

    <Fact>
    Public Sub DayBookShowsTheDaysVouchers()
        Dim menu As MainMenuForm = StartAsAdmin()
        EnterTheBooks(menu)
        Dim form As DayBookForm = OpenFromMenu(Of DayBookForm)(menu, "Accounts", "Day Book")
        Ctl(Of Button)(form, "ShowButton").PerformClick()
        Dim rows = Ctl(Of GridFix.EntryGrid)(form, "DayBookDataGridView").Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
        ' Two lines for each of the two purchases, the store bill, the receipt, the payment, the journal and the contra.
        Assert.Equal(15, rows.Count)
        Assert.Equal("Totals:", rows.Last().Cells(1).Value)
        ' Both totals are 1415 = 350 + 150 (purchases) + 90 (store bill) + 500 + 200 + 25 + 100.
        Assert.Equal(1415.0, rows.Last().Cells(4).Value)
        Assert.Equal(1415.0, rows.Last().Cells(5).Value)
    End Sub

    <Fact>
    Public Sub DayBookPrintOfADayWithoutVouchersIsWrittenWithBlankTotals()
        Dim menu As MainMenuForm = StartAsAdmin()
        ' The report file is deleted first, so the text read below is the file the print writes.
        IO.File.Delete(AppFile("Report.txt"))
        Ctl(Of Button)(OpenFromMenu(Of DayBookForm)(menu, "Accounts", "Day Book"), "PrintButton").PerformClick()
        Assert.Equal("", menu.StatusLabel.Text)
        ' With no vouchers that day, the file ends with "Credit" followed by three dashed blank
        ' totals.
        Assert.Matches("Credit\s+-+\s+-+\s+-+\s*$", IO.File.ReadAllText(AppFile("Report.txt")))
    End Sub

    <Fact>
    Public Sub LedgersOfEveryAccountAgreeWithTheBooks()
        Dim menu As MainMenuForm = StartAsAdmin()
        EnterTheBooks(menu)
        Dim cash As String = Ledger(menu, "Cash")
        ' The cash ledger shows 500 received and 390 paid out, closing at 110 Dr.
        Assert.Contains("Closing Balance: 110 Dr", cash)
        Assert.Matches("Grand Total\s+500\.00\s+390\.00", cash)
        Assert.Contains("Closing Balance: 100 Dr", Ledger(menu, "Bank"))
        Dim supplier As String = Ledger(menu, "Sri Traders")
        Assert.Matches("Opening Balance\s+1,?000\.00", supplier)
        Assert.Contains("Closing Balance: 325 Cr", supplier)
        Assert.Contains("Closing Balance: 475 Cr", Ledger(menu, "Purchases A/c"))
        Assert.Contains("Closing Balance: 90 Dr", Ledger(menu, "Stores Sales"))
        Assert.Contains("Closing Balance: 500 Cr", Ledger(menu, "Tuition Fee"))
    End Sub

End Class
