Namespace Global.Observer

    ''' <summary>
    ''' Told when the data it watches has changed (frmNewProfiler watches the address data of the
    ''' mailing and refreshes its address count).
    ''' </summary>
    Public Interface iObserver
        Sub DataHasChanged()
    End Interface

End Namespace
