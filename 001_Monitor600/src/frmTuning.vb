''' <summary>
''' Tune Database window, opened from the tuning menu (plain: only the window; frmTuningMain shows its menu again when it closes).
''' </summary>
Public Class frmTuning
End Class
