''' <summary>
''' Constructs the home control, calling InitializeComponent to set up its components.
''' </summary>
Class ucHome
    Sub New()
        InitializeComponent()


    End Sub
End Class
