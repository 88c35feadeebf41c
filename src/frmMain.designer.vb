<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.MenuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuOpenDir = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuRename = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuView = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuDefaultExDir = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuDarkMode = New System.Windows.Forms.ToolStripMenuItem
        Me.ListFiles = New System.Windows.Forms.ListBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuFile, Me.MenuView})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(480, 24)
        Me.MenuStrip1.TabIndex = 0
        '
        'MenuFile
        '
        Me.MenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuOpenDir, Me.MenuRename})
        Me.MenuFile.Name = "MenuFile"
        Me.MenuFile.Text = "ファイル(&F)"
        '
        'MenuOpenDir
        '
        Me.MenuOpenDir.Name = "MenuOpenDir"
        Me.MenuOpenDir.Text = "フォルダを開く(&O)..."
        '
        'MenuRename
        '
        Me.MenuRename.Name = "MenuRename"
        Me.MenuRename.Text = "名前の変更(&R)..."
        '
        'MenuView
        '
        Me.MenuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDefaultExDir, Me.MenuDarkMode})
        Me.MenuView.Name = "MenuView"
        Me.MenuView.Text = "表示(&V)"
        '
        'MenuDefaultExDir
        '
        Me.MenuDefaultExDir.Name = "MenuDefaultExDir"
        Me.MenuDefaultExDir.Text = "既定のフォルダ(&D)..."
        '
        'MenuDarkMode
        '
        Me.MenuDarkMode.CheckOnClick = True
        Me.MenuDarkMode.Name = "MenuDarkMode"
        Me.MenuDarkMode.Text = "ダークモード(&K)"
        '
        'ListFiles
        '
        Me.ListFiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListFiles.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListFiles.IntegralHeight = False
        Me.ListFiles.Location = New System.Drawing.Point(0, 24)
        Me.ListFiles.Name = "ListFiles"
        Me.ListFiles.Size = New System.Drawing.Size(480, 336)
        Me.ListFiles.Sorted = True
        Me.ListFiles.TabIndex = 1
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 360)
        Me.Controls.Add(Me.ListFiles)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.Text = "FST7"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuOpenDir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuView As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDefaultExDir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDarkMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListFiles As System.Windows.Forms.ListBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
