''' <summary>
''' Closes the dialog when either the Yes or No button is clicked.
''' </summary>
Public Class dlgExitCheck

    Private Sub Buttons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNo.Click, btnYes.Click
        Me.Close()
    End Sub
End Class
