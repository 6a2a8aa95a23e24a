Public Class TuningTests

    <Fact>
    Public Sub ClosingTheTuningMenuRestoresFlagsAndTimer()
        NewDataFile()
        Dim Main As New dbaMonitor
        MonitorForm = Main
        Main.Timer1.Start()
        alActive = True
        admActive = True
        grphActive = False
        psActive = True
        Main.TuningMain = New frmTuningMain
        Main.TuningMain.Show()
        Assert.False(alActive Or admActive Or psActive Or Main.Timer1.Enabled)
        Main.TuningMain.Close()
        Assert.True(alActive And admActive And psActive And Main.Timer1.Enabled)
        Assert.False(grphActive)
        Main.Dispose()
    End Sub

End Class
