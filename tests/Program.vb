' All tests share the one UI thread: test classes must not run at the same time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program as a user has it: its own folder made current, the files that ship beside
''' clover.exe in it, and the main form started, used and closed through its own handlers.
''' </summary>
Friend Module Program

    Friend ReadOnly Property Forms As clover.My.MyProject.MyForms
        Get
            Return clover.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>The home folder (My Documents under Mono) that the test command gives the run.</summary>
    Friend ReadOnly Property Home As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)

    ''' <summary>A new, empty program folder holding the shipped files; it becomes the current directory.</summary>
    Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "clover-" & Guid.NewGuid().ToString("N").Substring(0, 8))
        Dim src As String = AppDomain.CurrentDomain.BaseDirectory
        For Each d As String In {"clover_style", "holiday", "template", "Help"}
            If Directory.Exists(Path.Combine(src, d)) Then My.Computer.FileSystem.CopyDirectory(Path.Combine(src, d), Path.Combine(dir, d))
        Next
        Directory.CreateDirectory(dir)
        For Each f As String In Directory.GetFiles(src, "*.html")
            File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
        Next
        Environment.CurrentDirectory = dir
        Return dir
    End Function

    ''' <summary>
    ''' First start in a new program folder: the start assistant's new notebook, in the home
    ''' folder, under the given name. Returns the notebook's data folder.
    ''' </summary>
    Function StartNew(name As String) As String
        NewFolder()
        Ui.Unexpected.Clear()
        Ui.Answer(Click("次へ"), Reply(DialogResult.Yes), Type(name))
        Forms.frmDiary.Show()
        Return Path.Combine(Home, name)
    End Function

    ''' <summary>Starts the program again in the current program folder.</summary>
    Sub Restart()
        Close()
        Forms.frmDiary.Show()
    End Sub

    ''' <summary>Closes the main form as the user does and drops it.</summary>
    Sub Close()
        If Forms.m_frmDiary IsNot Nothing Then
            Forms.frmDiary.Close()
            Forms.frmDiary = Nothing
        End If
    End Sub

    ''' <summary>The label of day d in the calendar's shown month.</summary>
    Function DayLabel(d As Integer) As Label
        Return Find(Of Label)(Forms.frmDiary, Function(l) l.Name.StartsWith("lblBox") AndAlso l.Text = d.ToString AndAlso l.ForeColor <> Drawing.Color.LightGray)
    End Function

    ''' <summary>Raises a mouse event (OnClick, OnDoubleClick, OnMouseUp) on day d of the shown month, as the mouse does.</summary>
    Sub DayEvent(d As Integer, Optional ev As String = "OnClick", Optional b As MouseButtons = MouseButtons.Left)
        GetType(Control).GetMethod(ev, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(DayLabel(d), {New MouseEventArgs(b, 1, 0, 0, 0)})
    End Sub

    ''' <summary>Writes an entry for the selected day: toolbar 新しい記事を書く, frmNote filled in, OK.</summary>
    Sub WriteEntry(title As String, body As String, Optional category As String = "")
        Ui.Answer(Use(Of frmNote)(Sub(n)
                                      n.txtTitle.Text = title : n.txtCategory.Text = category : n.txtComment.Text = body
                                      n.btnOK.PerformClick()
                                  End Sub))
        Forms.frmDiary.tsbNewWrite.PerformClick()
    End Sub
End Module
