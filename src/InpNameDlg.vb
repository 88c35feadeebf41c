''' <summary>
''' Asks for a name: the caller sets the three public fields and calls SetData before showing it,
''' then reads m_Name after an OK result.
''' </summary>
Public Class InpNameDlg

    Public m_Info1 As String
    Public m_Info2 As String
    Public m_Name As String

    Public Sub SetData()
        LabelInfo1.Text = m_Info1
        LabelInfo2.Text = m_Info2
        TextName.Text = m_Name
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        Dim strName As String
        ' Surrounding spaces are dropped first, so a name of only spaces counts as empty and the
        ' stored name is the trimmed text.
        strName = Trim(TextName.Text)
        If strName = "" Then
            MsgBox("名前を入力してください", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "警告")
            Exit Sub
        End If
        ' A name with / or \ anywhere, such as "a/b", is refused and the dialog stays open.
        If (strName.IndexOf("/") <> -1) Or (strName.IndexOf("\") <> -1) Then
            MsgBox("無効な名前です", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "警告")
            Exit Sub
        End If
        m_Name = strName
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub InpNameDlg_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If dark_mode > 0 Then
            Me.BackColor = dark_color3
            Me.ForeColor = Color.White
            TextName.BackColor = dark_color2
            TextName.ForeColor = Color.White
        End If
    End Sub
End Class
