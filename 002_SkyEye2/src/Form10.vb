''' <summary>
''' Opened by Form8.btnExpand, which the designer keeps hidden.
''' </summary>
Public Class Form10
    Inherits System.Windows.Forms.Form
End Class
