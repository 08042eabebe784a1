' Stand-in for the Windows Script Runtime's Scripting.FileSystemObject: CreateObject finds this class by its
' ProgId. Only the member the program calls.
Namespace Scripting

    <System.Runtime.InteropServices.ProgId("Scripting.FileSystemObject")>
    Public Class FileSystemObject

        Public Function FolderExists(ByVal folderspec As String) As Boolean
            Return System.IO.Directory.Exists(folderspec)
        End Function
    End Class
End Namespace
