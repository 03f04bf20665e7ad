Imports System.IO
Namespace Paths
Module AppPaths
    ''' <summary>
    ''' This is set once, on first use of the module, from the running assembly's folder.
    ''' </summary>
    Public AppDirectory As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location)
    Public BaseFileName As String = ""

    Function GetDataFilePath() As String
        Return "" & AppDirectory & ""
    End Function
    Function GetConfigName() As String
        Return ""
    End Function
End Module
End Namespace
