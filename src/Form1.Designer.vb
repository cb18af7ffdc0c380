<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form1
	Inherits System.Windows.Forms.Form
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents OptionDAV As System.Windows.Forms.RadioButton
	Public WithEvents OptionFREQ As System.Windows.Forms.RadioButton
	Public WithEvents OptionBCH As System.Windows.Forms.RadioButton
	Public WithEvents OptionTEMP As System.Windows.Forms.RadioButton
	Public WithEvents OptionACA As System.Windows.Forms.RadioButton
	Public WithEvents OptionDCA As System.Windows.Forms.RadioButton
	Public WithEvents OptionOHM As System.Windows.Forms.RadioButton
	Public WithEvents OptionACV As System.Windows.Forms.RadioButton
	Public WithEvents OptionDCV As System.Windows.Forms.RadioButton
	Public WithEvents OptionDAA As System.Windows.Forms.RadioButton
	Public WithEvents OptionDIOD As System.Windows.Forms.RadioButton
	Public WithEvents OptionLOHM As System.Windows.Forms.RadioButton
	Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents Cancel As System.Windows.Forms.Button
	Public WithEvents TextStatus As System.Windows.Forms.TextBox
	Public WithEvents TextValue As System.Windows.Forms.TextBox
	Public WithEvents TextFactor As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents ButtonStop As System.Windows.Forms.Button
	Public WithEvents ButtonStart As System.Windows.Forms.Button
	Public WithEvents ButtonSelfTest As System.Windows.Forms.Button
	Public WithEvents ButtonGpInit As System.Windows.Forms.Button
	Public WithEvents TextMyGpAddress As System.Windows.Forms.TextBox
	Public WithEvents Text7520GpAddress As System.Windows.Forms.TextBox
	Public WithEvents OptionCsvOff As System.Windows.Forms.RadioButton
	Public WithEvents OptionCsvOn As System.Windows.Forms.RadioButton
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.OptionDAV = New System.Windows.Forms.RadioButton
		Me.OptionFREQ = New System.Windows.Forms.RadioButton
		Me.OptionBCH = New System.Windows.Forms.RadioButton
		Me.OptionTEMP = New System.Windows.Forms.RadioButton
		Me.OptionACA = New System.Windows.Forms.RadioButton
		Me.OptionDCA = New System.Windows.Forms.RadioButton
		Me.OptionOHM = New System.Windows.Forms.RadioButton
		Me.OptionACV = New System.Windows.Forms.RadioButton
		Me.OptionDCV = New System.Windows.Forms.RadioButton
		Me.OptionDAA = New System.Windows.Forms.RadioButton
		Me.OptionDIOD = New System.Windows.Forms.RadioButton
		Me.OptionLOHM = New System.Windows.Forms.RadioButton
		Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Cancel = New System.Windows.Forms.Button
		Me.TextStatus = New System.Windows.Forms.TextBox
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.TextValue = New System.Windows.Forms.TextBox
		Me.TextFactor = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.ButtonStop = New System.Windows.Forms.Button
		Me.ButtonStart = New System.Windows.Forms.Button
		Me.ButtonSelfTest = New System.Windows.Forms.Button
		Me.ButtonGpInit = New System.Windows.Forms.Button
		Me.TextMyGpAddress = New System.Windows.Forms.TextBox
		Me.Text7520GpAddress = New System.Windows.Forms.TextBox
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.OptionCsvOff = New System.Windows.Forms.RadioButton
		Me.OptionCsvOn = New System.Windows.Forms.RadioButton
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
		Me.Frame3.SuspendLayout()
		Me.Frame4.SuspendLayout()
		CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'OptionDAV
		'
		Me.OptionDAV.BackColor = System.Drawing.SystemColors.Control
		Me.OptionDAV.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionDAV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionDAV.Location = New System.Drawing.Point(40, 224)
		Me.OptionDAV.Name = "OptionDAV"
		Me.OptionDAV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionDAV.Size = New System.Drawing.Size(137, 17)
		Me.OptionDAV.TabIndex = 30
		Me.OptionDAV.TabStop = True
		Me.OptionDAV.Text = "(直流+交流)電圧測定"
		Me.OptionDAV.UseVisualStyleBackColor = False
		'
		'OptionFREQ
		'
		Me.OptionFREQ.BackColor = System.Drawing.SystemColors.Control
		Me.OptionFREQ.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionFREQ.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionFREQ.Location = New System.Drawing.Point(40, 208)
		Me.OptionFREQ.Name = "OptionFREQ"
		Me.OptionFREQ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionFREQ.Size = New System.Drawing.Size(121, 17)
		Me.OptionFREQ.TabIndex = 29
		Me.OptionFREQ.TabStop = True
		Me.OptionFREQ.Text = "周波数測定"
		Me.OptionFREQ.UseVisualStyleBackColor = False
		'
		'OptionBCH
		'
		Me.OptionBCH.BackColor = System.Drawing.SystemColors.Control
		Me.OptionBCH.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionBCH.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionBCH.Location = New System.Drawing.Point(40, 192)
		Me.OptionBCH.Name = "OptionBCH"
		Me.OptionBCH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionBCH.Size = New System.Drawing.Size(129, 17)
		Me.OptionBCH.TabIndex = 28
		Me.OptionBCH.TabStop = True
		Me.OptionBCH.Text = "CH-B直流電圧測定"
		Me.OptionBCH.UseVisualStyleBackColor = False
		'
		'OptionTEMP
		'
		Me.OptionTEMP.BackColor = System.Drawing.SystemColors.Control
		Me.OptionTEMP.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionTEMP.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionTEMP.Location = New System.Drawing.Point(40, 176)
		Me.OptionTEMP.Name = "OptionTEMP"
		Me.OptionTEMP.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionTEMP.Size = New System.Drawing.Size(121, 17)
		Me.OptionTEMP.TabIndex = 27
		Me.OptionTEMP.TabStop = True
		Me.OptionTEMP.Text = "温度測定"
		Me.OptionTEMP.UseVisualStyleBackColor = False
		'
		'OptionACA
		'
		Me.OptionACA.BackColor = System.Drawing.SystemColors.Control
		Me.OptionACA.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionACA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionACA.Location = New System.Drawing.Point(40, 160)
		Me.OptionACA.Name = "OptionACA"
		Me.OptionACA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionACA.Size = New System.Drawing.Size(121, 17)
		Me.OptionACA.TabIndex = 26
		Me.OptionACA.TabStop = True
		Me.OptionACA.Text = "交流電流測定"
		Me.OptionACA.UseVisualStyleBackColor = False
		'
		'OptionDCA
		'
		Me.OptionDCA.BackColor = System.Drawing.SystemColors.Control
		Me.OptionDCA.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionDCA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionDCA.Location = New System.Drawing.Point(40, 144)
		Me.OptionDCA.Name = "OptionDCA"
		Me.OptionDCA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionDCA.Size = New System.Drawing.Size(121, 17)
		Me.OptionDCA.TabIndex = 25
		Me.OptionDCA.TabStop = True
		Me.OptionDCA.Text = "直流電流測定"
		Me.OptionDCA.UseVisualStyleBackColor = False
		'
		'OptionOHM
		'
		Me.OptionOHM.BackColor = System.Drawing.SystemColors.Control
		Me.OptionOHM.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionOHM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionOHM.Location = New System.Drawing.Point(40, 128)
		Me.OptionOHM.Name = "OptionOHM"
		Me.OptionOHM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionOHM.Size = New System.Drawing.Size(121, 17)
		Me.OptionOHM.TabIndex = 24
		Me.OptionOHM.TabStop = True
		Me.OptionOHM.Text = "2端子抵抗測定"
		Me.OptionOHM.UseVisualStyleBackColor = False
		'
		'OptionACV
		'
		Me.OptionACV.BackColor = System.Drawing.SystemColors.Control
		Me.OptionACV.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionACV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionACV.Location = New System.Drawing.Point(40, 112)
		Me.OptionACV.Name = "OptionACV"
		Me.OptionACV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionACV.Size = New System.Drawing.Size(121, 17)
		Me.OptionACV.TabIndex = 23
		Me.OptionACV.TabStop = True
		Me.OptionACV.Text = "交流電圧測定"
		Me.OptionACV.UseVisualStyleBackColor = False
		'
		'OptionDCV
		'
		Me.OptionDCV.BackColor = System.Drawing.SystemColors.Control
		Me.OptionDCV.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionDCV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionDCV.Location = New System.Drawing.Point(40, 96)
		Me.OptionDCV.Name = "OptionDCV"
		Me.OptionDCV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionDCV.Size = New System.Drawing.Size(121, 17)
		Me.OptionDCV.TabIndex = 22
		Me.OptionDCV.TabStop = True
		Me.OptionDCV.Text = "直流電圧測定"
		Me.OptionDCV.UseVisualStyleBackColor = False
		'
		'OptionDAA
		'
		Me.OptionDAA.BackColor = System.Drawing.SystemColors.Control
		Me.OptionDAA.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionDAA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionDAA.Location = New System.Drawing.Point(40, 240)
		Me.OptionDAA.Name = "OptionDAA"
		Me.OptionDAA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionDAA.Size = New System.Drawing.Size(137, 17)
		Me.OptionDAA.TabIndex = 6
		Me.OptionDAA.TabStop = True
		Me.OptionDAA.Text = "(直流+交流)電流測定"
		Me.OptionDAA.UseVisualStyleBackColor = False
		'
		'OptionDIOD
		'
		Me.OptionDIOD.BackColor = System.Drawing.SystemColors.Control
		Me.OptionDIOD.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionDIOD.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionDIOD.Location = New System.Drawing.Point(40, 272)
		Me.OptionDIOD.Name = "OptionDIOD"
		Me.OptionDIOD.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionDIOD.Size = New System.Drawing.Size(137, 17)
		Me.OptionDIOD.TabIndex = 8
		Me.OptionDIOD.TabStop = True
		Me.OptionDIOD.Text = "ダイオード測定"
		Me.OptionDIOD.UseVisualStyleBackColor = False
		'
		'OptionLOHM
		'
		Me.OptionLOHM.BackColor = System.Drawing.SystemColors.Control
		Me.OptionLOHM.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionLOHM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionLOHM.Location = New System.Drawing.Point(40, 256)
		Me.OptionLOHM.Name = "OptionLOHM"
		Me.OptionLOHM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionLOHM.Size = New System.Drawing.Size(137, 17)
		Me.OptionLOHM.TabIndex = 7
		Me.OptionLOHM.TabStop = True
		Me.OptionLOHM.Text = "ローパワー抵抗測定"
		Me.OptionLOHM.UseVisualStyleBackColor = False
		'
		'Timer1
		'
		Me.Timer1.Interval = 1
		'
		'Cancel
		'
		Me.Cancel.BackColor = System.Drawing.SystemColors.Control
		Me.Cancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cancel.Location = New System.Drawing.Point(232, 424)
		Me.Cancel.Name = "Cancel"
		Me.Cancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cancel.Size = New System.Drawing.Size(81, 25)
		Me.Cancel.TabIndex = 18
		Me.Cancel.Text = "終了"
		Me.Cancel.UseVisualStyleBackColor = False
		'
		'TextStatus
		'
		Me.TextStatus.AcceptsReturn = True
		Me.TextStatus.BackColor = System.Drawing.SystemColors.InactiveBorder
		Me.TextStatus.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextStatus.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextStatus.Location = New System.Drawing.Point(24, 424)
		Me.TextStatus.MaxLength = 0
		Me.TextStatus.Name = "TextStatus"
		Me.TextStatus.ReadOnly = True
		Me.TextStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextStatus.Size = New System.Drawing.Size(201, 19)
		Me.TextStatus.TabIndex = 17
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.TextValue)
		Me.Frame3.Controls.Add(Me.TextFactor)
		Me.Frame3.Controls.Add(Me.Label5)
		Me.Frame3.Controls.Add(Me.Label3)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(24, 312)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(289, 105)
		Me.Frame3.TabIndex = 12
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "測定結果"
		'
		'TextValue
		'
		Me.TextValue.AcceptsReturn = True
		Me.TextValue.BackColor = System.Drawing.SystemColors.InactiveBorder
		Me.TextValue.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextValue.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextValue.Location = New System.Drawing.Point(72, 64)
		Me.TextValue.MaxLength = 0
		Me.TextValue.Name = "TextValue"
		Me.TextValue.ReadOnly = True
		Me.TextValue.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextValue.Size = New System.Drawing.Size(201, 19)
		Me.TextValue.TabIndex = 16
		Me.TextValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TextFactor
		'
		Me.TextFactor.AcceptsReturn = True
		Me.TextFactor.BackColor = System.Drawing.SystemColors.InactiveBorder
		Me.TextFactor.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextFactor.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextFactor.Location = New System.Drawing.Point(72, 32)
		Me.TextFactor.MaxLength = 0
		Me.TextFactor.Name = "TextFactor"
		Me.TextFactor.ReadOnly = True
		Me.TextFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextFactor.Size = New System.Drawing.Size(201, 19)
		Me.TextFactor.TabIndex = 14
		Me.TextFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(6, 64)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(60, 17)
		Me.Label5.TabIndex = 15
		Me.Label5.Text = "計測値："
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(3, 33)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(63, 17)
		Me.Label3.TabIndex = 13
		Me.Label3.Text = "測定要素："
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'ButtonStop
		'
		Me.ButtonStop.BackColor = System.Drawing.SystemColors.Control
		Me.ButtonStop.Cursor = System.Windows.Forms.Cursors.Default
		Me.ButtonStop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ButtonStop.Location = New System.Drawing.Point(192, 256)
		Me.ButtonStop.Name = "ButtonStop"
		Me.ButtonStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ButtonStop.Size = New System.Drawing.Size(121, 41)
		Me.ButtonStop.TabIndex = 11
		Me.ButtonStop.Text = "計測中止"
		Me.ButtonStop.UseVisualStyleBackColor = False
		'
		'ButtonStart
		'
		Me.ButtonStart.BackColor = System.Drawing.SystemColors.Control
		Me.ButtonStart.Cursor = System.Windows.Forms.Cursors.Default
		Me.ButtonStart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ButtonStart.Location = New System.Drawing.Point(192, 208)
		Me.ButtonStart.Name = "ButtonStart"
		Me.ButtonStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ButtonStart.Size = New System.Drawing.Size(121, 41)
		Me.ButtonStart.TabIndex = 10
		Me.ButtonStart.Text = "計測開始"
		Me.ButtonStart.UseVisualStyleBackColor = False
		'
		'ButtonSelfTest
		'
		Me.ButtonSelfTest.BackColor = System.Drawing.SystemColors.Control
		Me.ButtonSelfTest.Cursor = System.Windows.Forms.Cursors.Default
		Me.ButtonSelfTest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ButtonSelfTest.Location = New System.Drawing.Point(192, 80)
		Me.ButtonSelfTest.Name = "ButtonSelfTest"
		Me.ButtonSelfTest.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ButtonSelfTest.Size = New System.Drawing.Size(121, 49)
		Me.ButtonSelfTest.TabIndex = 9
		Me.ButtonSelfTest.Text = "SELF TEST"
		Me.ButtonSelfTest.UseVisualStyleBackColor = False
		'
		'ButtonGpInit
		'
		Me.ButtonGpInit.BackColor = System.Drawing.SystemColors.Control
		Me.ButtonGpInit.Cursor = System.Windows.Forms.Cursors.Default
		Me.ButtonGpInit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ButtonGpInit.Location = New System.Drawing.Point(192, 16)
		Me.ButtonGpInit.Name = "ButtonGpInit"
		Me.ButtonGpInit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ButtonGpInit.Size = New System.Drawing.Size(121, 49)
		Me.ButtonGpInit.TabIndex = 5
		Me.ButtonGpInit.Text = "GPIB 初期化"
		Me.ButtonGpInit.UseVisualStyleBackColor = False
		'
		'TextMyGpAddress
		'
		Me.TextMyGpAddress.AcceptsReturn = True
		Me.TextMyGpAddress.BackColor = System.Drawing.SystemColors.ActiveBorder
		Me.TextMyGpAddress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextMyGpAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextMyGpAddress.Location = New System.Drawing.Point(136, 16)
		Me.TextMyGpAddress.MaxLength = 0
		Me.TextMyGpAddress.Name = "TextMyGpAddress"
		Me.TextMyGpAddress.ReadOnly = True
		Me.TextMyGpAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextMyGpAddress.Size = New System.Drawing.Size(25, 19)
		Me.TextMyGpAddress.TabIndex = 4
		Me.TextMyGpAddress.Text = "Text2"
		Me.TextMyGpAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Text7520GpAddress
		'
		Me.Text7520GpAddress.AcceptsReturn = True
		Me.Text7520GpAddress.BackColor = System.Drawing.SystemColors.Window
		Me.Text7520GpAddress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Text7520GpAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Text7520GpAddress.Location = New System.Drawing.Point(136, 40)
		Me.Text7520GpAddress.MaxLength = 0
		Me.Text7520GpAddress.Name = "Text7520GpAddress"
		Me.Text7520GpAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text7520GpAddress.Size = New System.Drawing.Size(25, 19)
		Me.Text7520GpAddress.TabIndex = 3
		Me.Text7520GpAddress.Text = "Text1"
		Me.Text7520GpAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.OptionCsvOff)
		Me.Frame4.Controls.Add(Me.OptionCsvOn)
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(192, 136)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(121, 65)
		Me.Frame4.TabIndex = 19
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "CSV保存設定"
		'
		'OptionCsvOff
		'
		Me.OptionCsvOff.BackColor = System.Drawing.SystemColors.Control
		Me.OptionCsvOff.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionCsvOff.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionCsvOff.Location = New System.Drawing.Point(8, 40)
		Me.OptionCsvOff.Name = "OptionCsvOff"
		Me.OptionCsvOff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionCsvOff.Size = New System.Drawing.Size(105, 17)
		Me.OptionCsvOff.TabIndex = 21
		Me.OptionCsvOff.TabStop = True
		Me.OptionCsvOff.Text = "CSV保存しない"
		Me.OptionCsvOff.UseVisualStyleBackColor = False
		'
		'OptionCsvOn
		'
		Me.OptionCsvOn.BackColor = System.Drawing.SystemColors.Control
		Me.OptionCsvOn.Cursor = System.Windows.Forms.Cursors.Default
		Me.OptionCsvOn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OptionCsvOn.Location = New System.Drawing.Point(8, 16)
		Me.OptionCsvOn.Name = "OptionCsvOn"
		Me.OptionCsvOn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OptionCsvOn.Size = New System.Drawing.Size(105, 17)
		Me.OptionCsvOn.TabIndex = 20
		Me.OptionCsvOn.TabStop = True
		Me.OptionCsvOn.Text = "CSV保存する"
		Me.OptionCsvOn.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(24, 72)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(161, 225)
		Me.Frame1.TabIndex = 31
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Function設定"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(24, 24)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(105, 17)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "PCI-GPIB ｱﾄﾞﾚｽ"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(32, 48)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(97, 17)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "VOAC7520 ｱﾄﾞﾚｽ"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		'
		'PCIGPIBAX
		'
		Me.PCIGPIBAX.Enabled = True
		Me.PCIGPIBAX.Location = New System.Drawing.Point(167, 17)
		Me.PCIGPIBAX.Name = "PCIGPIBAX"
		Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
		Me.PCIGPIBAX.Size = New System.Drawing.Size(27, 24)
		Me.PCIGPIBAX.TabIndex = 32
		'
		'Form1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(335, 454)
		Me.Controls.Add(Me.PCIGPIBAX)
		Me.Controls.Add(Me.OptionDAV)
		Me.Controls.Add(Me.OptionFREQ)
		Me.Controls.Add(Me.OptionBCH)
		Me.Controls.Add(Me.OptionTEMP)
		Me.Controls.Add(Me.OptionACA)
		Me.Controls.Add(Me.OptionDCA)
		Me.Controls.Add(Me.OptionOHM)
		Me.Controls.Add(Me.OptionACV)
		Me.Controls.Add(Me.OptionDCV)
		Me.Controls.Add(Me.OptionDAA)
		Me.Controls.Add(Me.OptionDIOD)
		Me.Controls.Add(Me.OptionLOHM)
		Me.Controls.Add(Me.Cancel)
		Me.Controls.Add(Me.TextStatus)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.ButtonStop)
		Me.Controls.Add(Me.ButtonStart)
		Me.Controls.Add(Me.ButtonSelfTest)
		Me.Controls.Add(Me.ButtonGpInit)
		Me.Controls.Add(Me.TextMyGpAddress)
		Me.Controls.Add(Me.Text7520GpAddress)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "Form1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "VOAC7520 SAMPLE"
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
End Class
