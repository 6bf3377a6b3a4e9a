' Stand-in for the host's add-in tools library (SolidWorksTools.File), which cannot be had here.
Imports System.IO
Imports System.Reflection

Namespace SolidWorksTools.File

    Public Class BitmapHandler

        ''' <summary>Writes the embedded resource to a file in the temp folder and answers its path.</summary>
        Public Function CreateFileFromResourceBitmap(ByVal BitmapName As String, ByVal Asm As [Assembly]) As String
            Dim sPath As String = Path.Combine(Path.GetTempPath(), BitmapName)
            Using oIn As Stream = Asm.GetManifestResourceStream(BitmapName), oOut As New FileStream(sPath, FileMode.Create)
                oIn.CopyTo(oOut)
            End Using
            Return sPath
        End Function

    End Class

End Namespace
