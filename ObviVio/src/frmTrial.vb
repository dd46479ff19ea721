' A form whose only code closes it when OK is clicked.
Option Strict Off
Option Explicit On
Friend Class frmTrial

	Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
		Me.Close()
	End Sub
End Class
