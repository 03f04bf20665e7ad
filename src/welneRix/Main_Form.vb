Namespace welneRix
''' <summary>
''' The Manage window. It holds the Ziller that keeps the track list and the record files.
''' </summary>
Public Class Main_Form
    Inherits Form
    Public Shared zilp As New aaa.Ziller

    Public Sub New()
        Me.Text = "Manage"
    End Sub
End Class
End Namespace
