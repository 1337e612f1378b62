Namespace My

    Partial Friend Class MyApplication

        ' Under Mono a user setting that was never set is saved as blank text, and Registration
        ' saves the trial count before anything reads the names; setting each name to its own
        ' value keeps the defaults.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            My.Settings.PlayersName = My.Settings.PlayersName
            My.Settings.RobotsName = My.Settings.RobotsName
        End Sub

    End Class

End Namespace
