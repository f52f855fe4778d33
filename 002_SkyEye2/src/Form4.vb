''' <summary>
''' Declares an empty class that adds no members or behavior of its own.
''' </summary>
Class Form4

End Class
