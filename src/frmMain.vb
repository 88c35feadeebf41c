''' <summary>
''' Main window that lists the names of the entries in one folder and offers menu commands to open
''' another folder, rename the selected entry, choose a start folder and switch the list to dark
''' colours. The shown folder, the start folder, its tick and dark_mode are read with GetSetting
''' under "FST7"/"Settings" on load and written back with SaveSetting on close, and also at once
''' after the options dialog or the dark mode tick changes them. Load, the open command and a
''' successful rename all go through ShowFolder, which keeps m_strExDir, the title and the list in
''' step. Rename joins the selected name to m_strExDir, so the list must always hold the entries of
''' that folder.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Folder whose entries the list holds; ShowFolder overwrites it, and it is saved as ExDir.
    ''' </summary>
    Public m_strExDir As String
    ''' <summary>
    ''' Start folder and its tick; they are exchanged with ViewOptDlg and saved as DefaultExDir and
    ''' bDefaultExDir.
    ''' </summary>
    Public m_strDefaultExDir As String
    Public m_bDefaultExDir As Boolean

    ''' <summary>
    ''' Reads the settings back. The default folder is shown when its box was ticked, else the
    ''' folder shown last; a folder that no longer exists gives way to the home folder.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_strExDir = GetSetting("FST7", "Settings", "ExDir", "")
        m_strDefaultExDir = GetSetting("FST7", "Settings", "DefaultExDir", "")
        ' SaveSettings writes CStr of the Boolean, which gives "True" or "False", and CBool reads
        ' either back.
        m_bDefaultExDir = CBool(GetSetting("FST7", "Settings", "bDefaultExDir", "False"))
        ' MenuDarkMode_Click only ever stores 1 or 0, but any positive value counts as dark.
        dark_mode = CInt(GetSetting("FST7", "Settings", "dark_mode", "0"))
        MenuDarkMode.Checked = dark_mode > 0
        SetListColor()
        ' With the tick set, the start folder replaces the last one, and the close saves it back
        ' as ExDir.
        If m_bDefaultExDir Then m_strExDir = m_strDefaultExDir
        ' The check has to come first, because ShowFolder lists the folder and
        ' GetFileSystemEntries throws for a folder that does not exist.
        If Not System.IO.Directory.Exists(m_strExDir) Then
            m_strExDir = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        End If
        ShowFolder(m_strExDir)
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Saving here is what lets the next start open the folder shown last.
        SaveSettings()
    End Sub

    Private Sub SaveSettings()
        SaveSetting("FST7", "Settings", "ExDir", m_strExDir)
        SaveSetting("FST7", "Settings", "DefaultExDir", m_strDefaultExDir)
        SaveSetting("FST7", "Settings", "bDefaultExDir", CStr(m_bDefaultExDir))
        SaveSetting("FST7", "Settings", "dark_mode", CStr(dark_mode))
    End Sub

    ''' <summary>
    ''' Lists the names of the folder's subfolders and files and shows its path in the title.
    ''' </summary>
    Public Sub ShowFolder(ByVal strDir As String)
        m_strExDir = strDir
        Me.Text = strDir
        ListFiles.Items.Clear()
        ' GetFileSystemEntries returns full paths, and GetFileName cuts each one down to the bare
        ' name that rename later joins back to m_strExDir.
        For Each strPath As String In System.IO.Directory.GetFileSystemEntries(strDir)
            ListFiles.Items.Add(System.IO.Path.GetFileName(strPath))
        Next
    End Sub

    Private Sub SetListColor()
        If dark_mode > 0 Then
            ListFiles.BackColor = dark_color
            ListFiles.ForeColor = dark_fore_color
        Else
            ListFiles.BackColor = SystemColors.Window
            ListFiles.ForeColor = SystemColors.WindowText
        End If
    End Sub

    Private Sub MenuOpenDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuOpenDir.Click
        FolderBrowserDialog1.Description = "表示するフォルダを選択してください"
        ' The browser opens on the folder shown now.
        FolderBrowserDialog1.SelectedPath = m_strExDir
        If FolderBrowserDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            ShowFolder(FolderBrowserDialog1.SelectedPath)
        End If
    End Sub

    Private Sub MenuRename_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuRename.Click
        ' SelectedIndex is -1 when nothing is selected, so the command does nothing.
        If ListFiles.SelectedIndex < 0 Then Exit Sub
        Dim strName As String = ListFiles.SelectedItem
        Dim strPath As String = System.IO.Path.Combine(m_strExDir, strName)
        Dim dlg As New InpNameDlg
        dlg.m_Info1 = "新しい名前を入力してください"
        dlg.m_Info2 = strName
        ' These fields are all set before SetData is called.
        dlg.m_Name = strName
        dlg.SetData()
        If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Try
                ' Directories and files need different rename calls, and the new name is passed
                ' without a folder.
                If System.IO.Directory.Exists(strPath) Then
                    My.Computer.FileSystem.RenameDirectory(strPath, dlg.m_Name)
                Else
                    My.Computer.FileSystem.RenameFile(strPath, dlg.m_Name)
                End If
                ' The list is only rebuilt after a rename succeeds.
                ShowFolder(m_strExDir)
            Catch ex As Exception
                ' Any failure, such as a name that is already taken, only shows its message, so
                ' the file and the list stay as they were.
                MsgBox("名前を変更できませんでした" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "警告")
            End Try
        End If
        dlg.Dispose()
    End Sub

    Private Sub MenuDefaultExDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDefaultExDir.Click
        Dim dlg As New ViewOptDlg
        ' The current folder goes in too, so the dialog can offer it as the start folder, but only
        ' the two start folder fields come back.
        dlg.m_strDefaultExDir = m_strDefaultExDir
        dlg.m_bDefaultExDir = m_bDefaultExDir
        dlg.m_strExDir = m_strExDir
        dlg.SetData()
        If dlg.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            m_strDefaultExDir = dlg.m_strDefaultExDir
            m_bDefaultExDir = dlg.m_bDefaultExDir
            ' Saving at once keeps the choice even if the program never closes normally.
            SaveSettings()
        End If
        dlg.Dispose()
    End Sub

    ''' <summary>
    ''' CheckOnClick has already turned the tick when Click is raised.
    ''' </summary>
    Private Sub MenuDarkMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDarkMode.Click
        ' dark_mode stores 1 for a tick and 0 otherwise, which is the value SetListColor and the
        ' saved setting use.
        dark_mode = IIf(MenuDarkMode.Checked, 1, 0)
        SetListColor()
        SaveSettings()
    End Sub

End Class
