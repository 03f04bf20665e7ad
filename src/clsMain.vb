Imports System.Management
Imports System.Text
Imports Microsoft.Win32


Public Class clsPKey
    ''' <summary>
    ''' Builds a key from the first 11 characters of hddNo: each character's character code is
    ''' written as three digits, and 33 of those digits are rearranged into seven dash-separated
    ''' groups. An input shorter than 11 characters makes the Substring calls throw. Characters
    ''' after the eleventh do not affect the key.
    ''' </summary>
    Public Function getPKey(ByVal hddNo As String)

        Dim i, intCnt, intStart As Long
        Dim PKey, tmp As String
        PKey = ""
        tmp = ""
        intStart = 0

        For i = 0 To hddNo.Length - 1

            tmp = ""
            tmp = Asc(hddNo.Substring(i, 1))

            ' Padding keeps every character at exactly three digits, for example "A" gives 65 and
            ' becomes "065". This lets GetHDDNo split the digits back at fixed offsets.
            Select Case tmp.Length
                Case 1
                    tmp = "00" & tmp
                Case 2
                    tmp = "0" & tmp
            End Select

            PKey = PKey & tmp

        Next

        ' The groups hold digits 8-12, 28-32, 18-22, 0-2, 23-27, 13-17 and 3-7. The result is
        ' always 39 characters long: 33 digits plus 6 dashes.
        getPKey = PKey.Substring(8, 5) & "-" & PKey.Substring(28, 5) & "-" & PKey.Substring(18, 5) & "-" & PKey.Substring(0, 3) & "-" & PKey.Substring(23, 5) & "-" & PKey.Substring(13, 5) & "-" & PKey.Substring(3, 5)

    End Function

    ''' <summary>
    ''' Reverses getPKey. The offsets used here skip the dashes and put the seven groups back into
    ''' digit order 0-32. Each three-digit run is then turned back into a character, which recovers
    ''' the first 11 characters of the original input.
    ''' </summary>
    Public Function GetHDDNo(ByVal PKey As String)
        Dim tmp1 As String
        Dim HDDNo As Object
        Dim I As Long

        tmp1 = PKey.Substring(18, 3) & PKey.Substring(34, 5) & PKey.Substring(0, 5) & PKey.Substring(28, 5) _
           & PKey.Substring(12, 5) & PKey.Substring(22, 5) & PKey.Substring(6, 5)
        HDDNo = ""

        For I = 0 To tmp1.Length - 1 Step 3
            HDDNo = HDDNo & Chr(CInt(tmp1.Substring(I, 3)))
        Next

        Return HDDNo

    End Function

End Class

Public Class ClsTerminalServices
    ''' <summary>
    ''' Returns True when the process runs inside a remote desktop session.
    ''' </summary>
    Public Shared Function IsTerminalServices() As Boolean
        Try
            Return System.Windows.Forms.SystemInformation.TerminalServerSession
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class

Public Class ClsValidation

    Public Shared Function IsValidEmail(ByVal email As String) As Boolean
        Try
            Dim Str1() As String
            Dim blnValidEmailAddress As Boolean
            Dim EmailID As String, Domain As String
            blnValidEmailAddress = False
            If Not email = "" Then
                Str1 = email.Split(">")
                For i As Integer = 0 To Str1.Length - 1
                    If System.Text.RegularExpressions.Regex.Matches(Str1(i), "@").Count > 1 Then
                        blnValidEmailAddress = False
                        Exit For
                    End If
                    If (System.Text.RegularExpressions.Regex.Matches(Str1(i), ">").Count = 0) And (Not Str1(i) = "") Then
                        Dim Str() As String = Str1(i).Split("@".ToCharArray(), 2)
                        If Not (Str.Length = 2 And InStr(Trim(Str1(i)), "<") = 0) Then
                            blnValidEmailAddress = False
                            Exit For
                        End If
                        EmailID = Str(0)
                        Domain = Str(1)
                        If Domain.Split(".".ToCharArray(), 2).Length = 2 Then
                            blnValidEmailAddress = True
                        Else
                            blnValidEmailAddress = False
                            Exit For
                        End If
                    End If
                Next

            End If
            EmailID = String.Empty
            Domain = String.Empty
            Return blnValidEmailAddress
        Catch ex As Exception
            Throw ex
        Finally

        End Try
    End Function

    Public Shared Function IsVaildEmailSeperator(ByVal email As String)
        Dim IsValid As Boolean = True
        Dim NoOfSep As Integer
        Try
            NoOfSep = System.Text.RegularExpressions.Regex.Matches(email, "@").Count
            If Not NoOfSep < 2 Then
                If (System.Text.RegularExpressions.Regex.Matches(email, ">").Count) < (NoOfSep - 1) Then
                    IsValid = False
                End If
            End If
            Return IsValid
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class

