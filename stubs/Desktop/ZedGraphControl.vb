' Stand-in for ZedGraph.ZedGraphControl, declared in source so that MarksGraphForm's designer
' New ZedGraph.ZedGraphControl() binds here. Under Mono 6.8 the control grows with the font its form
' hands down and reaches past the window; GridFix.GraphControl (stubs/GridFix) is the library's control
' with that mended.
Namespace Global.ZedGraph
    Public Class ZedGraphControl
        Inherits Global.GridFix.GraphControl
    End Class
End Namespace
