''' <summary>
''' Follow-on tuning window whose close brings the tuning menu back (plain: only the window).
''' </summary>
Public Class frmTuning01
End Class
