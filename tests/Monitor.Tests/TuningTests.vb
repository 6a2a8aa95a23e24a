''' <summary>
''' Checks that choosing Tuning twice opens a single frmTuningMain, which pauses the alert, adm and
''' ps flags and the main timer. Closing it restores the flags that were on, and grphActive stays
''' False.
''' </summary>
Public Class TuningTests

    <Fact>
    Public Sub ClosingTheTuningMenuRestoresFlagsAndTimer()
        Dim Main As New dbaMonitor
        Main.Show()
        NewDataFile()
        alActive = True
        admActive = True
        grphActive = False
        psActive = True
        ' Tuning chosen twice loads one menu, which keeps the flags it saved.
        Click(Main, "mnuTuning_Click")
        Click(Main, "mnuTuning_Click")
        Assert.Single(Main.MdiChildren.OfType(Of frmTuningMain))
        Assert.False(alActive Or admActive Or psActive Or Main.Timer1.Enabled)
        Main.TuningMain.Close()
        Assert.True(alActive And admActive And psActive And Main.Timer1.Enabled)
        Assert.False(grphActive)
        Main.Dispose()
    End Sub

End Class
