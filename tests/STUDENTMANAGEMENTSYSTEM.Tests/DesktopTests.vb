''' <summary>
''' What the reports hand to the desktop: tests/run.sh puts scripts named xdg-open and lp first on
''' the PATH, which write what they are given to desktop.log.
''' </summary>
Public Class DesktopTests

    Private Shared Function DesktopLogHas(ByVal line As String) As Boolean
        For i As Integer = 1 To 50
            If IO.File.Exists(AppFile("desktop.log")) AndAlso IO.File.ReadAllLines(AppFile("desktop.log")).Contains(line) Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    <Fact>
    Public Sub BirthdayListIsPrintedWithEitherPrintType()
        Dim menu As MainMenuForm = StartAsAdmin()
        Sql("insert into Adm_CurrentStudent (admin_no1, first_name, last_name, dob, status) values ('1', 'Asha', 'K', ?, 'A')", New Date(2019, 5, 14)).ExecuteNonQuery()
        Sql("insert into Adm_StudentClasses (admin_no1, academicyear, yea, sec) values ('1', '2026-27', 'I', 'A')").ExecuteNonQuery()
        Dim report As String = AppFile("Report.txt")
        For Each laser As Boolean In {True, False}
            IO.File.Delete(AppFile("desktop.log"))
            LaserPrint = laser
            Dim f As frmBirthdaylist = OpenFromMenu(Of frmBirthdaylist)(menu, "Admissions", "Birthday List")
            f.dtdueupto.Value = New Date(2026, 5, 14)
            f.ButPrint.PerformClick()
            ' Window: the "print" verb; Dos: "type report.txt > prn" in Report.bat, run by Shell.
            Assert.True(DesktopLogHas("lp " & report), If(laser, "Window", "Dos"))
            f.Dispose()
        Next
        LaserPrint = False
        Assert.Contains("Asha", IO.File.ReadAllText(report))
    End Sub

    <Fact>
    Public Sub StudyCertificateOpensItsPdf()
        StartAsAdmin()
        IO.File.Delete(AppFile("desktop.log"))
        Dim study As New StudyInfo With {.RegisterNo = "1", .Name = "Asha K", .FatherName = "Ravi", .DOB = "14/05/2019", .jaca = "2025-26", .lastaca = "2026-27", .joinedcls = "I", .lastcls = "II", .issdt = "15/12/2026"}
        StudyClass.StudyReport(study, False)
        Assert.True(DesktopLogHas("xdg-open " & AppFile("Report.pdf")))
    End Sub
End Class
