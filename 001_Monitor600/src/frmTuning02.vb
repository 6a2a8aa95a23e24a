''' <summary>
''' Play/Edit Tuning Commands window, opened from the tuning menu (plain: only the window).
''' </summary>
Public Class frmTuning02
End Class
