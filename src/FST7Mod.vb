''' <summary>
''' Starts the application on frmMain and holds theme settings that the dialogs share.
''' </summary>
Module FST7Mod

    ''' <summary>
    ''' Any value above zero makes the dialogs switch to dark colors in their Load handlers.
    ''' </summary>
    Public dark_mode As Integer = 0
    Public dark_color As Color = Color.FromArgb(0, 0, 0)
    Public dark_color2 As Color = Color.FromArgb(64, 64, 64)
    Public dark_color3 As Color = Color.FromArgb(32, 32, 32)
    Public dark_fore_color As Color = Color.White
    Public dark_link_color As Color = Color.LightSkyBlue

    Sub Main()

        Application.EnableVisualStyles()
        Application.Run(New frmMain())

    End Sub

End Module
