' Runs a maximized, always-on-top typing window whose single text box can be restyled, cleared,
' loaded from a file, saved and printed. Text is loaded by FileNameRead at startup or by btnFile
' when the box is empty, and saved by Kakikomimode, called from btnFile or while closing, whose
' True or False result decides whether the close goes ahead. Printing goes through PrintDocument1,
' where PrintPage takes a snapshot of the text when printingposition is 0 and then uses that field
' as a cursor across pages, so it must be back at 0 before each new job.
Imports System.Drawing.Printing
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Text of the current print job with every line break turned into LF, taken on its first page
	''' and read by every later page.
	''' </summary>
	Private Printingtext As String
	''' <summary>
	''' Index in Printingtext of the next character to print; 0 marks the start of a job.
	''' </summary>
	Private printingposition As Integer
	Private printFont As Drawing.Font
	
	''' <summary>
	''' Win32 call used in Form1_Load to keep this window above other windows.
	''' </summary>
	Private Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal X As Integer, ByVal Y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
	
	''' <summary>
	''' Font name read from the saved settings in Form1_Load and applied by the first two font
	''' buttons.
	''' </summary>
	Dim JapaneseFont As String
	
	Public Sub FileNameRead(ByRef FileName As String)
		
		Dim TempText As String
		On Error GoTo yomikomi2
		FileOpen(1, FileName, OpenMode.Input)
		
		TempText = LineInput(1)
		' LineInput drops line endings, so lines are joined again with CRLF: lines "a" and "b"
		' become "a", CRLF, "b".
		Do While Not EOF(1)
			TempText = TempText & vbCrLf & LineInput(1)
		Loop 
		Text1.Text = TempText
		
		FileClose()
		Exit Sub
