''' <summary>
''' Named choices for report kinds, record edits, save targets and graph kinds.
''' </summary>
Public Enum ReportType
    Grade = 1
    Rank
    Both
    All
End Enum

''' <summary>
''' Numbered from one, so Add is 1, Modify 2 and Delete 3.
''' </summary>
Public Enum RecordType
    Add = 1
    Modify
    Delete
End Enum

''' <summary>
''' Numbered from zero, unlike ReportType and RecordType.
''' </summary>
Public Enum Saving
    Subject
    Clas
    Student
End Enum

Public Enum GraphType
    StudentExams
    SectionAverage
    ExamsAverage
End Enum
