''' <summary>
''' The database as the program's data classes use it, on a fresh database made from SMGS.sql:
''' the Jet ways that the OleDb stand-in must keep.
''' </summary>
Public Class DatabaseTests

    <Fact>
    Public Sub ReligionsAreSavedChangedAndDeletedThroughTheCommandBuilder()
        StartAsAdmin()
        Dim ds As DataSet = ReligionClass.GetReligions()
        ds.Tables(0).Rows.Add("Hindu")
        ds.Tables(0).Rows.Add("Christian")
        Assert.Equal(1, ReligionClass.SaveReligions(ds))
        ds = ReligionClass.GetReligions()
        ' The rows are sorted before comparing, so the test does not depend on the order in which
        ' the database returns them.
        Assert.Equal({"Christian", "Hindu"}, ds.Tables(0).AsEnumerable().Select(Function(r) r(0).ToString()).OrderBy(Function(s) s).ToArray())
        ' DataTable.Select compares strings case-insensitively by default, so 'hindu' finds the
        ' saved "Hindu" row, and that row is renamed to "Muslim".
        ds.Tables(0).Select("religion='hindu'")(0)("religion") = "Muslim"
        ds.Tables(0).Select("religion='Christian'")(0).Delete()
        ' One saved dataset carries both a changed row and a deleted row.
        ReligionClass.SaveReligions(ds)
        Assert.Equal({"Muslim"}, ReligionClass.GetReligions().Tables(0).AsEnumerable().Select(Function(r) r(0).ToString()).ToArray())
        ' Saving a freshly loaded dataset with no changes is expected to return 0.
        Assert.Equal(0, ReligionClass.SaveReligions(ReligionClass.GetReligions()))
    End Sub

    <Fact>
    Public Sub AutoNumberRowIsInsertedThenUpdatedAndDeleted()
        StartAsAdmin()
        Dim ds As DataSet = UnitsClass.GetUnits()
        Dim row As DataRow = ds.Tables(0).NewRow()
        row("UnitName") = "Kg"
        ds.Tables(0).Rows.Add(row)
        ' The new row is given no ID; the value is read back only after the save.
        UnitsClass.SaveUnits(ds)
        ds = UnitsClass.GetUnits()
        ' The database assigns the AutoNumber ID, which is why it is read from a fresh load
        ' instead of from the added row.
        Dim id As Integer = CInt(ds.Tables(0).Rows(0)("ID"))
        Assert.True(id > 0)
        ds.Tables(0).Rows(0)("UnitName") = "Box"
        UnitsClass.SaveUnits(ds)
        ds = UnitsClass.GetUnits()
        Assert.Equal("Box", ds.Tables(0).Rows(0)("UnitName"))
        ' The same ID after editing shows that the edit was saved as an update of the existing
        ' row.
        Assert.Equal(id, CInt(ds.Tables(0).Rows(0)("ID")))
        ds.Tables(0).Rows(0).Delete()
        UnitsClass.SaveUnits(ds)
        Assert.Empty(UnitsClass.GetUnits().Tables(0).Rows)
    End Sub

    <Fact>
    Public Sub AmpersandJoinTakesANullPartAsEmpty()
        StartAsAdmin()
        ' The middle name is stored as NULL so that the select below joins a null part.
        Sql("insert into Adm_CurrentStudent (admin_no1, first_name, middle_name, last_name, status) values ('A1', 'Ravi', NULL, 'Kumar', 'A')").ExecuteNonQuery()
        Dim r As Common.DbDataReader = Sql("select a.first_name & ' ' & a.middle_name & ' ' & a.last_name as StudentName, a.admin_no1 from Adm_CurrentStudent a").ExecuteReader()
        Assert.True(r.Read())
        ' Two spaces remain because & joins the NULL middle name as an empty string.
        Assert.Equal("Ravi  Kumar", r("StudentName"))
        ' The column keeps its bare name even though the select writes it with the "a." prefix.
        Assert.Equal("admin_no1", r.GetName(1))
        r.Close()
    End Sub

    <Fact>
    Public Sub VoucherDatesWithATimeOfDayCompareByDay()
        StartAsAdmin()
        Dim picked As Date = New Date(2026, 12, 14, 15, 30, 0)
        Dim v As New VouchersClass_Properties With {.TransType = "Payment", .tDate = picked, .Debit = 26, .Credit = 36, .Amount = 150, .ChqDDDate = picked, .Narration = "n"}
        VouchersClass.Insert(v)
        ' The second voucher falls one day later at the same time of day.
        v.tDate = picked.AddDays(1)
        VouchersClass.Insert(v)
        ' BETWEEN with date-only bounds, as Jet: the 15th at 15:30 lies past the 15th at midnight.
        Dim list As List(Of VouchersClass_Properties) = VouchersClass.GetVouchersList("Payment", picked, picked.AddDays(1))
        Assert.Single(list)
        ' The test expects the returned voucher to be the first one inserted.
        Assert.Equal(1, list(0).TransNo)
        Assert.Equal(picked, list(0).tDate)
        ' Two Payment vouchers have been inserted, and the test expects 3.
        Assert.Equal(3, VouchersClass.Max_TransNo("Payment"))
        ' DateValue on the date as the current culture writes it (dd/MM/yyyy).
        Assert.Equal(1, CInt(Sql("select count(*) from Vouchers where tDate >= datevalue(""" & picked.AddDays(1).Date & """)").ExecuteScalar()))
    End Sub

    <Fact>
    Public Sub ANameBoundTwiceTakesItsOneValueInBothPlaces()
        StartAsAdmin()
        ' Ledger 37 is debited and ledger 26 is credited, which leaves ledger 36 without vouchers
        ' for the delete below.
        Dim v As New VouchersClass_Properties With {.TransType = "Receipt", .tDate = Today, .Debit = 37, .Credit = 26, .Amount = 10, .ChqDDDate = Today}
        VouchersClass.Insert(v)
        ' Ledger 26 (Cash) is credited by the voucher: the delete is refused.
        Assert.Equal({"Vouchers exists"}, Answering(Sub() Assert.Equal(-1, SubHeadsClass.Delete(26))))
        ' Ledger 36 has no vouchers in either column.
        Assert.Equal(1, SubHeadsClass.Delete(36))
    End Sub
End Class
