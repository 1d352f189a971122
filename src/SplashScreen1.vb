Public Class SplashScreen1

    ''' <summary>
    ''' The splash on screen. Main shows an instance of its own, not the default instance, and
    ''' callers reach DisplayMessage through the type, so the shown one is kept here.
    ''' </summary>
    Private Shared shownSplash As SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ApplicationTitle.Text = My.Application.Info.ProductName
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)
        Copyright.Text = My.Application.Info.Copyright

        shownSplash = Me

        ' Main_Load runs without pumping messages, so this first tick comes once the main window is
        ' up (or after the interval, whichever is later).
        tmrClose.Start()

    End Sub

    ''' <summary>
    ''' Main_Load blocks the message loop, so the splash is painted here rather than waiting for it.
    ''' </summary>
    Private Sub SplashScreen1_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Visible Then Refresh()
    End Sub

    ''' <summary>
    ''' Shows a start-up message on the splash that is open; with none open it is dropped. The
    ''' close timer starts again so the message can be read.
    ''' </summary>
    Public Shared Sub DisplayMessage(ByVal message As String)
        If shownSplash Is Nothing OrElse shownSplash.IsDisposed Then Exit Sub
        shownSplash.lblMessage.Text = message
        shownSplash.Refresh()
        shownSplash.tmrClose.Stop()
        shownSplash.tmrClose.Start()
    End Sub

    Private Sub tmrClose_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrClose.Tick
        tmrClose.Stop()
        Close()
    End Sub

End Class
