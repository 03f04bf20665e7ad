' Holds a backup folder path; its Editor attribute makes a PropertyGrid edit Backup_Path with
' PathEditors.FolderPathEditor instead of a plain text box.
Imports System.ComponentModel
Imports System.Drawing.Design

Public Class clsBakup

    Private m_Backup_Name As String
    Private m_Backup_Path As String

    <Editor(GetType(PathEditors.FolderPathEditor), GetType(UITypeEditor))> _
    Public Property Backup_Path() As String
        Get
            Return m_Backup_Path
        End Get
        Set(ByVal Value As String)
            m_Backup_Path = Value
        End Set
    End Property

End Class
