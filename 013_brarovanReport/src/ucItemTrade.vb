''' <summary>
''' Declares a Windows Forms user control that adds no members itself.
''' </summary>
Class ucItemTrade
    Inherits System.Windows.Forms.UserControl

End Class
