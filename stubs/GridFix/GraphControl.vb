' The ZedGraph library's ZedGraphControl with a mend for Mono 6.8, in this assembly so that the
' program's stand-in (stubs/Desktop/ZedGraphControl.vb, declared under that name) can inherit it. The
' control scales by its font (AutoScaleMode Font, designed at 6 x 13). When a form hands down its own
' font, Mono's ContainerControl.OnFontChanged scales the control's own size as well as its children:
' in MarksGraphForm (9.75 pt, 8 x 15 here) the 844 x 413 graph grows to 1125 x 477, so the pane is
' drawn a third wider than the window. .NET leaves the size that the form gives it. On Mono this
' control scales by no font of its own (a form that scales still scales it); on .NET it changes nothing.
Imports System.Windows.Forms

Public Class GraphControl
    Inherits ZedGraph.ZedGraphControl

    Public Sub New()
        If Type.GetType("Mono.Runtime") IsNot Nothing Then AutoScaleMode = AutoScaleMode.None
    End Sub
End Class
