' Blocks the calling thread for whole seconds, then returns 0.
Imports System
Imports System.threading

Module modUtils
    Public Function PauseTime(ByVal Seconds As Long)

        Threading.Thread.Sleep(Seconds * 1000)
        Return 0

    End Function
End Module
