''' <summary>
''' Gates entry to the Table form behind a trial count and registration flags kept in My.Settings.
''' On load, a user who has registered or entered a code goes straight to Table; otherwise the run
''' counter advances and the form either shows the sessions left or disables the trial button.
''' Registering sets and saves both flags, so later loads skip this screen.
''' </summary>
Public Class Registration

    Private Sub Registration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.HasEntered Or My.Settings.Registered Then
            Table.Show()
            Me.Close()
            Table.Text = "Registered copy of Rummy 500"
            Exit Sub
        End If
        ' The counter stops at 6, so every later load lands in the exhausted branch with no
        ' further saves.
        If My.Settings.TimesRun < 6 Then
            My.Settings.TimesRun += 1
            My.Settings.Save()
        End If
        If My.Settings.TimesRun >= 6 Then
            MessageBox.Show("Sorry, you have played all your free games. If you wish to register for unlimited play just click on the RegNow button - only $16", "Free games over", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.Text = "Sorry, your free games have been played"
            BtnTrials.Enabled = False
        Else
            ' After the first run TimesRun is 1, so the title reads 4 more sessions; at TimesRun 5
            ' it reads 0.
            Me.Text = "You have " & (5 - My.Settings.TimesRun) & " more playing sessions after this one."
        End If
    End Sub

    Private Sub BtnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRegister.Click
        ' The entered text must match the expected code exactly, including case and spacing.
        If RegText.Text <> "YOUR-REGISTRATION-CODE" Then
            MessageBox.Show("Sorry, that code is not correct. Try cutting and pasting from code given.", "Incorrectly entered code", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End If
        If RegText.Text = "YOUR-REGISTRATION-CODE" Then
            ' Saving keeps the flags across restarts, so the Load check takes its early exit next
            ' time.
            My.Settings.HasEntered = True
            My.Settings.Registered = True
            My.Settings.Save()
            MessageBox.Show("Thank you for registering Rummy 500. Enjoy!", "Thank You", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Table.Text = "Registered copy of Rummy 500"
            Table.Show()
            Me.Visible = False
            Me.Close()
            Table.Show()
        End If
    End Sub

    Private Sub BtnTrials_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTrials.Click
        ' ShowDialog blocks until Table closes, so this form closes only after the trial session
        ' ends.
        Table.ShowDialog()
        Me.Close()
        Me.Hide()
    End Sub

    Private Sub BtnBye_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBye.Click
        MessageBox.Show("Sorry to see you go. If you change your mind just go to http://www.cardshop.example/cardsfun or come back and register later", " Bye Bye", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ' The End statement that follows stops the whole process rather than just this form.
        Me.Close()
        End    'very naughty I know
    End Sub

    Private Sub BtnRegNow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRegNow.Click
        System.Diagnostics.Process.Start("https://www.regnow.com/softsell/nph-softsell.cgi?item=YOUR-ITEM-ID")
    End Sub
End Class
