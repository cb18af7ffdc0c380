Option Strict Off
Option Explicit On
Module Module2

    ''' <summary>
    ''' Upper bound 1024 gives 1025 points, indexed 0 through 1024.
    ''' </summary>
    Public RxData(1024) As Double 'Data table for oscillation curve saving

End Module
