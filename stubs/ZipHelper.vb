' Stand-in for KellermanSoftware.SharpZipWrapper's ZipHelper: the two calls that the backup and
' restore make, handed on to the framework's System.IO.Compression.
Imports System.IO
Imports System.IO.Compression

Namespace KellermanSoftware.SharpZipWrapper
Public Class ZipHelper
    ''' <summary>
    ''' Adds the files of folder that match pattern, named relative to folder, to zipFile. An
    ''' existing archive is added to; an entry of the same name is replaced.
    ''' </summary>
    Public Sub AddFilesToZip(ByVal zipFile As String, ByVal folder As String, ByVal pattern As String, ByVal recursive As Boolean, ByVal password As String)
        Dim root As String = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim searchDepth As SearchOption = If(recursive, SearchOption.AllDirectories, SearchOption.TopDirectoryOnly)
        Using archive As ZipArchive = IO.Compression.ZipFile.Open(zipFile, ZipArchiveMode.Update)
            For Each file As String In Directory.GetFiles(root, pattern, searchDepth)
                Dim name As String = file.Substring(root.Length).Replace(Path.DirectorySeparatorChar, "/"c)
                Dim existing As ZipArchiveEntry = archive.GetEntry(name)
                If existing IsNot Nothing Then existing.Delete()
                archive.CreateEntryFromFile(file, name)
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Extracts every entry of zipFile below folder, overwriting files that are there.
    ''' </summary>
    Public Sub ExtractFilesFromZip(ByVal zipFile As String, ByVal folder As String, ByVal password As String)
        Using archive As ZipArchive = IO.Compression.ZipFile.OpenRead(zipFile)
            For Each entry As ZipArchiveEntry In archive.Entries
                Dim target As String = Path.Combine(folder, entry.FullName)
                If entry.Name = "" Then Continue For
                Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(target)))
                entry.ExtractToFile(target, True)
            Next
        End Using
    End Sub
End Class
End Namespace
