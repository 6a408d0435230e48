''' <summary>
''' Helpers that act only on their arguments and share no state: copying a file to a .bak sibling
''' and back, finding the folder an assembly was loaded from, copying a directory tree, and saving
''' an image under a clock-based name before opening it with the shell's default program.
''' </summary>
Public Class cFixXMLFile

    Sub FixXMLFile(ByVal FileName As System.IO.FileInfo)
        Dim bak As System.IO.FileInfo
        bak = New System.IO.FileInfo(FileName.FullName + ".bak")
        ' Restores from the copy CreateBackupFile made, overwriting the file; if that copy does
        ' not exist, CopyTo throws.
        bak.CopyTo(FileName.FullName, True)
    End Sub

    Sub CreateBackupFile(ByVal FileName As System.IO.FileInfo)
        FileName.CopyTo(FileName.FullName + ".bak", True)
    End Sub
End Class


Public Class cFilesAndPaths

    Public Function GetExecutionPath(ByVal myAssembly As System.Reflection.Assembly) As String
        Dim uri As System.Uri
        ' CodeBase is a file URI; LocalPath turns it into a plain path.
        uri = New System.Uri(myAssembly.CodeBase)
        Dim fi As System.IO.FileInfo
        fi = New System.IO.FileInfo(uri.LocalPath)
        Return fi.Directory.ToString
    End Function
    Sub copyDirectory(ByVal Src As String, ByVal Dst As String)
        ' Ensures a trailing separator so that names append as children, e.g. C:\out becomes
        ' C:\out\.
        If Dst.LastIndexOf(System.IO.Path.DirectorySeparatorChar) <> Dst.Length - 1 Then
            Dst += System.IO.Path.DirectorySeparatorChar
        End If
        If System.IO.Directory.Exists(Dst) = False Then
            System.IO.Directory.CreateDirectory(Dst)
        End If
        Dim Files() As String = System.IO.Directory.GetFileSystemEntries(Src)
        Dim Element As String
        For Each Element In Files
            ' Sub-directories 
            If System.IO.Directory.Exists(Element) Then
                copyDirectory(Element, Dst + System.IO.Path.GetFileName(Element))
                ' Files in directory 
            Else
                System.IO.File.Copy(Element, Dst + System.IO.Path.GetFileName(Element), True)
            End If
        Next
    End Sub
End Class

'DEBUG stuff from console

Public Class cFilePreviewer
    Sub New()
    End Sub
    Public Function DoImagePreview(ByVal path As String, ByVal image As Image) As String
        ' The parts are not zero-padded, e.g. 9:05:03.007 gives 9537.jpg.
        Dim fileName As String = Now.Hour & Now.Minute & Now.Second & Now.Millisecond & ".jpg"
        Dim file As String
        file = path + "\" + fileName
        image.Save(file)
        Process.Start(file)
        Return fileName
    End Function
End Class
