''' <summary>
''' Title label placed at the top of a form; the forms set its font, colours and text.
''' </summary>
Public Class ScreenTitle
    Inherits Label

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

End Class
