''' <summary>
''' Loads statistics snapshot files into the database (issue 9 fills it in).
''' </summary>
Module LoadProgram

    ' Loads one snapshot file while frmLoadSingle is shown.
    Friend Sub LoadData()
    End Sub

    ' Loads several snapshot files while frmLoadMultiple is shown.
    Friend Sub MultiFileLoadStart()
    End Sub

    ' Opens the blocksize calculator for the structure on view.
    Friend Sub CalcShowStructure()
    End Sub

End Module
