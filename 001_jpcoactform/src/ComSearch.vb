''' <summary>
''' Declares a class that adds nothing beyond what ComBase provides.
''' </summary>
Public Class ComSearch
    Inherits ComBase


End Class
