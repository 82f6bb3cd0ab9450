' Stand-in for the Windows shell's COM object Shell.Application, reached late-bound through
' CreateObject("Shell.Application") to unpack a zip file: NameSpace gives a folder for a directory
' or a zip file, a zip folder's Items are its entries, and a directory's CopyHere unpacks such
' entries into it with System.IO.Compression.
Imports System.IO.Compression

Namespace Global.Shell32
    <Runtime.InteropServices.ProgId("Shell.Application")>
    Public Class Shell
        Public Function [NameSpace](ByVal vDir As Object) As Folder
            Return New Folder(CStr(vDir))
        End Function
    End Class

    Public Class Folder
        Private ReadOnly Path As String

        Friend Sub New(ByVal path As String)
            Me.Path = path
        End Sub

        ''' <summary>The entries of the zip file this folder stands for.</summary>
        Public Function Items() As FolderItems
            Return New FolderItems(Path)
        End Function

        ''' <summary>Unpacks the entries into this directory, replacing files of the same name; vOptions (no progress window and the like) changes nothing here.</summary>
        Public Sub CopyHere(ByVal vItem As FolderItems, ByVal vOptions As Object)
            Using zip = ZipFile.OpenRead(vItem.ZipPath)
                For Each entry In zip.Entries
                    Dim target = IO.Path.Combine(Path, entry.FullName)
                    If entry.Name = "" Then
                        IO.Directory.CreateDirectory(target)
                    Else
                        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
                        entry.ExtractToFile(target, True)
                    End If
                Next
            End Using
        End Sub
    End Class

    Public Class FolderItems
        Friend ReadOnly ZipPath As String

        Friend Sub New(ByVal zipPath As String)
            Me.ZipPath = zipPath
        End Sub
    End Class
End Namespace
