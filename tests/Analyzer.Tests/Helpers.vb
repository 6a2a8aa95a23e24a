Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a first start of the program in its own folder, a click on a form's link
''' or button, and a hand for the modal dialogs and message boxes a click opens.
''' </summary>
Module Helpers

    ''' <summary>
    ''' Starts as on a first start: no SiteInfo XML and no log beside the program.
    ''' </summary>
    Sub FirstStart()
        Dim Dir As String = My.Application.Info.DirectoryPath
        IO.File.Delete(IO.Path.Combine(Dir, "SiteInfo60.xml"))
        IO.File.Delete(IO.Path.Combine(Dir, "AnalyzerLog.txt"))
        InitializeAnalyzer()
    End Sub

    ''' <summary>
    ''' The main menu as the program shows it; it sets MainMenuForm.
    ''' </summary>
    Function NewMenu() As frmMainMenu
        Dim Menu As New frmMainMenu
        Menu.Show()
        Return Menu
    End Function

    ''' <summary>
    ''' Runs the handler of a link (Name_LinkClicked) or a button (Name_Click) as the click would.
    ''' </summary>
    Sub Click(ByVal Form As Form, ByVal Name As String)
        Dim Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim M As MethodInfo = Form.GetType.GetMethod(Name & "_LinkClicked", Flags)
        If M Is Nothing Then M = Form.GetType.GetMethod(Name & "_Click", Flags)
        M.Invoke(Form, New Object() {Nothing, Nothing})
    End Sub

    ''' <summary>
    ''' Runs Action; each modal form it opens (a file dialog or a message box) is passed once to
    ''' Handle and closed afterwards if still open. Returns "title: message" of each form seen.
    ''' </summary>
    Function WithDialogs(ByVal Action As Action, Optional ByVal Handle As Action(Of Form) = Nothing) As List(Of String)
        Dim Seen As New List(Of String)
        Dim Done As New HashSet(Of Form)
        Dim T As New Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If Not F.Modal OrElse Done.Contains(F) OrElse Not F.Visible Then Continue For
                                   Done.Add(F)
                                   Seen.Add(F.Text & ": " & TextOf(F))
                                   If Handle IsNot Nothing Then Handle(F)
                                   If Not F.IsDisposed AndAlso F.Visible Then F.Close()
                               Next
                           End Sub
        T.Start()
        Try
            Action()
        Finally
            T.Stop()
            T.Dispose()
        End Try
        Return Seen
    End Function

    ''' <summary>
    ''' Answers a file dialog as a user would: moves it to Folder, then picks the named files there
    ''' (several names are given quoted, as the dialog writes them). Message boxes are left alone.
    ''' </summary>
    Sub Choose(ByVal F As Form, ByVal Folder As String, ParamArray Names As String())
        If F.GetType.Name <> "DialogForm" Then Exit Sub
        Dim NameBox As Control = AllControls(F).Where(Function(C) C.GetType Is GetType(ComboBox)).OrderBy(Function(C) C.Top).First
        Dim OK As Button = AllControls(F).OfType(Of Button).First(Function(B) B.Text = "Open" OrElse B.Text = "Save")
        NameBox.Text = Folder
        OK.PerformClick()
        NameBox.Text = If(Names.Length = 1, Names(0), """" & String.Join(""" """, Names) & """")
        OK.PerformClick()
    End Sub

    ''' <summary>
    ''' The message of a message box (Mono keeps it in a field of its form); empty for other forms.
    ''' </summary>
    Function TextOf(ByVal F As Form) As String
        Dim Field As FieldInfo = F.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(Field Is Nothing, "", CStr(Field.GetValue(F)))
    End Function

    ''' <summary>
    ''' The text a PDF file shows: each page stream PDFsharp writes (Length, then FlateDecode) is
    ''' inflated past its two zlib header bytes; the text stands there between parentheses.
    ''' </summary>
    Function PdfText(ByVal FileName As String) As String
        Dim Bytes As Byte() = IO.File.ReadAllBytes(FileName)
        Dim Shown As New Text.StringBuilder
        For Each M As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(Text.Encoding.GetEncoding(28591).GetString(Bytes), "/Length (\d+)/Filter/FlateDecode>>\r?\nstream\r?\n")
            Using Inflate As New IO.Compression.DeflateStream(New IO.MemoryStream(Bytes, M.Index + M.Length + 2, CInt(M.Groups(1).Value) - 2), IO.Compression.CompressionMode.Decompress)
                Shown.Append(New IO.StreamReader(Inflate, Text.Encoding.GetEncoding(1252)).ReadToEnd)
            End Using
        Next
        Return Shown.ToString
    End Function

    Function AllControls(ByVal Parent As Control) As List(Of Control)
        Dim All As New List(Of Control)
        For Each C As Control In Parent.Controls
            All.Add(C)
            All.AddRange(AllControls(C))
        Next
        Return All
    End Function

End Module
