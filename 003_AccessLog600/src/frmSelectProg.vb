Namespace AccessLog_60._0
''' <summary>
''' Program selection screen (SelectHostForm); plain: nothing in the program opens it yet.
''' </summary>
Public Class frmSelectProg
End Class
End Namespace
