''' <summary>
''' The grid columns chosen for one report: Columns is a comma-terminated list of column names.
''' </summary>
Public Class Columns_Properties
    Public Property ReportName As String
    Public Property Columns As String
End Class
