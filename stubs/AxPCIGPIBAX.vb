' Stand-in for the PCI-GPIB board's ActiveX control and the VOAC7520 on its bus: neither the board
' nor the meter exists here. It holds only the members that Form1 calls. One simulated VOAC7520
' listens at GPIB address 9; its readings come from the file named by VOAC7520_READINGS, one a line.
Option Strict Off
Option Explicit On
Namespace AxPCIGPIBAXLib
	Public Class AxPCIGPIBAX
		Inherits System.Windows.Forms.Control
		Implements System.ComponentModel.ISupportInitialize
		Private Const METER_ADDRESS As Integer = 9
		Private Const NO_LISTENER As Short = 2
		Private Const TIME_OUT As Short = 4
		Private Readings As New System.Collections.Generic.List(Of String)
		Private NextReading As Integer
		Private MeterFunction As String = "DCV"
		Private Reply As String
		Public Property OcxState As System.Windows.Forms.AxHost.State
		Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
		End Sub
		Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
		End Sub
		' The meter reads its readings file again at each initialise.
		Public Function gpinit(ByVal BoardAddress As Short, ByVal Param1 As Short, ByVal Param2 As Short) As Short
			Readings.Clear()
			NextReading = 0
			Reply = Nothing
			Dim FilePath As String = Environment.GetEnvironmentVariable("VOAC7520_READINGS")
			If FilePath <> "" AndAlso System.IO.File.Exists(FilePath) Then
				For Each Line As String In System.IO.File.ReadAllLines(FilePath)
					If Line.Trim() <> "" Then Readings.Add(Line.Trim())
				Next
			End If
			Return 0
		End Function
		Public Function gpcli() As Short
			Return 0
		End Function
		Public Function gpren() As Short
			Return 0
		End Function
		Public Function gptmout(ByVal Timeout As Short) As Short
			Return 0
		End Function
		Public Function gpwait(ByVal Period As Short) As Short
			Return 0
		End Function
		Public Function gpllo() As Short
			Return 0
		End Function
		Public Function gplcl(ByVal Address As String) As Short
			Return 0
		End Function
		Public Function gpclr(ByVal Address As String) As Short
			If Not Listens(Address) Then Return NO_LISTENER
			Reply = Nothing
			Return 0
		End Function
		Public Function gpwrt(ByVal Address As String, ByVal Command As String) As Short
			If Not Listens(Address) Then Return NO_LISTENER
			Command = Command.Trim()
			If Command.StartsWith("MAIN:FUNC ") Then
				MeterFunction = Command.Substring(10).Trim()
			ElseIf Command = "MAIN:FUNC?" Then
				Reply = MeterFunction
			ElseIf Command = ":MAIN:MEAS? XNOW" Then
				If Readings.Count > 0 Then
					Reply = Readings(NextReading)
					NextReading = (NextReading + 1) Mod Readings.Count
				End If
			ElseIf Command = "*TST?" Then
				Reply = If(Readings.Count > 0, "0", "1")
			End If
			Return 0
		End Function
		' Hands back the pending reply, cut to Length, and clears it; with none pending it times out at once.
		Public Function gpred(ByVal Address As String, ByRef Buffer As String, ByVal Length As Integer) As Short
			If Not Listens(Address) Then Return NO_LISTENER
			If Reply Is Nothing Then Return TIME_OUT
			Buffer = Microsoft.VisualBasic.Left(Reply, Length)
			Reply = Nothing
			Return 0
		End Function
		Private Function Listens(ByVal Address As String) As Boolean
			Dim Number As Integer
			Return Integer.TryParse(Address, Number) AndAlso Number = METER_ADDRESS
		End Function
	End Class
End Namespace
