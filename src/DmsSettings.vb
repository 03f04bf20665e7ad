' Holds one folder path setting; its Editor attribute tells property grids to edit the value with
' PathEditors.FolderPathEditor.
Imports System.ComponentModel

Public Class DmsSettings

    Private _DMS_Path As String
    <Editor(GetType(PathEditors.FolderPathEditor), GetType(System.Drawing.Design.UITypeEditor))>
    Public Property DMS_Path() As String
        Get
            Return _DMS_Path
        End Get
        Set(ByVal Value As String)
            _DMS_Path = Value
        End Set
    End Property

End Class
