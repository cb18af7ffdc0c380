Option Strict Off
Option Explicit On
Module Module1

    'Global constant declaration
    Public Const EVENT_INTERRUPT As Short = 1
	''' <summary>
	''' Flag values are distinct single bits, so each can be tested with And.
	''' </summary>
	Public Const STOP_INTERRUPT As Short = 4
	Public Const ERROR_INTERRUPT As Short = 8
	
	'SRQ interrupt Enable/Disable
	Public Const ENABLE_SRQ_INTERRUPT As Short = 1
	Public Const DISABLE_SRQ_INTERRUPT As Short = 0
    Public MyGpibAdrs As Short
    Public GpAdrsBuf As String

    '=====Declaration of global variables=====
    Public Status As Short
End Module