yomikomi2: 
		
		' A file that can't be read, or an empty one, leaves the page as it was and the file closed.
		FileClose()
	End Sub
	
	' Returns False when the user wanted the text kept and it was not saved.
	Public Function Kakikomimode() As Boolean
		
		Dim ret As Integer
		
		ret = MsgBox("この ぶんしょうを とっておきますか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "めちゃもんたいぷ　あどばんすど")
		' If the text need not be kept, the caller may go on.
		If ret = MsgBoxResult.No Then Return True
		
		' Cancelling ends the function with its default False result.
		If CommonDialog1Save.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Function
		
		' Copying the name makes a later open start from the file just saved.
		CommonDialog1Open.FileName = CommonDialog1Save.FileName
		
		On Error GoTo kakikomi2
		
		' Dir returns "" when no file matches, so the overwrite question comes up only for an
		' existing file.
		If Dir(CommonDialog1Open.FileName) <> "" Then
			ret = MsgBox("まえにとっておいた おなじなまえの ふぁいるが きえてしまいますが いいですか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "めちゃもんたいぷ　あどばんすど")
			If ret = MsgBoxResult.No Then Exit Function
		End If 
		
		FileOpen(1, CommonDialog1Open.FileName, OpenMode.Output)
		
		PrintLine(1, Text1.Text)
		FileClose()
		
		MsgBox("ぶんしょうを でぃすくに ほぞんしておきました。また いつでも よみこむことができます。", MsgBoxStyle.Information, "めちゃもんたいぷ　あどばんすど")
		
		' Cleared only after a successful write, so text that failed to save stays in the box.
		Text1.Text = ""
		Return True
' Any failure from the open or the write ends here, and the function returns False.
kakikomi2: 
		
		FileClose()
		MsgBox("ぶんしょうを でぃすくに ほぞんできませんでした。", MsgBoxStyle.Exclamation, "めちゃもんたいぷ　あどばんすど")
		On Error GoTo 0
	End Function
	
	Private Sub btnColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnColor.Click
		Dim Index As Short = btnColor.GetIndex(eventSender)
		
		' The clicked button's own background color becomes the text color.
		Text1.ForeColor = btnColor(Index).BackColor
		Text1.Focus()
	End Sub
	
	Private Sub btnFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFile.Click
		
		Dim ret As Integer
		Dim sTemp As String
		' An empty box means "load a file"; any text means "offer to save it".
		If Len(Text1.Text) < 1 Then
			
			ret = MsgBox("まえに とっておいた ぶんしょうを よみこみますか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo)
			If ret = MsgBoxResult.No Then Exit Sub
			
			On Error GoTo bunshyo2
			CommonDialog1Open.FileName = ""
			CommonDialog1Save.FileName = ""
			CommonDialog1Open.ShowDialog()
			
			' Sharing the name makes a later save default to the file that was loaded.
			CommonDialog1Save.FileName = CommonDialog1Open.FileName
			
			' A cancelled dialog leaves the name empty, so nothing is read.
			If CommonDialog1Open.FileName = "" Then Exit Sub
			
			FileOpen(1, CommonDialog1Open.FileName, OpenMode.Input)
			
			sTemp = LineInput(1)
			Do While Not EOF(1)
				sTemp = sTemp & vbCrLf & LineInput(1)
			Loop 
			Text1.Text = sTemp
			FileClose()
			Exit Sub
bunshyo2: 
			
			FileClose()
			On Error GoTo 0
		Else
			Kakikomimode()
		End If 
	End Sub
	
	Private Sub btnFont_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnFont.Click
		Dim Index As Short = btnFont.GetIndex(eventSender)
		
		' Index 0 sets the saved font with Hiragana input, 1 sets the same font with input-method
		' conversion off, and 2 switches to Wingdings and empties the box.
		Select Case Index
			Case 0
				Text1.Font = VB6.FontChangeName(Text1.Font, JapaneseFont)
				Text1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
			Case 1
				Text1.Font = VB6.FontChangeName(Text1.Font, JapaneseFont)
				Text1.ImeMode = System.Windows.Forms.ImeMode.Disable
			Case 2
				Text1.Font = VB6.FontChangeName(Text1.Font, "Wingdings")
				Text1.ImeMode = System.Windows.Forms.ImeMode.Disable
				Text1.Text = ""
		End Select
		Text1.Focus()
	End Sub
	
	Private Sub btnKesu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnKesu.Click
		
		Text1.Text = ""
		Text1.Focus()
	End Sub
	
	Private Sub btnOOkisa_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOOkisa.Click
		Dim Index As Short = btnOOkisa.GetIndex(eventSender)
		
		' Indexes 0, 1 and 2 give 40, 30 and 20 points.
		Select Case Index
			Case 0
				Text1.Font = VB6.FontChangeSize(Text1.Font, 40)
			Case 1
				Text1.Font = VB6.FontChangeSize(Text1.Font, 30)
			Case 2
				Text1.Font = VB6.FontChangeSize(Text1.Font, 20)
		End Select
		Text1.Focus()
		
	End Sub
	
	Private Sub btnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrint.Click
		
		Dim ret As Integer
		ret = MsgBox("ぷりんたーの　じゅんびは　できましたか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "めちゃもんたいぷ　あどばんすど")
		If ret = MsgBoxResult.Yes Then
			PrintDocument1.DocumentName = "めちゃもんたいぷ あどばんすど いんさつ"
			PrintDocument1.Print()
			' Reset here as well as at the end of PrintPage, so the next job starts from the first
			' character.
			printingposition = 0
		End If 
		
	End Sub


	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim CommandLine As String
		Dim f As New PrireZaDemoDotNet.PrireZaDemoForm

		f.ShowInTaskbar = False
		f.SetYear(2010)
		f.Show()

		Me.Show()
		Me.WindowState = FormWindowState.Maximized

		' Subtracting in twips; at 15 twips per pixel, a 1920-pixel screen gives 28800 - 10 =
		' 28790 twips, which is about 1919 pixels.
		Text1.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - 10)
		Text1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - 650)
		Text1.Left = VB6.TwipsToPixelsX(10)
		' -1 places the window topmost, and flags 3 keep its current size and position.
		SetWindowPos(Me.Handle.ToInt32, -1, 0, 0, 0, 0, 3)
		CommandLine = Command()
		If CommandLine <> "" Then
			' A quoted argument loses its first and last characters: the nine-character "a b.txt"
			' with quotes becomes the seven characters a b.txt.
			If Strings.Left(CommandLine, 1) = """" Then
				FileNameRead(Mid(CommandLine, 2, Len(CommandLine) - 2))
			Else
				FileNameRead(CommandLine)
			End If
		End If
		JapaneseFont = GetSetting("PrireZa", "MechaT", "Font", "ＭＳ ゴシック")
	End Sub
	
	Private Sub Form1_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		' Any restore or resize puts the window back to maximized; only minimizing is left alone.
		If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
			Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		End If
	End Sub
	
	Private Sub Form1_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		Dim ret As Integer
		
		' Any answer but Yes cancels the close. Yes offers to save non-empty text, then End stops
		' the program, unless the user wanted the text kept and it was not saved.
		ret = MsgBox("もう　おしまいですか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "めちゃもんたいぷ　あどばんすど")
		If ret = MsgBoxResult.Yes Then
			If Len(Text1.Text) > 0 Then
				If Not Kakikomimode() Then
					eventArgs.Cancel = True
					Exit Sub
				End If
			End If
			End
		End If
		eventArgs.Cancel = True
	End Sub
	
	Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
		
		'印刷に使用するフォントを取得する
		printFont = Me.Text1.Font
		
		' A nonzero position means a later page of the same job, which keeps using the earlier
		' snapshot.
		If Me.printingposition = 0 Then
			'印刷する文字列を取得する
			Printingtext = Me.Text1.Text
			'改行コードを「\n」に統一する
			Printingtext = Printingtext.Replace(vbCrLf, vbLf)
			' CRLF is replaced first; doing the lone CR first would turn each CRLF into two LFs
			' and print a blank line.
			Printingtext = Printingtext.Replace(vbCr, vbLf)
		End If
		
		'印刷する領域を取得する
		Dim X As Integer = e.MarginBounds.Left
		Dim Y As Integer = e.MarginBounds.Top
		
		'印刷する
		While e.MarginBounds.Bottom > Y + printFont.Height AndAlso Me.printingposition < Printingtext.Length
			' 1行分の文字列を取得する
			Dim line As String = ""
			While True
				' At a line break or the end of the text, the position steps past it so the next
				' line starts after the break.
				If Me.printingposition >= Printingtext.Length OrElse Printingtext.Chars(Me.printingposition) = vbLf Then
					Me.printingposition += 1
					Exit While
				End If
				line += Printingtext.Chars(Me.printingposition)
				
				'印刷領域からはみ出たか調べる
				If e.Graphics.MeasureString(line, Me.printFont).Width > e.MarginBounds.Width Then
					'はみ出たときは、前の文字までの文字列を印刷する
					line = line.Substring(0, line.Length - 1)
					' The position is not advanced, so the dropped character begins the next line:
					' if "abcd" is too wide, "abc" is drawn and "d" starts the line below.
					Exit While
				End If
				
				Me.printingposition += 1
			End While
			
			e.Graphics.DrawString(line, Text1.Font, Drawing.Brushes.Black, X, Y)
			
			' 印刷する位置を次の行に移動する
			Y = CInt(Y + printFont.GetHeight(e.Graphics))
		End While
		
		' Setting HasMorePages to True makes PrintDocument raise PrintPage again, carrying on from
		' printingposition.
		If Me.printingposition >= Printingtext.Length Then
			'すべての文字を印刷した
			e.HasMorePages = False
			Me.printingposition = 0
		Else
			'印刷すべき文字が残っている
			e.HasMorePages = True
		End If
		
	End Sub
End Class
