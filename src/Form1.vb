' Runs a GPIB-connected measuring instrument from a Windows form and logs its readings. The load
' handler fills in default addresses and disables the action buttons. The init button brings up
' the bus and then enables self test and start. Start selects the measurement function and
' launches a 100 ms timer; each tick queries a reading, shows it and, when CSV logging is on,
' stores it in RxData and advances SampCount. Stopping, by the button or at 1000 samples, halts
' the timer and can save the samples to CSV. Every handler shares GpAdrsBuf, TxBuf, RxBuf and
' GpStatus, and any nonzero status is shown in TextStatus and ends the handler.
Option Strict Off
Option Explicit On
Friend Class Form1
	Inherits System.Windows.Forms.Form
	'Global variables for all procedures
	Public GpAdrsBuf As String
	''' <summary>
	''' Address of the board itself, passed to gpinit; set to 1 on load.
	''' </summary>
	Public MyGpibAdrs As Short
	'Common variables for GPIB board and device
	Public GpStatus As Short
	Public szBuf As String
	Public TxBuf As String
	Public RxBuf As String
	'CSV file save routine:
	Public SampCount As Short
	Public RcvData As Double
	''' <summary>
	''' Writes a header row, then one row per stored sample numbered from 1; with SampCount = 3 the
	''' rows are "1,v0", "2,v1" and "3,v2". Cancelling the dialog writes nothing.
	''' </summary>
	Private Sub MyFileSave()
		'ファイル名を設定
		CommonDialog1Save.FileName = "7520.csv"
		CommonDialog1Save.DefaultExt = "csv"
		CommonDialog1Save.Title = "データ保存"
		CommonDialog1Save.InitialDirectory = My.Application.Info.DirectoryPath
		CommonDialog1Save.OverwritePrompt = True
		CommonDialog1Save.Filter = "csv files(*.csv)|*.csv|All files (*.*)|*.*"
		Dim i As Integer
		Dim FilePath As String
		Dim FileBuf As String = New String(vbNullChar, 256)
		If CommonDialog1Save.ShowDialog() <> DialogResult.OK Then
			Exit Sub
		End If
		FilePath = CommonDialog1Save.FileName
		' Output mode replaces the contents of an existing file, which is why OverwritePrompt is
		' set to True above.
		FileOpen(1, FilePath, OpenMode.Output, OpenAccess.Write, OpenShare.Default)
		'ファイルへの書込
		FileBuf = "取込み回数,測定データ"
		PrintLine(1, Trim(FileBuf))
		' With SampCount = 0 the loop body never runs, so the file holds only the header row.
		For i = 0 To SampCount - 1
			FileBuf = CStr(i + 1) & "," & CStr(RxData(i))
			PrintLine(1, FileBuf)
		Next i
		FileClose(1)
	End Sub
	''' <summary>
	''' Each bus step must return status 0 before the next one runs. Only full success enables self
	''' test and start and disables this button, so initialization runs once per session.
	''' </summary>
	Private Sub ButtonGpInit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonGpInit.Click
		TextStatus.Refresh()
		TextStatus.Text = ""
		'***buffer, set GPIB address***
		GpAdrsBuf = Text7520GpAddress.Text
		'*** 初期化 ***
		GpStatus = PCIGPIBAX.gpinit(MyGpibAdrs, 0, 0)
		If GpStatus <> 0 Then
			TextStatus.Text = "gpinit()ｴﾗｰ : " & GpStatus
			Exit Sub
		End If
		'*** クリア・リモート・タイムアウト設定 ***
		PCIGPIBAX.gpcli()
		PCIGPIBAX.gpren()
		GpStatus = PCIGPIBAX.gptmout(15)
		If GpStatus <> 0 Then
			TextStatus.Text = "gptmout()ｴﾗｰ : " & GpStatus
			Exit Sub
		End If
		'*** イニシャライズ ***
		GpStatus = PCIGPIBAX.gpclr(GpAdrsBuf)
		If GpStatus <> 0 Then
			TextStatus.Text = "gpclr()ｴﾗｰ : " & GpStatus
			Exit Sub
		End If
		PCIGPIBAX.gpwait(1)
		GpStatus = PCIGPIBAX.gpllo()
		If GpStatus <> 0 Then
			TextStatus.Text = "gpllo()ｴﾗｰ : " & GpStatus
			Exit Sub
		Else
			ButtonSelfTest.Enabled = True
			ButtonStart.Enabled = True
			ButtonGpInit.Enabled = False
			TextStatus.Text = "GPIB初期化正常終了"
		End If
	End Sub
	'-----------------------------------------------------------------
	' SELF TEST ルーチン
	'-----------------------------------------------------------------
	Private Sub ButtonSelfTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonSelfTest.Click
		'文字列バッファを初期化
		TxBuf = New String(vbNullChar, 256)
		' Filling the buffer with 256 null characters makes Len(RxBuf) equal 256, the receive
		' length passed to gpred.
		RxBuf = New String(vbNullChar, 256)
		'bufferにコマンドTSTを設定
		TxBuf = "*TST?"
		'gpwrt() :Send a command/data stream to a GPIB device
		GpStatus = PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf)
		If GpStatus <> 0 Then
			TextStatus.Text = "gpwrt()ｴﾗｰ : " & GpStatus
			Exit Sub
		End If
		'gpred() :Receive a response string from a GPIB device
		GpStatus = PCIGPIBAX.gpred(GpAdrsBuf, RxBuf, Len(RxBuf))
		If GpStatus <> 0 Then
			TextStatus.Text = "gpred()ｴﾗｰ : " & GpStatus
			Exit Sub
		End If
		'buffer contains the expected "0" (success) message?
		If (Microsoft.VisualBasic.Left(RxBuf, 1) = "0") Then
			MsgBox("SELF TEST結果 = 【 正常 】です。")
		Else
			MsgBox("SELF TEST結果 = 【 異常 】です。", MsgBoxStyle.Critical)
		End If
	End Sub
	'-----------------------------------------------------------------
	' 計測開始ルーチン
	'-----------------------------------------------------------------
	' コマンドを送る
	' 1. set auto range for the selected function
	' 2. Measure
	' 3. log and display the measured value
	Private Sub ButtonStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonStart.Click
		' A value of 1 means the auto-range command is sent; the TEMP, FREQ and DIOD choices set
		' it to 0, so no range command goes out for them.
		Dim ArangFlag As Short
		TextStatus.Refresh()
		TextStatus.Text = ""
		SampCount = 0
		TxBuf = New String(vbNullChar, 256)
		RxBuf = New String(vbNullChar, 256)
		'set DFMT
		TxBuf = "DFMT 1"
		GpStatus = PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf)
		If GpStatus <> 0 Then
			TextStatus.Text = "gpwrt()ｴﾗｰ : " & GpStatus
			Exit Sub
		End If
		ArangFlag = 1
		TxBuf = New String(vbNullChar, 256)
		'set FUNCTION
		Select Case True
			Case OptionDCV.Checked
				TxBuf = "MAIN:FUNC DCV"
			Case OptionACV.Checked
				TxBuf = "MAIN:FUNC ACV"
			Case OptionOHM.Checked
				TxBuf = "MAIN:FUNC OHM"
			Case OptionDCA.Checked
				TxBuf = "MAIN:FUNC DCA"
			Case OptionACA.Checked
				TxBuf = "MAIN:FUNC ACA"
			Case OptionTEMP.Checked
				TxBuf = "MAIN:FUNC TEMP"
				ArangFlag = 0
			Case OptionBCH.Checked
				TxBuf = "MAIN:FUNC BCH"
			Case OptionFREQ.Checked
				TxBuf = "MAIN:FUNC FREQ"
				ArangFlag = 0
			Case OptionDAV.Checked
				TxBuf = "MAIN:FUNC DAV"
			Case OptionDAA.Checked
				TxBuf = "MAIN:FUNC DAA"
			Case OptionLOHM.Checked
				TxBuf = "MAIN:FUNC LOHM"
			Case OptionDIOD.Checked
				TxBuf = "MAIN:FUNC DIOD"
				ArangFlag = 0
		End Select
		GpStatus = PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf)
		If GpStatus <> 0 Then
			TextStatus.Text = "gpwrt()ｴﾗｰ : " & GpStatus
			Exit Sub
		End If
		'set auto ranging for selected function
		TxBuf = New String(vbNullChar, 256)
		If ArangFlag = 1 Then
			TxBuf = "MAIN:RANG:AUTO 1"
			GpStatus = PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf)
			If GpStatus <> 0 Then
				TextStatus.Text = "gpwrt()ｴﾗｰ : " & GpStatus
				Exit Sub
			End If
		End If
		'get the function parameter
		TxBuf = New String(vbNullChar, 256)
		TxBuf = "MAIN:FUNC?"
		GpStatus = PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf)
		If GpStatus <> 0 Then
			TextStatus.Text = "gpwrt()ｴﾗｰ : " & GpStatus
			Exit Sub
		End If
		GpStatus = PCIGPIBAX.gpred(GpAdrsBuf, RxBuf, Len(RxBuf))
		If GpStatus <> 0 Then
			TextStatus.Text = "gpred()ｴﾗｰ : " & GpStatus
			Exit Sub
		End If
		' The instrument's reply to the function query is shown as confirmation of the function it
		' actually set.
		TextFactor.Text = RxBuf
		'measuring and logging processing
		TxBuf = New String(vbNullChar, 256)
		ButtonStart.Enabled = False
		ButtonStop.Enabled = True
		' Every tick blocks on a write and a read, so the real sampling rate also depends on how
		' fast the instrument replies.
		Timer1.Interval = 100
		Timer1.Start()
	End Sub
	'-----------------------------------------------------------------
	' 計測中止ルーチン
	'-----------------------------------------------------------------
	Private Sub ButtonStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ButtonStop.Click
		Dim Message As Short
		' Stopping the timer leaves RxData and SampCount intact, so the save below writes all
		' samples collected so far.
		Timer1.Enabled = False
		ButtonStart.Enabled = True
		ButtonStop.Enabled = False
		' Saving is offered only when CSV logging is selected.
		Select Case True
			Case OptionCsvOn.Checked
				Message = MsgBox("データ測定を終了しました。" & vbCrLf & "測定データをCSV形式で保存しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
				If Message = MsgBoxResult.Yes Then
					MyFileSave()
				End If
		End Select
	End Sub
	'-----------------------------------------------------------------
	' EXITルーチン
	'-----------------------------------------------------------------
	Private Sub Cancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cancel.Click
		Timer1.Enabled = False
		'close GPIB devices on this board
		GpStatus = PCIGPIBAX.gplcl("")
		Me.Close()
	End Sub
	'-----------------------------------------------------------------
	' Form LOAD ルーチン
	'-----------------------------------------------------------------
	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'*** 7520 address is "9"
		GpAdrsBuf = 9
		Text7520GpAddress.Text = GpAdrsBuf
		'*** Board address is 1
		MyGpibAdrs = 1
		TextMyGpAddress.Text = MyGpibAdrs
		'*** Disable buttons ***
		ButtonSelfTest.Enabled = False
		ButtonStart.Enabled = False
		ButtonStop.Enabled = False
		'Initialize the status box
		TextFactor.Text = ""
		TextValue.Text = ""
		TextStatus.Text = ""
		OptionDCV.Checked = True
		OptionCsvOn.Checked = True
	End Sub
	'-----------------------------------------------------------------
	' タイマールーチン（計測データ）
	'-----------------------------------------------------------------
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		' Each sample done wait for the VOAC7520 to measure
		' and get the last measured value.

		If SampCount < 1000 Then
			' put command into buffer
			TxBuf = New String(vbNullChar, 256)
			RxBuf = New String(vbNullChar, 256)
			TxBuf = ":MAIN:MEAS? XNOW"
			GpStatus = PCIGPIBAX.gpwrt(GpAdrsBuf, TxBuf)
			If GpStatus <> 0 Then
				' Disabling the timer keeps a failed exchange from repeating on every tick; the
				' Start and Stop buttons keep their current states.
				Timer1.Enabled = False
				TextStatus.Text = "gpwrt()ｴﾗｰ : " & GpStatus
				Exit Sub
			End If
			GpStatus = PCIGPIBAX.gpred(GpAdrsBuf, RxBuf, Len(RxBuf))
			If GpStatus <> 0 Then
				Timer1.Enabled = False
				TextStatus.Text = "gpred()ｴﾗｰ : " & GpStatus
				Exit Sub
			End If
			TextValue.Text = RxBuf
			' With CSV logging off, readings are only displayed and SampCount stays 0, so the cap
			' is never reached and sampling continues until Stop is pressed.
			Select Case True
				Case OptionCsvOn.Checked
					' Val parses the leading numeric part of the reply; a reply that does not
					' start with a number gives 0.
					RcvData = Val(RxBuf)
					RxData(SampCount) = RcvData
					SampCount = SampCount + 1
					TextStatus.Text = "データ取込み回数：" & SampCount
			End Select
		Else
			Timer1.Enabled = False
			MsgBox("データ計測MAXです。")
			ButtonStop_Click(ButtonStop, New System.EventArgs())
		End If
	End Sub
End Class
