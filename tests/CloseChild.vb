''' <summary>
''' The test assembly's start, run by CloseEndsTheProcess in a child process: it opens the main
''' window and clicks Close, whose End must end the process with 0 before Main returns 3.
''' </summary>
Module CloseChild
    Function Main() As Integer
        Shown().CloseButton.PerformClick()
        Return 3
    End Function
End Module
