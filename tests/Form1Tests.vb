Imports System.IO
Imports System.Reflection
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the real Form1 with the stand-in board from stubs/ on its bus. Each test writes its own
' readings file and answers the dialogs that it opens.
Public Class Form1Tests
	Implements IDisposable
	Private ReadOnly Form As New VOAC7520.Form1
	Private ReadOnly ReadingsFile As String = Path.GetTempFileName()
	Private ReadOnly Answered As New List(Of String)
	Private ReadOnly Seen As New List(Of Form)
	Private ReadOnly Clock As New Timer With {.Interval = 50}

	Public Sub New()
		File.WriteAllLines(ReadingsFile, {"+1.0234E+00", "-2.5000E-01", "+3.3000E+00"})
		Environment.SetEnvironmentVariable("VOAC7520_READINGS", ReadingsFile)
		Form.Show()
	End Sub

	Public Sub Dispose() Implements IDisposable.Dispose
		Clock.Dispose()
		Form.Dispose()
		File.Delete(ReadingsFile)
		If Form.CommonDialog1Save.FileName <> "" Then File.Delete(Form.CommonDialog1Save.FileName)
	End Sub

	' Presses the named buttons in turn on the dialogs that open from now on and records each
	' dialog's message (its caption where it has none); a dialog past the last name is closed.
	Private Sub Answer(ParamArray Buttons As String())
		Dim Queue As New Queue(Of String)(Buttons)
		AddHandler Clock.Tick, Sub()
			Dim Dialog As Form = Nothing
			For Each Open As Form In Application.OpenForms
				If Open IsNot Form AndAlso Open.Visible AndAlso Not Seen.Contains(Open) Then Dialog = Open
			Next
			If Dialog Is Nothing Then Exit Sub
			Seen.Add(Dialog)
			Dim Message As FieldInfo = Dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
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
		Dim Limit As Date = Now.AddSeconds(60)
		Do Until Done() OrElse Now > Limit
			Application.DoEvents()
			Threading.Thread.Sleep(5)
		Loop
	End Sub

	Private Sub StartMeasuring()
		Form.ButtonGpInit.PerformClick()
		Form.ButtonStart.PerformClick()
	End Sub

	<Fact> Public Sub OpensWithTheAddressesAndOnlyGpibInitEnabled()
		Assert.Equal("1", Form.TextMyGpAddress.Text)
		Assert.Equal("9", Form.Text7520GpAddress.Text)
		Assert.True(Form.OptionDCV.Checked And Form.OptionCsvOn.Checked And Form.ButtonGpInit.Enabled)
		Assert.False(Form.ButtonSelfTest.Enabled Or Form.ButtonStart.Enabled Or Form.ButtonStop.Enabled)
	End Sub

	<Fact> Public Sub GpibInitEnablesSelfTestAndStart()
		Form.ButtonGpInit.PerformClick()
		Assert.Equal("GPIB初期化正常終了", Form.TextStatus.Text)
		Assert.True(Form.ButtonSelfTest.Enabled And Form.ButtonStart.Enabled)
		Assert.False(Form.ButtonGpInit.Enabled)
	End Sub

	<Fact> Public Sub GpibInitAtAnAddressWithNoMeterShowsTheGpclrError()
		Form.Text7520GpAddress.Text = "5"
		Form.ButtonGpInit.PerformClick()
		Assert.StartsWith("gpclr()ｴﾗｰ : ", Form.TextStatus.Text)
		Assert.False(Form.ButtonSelfTest.Enabled Or Form.ButtonStart.Enabled)
	End Sub

	<Theory, InlineData(True, "SELF TEST結果 = 【 正常 】です。"), InlineData(False, "SELF TEST結果 = 【 異常 】です。")>
	Public Sub SelfTestShowsTheMetersVerdict(ByVal HasReadings As Boolean, ByVal Verdict As String)
		If Not HasReadings Then File.WriteAllText(ReadingsFile, "")
		Form.ButtonGpInit.PerformClick()
		Answer("OK")
		Form.ButtonSelfTest.PerformClick()
		Assert.Equal({Verdict}, Answered)
	End Sub

	<Fact> Public Sub StartReadsTheChosenFunctionBack()
		Form.OptionACV.Checked = True
		StartMeasuring()
		Assert.Equal("ACV", Form.TextFactor.Text)
		Assert.True(Form.Timer1.Enabled And Form.ButtonStop.Enabled)
		Assert.False(Form.ButtonStart.Enabled)
	End Sub

	<Fact> Public Sub MeasuringShowsAndCountsEachReading()
		StartMeasuring()
		WaitFor(Function() Form.SampCount = 2)
		Assert.Equal("-2.5000E-01", Form.TextValue.Text)
		Assert.Equal("データ取込み回数：2", Form.TextStatus.Text)
	End Sub

	<Fact> Public Sub WithCsvOffReadingsAreShownButNotCountedAndStopAsksNothing()
		Form.OptionCsvOff.Checked = True
		StartMeasuring()
		WaitFor(Function() Form.TextValue.Text = "-2.5000E-01")
		Assert.Equal(0, Form.SampCount)
		Answer()
		Form.ButtonStop.PerformClick()
		Assert.Empty(Answered)
	End Sub

	<Fact> Public Sub AReadWithNoReplyStopsTheTimer()
		File.WriteAllText(ReadingsFile, "")
		StartMeasuring()
		WaitFor(Function() Not Form.Timer1.Enabled)
		Assert.False(Form.Timer1.Enabled)
		Assert.StartsWith("gpred()ｴﾗｰ : ", Form.TextStatus.Text)
	End Sub

	<Fact> Public Sub StopAnsweredYesSavesTheReadingsAsCsv()
		StartMeasuring()
		WaitFor(Function() Form.SampCount = 4)
		Answer("Yes", "Save")
		Form.ButtonStop.PerformClick()
		Assert.Equal({"取込み回数,測定データ", "1,1.0234", "2,-0.25", "3,3.3", "4,1.0234"}, File.ReadAllLines(Form.CommonDialog1Save.FileName))
		Assert.True(Form.ButtonStart.Enabled)
	End Sub

	<Fact> Public Sub StopAnsweredNoOpensNoSaveDialog()
		StartMeasuring()
		Answer("No")
		Form.ButtonStop.PerformClick()
		Assert.Equal(1, Answered.Count)
		Assert.Equal("", Form.CommonDialog1Save.FileName)
	End Sub

	<Fact> Public Sub AtOneThousandReadingsItStopsAndSavesThemAll()
		StartMeasuring()
		Form.Timer1.Interval = 1
		Answer("OK", "Yes", "Save")
		WaitFor(Function() Form.ButtonStart.Enabled)
		Assert.Equal("データ計測MAXです。", Answered(0))
		Assert.False(Form.Timer1.Enabled)
		Dim Lines As String() = File.ReadAllLines(Form.CommonDialog1Save.FileName)
		Assert.Equal(1001, Lines.Length)
		Assert.Equal("1000,1.0234", Lines(1000))
	End Sub

	<Fact> Public Sub ExitStopsTheTimerAndClosesTheWindow()
		StartMeasuring()
		Form.Cancel.PerformClick()
		Assert.False(Form.Timer1.Enabled)
		Assert.True(Form.IsDisposed)
	End Sub
End Class
