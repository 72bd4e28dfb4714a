Option Strict On
Option Explicit On

Module Module1
    ''' <summary>
    ''' One app-wide value that starts False; nothing here changes it.
    ''' </summary>
    Public IsBackupProcess As Boolean = False
End Module
