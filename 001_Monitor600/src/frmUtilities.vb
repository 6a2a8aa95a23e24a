''' <summary>
''' Declares an empty utilities form class with no members of its own.
''' </summary>
Public Class frmUtilities
End Class
