Option Strict On
Option Explicit On

Module Module1
    ''' <summary>
    ''' One app-wide value that starts False; Main sets it when the scheduled task starts the
    ''' program with the argument 1.
    ''' </summary>
    Public IsBackupProcess As Boolean = False

    ''' <summary>
    ''' The argument 1 runs the backup, the argument Form1 opens the older backup form, and no
    ''' argument opens the wizard.
    ''' </summary>
    Sub Main(ByVal args() As String)
        IsBackupProcess = args.Length > 0 AndAlso args(0) = "1"
        If args.Length > 0 AndAlso args(0) = "Form1" Then
            Application.Run(New Form1)
        Else
            Application.Run(New LorlaLin)
        End If
    End Sub
End Module
