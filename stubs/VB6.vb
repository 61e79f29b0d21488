' Stand-in for Microsoft's VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6),
' which is not to be had here: only the members that Form1 calls, written from its callers.
Imports System.ComponentModel
Imports System.Collections.Generic
Imports System.Drawing

Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

	' A control array of buttons: each button is given its index by SetIndex, and a click on
	' any of them raises Click with that button as sender.
	Public Class ButtonArray
		Inherits Component
		Implements ISupportInitialize

		Private ReadOnly Indexes As New Dictionary(Of Button, Short)

		Public Event Click As EventHandler

		Public Sub New(ByVal Container As IContainer)
			Container.Add(Me)
		End Sub

		Public Sub SetIndex(ByVal Button As Button, ByVal Index As Short)
			If Not Indexes.ContainsKey(Button) Then AddHandler Button.Click, AddressOf Button_Click
			Indexes(Button) = Index
		End Sub

		Public Function GetIndex(ByVal Button As Object) As Short
			Return Indexes(CType(Button, Button))
		End Function

		Default Public ReadOnly Property Item(ByVal Index As Short) As Button
			Get
				For Each Pair As KeyValuePair(Of Button, Short) In Indexes
					If Pair.Value = Index Then Return Pair.Key
				Next
				Return Nothing
			End Get
		End Property

		Private Sub Button_Click(ByVal sender As Object, ByVal e As EventArgs)
			RaiseEvent Click(sender, e)
		End Sub

		Public Sub BeginInit() Implements ISupportInitialize.BeginInit
		End Sub

		Public Sub EndInit() Implements ISupportInitialize.EndInit
		End Sub
	End Class

	Public Module Support

		Public Function FontChangeName(ByVal CurrentFont As Font, ByVal Name As String) As Font
			Return New Font(Name, CurrentFont.Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet)
		End Function

		Public Function FontChangeSize(ByVal CurrentFont As Font, ByVal Size As Single) As Font
			Return New Font(CurrentFont.FontFamily, Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet)
		End Function

		' 1440 twips make an inch, so at the screen's 96 dpi a pixel is 15 twips.
		Private Function ScreenDpi(ByVal X As Boolean) As Single
			Using Screen As Graphics = Graphics.FromHwnd(IntPtr.Zero)
				Return If(X, Screen.DpiX, Screen.DpiY)
			End Using
		End Function

		Public Function TwipsToPixelsX(ByVal Twips As Double) As Double
			Return Twips * ScreenDpi(True) / 1440
		End Function

		Public Function TwipsToPixelsY(ByVal Twips As Double) As Double
			Return Twips * ScreenDpi(False) / 1440
		End Function

		Public Function PixelsToTwipsX(ByVal Pixels As Double) As Double
			Return Pixels * 1440 / ScreenDpi(True)
		End Function

		Public Function PixelsToTwipsY(ByVal Pixels As Double) As Double
			Return Pixels * 1440 / ScreenDpi(False)
		End Function
	End Module
End Namespace
