Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a fresh data file as the monitor loads it at start, a click on a form's
''' link, and a hand for the modal dialogs and message boxes a click opens.
''' </summary>
Module Helpers

    ''' <summary>
    ''' Points the monitor at a new folder (data file and log) and loads the data file; Content, when
    ''' given, is written as the file first.
    ''' </summary>
    Function NewDataFile(Optional ByVal Content As String = Nothing) As String
        Dim Dir As String = IO.Path.Combine(IO.Path.GetTempPath, "montest" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(Dir)
        DatabasesTitle = IO.Path.Combine(Dir, "Monitor.xml")
        LogTitle = IO.Path.Combine(Dir, "Monitor.log")
        If Content IsNot Nothing Then IO.File.WriteAllText(DatabasesTitle, Content)
        LoadDataFile()
        Return Dir
    End Function

    ''' <summary>
    ''' Runs the handler of a link (Name_LinkClicked) or another event (Name_Event) as the click would.
    ''' </summary>
    Sub Click(ByVal Form As Form, ByVal Name As String)
        If Not Name.Contains("_") Then Name &= "_LinkClicked"
        Form.GetType.GetMethod(Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Form, New Object() {Nothing, Nothing})
    End Sub

    ''' <summary>
    ''' Runs Action; each modal form it opens (a dialog or a message box) is passed once to Handle and
    ''' closed afterwards if still open. Returns the titles of the forms seen; a failure inside Handle
    ''' is thrown here.
    ''' </summary>
    Function WithDialogs(ByVal Action As Action, Optional ByVal Handle As Action(Of Form) = Nothing) As List(Of String)
        Dim Seen As New List(Of String)
        Dim Done As New HashSet(Of Form)
        Dim Failure As Exception = Nothing
        Dim T As New Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If Not F.Modal OrElse Done.Contains(F) OrElse Not F.Visible Then Continue For
                                   Done.Add(F)
                                   Seen.Add(F.Text)
                                   ' Run later from the dialog's own loop: Mono's timer does not tick
                                   ' again while its handler runs, and Handle may open a message box.
                                   Dim Dialog As Form = F
                                   F.BeginInvoke(New MethodInvoker(Sub()
                                                                       Try
                                                                           If Handle IsNot Nothing Then Handle(Dialog)
                                                                       Catch ex As Exception
                                                                           If Failure Is Nothing Then Failure = ex
                                                                       End Try
                                                                       If Not Dialog.IsDisposed AndAlso Dialog.Visible Then Dialog.Close()
                                                                   End Sub))
                               Next
                           End Sub
        T.Start()
        Try
            Action()
        Finally
            T.Stop()
            T.Dispose()
        End Try
        If Failure IsNot Nothing Then Throw New Exception("In a dialog: " & Failure.Message, Failure)
        Return Seen
    End Function

End Module
