' Stand-in for the maker's separate demo library (PrireZaDemoDotNet), which is not to be had
' here: a plain window that shows the maker's name with the year that SetYear gives it.
Imports System.Drawing

Namespace Global.PrireZaDemoDotNet

	Public Class PrireZaDemoForm
		Inherits Form

		Private ReadOnly Label1 As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

		Public Sub New()
			Text = "PrireZa"
			ClientSize = New Size(240, 80)
			Controls.Add(Label1)
		End Sub

		Public Sub SetYear(ByVal Year As Integer)
			Label1.Text = "(C) " & Year & " PrireZa"
		End Sub
	End Class
End Namespace
