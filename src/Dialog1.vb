Public Class Dialog1

	' Chiude questa finestra di dialogo se si fa clic sul pulsante OK.
	Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
		' Callers using ShowDialog get OK as the result after the dialog closes.
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.Close()
	End Sub

End Class
