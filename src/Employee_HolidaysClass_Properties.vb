' Declares a class with no fields, properties or methods.
Imports Microsoft.VisualBasic

Public Class Employee_HolidaysClass_Properties

End Class
