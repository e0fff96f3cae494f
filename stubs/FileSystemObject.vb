' Stand-in for Scripting.FileSystemObject, Windows' scripting runtime, which has no COM here.
' CreateObject finds it by its ProgId; it holds only what CalculatorForm.IsFolderEmpty calls.
<Runtime.InteropServices.ProgId("Scripting.FileSystemObject")> _
Public Class FileSystemObject
    ''' <summary>
    ''' Returns the folder at Path; its Files are the files directly in it, not in its subfolders.
    ''' </summary>
    Public Function GetFolder(ByVal Path As String) As Folder
        Return New Folder With {.Files = New List(Of String)(IO.Directory.GetFiles(Path))}
    End Function

    Public Class Folder
        Public Property Files As List(Of String)
    End Class
End Class
