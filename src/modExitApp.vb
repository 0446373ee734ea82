Module modExitApp
'   Exit the VB Program!
    Function ExitApp()
        ' Any error raised while shutting down is ignored, so the call always returns and the
        ' function's result is Nothing.
        On Error Resume Next
        Application.Exit()
    End Function

End Module
