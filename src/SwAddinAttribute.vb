''' <summary>
''' Defines the add-in attributes.
''' </summary>
<AttributeUsage(AttributeTargets.Class)>
Friend Class SwAddinAttribute
    Inherits Attribute

    ''' <summary>
    ''' Public fields can be set as named arguments wherever the attribute is applied.
    ''' </summary>
    Public Description As String = ""
    Public Title As String = ""
    ''' <summary>
    ''' Left unset, the add-in does not load at startup.
    ''' </summary>
    Public LoadAtStartup As Boolean = False

    ''' <summary>
    ''' Used to insure that the Addin attribute is available during public library creation.
    ''' </summary>
    Public Sub EnsureAvailable()
    End Sub
End Class
