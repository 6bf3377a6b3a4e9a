' Stand-in for the CAD host's constants (SolidWorks.Interop.swconst), which cannot be had here:
' the enums and members that TPicMan names, with the values of the host's public API documentation.
Namespace SolidWorks.Interop.swconst

    Public Enum swDocumentTypes_e
        swDocNONE = 0
        swDocPART = 1
        swDocASSEMBLY = 2
        swDocDRAWING = 3
    End Enum

    ''' <summary>Flags: the document types a command group shows in.</summary>
    Public Enum swDocTemplateTypes_e
        swDocTemplateTypeNONE = 0
        swDocTemplateTypePART = 1
        swDocTemplateTypeASSEMBLY = 2
        swDocTemplateTypeDRAWING = 4
    End Enum

    Public Enum swCommandItemType_e
        swMenuItem = 1
        swToolbarItem = 2
    End Enum

    Public Enum swMessageBoxBtn_e
        swMbOk = 2
    End Enum

End Namespace
