''' <summary>
''' xUnit tests that drive frmMain and its dialogs through their real menus, buttons and settings.
''' Start writes the settings frmMain reads and opens it, and NewDir makes a fresh temp folder for
''' each test. A modal ShowDialog or MsgBox blocks the test, so WhenOpen registers a timer
''' beforehand that finds the dialog while it runs and answers it. All tests share the saved "FST7"
''' settings, which is why Start resets them and why closing one frmMain and opening another shows
''' what was kept. Dispose stops leftover timers and closes leftover forms after each test.
''' </summary>
Public Class FrmMainTests
    Implements IDisposable

    ''' <summary>
    ''' Each timer WhenOpen creates, so Dispose can stop any that never found their form.
    ''' </summary>
    Private ReadOnly m_Timers As New List(Of Timer)

    ''' <summary>
    ''' Stops the answers and closes the forms that a test leaves, so that none of them answers or
    ''' blocks the next test. Closing frmMain saves its settings.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        m_Timers.ForEach(Sub(tm) tm.Stop())
        ' The forms are copied to an array first, because closing a form removes it from OpenForms
        ' during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Close()
        Next
    End Sub

    Private Shared Function NewDir(ParamArray names() As String) As String
        ' GetRandomFileName gives a name no other test uses, so tests never share a folder.
        Dim strDir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(strDir)
        For Each strName As String In names
            ' Each named entry is made as an empty file.
            File.WriteAllText(Path.Combine(strDir, strName), "")
        Next
        Return strDir
    End Function

    ''' <summary>Saves the settings frmMain reads, then opens it as Sub Main does.</summary>
    Private Shared Function Start(ByVal strExDir As String) As frmMain
        SaveSetting("FST7", "Settings", "ExDir", strExDir)
        ' DefaultExDir is left as an earlier test saved it; with its tick False, Load ignores it.
        SaveSetting("FST7", "Settings", "bDefaultExDir", "False")
        SaveSetting("FST7", "Settings", "dark_mode", "0")
        Dim f As New frmMain
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Runs act on the next form of the named type (a MsgBox is a MessageBoxForm under Mono) while
    ''' a modal call runs.
    ''' </summary>
    Private Sub WhenOpen(ByVal strType As String, ByVal act As Action(Of Form))
        ' The form timer raises Tick on the UI thread, which the modal loop keeps pumping, every
        ' 50 ms.
        Dim tm As New Timer With {.Interval = 50}
        m_Timers.Add(tm)
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                    If f.GetType().Name = strType Then
                                        ' Stopping before act means act runs once, even when act
                                        ' itself starts another modal loop that keeps pumping
                                        ' ticks.
                                        tm.Stop()
                                        act(f)
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
    End Sub

    Private Shared Function Names(ByVal f As frmMain) As String()
        Return f.ListFiles.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub Start_ListsSavedFolder()
        Dim strDir As String = NewDir("a.txt")
        Directory.CreateDirectory(Path.Combine(strDir, "sub"))
        Dim f As frmMain = Start(strDir)
        ' The expected order is the order in which the file system returns the entries.
        Assert.Equal({"a.txt", "sub"}, Names(f))
        Assert.Contains(strDir, f.Text)
    End Sub

    <Fact>
    Public Sub Start_MissingFolder_ShowsHome()
        ' Adding "-gone" gives a path beside a made folder that never exists, so Load has to fall
        ' back to the home folder.
        Dim f As frmMain = Start(NewDir() & "-gone")
        Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), f.m_strExDir)
    End Sub

    <Fact>
    Public Sub OpenDir_ListsChosenFolder()
        Dim f As frmMain = Start(NewDir("a.txt"))
        Dim strDir As String = NewDir("b.txt")
        WhenOpen("DialogForm", Sub(dlg)
                                   ' frmMain reads SelectedPath only after ShowDialog returns, so
                                   ' setting it before the OK result is enough.
                                   f.FolderBrowserDialog1.SelectedPath = strDir
                                   dlg.DialogResult = DialogResult.OK
                               End Sub)
        f.MenuOpenDir.PerformClick()
        Assert.Equal({"b.txt"}, Names(f))
        Assert.Contains(strDir, f.Text)
    End Sub

    <Fact>
    Public Sub Rename_RenamesSelectedFileToTrimmedName()
        Dim strDir As String = NewDir("old.txt")
        Dim f As frmMain = Start(strDir)
        f.ListFiles.SelectedItem = "old.txt"
        WhenOpen("InpNameDlg", Sub(dlg)
                                   ' The spaces around the name are there because the test expects
                                   ' the file to end up as "新.txt", without them.
                                   DirectCast(dlg, InpNameDlg).TextName.Text = "  新.txt  "
                                   DirectCast(dlg, InpNameDlg).BtnOk.PerformClick()
                               End Sub)
        f.MenuRename.PerformClick()
        Assert.True(File.Exists(Path.Combine(strDir, "新.txt")))
        Assert.Equal({"新.txt"}, Names(f))
    End Sub

    <Fact>
    Public Sub Rename_TakenName_WarnsAndKeepsList()
        Dim strDir As String = NewDir("a.txt", "b.txt")
        Dim f As frmMain = Start(strDir)
        f.ListFiles.SelectedItem = "a.txt"
        Dim bWarned As Boolean = False
        WhenOpen("InpNameDlg", Sub(dlg)
                                   ' This second watcher starts before OK is clicked, so it is
                                   ' already polling when frmMain's warning opens after the dialog
                                   ' closes.
                                   WhenOpen("MessageBoxForm", Sub(msg)
                                                                  bWarned = True
                                                                  msg.Close()
                                                              End Sub)
                                   DirectCast(dlg, InpNameDlg).TextName.Text = "b.txt"
                                   DirectCast(dlg, InpNameDlg).BtnOk.PerformClick()
                               End Sub)
        f.MenuRename.PerformClick()
        Assert.True(bWarned)
        Assert.True(File.Exists(Path.Combine(strDir, "a.txt")))
        ' On failure ShowFolder is not called, so the list still holds both names.
        Assert.Equal({"a.txt", "b.txt"}, Names(f))
    End Sub

    <Fact>
    Public Sub InpNameDlg_RefusesEmptyNameAndSlashes()
        Dim dlg As New InpNameDlg
        dlg.Show()
        ' A blank name, a forward slash and a backslash must each be refused.
        For Each strName As String In {"  ", "a/b", "a\b"}
            Dim bWarned As Boolean = False
            WhenOpen("MessageBoxForm", Sub(msg)
                                           bWarned = True
                                           msg.Close()
                                       End Sub)
            dlg.TextName.Text = strName
            dlg.BtnOk.PerformClick()
            Assert.True(bWarned, strName)
            ' DialogResult staying None means the dialog did not close.
            Assert.Equal(DialogResult.None, dlg.DialogResult)
        Next
    End Sub

    <Fact>
    Public Sub DefaultExDir_TakesShownFolderAndStartsInIt()
        Dim strDir As String = NewDir()
        Dim f As frmMain = Start(strDir)
        WhenOpen("ViewOptDlg", Sub(dlg)
                                   Dim v As ViewOptDlg = DirectCast(dlg, ViewOptDlg)
                                   v.ChkDefaultExDir.Checked = True
                                   ' LinkLabel has no PerformClick, so the protected OnLinkClicked
                                   ' is called to raise LinkClicked, which here is expected to
                                   ' fill in the shown folder.
                                   GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                                       .Invoke(v.LinkCurDir, {New LinkLabelLinkClickedEventArgs(v.LinkCurDir.Links(0))})
                                   v.BtnOk.PerformClick()
                               End Sub)
        f.MenuDefaultExDir.PerformClick()
        ' MenuDefaultExDir_Click saves at once, so the setting can be read before any close.
        Assert.Equal(strDir, GetSetting("FST7", "Settings", "DefaultExDir"))
        ' Showing another folder before closing makes the saved ExDir differ, so g can only start
        ' in strDir through the ticked start folder.
        f.ShowFolder(NewDir())
        f.Close()
        Dim g As New frmMain
        g.Show()
        Assert.Equal(strDir, g.m_strExDir)
    End Sub

    <Fact>
    Public Sub ViewOptDlg_Rules()
        Dim dlg As New ViewOptDlg
        dlg.m_strDefaultExDir = ""
        dlg.SetData()
        dlg.Show()
        dlg.ChkDefaultExDir.Checked = True
        Assert.True(dlg.LinkBrowseDir.Enabled And dlg.LinkCurDir.Enabled)
        Dim bWarned As Boolean = False
        WhenOpen("MessageBoxForm", Sub(msg)
                                       bWarned = True
                                       msg.Close()
                                   End Sub)
        dlg.BtnOk.PerformClick()
        Assert.True(bWarned)
        Assert.Equal(DialogResult.None, dlg.DialogResult)
        dlg.TextDefaultExDir.Text = "/x"
        ' Cancel must hand back the values passed in, not the edited text, and the field
        ' m_bDefaultExDir was never set.
        dlg.BtnCancel.PerformClick()
        Assert.False(dlg.m_bDefaultExDir)
        Assert.Equal("", dlg.m_strDefaultExDir)
        dlg.ChkDefaultExDir.Checked = False
        Assert.False(dlg.LinkBrowseDir.Enabled Or dlg.LinkCurDir.Enabled)
    End Sub

    <Fact>
    Public Sub DarkMode_Tick_DarkensListAndDialogsAndIsKept()
        Dim f As frmMain = Start(NewDir())
        ' CheckOnClick makes PerformClick turn the tick on before Click runs.
        f.MenuDarkMode.PerformClick()
        Assert.Equal(dark_color, f.ListFiles.BackColor)
        Assert.Equal(dark_fore_color, f.ListFiles.ForeColor)
        ' The dialogs take dark_color3 when shown, from the dark_mode that was just set.
        For Each dlg As Form In {New InpNameDlg, New ViewOptDlg}
            dlg.Show()
            Assert.Equal(dark_color3, dlg.BackColor)
        Next
        f.Close()
        Dim g As New frmMain
        g.Show()
        ' The tick comes back from the dark_mode that f's close saved; the next Start resets it to
        ' 0.
        Assert.True(g.MenuDarkMode.Checked)
    End Sub

    <Fact>
    Public Sub DarkMode_Untick_RestoresList()
        Dim f As frmMain = Start(NewDir())
        f.MenuDarkMode.PerformClick()
        ' A second click turns the tick off again, and SetListColor goes back to the system
        ' colours.
        f.MenuDarkMode.PerformClick()
        Assert.Equal(SystemColors.Window, f.ListFiles.BackColor)
        Assert.Equal(SystemColors.WindowText, f.ListFiles.ForeColor)
    End Sub

End Class
