''' <summary>
''' Drives the program's windows as a user would, on the test's own thread.
''' </summary>
Module Ui
    ''' <summary>
    ''' Shows the main window as the program does: its default instance, the one TimerAction calls.
    ''' Unless told to keep them, the saved settings are removed first.
    ''' </summary>
    Function OpenTop(Optional ByVal keepSettings As Boolean = False) As frmTop
        If Not keepSettings Then Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\RssDisplay2", False)
        Dim f As frmTop = Global.RssDisplay2.My.MyProject.Forms.frmTop
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Runs act on the next dialog of type T once it shows, from inside its modal loop, then closes
    ''' the dialog if act left it open.
    ''' </summary>
    Sub OnDialog(Of T As Form)(ByVal act As Action(Of T))
        Dim handler As EventHandler = Nothing
        handler = Sub(sender, e)
                      For Each f As Form In Application.OpenForms
                          If TypeOf f Is T AndAlso f.Visible Then
                              RemoveHandler Application.Idle, handler
                              Try
                                  act(CType(f, T))
                              Finally
                                  f.Close()
                              End Try
                              Return
                          End If
                      Next
                  End Sub
        AddHandler Application.Idle, handler
    End Sub

    ''' <summary>
    ''' Pumps the window messages until cond holds, for at most the given seconds.
    ''' </summary>
    Function WaitFor(ByVal cond As Func(Of Boolean), ByVal seconds As Double) As Boolean
        Dim limit As Date = Now.AddSeconds(seconds)
        Do Until cond()
            If Now > limit Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Writes a feed file and returns its file:// URL.
    ''' </summary>
    Function Feed(ByVal xml As String) As String
        Dim p As String = Path.GetTempFileName()
        File.WriteAllText(p, xml)
        Return New Uri(p).AbsoluteUri
    End Function

    Function AddUrl(ByVal f As frmTop, ByVal url As String) As ListViewItem
        OnDialog(Of frmUrlEdit)(Sub(d)
                                    d.txtUrl.Text = url
                                    d.OK_Button.PerformClick()
                                End Sub)
        f.btnUrlAdd.PerformClick()
        Return f.lvUrl.Items(f.lvUrl.Items.Count - 1)
    End Function

    Function Row(ByVal li As ListViewItem) As String
        Dim s As New List(Of String)
        For Each si As ListViewItem.ListViewSubItem In li.SubItems
            s.Add(si.Text)
        Next
        Return String.Join("|", s)
    End Function

    Function Rows(ByVal lv As ListView) As String()
        Dim s As New List(Of String)
        For Each li As ListViewItem In lv.Items
            s.Add(Row(li))
        Next
        Return s.ToArray()
    End Function

    Function Marked(ByVal f As frmTop) As Integer
        For Each li As ListViewItem In f.lvRss.Items
            If li.BackColor = Color.LightYellow Then Return li.Index
        Next
        Return -1
    End Function
End Module
