''' <summary>
''' Builds one scheduled command from the screen and appends it as text lines to the shared
''' ParamOutFile. Load shows only the controls that fit the command type in ParameterType, and the
''' checkbox handlers show the matching pickers and keep each include/exclude pair exclusive.
''' Continue and Done both call ProcessScreen, which validates and writes, and they only act when it
''' returns True. Continue leaves the file open for the next command and sets Param04FormCont True;
''' Done flushes and closes the file; Cancel closes it and deletes ParamFileName. ParamOutFile must
''' already be open before either button is pressed, because ProcessScreen writes to it without
''' checking ParamOutFileOpened.
''' </summary>
Public Class frmParameter04

    Private Sub frmParameter04_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Location = InitPoint

        ' Starts False so that closing the window any way other than Continue reports that no
        ' further command should follow.
        Param04FormCont = False

        ' All of the commands use a database name (obviously)
        lblDB1.Text = "Database Name:"
        ' These two labels are reset to their defaults because the BIGBUFFER case below overwrites
        ' their text.
        lblDB2.Text = "(Include Usercode and Family)"
        txtDBName.Visible = True
        txtDBName.Enabled = True
        ' The structure list box and the Select Types button stay hidden until one of their
        ' checkboxes is ticked, whatever the type.
        txtStructList.Visible = False
        btnTypes.Visible = False

        ' A type not listed in any case keeps the designer layout, with every control visible
        ' except the two hidden above.
        Select Case ParameterType
            ' txtDBPath and the four filter checkboxes keep their designer visibility here, so
            ' they are shown only for this group of types.
            Case "ANALYZE", "LEVELS", "LOADING", "POP", "SEGS", "STATS"
                lblType.Text = ParameterType
                lblDB1.Visible = True
                lblDB2.Visible = True
                Label5.Visible = True       'Path
                ckTimeIncr.Visible = True
                ckTimeStop.Visible = True
                rbNow.Visible = True
                rbTime.Visible = True
                txtCommand.Visible = False
                txtCommand.Enabled = False
                txtBuffer.Visible = False
                txtBuffer.Enabled = False
                dtRunTime.Visible = False
                dtTimeIncr.Visible = False
                dtTimeStop.Visible = False

            ' In the designer, txtBuffer sits at the same position as txtDBName, so swapping their
            ' visibility puts the buffer box where the name box was.
            Case "BIGBUFFER"
                lblType.Text = "BIGBUFFERSIZE"
                lblDB1.Text = "Buffersize in Words:"
                lblDB2.Text = "(value must be between 1 and 999)"
                txtDBName.Visible = False
                txtDBName.Enabled = False
                txtBuffer.Visible = True
                txtBuffer.Enabled = True
                txtDBPath.Visible = False
                txtDBPath.Enabled = False
                Label5.Visible = False
                Label7.Visible = False
                Label8.Visible = False
                ckTimeIncr.Visible = False
                ckTimeStop.Visible = False
                ckRelative2.Visible = False
                ckStrIncl.Visible = False
                ckStrExcl.Visible = False
                ckTypesIncl.Visible = False
                ckTypesExcl.Visible = False
                rbNow.Visible = False
                rbTime.Visible = False
                txtCommand.Visible = False
                txtCommand.Enabled = False
                dtRunTime.Visible = False
                dtTimeIncr.Visible = False
                dtTimeStop.Visible = False
                btnTypes.Visible = False

            ' OPEN and CLOSE take only a name and a start time, so the path, repeat, stop and
            ' filter controls are hidden.
            Case "OPEN", "CLOSE"
                lblType.Text = ParameterType
                txtDBName.Visible = True
                txtBuffer.Visible = False
                txtDBPath.Visible = False
                lblDB1.Visible = True
                lblDB2.Visible = True
                Label5.Visible = False      'Path
                Label8.Visible = False
                ckTimeIncr.Visible = False
                ckTimeStop.Visible = False
                ckRelative2.Visible = False
                rbNow.Visible = True
                rbTime.Visible = True
                ckStrIncl.Visible = False
                ckStrExcl.Visible = False
                ckTypesIncl.Visible = False
                ckTypesExcl.Visible = False
                txtCommand.Visible = False
                btnTypes.Visible = False
                dtTimeStop.Visible = False
                dtRunTime.Visible = False
                dtTimeIncr.Visible = False

            ' txtCommand overlaps the filter checkboxes in the designer layout, so those
            ' checkboxes are hidden whenever the command box is shown.
            Case "WFL", "VDBS", "DMUTIL"
                lblType.Text = ParameterType
                txtDBName.Visible = True
                txtBuffer.Visible = False
                txtDBPath.Visible = True
                lblDB1.Visible = True
                lblDB2.Visible = True
                Label5.Visible = True       'Path
                Label7.Visible = True
                Label8.Visible = True
                ckTimeIncr.Visible = True
                ckTimeStop.Visible = True
                ckRelative2.Visible = True
                txtCommand.Visible = True
                rbNow.Visible = True
                rbTime.Visible = True
                ckStrIncl.Visible = False
                ckStrExcl.Visible = False
                ckTypesIncl.Visible = False
                ckTypesExcl.Visible = False
                btnTypes.Visible = False
                dtTimeStop.Visible = False
                dtRunTime.Visible = False
                dtTimeIncr.Visible = False

        End Select

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Discards everything: the file is closed first so that it can be deleted, and any lines
        ' written by earlier Continue rounds go with it.
        Param04FormCont = False
        If ParamOutFileOpened = True Then
            ParamOutFileOpened = False
            ParamOutFile.Close()
        End If
        If My.Computer.FileSystem.FileExists(ParamFileName) = True Then
            ' The file is moved to the recycle bin, and a dialog appears only on error.
            My.Computer.FileSystem.DeleteFile(ParamFileName, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
        End If
        Me.Close()

    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click

        Dim CommandWritten As Boolean
        ' On False, a message has already been shown and nothing else changes, so the form stays
        ' open for correction.
        CommandWritten = ProcessScreen() 'if the screen processes, do some more
        If CommandWritten = False Then
            Exit Sub
        End If

        ' The file is left open so that the next command can be appended to it.
        Param04FormCont = True
        If ParamFirst = True Then
            ParamFirst = False
        End If
        Me.Close()

    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click

        Dim CommandWritten As Boolean
        CommandWritten = ProcessScreen()
        If CommandWritten = False Then
            'if user chooses ok on the 'no struct list' messagebox, 
            'do not close window, return to display
            Exit Sub
        End If

        ' Flush before Close makes sure every buffered line reaches the file. Unlike Cancel, the
        ' file is kept.
        Param04FormCont = False
        If ParamOutFileOpened = True Then
            ParamOutFileOpened = False
            ParamOutFile.Flush()
            ParamOutFile.Close()
        End If

        Me.Close()

    End Sub

    Private Sub rbTime_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTime.CheckedChanged

        ' rbNow is checked by default, so the time picker is hidden until Specify Time is chosen.
        If rbTime.Checked = True Then
            dtRunTime.Visible = True
        Else
            dtRunTime.Visible = False
        End If

    End Sub

#Region " Include/Exclude Structure "

    'user checks and unchecks commands
    'only one can be checked at a time
    'if ckStrIncl is checked, then ckStrExcl is turned off (vice versa)

    Private Sub ckStrIncl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckStrIncl.CheckedChanged

        If ckStrIncl.Checked = True Then        'INCLUDE checked
            ' Setting Checked to False raises ckStrExcl_CheckedChanged only if it was True, and
            ' that handler then recomputes the list box visibility itself.
            ckStrExcl.Checked = False           'uncheck EXCLUDE
        End If

        ' The list box stays visible while either box is ticked, and it hides only when both are
        ' clear.
        If ckStrIncl.Checked = True Or ckStrExcl.Checked = True Then
            txtStructList.Visible = True
        Else
            txtStructList.Visible = False
        End If

    End Sub

    Private Sub ckStrExcl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckStrExcl.CheckedChanged

        If ckStrExcl.Checked = True Then        'EXCLUDE checked
            ckStrIncl.Checked = False           'uncheck INCLUDE
        End If

        If ckStrIncl.Checked = True Or ckStrExcl.Checked = True Then
            txtStructList.Visible = True
        Else
            txtStructList.Visible = False
        End If


    End Sub

#End Region

#Region " Include/Exclude Types "

    'user checks and unchecks commands
    'only one can be checked at a time
    'if ckTypesIncl is checked, then ckTypesExcl is turned off (vice versa)

    Private Sub ckTypesIncl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTypesIncl.CheckedChanged

        If ckTypesIncl.Checked = True Then          'INCLUDE is checked
            ' Unchecking the opposite box raises its handler, which re-evaluates whether btnTypes
            ' stays visible.
            ckTypesExcl.Checked = False             'uncheck EXCLUDE
        End If

        If ckTypesIncl.Checked = True Or ckTypesExcl.Checked = True Then
            btnTypes.Visible = True
        Else
            btnTypes.Visible = False
        End If

    End Sub

    Private Sub ckTypesExcl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTypesExcl.CheckedChanged

        If ckTypesExcl.Checked = True Then          'EXCLUDE is checked
            ckTypesIncl.Checked = False             'uncheck INCLUDE
        End If

        If ckTypesIncl.Checked = True Or ckTypesExcl.Checked = True Then
            btnTypes.Visible = True
        Else
            btnTypes.Visible = False
        End If

    End Sub

#End Region

    Private Sub ckTimeIncr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTimeIncr.CheckedChanged

        If ckTimeIncr.Checked = True Then
            dtTimeIncr.Visible = True
        Else
            dtTimeIncr.Visible = False
        End If

    End Sub

    Private Sub ckTimeStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckTimeStop.CheckedChanged

        If ckTimeStop.Checked = True Then
            dtTimeStop.Visible = True
            ' The Relative option only affects the stop time, so it appears and disappears with
            ' the stop picker.
            ckRelative2.Visible = True
        Else
            dtTimeStop.Visible = False
            ckRelative2.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the command was written. On each False path, a message has already been
    ''' shown. All output goes to ParamOutFile, and lines for one command are written in this order:
    ''' filters, then the command, then the filter resets.
    ''' </summary>
    Private Function ProcessScreen() As Boolean

        'do not allow Continue or Done to close screen if
        'a validation message is displayed

        ProcessScreen = True

        Dim pstring1 As String = ""
        Dim out_line As String
        Dim dbname_string As String
        Dim start_string As String
        Dim incr_string As String
        Dim stop_string As String
        Dim command_string As String
        Dim remember_command As String

        ' Buffer size is checked before the Select so that nothing is written for an invalid
        ' value.
        If ParameterType = "BIGBUFFER" Then
            If txtBuffer.Text = "" Then
                MessageBox.Show("You Must Enter a Value between 1 and 999", "Invalid Buffersize Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

            ' OrElse stops CInt from running on text that is not numeric, such as "abc". CInt
            ' rounds, so "999.4" gives 999 and passes, while "0" and "1000" fail.
            If Not IsNumeric(txtBuffer.Text) OrElse (CInt(txtBuffer.Text) < 1 Or CInt(txtBuffer.Text) > 999) Then
                MessageBox.Show("You Must Enter a Value between 1 and 999", "Invalid Buffersize Value", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
        End If

        Select Case ParameterType

            ' Filter lines are written before the command line so that they come first in the
            ' file.
            Case "ANALYZE", "LEVELS", "LOADING", "POP", "SEGS", "STATS"
                'remember_command is a line of text that is written to ParamOutFile
                'Include/Exclude Structures and Types is common to these commands
                'so we print their output once here

                ' The database name and the type list are checked before any line is written, so a
                ' command corrected after a message is not written twice.
                'first build database name 
                dbname_string = txtDBName.Text.ToUpper        'forced UPPERCASE

                ' Only this group of types rejects an empty database name.
                If dbname_string = "" Then
                    'alert user they did not input a db name
                    MessageBox.Show("You must enter a Database Title")
                    Return False
                End If

                If ckTypesExcl.Checked = True Or ckTypesIncl.Checked = True Then
                    ' The type list comes from the shared ParamTypesList, not from any control on
                    ' this form.
                    If ParamTypesList = "" Then                         'Include/Exclude Types
                        pstring1 = "You have indicated you want to include or exclude structure types" & vbCrLf & _
                            "However, you have not created a structure type list"
                        MessageBox.Show(pstring1, "No Structure Type List", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        Return False
                    End If
                End If

                'Include/Exclude Structure
                If ckStrExcl.Checked = True Or ckStrIncl.Checked = True Then
                    'if user has checked STR INCL or STR EXCL, then txtStructList displays
                    'if txtStructList is empty, user is alerted and instructed to make entries

                    If txtStructList.Text = "" Then
                        pstring1 = "You have indicated you want to include or exclude structures" & vbCrLf & _
                            "However, you have not created a structure list"
                        MessageBox.Show(pstring1, "No Structure List", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        Return False
                    End If

                    If ckStrIncl.Checked = True Then
                        pstring1 = "INCLUDE"
                    Else
                        pstring1 = "INCLUDE ALL EXCEPT"
                    End If

                    ' The structure list is written exactly as typed, for example "INCLUDE ALL
                    ' EXCEPT" followed by a space and the list text.
                    remember_command = pstring1 & " " & txtStructList.Text
                    ParamOutFile.WriteLine(remember_command)
                End If

                If ckTypesExcl.Checked = True Or ckTypesIncl.Checked = True Then

                    If ckTypesIncl.Checked = True Then
                        pstring1 = "RESTRICT TO "
                    ElseIf ckTypesExcl.Checked = True Then
                        pstring1 = "RESTRICT TO ALL EXCEPT "
                    End If
                    remember_command = pstring1 & ParamTypesList
                    ParamOutFile.WriteLine(remember_command)
                End If

                'BUILD COMMAND

                'then, build AT entry
                If rbNow.Checked = True Then
                    start_string = "AT NOW"
                Else
                    ' "HH:mm" is 24-hour, so a run time of 2:05 PM is written as "AT 14:05".
                    start_string = "AT " & Format(dtRunTime.Value, "HH:mm")
                End If

                'next, build TIMEINCR
                If ckTimeIncr.Checked = True Then
                    ' The picker's clock value is used as an interval, so 01:30 is written as
                    ' "+01:30".
                    incr_string = "+" & Format(dtTimeIncr.Value, "HH:mm")
                Else
                    incr_string = ""
                End If

                'next, build TIMESTOP
                If ckTimeStop.Checked = True Then
                    If ckRelative2.Checked = True Then
                        ' With Relative ticked, the stop is written as an offset, such as "TO
                        ' +04:00". Without it, the stop is a clock time, such as "TO 04:00".
                        stop_string = "TO +" & Format(dtTimeStop.Value, "HH:mm")
                    Else
                        stop_string = "TO " & Format(dtTimeStop.Value, "HH:mm")
                    End If
                Else
                    stop_string = ""
                End If

                ' Empty parts still get their separating spaces. With no repeat and no stop, the
                ' line is "ANALYZE DB1 AT NOW" followed by two trailing spaces; with all parts
                ' set, it is "ANALYZE DB1 AT 08:30 +01:00 TO +04:00".
                out_line = ParameterType & " " & dbname_string & " " & start_string & " " & incr_string & " " & stop_string
                ParamOutFile.WriteLine(out_line)

            Case "BIGBUFFER"

                out_line = "BIGBUFFSIZE = "
                ' The buffer text is written as typed, so "0250" passes the check and is written
                ' as "BIGBUFFSIZE = 0250".
                out_line = out_line & txtBuffer.Text

                ParamOutFile.WriteLine(out_line)

            Case "OPEN", "CLOSE"              'OPEN, CLOSE

                pstring1 = ParameterType               'first, build verb string  

                ' The name is not checked for emptiness here, so a blank name produces a line with
                ' two spaces after the verb.
                dbname_string = txtDBName.Text.ToUpper       'next, build db name string

                'next, build AT string
                If rbNow.Checked = True Then
                    start_string = "AT NOW"
                Else
                    start_string = "AT " & Format(dtRunTime.Value, "HH:mm")
                End If

                out_line = pstring1 & " " & dbname_string & " " & start_string
                ParamOutFile.WriteLine(out_line)

            Case "WFL", "VDBS", "DMUTIL"

                pstring1 = ParameterType               'first, build verb string

                dbname_string = txtDBName.Text.ToUpper        'next, build db name string

                'next, build the start time string
                If rbNow.Checked = True Then
                    ' Unlike the other types, the start time has no "AT" keyword: it is written as
                    ' a bare "NOW" or a bare "HH:mm".
                    start_string = "NOW"
                Else
                    start_string = Format(dtRunTime.Value, "HH:mm")
                End If

                'next, build the TIMEINCR string
                If ckTimeIncr.Checked = True Then
                    incr_string = "+" & Format(dtTimeIncr.Value, "HH:mm")
                Else
                    incr_string = ""
                End If

                'next, build the TIMESTOP string
                If ckTimeStop.Checked = True Then
                    If ckRelative2.Checked = True Then
                        stop_string = "TO +" & Format(dtTimeStop.Value, "HH:mm")
                    Else
                        stop_string = "TO " & Format(dtTimeStop.Value, "HH:mm")
                    End If
                Else
                    stop_string = ""
                End If

                ' The free-text command is appended last, so it is what usually pushes the line
                ' past 70 characters.
                command_string = txtCommand.Text

                out_line = ParameterType & " " & dbname_string & " " & start_string & " " & incr_string & " " & stop_string & " " & command_string

                ' A line of exactly 70 characters is written whole, with no continuation.
                If out_line.Length > 70 Then

                    'split long lines into 70 character pieces with a continuation character
                    Dim long_string As String

                    long_string = out_line
                    ' Each pass writes the first 70 characters plus ContinueChar and removes those
                    ' 70. A 150-character line gives 70+cont, 70+cont, then 10. A 140-character
                    ' line gives 70+cont, then a plain 70, because the loop needs more than 70
                    ' characters remaining.
                    Do While long_string.Length > 70
                        out_line = long_string.Substring(0, 70) & ContinueChar
                        ParamOutFile.WriteLine(out_line)
                        long_string = long_string.Remove(0, 70)
                    Loop
                    out_line = long_string
                    ParamOutFile.WriteLine(out_line)
                Else
                    ParamOutFile.WriteLine(out_line)
                End If


        End Select


        ' After the command, the filters are reset so that they apply only to the command just
        ' written.
        If ckStrExcl.Checked = True Or ckStrIncl.Checked = True Then
            out_line = "INCLUDE ALL"
            ParamOutFile.WriteLine(out_line)
        End If

        If ckTypesIncl.Checked = True Or ckTypesExcl.Checked = True Then
            out_line = "RESTRICT NONE"
            ParamOutFile.WriteLine(out_line)
        End If


    End Function

    Private Sub btnTypes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTypes.Click

        ' The types form is opened as a non-modal MDI child, so this form stays usable while it is
        ' open.
        MainMenuForm.Param05 = New frmParameter05
        Param05Form = MainMenuForm.Param05
        MainMenuForm.Param05.MdiParent = Me.MdiParent
        MainMenuForm.Param05.Show()

    End Sub

End Class
