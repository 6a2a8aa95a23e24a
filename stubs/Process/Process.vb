' Stands in for System.Diagnostics.Process in Analyzer600's Support menu (dbaAnalyzer), compiled into
' it from here. Mono's Process.Start(address) first tries to run the address as a program, then finds
' xdg-open and still returns that first failure without running it; this one hands the address to
' xdg-open (package xdg-utils), which opens the desktop's browser or mail program.
Namespace Global.System.Diagnostics
    Friend Class Process

        ''' <summary>Opens the address; Nothing, as the real call returns when an opener takes it.</summary>
        Public Shared Function Start(ByVal fileName As String) As Process
            Shell("xdg-open """ & fileName & """", AppWinStyle.Hide)
            Return Nothing
        End Function

    End Class
End Namespace
