Public Class Component1

#Region " Component Designer Generated Code "

    ''' <summary>
    ''' Registers with the container so this control is disposed along with the container that owns
    ''' it.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Only forwards to the base ListView paint, so drawing is unchanged from the standard control.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
    End Sub
End Class
