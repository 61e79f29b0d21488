Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports MechamonType

' The tests share one display and Windows Forms hangs under Mono on two test threads at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Form1Tests
	Implements IDisposable

	Private ReadOnly Page As New Form1
	Private ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
	Private ReadOnly Clock As New Timer With {.Interval = 200}
	Private ReadOnly Replies As New Queue(Of String)
	Private Answered As Form

	Public Sub New()
		AddHandler Clock.Tick, AddressOf Clock_Tick
		' Form1_Load reads the file that the command line names: here the test assembly itself.
		Page.Show()
		Page.Text1.Text = ""
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Clock.Dispose()
		For Each Window As Form In Application.OpenForms.Cast(Of Form)().ToList()
			Window.Dispose()
		Next
		Directory.Delete(Folder, True)
	End Sub

	' Answers the program's questions and file dialogs in turn from a timer, which ticks inside
	' their modal loops: a path goes into the file dialog's name box and is accepted, any other
	' reply is the caption of the button to press.
	Private Sub Answer(ParamArray Texts() As String)
		For Each Text As String In Texts
			Replies.Enqueue(Text)
		Next
		Clock.Start()
	End Sub

	Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs)
		Dim Dialog As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
		If Dialog Is Nothing OrElse Dialog Is Answered Then Exit Sub
		Answered = Dialog
		If Replies.Count = 0 Then
			' A question that the test does not expect is closed, so that the test ends.
			Dialog.BeginInvoke(New Action(AddressOf Dialog.Close))
			Exit Sub
		End If
		Dim Reply As String = Replies.Dequeue()
		If Reply.Contains(Path.DirectorySeparatorChar) Then
			Dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Reply
			Dialog.BeginInvoke(New Action(AddressOf Dialog.AcceptButton.PerformClick))
		Else
			Dialog.BeginInvoke(New Action(AddressOf Dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = Reply).PerformClick))
		End If
	End Sub

	Private Function NewFile(ByVal Name As String, ByVal Text As String) As String
		NewFile = Path.Combine(Folder, Name)
		File.WriteAllText(NewFile, Text)
	End Function

	<Fact>
	Public Sub Start_ShowsThePageWideAsTheScreenAndTheDemoWindowOf2010()
		Assert.True(Page.Visible)
		Assert.Equal(Screen.PrimaryScreen.Bounds.Width - 1, Page.Text1.Width)
		Dim Demo As Form = Application.OpenForms.OfType(Of PrireZaDemoDotNet.PrireZaDemoForm)().Single()
		Assert.True(Demo.Visible)
		Assert.Contains("2010", Demo.Controls(0).Text)
	End Sub

	<Fact>
	Public Sub OpenFromCommandLine_JoinsTheFilesLinesWithCrLf()
		Page.FileNameRead(NewFile("two.anw", "first" & vbCrLf & "second" & vbCrLf))
		Assert.Equal("first" & vbCrLf & "second", Page.Text1.Text)
	End Sub

	<Fact>
	Public Sub OpenFromCommandLine_APathInDoubleQuotesLosesThem()
		' A path with a space is quoted on the command line, as on Windows.
		Dim Program As New Process With {.StartInfo = New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MechamonType.exe") & """ """ & NewFile("two lines.anw", "first" & vbCrLf & "second") & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}}
		Program.Start()
		Dim Output As Threading.Tasks.Task(Of String) = Program.StandardOutput.ReadToEndAsync()
		Dim Errors As Threading.Tasks.Task(Of String) = Program.StandardError.ReadToEndAsync()
		Threading.Thread.Sleep(5000)
		Program.Kill()
		Program.WaitForExit()
		Assert.Contains("SetWindowPos", Output.Result & Errors.Result)
		Assert.DoesNotContain("Exception", Output.Result & Errors.Result)
	End Sub

	<Fact>
	Public Sub Type_TypedTextStandsOnThePage()
		Page.Text1.Focus()
		Process.Start("xdotool", "type --window " & Page.Handle.ToInt64() & " abc").WaitForExit()
		Threading.Thread.Sleep(200)
		Application.DoEvents()
		Assert.Equal("abc", Page.Text1.Text)
	End Sub

	<Fact>
	Public Sub Color_TheTextTakesThePressedButtonsColour()
		For Each Button As Button In {Page._btnColor_0, Page._btnColor_1, Page._btnColor_2, Page._btnColor_3}
			Button.PerformClick()
			Assert.Equal(Button.BackColor, Page.Text1.ForeColor)
		Next
	End Sub

	<Fact>
	Public Sub Font_HiraganaAndAbcSetTheJapaneseFontAndJSetsWingdingsAndClears()
		Page._btnFont_2.PerformClick()
		Page._btnFont_0.PerformClick()
		Assert.Equal("ＭＳ ゴシック", Page.Text1.Font.OriginalFontName)
		Assert.Equal(ImeMode.Hiragana, Page.Text1.ImeMode)
		Page._btnFont_1.PerformClick()
		Assert.Equal(ImeMode.Disable, Page.Text1.ImeMode)
		Page.Text1.Text = "abc"
		Page._btnFont_2.PerformClick()
		Assert.Equal("Wingdings", Page.Text1.Font.OriginalFontName)
		Assert.Equal("", Page.Text1.Text)
	End Sub

	<Fact>
	Public Sub Size_TheButtonsSetFortyThirtyAndTwenty()
		Page._btnOOkisa_0.PerformClick()
		Assert.Equal(40, Page.Text1.Font.Size)
		Page._btnOOkisa_2.PerformClick()
		Assert.Equal(20, Page.Text1.Font.Size)
		Page._btnOOkisa_1.PerformClick()
		Assert.Equal(30, Page.Text1.Font.Size)
	End Sub

	<Fact>
	Public Sub Clear_EmptiesThePage()
		Page.Text1.Text = "abc"
		Page.btnKesu.PerformClick()
		Assert.Equal("", Page.Text1.Text)
	End Sub

	' The printer is CUPS's PDF printer: each job becomes a PDF in ~/PDF, read back by poppler.
	Private Function Printed(ByVal Since As Date) As String
		Dim Spool As New DirectoryInfo(Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF"))
		For Tries As Integer = 1 To 300
			Spool.Refresh()
			Dim Found As FileInfo = If(Spool.Exists, Spool.GetFiles("*.pdf").FirstOrDefault(Function(f) f.LastWriteTime >= Since), Nothing)
			If Found IsNot Nothing Then
				Threading.Thread.Sleep(1000)
				Dim Poppler As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & Found.FullName & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
				Return Poppler.StandardOutput.ReadToEnd()
			End If
			Threading.Thread.Sleep(100)
		Next
		Return ""
	End Function

	<Fact>
	Public Sub Print_YesPrintsTheTextCuttingWideLinesAndRunningOnToTheNextPage()
		Dim Since As Date = Date.Now.AddSeconds(-1)
		Dim Wide As String = String.Concat(Enumerable.Repeat("abcdefghijklmnopqrstuvwxyz", 3))
		Page.Text1.Text = "top" & vbCrLf & Wide & String.Concat(Enumerable.Range(1, 20).Select(Function(n) vbCrLf & "line" & n))
		' Mono draws on the paper a point for each hundredth of an inch: these margins keep
		' every line that the program lays out on the paper.
		Page.PrintDocument1.DefaultPageSettings.Margins = New Drawing.Printing.Margins(50, 300, 50, 400)
		Answer("Yes")
		Page.btnPrint.PerformClick()
		Dim Pages As String() = Printed(Since).Split(ChrW(12))
		Dim FirstPage As String() = Pages(0).Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(l) l.Trim()).ToArray()
		Assert.Equal("top", FirstPage(0))
		Dim Cut As String() = FirstPage.Skip(1).TakeWhile(Function(l) l <> "line1").ToArray()
		Assert.True(Cut.Length > 1)
		Assert.Equal(Wide, String.Concat(Cut))
		Assert.DoesNotContain("line20", Pages(0))
		Assert.Contains("line20", Pages(1))
	End Sub

	<Fact>
	Public Sub Print_NoPrintsNothing()
		Dim Jobs As Integer
		AddHandler Page.PrintDocument1.BeginPrint, Sub() Jobs += 1
		Page.Text1.Text = "abc"
		Answer("No")
		Page.btnPrint.PerformClick()
		Assert.Equal(0, Jobs)
	End Sub

	<Fact>
	Public Sub Load_YesReadsTheChosenFileIntoTheEmptyPage()
		Dim Saved As String = NewFile("saved.anw", "first" & vbCrLf & "second" & vbCrLf)
		Answer("Yes", Saved)
		Page.btnFile.PerformClick()
		Assert.Equal("first" & vbCrLf & "second", Page.Text1.Text)
	End Sub

	<Fact>
	Public Sub Load_AnEmptyFileLeavesTheNextLoadWorking()
		Answer("Yes", NewFile("empty.anw", ""), "Yes", NewFile("saved.anw", "first"))
		Page.btnFile.PerformClick()
		Page.btnFile.PerformClick()
		Assert.Equal("first", Page.Text1.Text)
	End Sub

	<Fact>
	Public Sub Load_CancelLeavesThePageEmpty()
		Answer("Yes", "Cancel")
		Page.btnFile.PerformClick()
		Assert.Equal("", Page.Text1.Text)
	End Sub

	<Fact>
	Public Sub Save_YesWritesTheTextToTheChosenFileAndClearsThePage()
		Dim Saved As String = Path.Combine(Folder, "new.anw")
		Page.Text1.Text = "first" & vbCrLf & "second"
		Answer("Yes", Saved, "OK")
		Page.btnFile.PerformClick()
		Assert.Equal("first" & vbCrLf & "second" & vbCrLf, File.ReadAllText(Saved))
		Assert.Equal("", Page.Text1.Text)
	End Sub

	<Fact>
	Public Sub Save_NoToTheOverwriteQuestionKeepsTheExistingFile()
		Dim Saved As String = NewFile("old.anw", "old")
		Page.Text1.Text = "new"
		' The save dialog asks first whether to replace the file, then the program asks again.
		Answer("Yes", Saved, "OK", "No")
		Page.btnFile.PerformClick()
		Assert.Equal("old", File.ReadAllText(Saved))
		Assert.Equal("new", Page.Text1.Text)
	End Sub

	<Fact>
	Public Sub Close_NoKeepsTheWindowOpen()
		Answer("No")
		Page.Close()
		Assert.True(Page.Visible)
		Assert.False(Page.IsDisposed)
	End Sub

	<Fact>
	Public Sub Close_YesWithASaveThatFailsSaysSoAndKeepsTheWindowAndTheText()
		' The chosen folder does not exist, so the file can't be written.
		Page.Text1.Text = "abc"
		Answer("Yes", "Yes", Path.Combine(Folder, "gone", "new.anw"), "OK")
		Page.Close()
		Assert.Equal(0, Replies.Count)
		Assert.False(Page.IsDisposed)
		Assert.Equal("abc", Page.Text1.Text)
	End Sub

	<Fact>
	Public Sub Resize_AnySizeChangeButMinimisingGoesBackToMaximised()
		' Mono reads a shown window's state back from the window manager, which may refuse to
		' maximise it; a form not yet shown keeps the state that the program set.
		Dim Hidden As New Form1
		Hidden.WindowState = FormWindowState.Normal
		Hidden.Width = 400
		Assert.Equal(FormWindowState.Maximized, Hidden.WindowState)
		Hidden.WindowState = FormWindowState.Minimized
		Hidden.Width = 500
		Assert.Equal(FormWindowState.Minimized, Hidden.WindowState)
		Hidden.Dispose()
	End Sub
End Class
