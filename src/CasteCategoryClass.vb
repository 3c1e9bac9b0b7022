Imports System.Data.OleDb
''' <summary>
''' Caste categories, kept in Adm_CurrentStudent.nationality.
''' </summary>
Public Class CasteCategoryClass

    ''' <summary>
    ''' The distinct non-empty categories the students hold, one row each in CasteCategoryName.
    ''' </summary>
    Public Shared Function CategoryGroup() As DataTable
        Dim dt As New DataTable
        Dim myAdapter As New OleDbDataAdapter("Select distinct nationality as CasteCategoryName from Adm_CurrentStudent Where nationality<>''", ConnectionClass.GetConnection())
        myAdapter.Fill(dt)
        Return dt
    End Function

End Class
