' Stand-in for the CAD host's add-in interface (SolidWorks.Interop.swpublished), which cannot be
' had here: the host creates the add-in's class and calls these two.
Namespace SolidWorks.Interop.swpublished

    Public Interface SwAddin
        Function ConnectToSW(ByVal ThisSW As Object, ByVal Cookie As Integer) As Boolean
        Function DisconnectFromSW() As Boolean
    End Interface

End Namespace
