Imports System.IO
Namespace Paths
Module AppPaths
    ''' <summary>
    ''' This is set once, on first use of the module, from the running assembly's folder, and ends
    ''' with a separator so that a bare file name can be appended.
    ''' </summary>
    Public AppDirectory As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location) & Path.DirectorySeparatorChar
    Public BaseFileName As String = ""

    Function GetDataFilePath() As String
        Return "provider=Microsoft.ACE.OLEDB.16.0; Data Source=" & AppDirectory & "BB_DAT.mdb"
    End Function
    Function GetConfigName() As String
        Return ""
    End Function
End Module
End Namespace
