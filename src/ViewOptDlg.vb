''' <summary>
''' Edits the default-folder option: the caller sets the public fields and calls SetData, the user
''' toggles the checkbox and picks a folder by browsing or from m_strExDir, and OK copies the
''' choices back. The two links are usable only while the checkbox is checked.
''' </summary>
Public Class ViewOptDlg

    Public m_strDefaultExDir As String
    Public m_strExDir As String
    Public m_bShowFolder As Boolean
    Public m_bDefaultExDir As Boolean

    Public Sub SetData()

        ChkDefaultExDir.Checked = m_bDefaultExDir
        TextDefaultExDir.Text = m_strDefaultExDir
        ' Set here as well because assigning Checked its current value raises no CheckedChanged.
        LinkBrowseDir.Enabled = ChkDefaultExDir.Checked
        LinkCurDir.Enabled = ChkDefaultExDir.Checked

    End Sub

    Private Sub LinkCurDir_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkCurDir.LinkClicked

        TextDefaultExDir.Text = m_strExDir

    End Sub

    Private Sub ChkDefaultExDir_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDefaultExDir.CheckedChanged

        LinkBrowseDir.Enabled = ChkDefaultExDir.Checked
        LinkCurDir.Enabled = ChkDefaultExDir.Checked

    End Sub

    Private Sub LinkBrowseDir_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkBrowseDir.LinkClicked

        FolderBrowserDialog1.Description = "表示するフォルダを選択してください"
        ' Browsing starts at the saved default, not at the text now in the box.
        FolderBrowserDialog1.SelectedPath = m_strDefaultExDir
        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TextDefaultExDir.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click

        ' An empty path is refused only while the option is checked; otherwise an empty box is
        ' stored.
        If ChkDefaultExDir.Checked And (TextDefaultExDir.Text = "") Then
            MsgBox("既定のフォルダを選択してください", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "警告")
            Exit Sub
        End If

        ' Fields change only after validation, so closing without OK or a refused OK leaves the
        ' caller's values as they were.
        m_bDefaultExDir = ChkDefaultExDir.Checked
        m_strDefaultExDir = TextDefaultExDir.Text

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub ViewOptDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If dark_mode > 0 Then
            Me.BackColor = dark_color3
            Me.ForeColor = Color.White
            LinkBrowseDir.LinkColor = dark_link_color
            LinkCurDir.LinkColor = dark_link_color
            TextDefaultExDir.BackColor = dark_color2
            TextDefaultExDir.ForeColor = Color.White
        End If
    End Sub
End Class
