''' <summary>
''' Shows the rules text from an embedded RTF resource and closes on its button.
''' </summary>
Public Class Help

    Private Sub CloseBtn_Click(sender As Object, e As EventArgs) Handles CloseBtn.Click
        Me.Close()
    End Sub

    Private Sub Help_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RtfRules.Rtf = My.Resources.RUM500RULES


    End Sub

End Class
