''' <summary>
''' Exposes Win32 calls that freeze window redrawing and pause the calling thread.
''' </summary>
Module modAPI
    ' API definitions:
    Public Declare Function LockWindowUpdate Lib "user32" (ByVal hwndLock As IntPtr) As Integer
    ''' <summary>
    ''' Blocks the calling thread for the given number of milliseconds.
    ''' </summary>
    Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
End Module
