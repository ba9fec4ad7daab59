Module modMain
    Public Sub Main()

    End Sub
End Module
