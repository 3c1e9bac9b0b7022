Imports System.Data.OleDb
''' <summary>
''' The class (cls) and section (sec) masters, loaded and saved whole through a command builder.
''' </summary>
Public Class ClsClass

    Public Shared Function GetClasses() As DataSet
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter("Select * from cls", ConnectionClass.GetConnection())
        da.Fill(ds)
        Return ds
    End Function

    Public Shared Function GetSections() As DataSet
        Dim ds As New DataSet
        Dim da As New OleDbDataAdapter("Select * from sec", ConnectionClass.GetConnection())
        da.Fill(ds)
        Return ds
    End Function

    ''' <summary>
    ''' Writes added, changed and deleted rows back. Returns 1 when there were changes and 0 when
    ''' there were none.
    ''' </summary>
    Public Shared Function SaveClasses(ByVal Classes As DataSet) As Integer
        If Classes.HasChanges Then
            Dim da As New OleDbDataAdapter("Select * from cls", ConnectionClass.GetConnection())
            Dim cb As New OleDbCommandBuilder(da)
            da.Update(Classes)
            Return 1
        Else
            Return 0
        End If
    End Function

    Public Shared Function SaveSections(ByVal Sections As DataSet) As Integer
        If Sections.HasChanges Then
            Dim da As New OleDbDataAdapter("Select * from sec", ConnectionClass.GetConnection())
            Dim cb As New OleDbCommandBuilder(da)
            da.Update(Sections)
            Return 1
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' The distinct class-section pairs the students are placed in, as "class-section" in column
    ''' Class (e.g. "X-A"), sorted.
    ''' </summary>
    Public Shared Function GroupClassSections() As DataTable
        Dim dt As New DataTable
        Dim da As New OleDbDataAdapter("Select distinct yea & '-' & sec as Class from Adm_StudentClasses", ConnectionClass.GetConnection())
        da.Fill(dt)
        dt.DefaultView.Sort = "Class"
        Return dt.DefaultView.ToTable()
    End Function

End Class