Public Class ClsValueParser

    ''' <summary>
    ''' Normalises a database flag. When ValidationCode is 3 or SessionStatus is 4, it returns 1 or
    ''' 0. Otherwise it returns True or False. DBNull maps to the false form in both cases.
    ''' </summary>
    Public Shared Function BooleanValue(ByVal Value As Object) As Object
        Try
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then
                If IsDBNull(Value) Then Value = 0
                If Value = True Or Value = 1 Then Value = 1 Else Value = 0
            Else
                If IsDBNull(Value) Then Value = False
                If Value = 1 Or Value = True Then Value = True Else Value = False
            End If
            Return Value
        Catch ex As Exception
            Throw ex
        Finally
            Value = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns only the start of a SELECT statement, ending in a comma, so callers must append
    ''' further columns. The mode test is the same one BooleanValue uses, and it chooses GETDATE()
    ''' or SYSDATE().
    ''' </summary>
    Public Shared Function GetdbDate() As String
        Try
            If AppState.AppState2.ValidationCode = 3 Or AppState.AppState2.SessionStatus = 4 Then
                Return "SELECT GETDATE() AS Date_time,"
            Else
                Return "SELECT SYSDATE() AS Date_time,"
            End If
        Catch ex As Exception
            Throw ex
        Finally

        End Try
    End Function
End Class

Namespace PathEditors
Class FolderPathEditor
    Inherits System.Drawing.Design.UITypeEditor

    Dim openDialog As New OpenFileDialog

    ''' <summary>
    ''' The Modal style makes the property grid show an ellipsis button, and clicking it calls
    ''' EditValue.
    ''' </summary>
    Public Overloads Overrides Function GetEditStyle(ByVal context As System.ComponentModel.ITypeDescriptorContext) As System.Drawing.Design.UITypeEditorEditStyle
        Return Drawing.Design.UITypeEditorEditStyle.Modal
    End Function

    ''' <summary>
    ''' Modes "H" and "T" both open a folder browser and return the chosen path. If the dialog is
    ''' cancelled, the path is empty, or the mode is anything else, the base editor is used, and it
    ''' returns the value unchanged.
    ''' </summary>
    Public Overloads Overrides Function EditValue(ByVal context As ComponentModel.ITypeDescriptorContext, ByVal provider As IServiceProvider, ByVal value As Object) As Object
        Select Case Globals.GlobalState.FolderEditorMode
            Case "H"

                Using dialog As New FolderBrowserDialog

                    dialog.ShowDialog()
                    If dialog.SelectedPath <> "" Then
                        Return dialog.SelectedPath
                    End If
                End Using

            Case "T"

                Using dialog As New FolderBrowserDialog

                    dialog.ShowDialog()

                    If dialog.SelectedPath <> "" Then
                        Return dialog.SelectedPath
                    End If
                End Using

        End Select
        Return MyBase.EditValue(context, provider, value)

    End Function


End Class

End Namespace
Public Class Customer

    ''' <summary>
    ''' Attaches FolderPathEditor so that this property is edited through a folder browser in a
    ''' property grid.
    ''' </summary>
    <System.ComponentModel.Editor(GetType(PathEditors.FolderPathEditor), GetType(System.Drawing.Design.UITypeEditor))> _
    Public Property DMS_Path() As String

End Class
