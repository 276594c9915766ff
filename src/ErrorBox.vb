''' <summary>
''' Closes on OK without setting a DialogResult, so a modal ShowDialog reports Cancel.
''' </summary>
Public Class ErrorBox

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
