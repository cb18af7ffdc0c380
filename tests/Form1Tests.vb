Imports System.IO
Imports System.Reflection
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the real Form1 with the stand-in board from stubs/ on its bus. Each test writes its own
' readings file and answers the dialogs that it opens.
Public Class Form1Tests
	Implements IDisposable
	''' <summary>
	''' xUnit builds a new instance of this class for each test, so every test gets a fresh Form1
	''' and readings file, which Dispose removes afterwards.
	''' </summary>
	Private ReadOnly Window As New VOAC7520.Form1
	''' <summary>
	''' The board loads its readings from this file at each gpinit, so a test can rewrite it at any
	''' point before pressing GPIB init.
	''' </summary>
	Private ReadOnly ReadingsFile As String = Path.GetTempFileName()
	''' <summary>
	''' Holds the message of each dialog Answer has met, in the order the dialogs opened.
	''' </summary>
	Private ReadOnly Answered As New List(Of String)
	''' <summary>
	''' Dialogs already handled; without this list, a dialog that is still closing would be answered
	''' again on the next tick.
	''' </summary>
	Private ReadOnly Seen As New List(Of Form)
	''' <summary>
	''' This is a Windows Forms timer, so it ticks on the UI thread, and it keeps ticking while a
	''' modal dialog runs its own message loop.
	''' </summary>
	Private ReadOnly Clock As New Timer With {.Interval = 50}

	Public Sub New()
		' The meter hands these out in turn and wraps around: the fourth read gives +1.0234E+00
		' again.
		File.WriteAllLines(ReadingsFile, {"+1.0234E+00", "-2.5000E-01", "+3.3000E+00"})
		' This is set before any GPIB init, because gpinit reads the variable each time it runs.
		Environment.SetEnvironmentVariable("VOAC7520_READINGS", ReadingsFile)
		Window.Show()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Clock.Dispose()
		Window.Dispose()
		File.Delete(ReadingsFile)
		' The save dialog's file name is non-empty only in tests that went through a save.
		If Window.CommonDialog1Save.FileName <> "" Then File.Delete(Window.CommonDialog1Save.FileName)
	End Sub

	' Presses the named buttons in turn on the dialogs that open from now on and records each
	' dialog's message (Mono's message box keeps it in msgbox_text; other dialogs give their caption);
	' a dialog past the last name is closed, so none can hang a test.
	Private Sub Answer(ParamArray Buttons As String())
		' Each newly found dialog takes the next button name from this queue, in order.
		Dim Queue As New Queue(Of String)(Buttons)
		AddHandler Clock.Tick, Sub()
			Dim Dialog As Form = Nothing
			For Each Open As Form In Application.OpenForms
				' If several new dialogs appear in one tick, the last one found is handled now and
				' the others on later ticks.
				If Open IsNot Window AndAlso Open.Visible AndAlso Not Seen.Contains(Open) Then Dialog = Open
			Next
			If Dialog Is Nothing Then Exit Sub
			Seen.Add(Dialog)
			Dim Message As FieldInfo = Dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
			' A dialog without msgbox_text falls back to its caption.
			Answered.Add(If(Message Is Nothing, Dialog.Text, CStr(Message.GetValue(Dialog))))
			If Queue.Count = 0 Then
				Dialog.Close()
				Exit Sub
			End If
			Dim Name As String = Queue.Dequeue()
			For Each Child As Control In Dialog.Controls
				If TypeOf Child Is Button AndAlso Child.Text = Name Then
					CType(Child, Button).PerformClick()
					Exit For
				End If
			Next
		End Sub
		Clock.Start()
	End Sub

	Private Sub WaitFor(ByVal Done As Func(Of Boolean))
		' After 60 seconds it gives up without failing, and the assertions that follow report the
		' problem.
		Dim Limit As Date = Now.AddSeconds(60)
		Do Until Done() OrElse Now > Limit
			' DoEvents lets Form1's timer and Answer's clock both tick while the test thread
			' waits.
			Application.DoEvents()
			Threading.Thread.Sleep(5)
		Loop
	End Sub

	Private Sub StartMeasuring()
		' GPIB init must come first, because Start stays disabled until then.
		Window.ButtonGpInit.PerformClick()
		Window.ButtonStart.PerformClick()
	End Sub

	<Fact> Public Sub OpensWithTheAddressesAndOnlyGpibInitEnabled()
		Assert.Equal("1", Window.TextMyGpAddress.Text)
		Assert.Equal("9", Window.Text7520GpAddress.Text)
		Assert.True(Window.OptionDCV.Checked And Window.OptionCsvOn.Checked And Window.ButtonGpInit.Enabled)
		Assert.False(Window.ButtonSelfTest.Enabled Or Window.ButtonStart.Enabled Or Window.ButtonStop.Enabled)
	End Sub

	<Fact> Public Sub GpibInitEnablesSelfTestAndStart()
		Window.ButtonGpInit.PerformClick()
		Assert.Equal("GPIB初期化正常終了", Window.TextStatus.Text)
		Assert.True(Window.ButtonSelfTest.Enabled And Window.ButtonStart.Enabled)
		Assert.False(Window.ButtonGpInit.Enabled)
	End Sub

	<Fact> Public Sub GpibInitAtAnAddressWithNoMeterShowsTheGpclrError()
		Window.Text7520GpAddress.Text = "5"
		Window.ButtonGpInit.PerformClick()
		Assert.StartsWith("gpclr()ｴﾗｰ : ", Window.TextStatus.Text)
		Assert.False(Window.ButtonSelfTest.Enabled Or Window.ButtonStart.Enabled)
	End Sub

	<Theory, InlineData(True, "SELF TEST結果 = 【 正常 】です。"), InlineData(False, "SELF TEST結果 = 【 異常 】です。")>
	Public Sub SelfTestShowsTheMetersVerdict(ByVal HasReadings As Boolean, ByVal Verdict As String)
		' With an empty file, *TST? answers "1", which gives the abnormal verdict.
		If Not HasReadings Then File.WriteAllText(ReadingsFile, "")
		Window.ButtonGpInit.PerformClick()
		' The handler must be set before the click, because the message box is modal and
		' PerformClick returns only after it closes.
		Answer("OK")
		Window.ButtonSelfTest.PerformClick()
		Assert.Equal({Verdict}, Answered)
	End Sub

	<Fact> Public Sub StartReadsTheChosenFunctionBack()
		Window.OptionACV.Checked = True
		StartMeasuring()
		Assert.Equal("ACV", Window.TextFactor.Text)
		Assert.True(Window.Timer1.Enabled And Window.ButtonStop.Enabled)
		Assert.False(Window.ButtonStart.Enabled)
	End Sub

	<Fact> Public Sub MeasuringShowsAndCountsEachReading()
		StartMeasuring()
		' The second reading is -2.5000E-01.
		WaitFor(Function() Window.SampCount = 2)
		Assert.Equal("-2.5000E-01", Window.TextValue.Text)
		Assert.Equal("データ取込み回数：2", Window.TextStatus.Text)
	End Sub

	<Fact> Public Sub WithCsvOffReadingsAreShownButNotCountedAndStopAsksNothing()
		Window.OptionCsvOff.Checked = True
		StartMeasuring()
		WaitFor(Function() Window.TextValue.Text = "-2.5000E-01")
		Assert.Equal(0, Window.SampCount)
		' With no names, Answer closes any dialog at once but still records it, so an empty list
		' proves no dialog opened.
		Answer()
		Window.ButtonStop.PerformClick()
		Assert.Empty(Answered)
	End Sub

	<Fact> Public Sub AReadWithNoReplyStopsTheTimer()
		' With no readings, :MAIN:MEAS? XNOW sets no reply, so gpred returns TIME_OUT.
		File.WriteAllText(ReadingsFile, "")
		StartMeasuring()
		WaitFor(Function() Not Window.Timer1.Enabled)
		Assert.False(Window.Timer1.Enabled)
		Assert.StartsWith("gpred()ｴﾗｰ : ", Window.TextStatus.Text)
	End Sub

	<Fact> Public Sub StopAnsweredYesSavesTheReadingsAsCsv()
		StartMeasuring()
		' Four reads wrap past the three readings, so the fourth CSV row repeats the first value.
		WaitFor(Function() Window.SampCount = 4)
		Answer("Yes", "Save")
		Window.ButtonStop.PerformClick()
		Assert.Equal({"取込み回数,測定データ", "1,1.0234", "2,-0.25", "3,3.3", "4,1.0234"}, File.ReadAllLines(Window.CommonDialog1Save.FileName))
		Assert.True(Window.ButtonStart.Enabled)
	End Sub

	<Fact> Public Sub StopAnsweredNoOpensNoSaveDialog()
		StartMeasuring()
		Answer("No")
		Window.ButtonStop.PerformClick()
		Assert.Equal(1, Answered.Count)
		Assert.Equal("", Window.CommonDialog1Save.FileName)
	End Sub

	<Fact> Public Sub AtOneThousandReadingsItStopsAndSavesThemAll()
		StartMeasuring()
		' The interval is cut after Start so that the 1000 reads finish quickly.
		Window.Timer1.Interval = 1
		' The three dialogs are the maximum notice, the save question and the save dialog.
		Answer("OK", "Yes", "Save")
		WaitFor(Function() Window.ButtonStart.Enabled)
		Assert.Equal("データ計測MAXです。", Answered(0))
		Assert.False(Window.Timer1.Enabled)
		Dim Lines As String() = File.ReadAllLines(Window.CommonDialog1Save.FileName)
		Assert.Equal(1001, Lines.Length)
		Assert.Equal("1000,1.0234", Lines(1000))
	End Sub

	<Fact> Public Sub ExitStopsTheTimerAndClosesTheWindow()
		StartMeasuring()
		Window.Cancel.PerformClick()
		Assert.False(Window.Timer1.Enabled)
		Assert.True(Window.IsDisposed)
	End Sub
End Class
