Public NotInheritable Class SplashScreen1

    ''' <summary>
    ''' Version.Text must keep its {0}.{1:00} placeholders; the minor number pads to two digits, so
    ''' 3.5 shows "Version 3.05".
    ''' </summary>
    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Set up the dialog text at runtime according to the application's assembly information.  

        'Format the version information using the text set by the Version control at design-time as the formatting string.  This allows
        '   for effective localization if desired.  
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        Copyright.Text = My.Application.Info.Copyright

    End Sub

End Class
