''' <summary>
''' Binds the form's Load event and the Click events of seven buttons (btnLogin, btnExtApp,
''' btnConfig, btnSetpts, btnStats, btnSigs, btnTons) to handlers with no statements, so loading the
''' form or clicking these buttons changes no state and calls nothing else.
''' </summary>
Public Class testform

    Private Sub testform_Load(sender As Object, e As EventArgs) Handles MyBase.Load


    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click

    End Sub

    Private Sub btnExtApp_Click(sender As Object, e As EventArgs) Handles btnExtApp.Click

    End Sub

    Private Sub btnConfig_Click(sender As Object, e As EventArgs) Handles btnConfig.Click

    End Sub

    Private Sub btnSetpts_Click(sender As Object, e As EventArgs) Handles btnSetpts.Click

    End Sub

    Private Sub btnStats_Click(sender As Object, e As EventArgs) Handles btnStats.Click

    End Sub

    Private Sub btnSigs_Click(sender As Object, e As EventArgs) Handles btnSigs.Click

    End Sub

    Private Sub btnTons_Click(sender As Object, e As EventArgs) Handles btnTons.Click

    End Sub
End Class
