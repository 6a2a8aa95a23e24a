' Stands in for My.Computer.FileSystem in Analyzer600, compiled into it from here. Mono's Visual
' Basic run-time hands My.Computer.FileSystem.DeleteFile(file, UIOption, RecycleOption) on to
' DeleteDirectory, which throws; Microsoft.VisualBasic.FileIO.FileSystem serves every call the
' program makes (a plain delete: there is no recycle bin here).
Namespace My

    Partial Friend Class MyComputer
        ''' <summary>The program's file calls, each handed on to Microsoft.VisualBasic.FileIO.FileSystem.</summary>
        Public Shadows ReadOnly Property FileSystem As New Microsoft.VisualBasic.FileIO.FileSystem
    End Class

End Namespace
