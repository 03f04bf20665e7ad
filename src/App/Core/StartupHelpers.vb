' Keeps application-wide state in one module: product constants, the loaded License, the active
' form, and private license and settings values reached through Get/Set pairs and the Currency
' property. Text checks compare input against strings fetched by index from ResourceKeyLookup, and
' several routines run or stop depending on ResourceKeyLookup flags. InitializeLicense builds and
' loads CurrentLicense, then turns its LicenseType into AppState.AppState2.ValidationCode.
' LoadBackupPathFromDb and LoadCurrencyFromDb each read one value from the database through
' clsDataStore.Access, and Create_dbReadComplete runs the currency load. Every routine here that
' catches an exception reports it in a critical message box instead of rethrowing it.
Imports StringResources

Namespace App.Core
Module StartupHelpers
    Public Const StatusActive As Integer = 1
    Public Const StatusInactive As Integer = 0
    Public Const ProductName As String = "welneRix"
    ''' <summary>
    ''' Set by InitializeLicense; it stays Nothing if that routine exits early on flag 4 or fails
    ''' before the License constructor returns.
    ''' </summary>
    Public CurrentLicense As License
    ''' <summary>
    ''' Built from ProductName as a constant, so it reads welneRix_DMS, and renaming ProductName
    ''' changes both values.
    ''' </summary>
    Public Const DmsProductName As String = ProductName & "_DMS"
    Public SharedState As Object
    ''' <summary>
    ''' Set by OpenMainForm to a form instance, which is not shown there, so callers must show it
    ''' themselves.
    ''' </summary>
    Public ActiveForm As Form
    Public ConnectionLabel As String
    Public DataFolderPath As String
    Public ServerName As String
    Public HighlightColor As Color
    ''' <summary>
    ''' These private values are read and written only through the Get/Set routines and the Currency
    ''' property of this module; m_BackupPath is filled by LoadBackupPathFromDb and m_Currency by
    ''' LoadCurrencyFromDb.
    ''' </summary>
    Private m_LicenseKey As String
    Private m_ActivationKey As String
    Private m_RegisteredUser As String
    Private m_MachineCode As String
    Private m_IsTrialMode As Boolean
    Private m_IsLicenseValid As Boolean
    Private m_BackupPath As String
    Private m_Currency As String
    Private m_ReportTitle As String
    Public AboutText As String
    Public _reportHeader As String

    ''' <summary>
    ''' Selector for OpenMainForm: Normal picks frmMain and Login picks frmLogin.
    ''' </summary>
    Public Enum MainFormKind
        Normal = 0
        Login = 1
    End Enum

    Public Function GetLicenseKey() As String
        Return m_LicenseKey
    End Function

    Public Sub SetLicenseKey(value As String)
        m_LicenseKey = value
    End Sub

    Public Function GetActivationKey() As String
        Return m_ActivationKey
    End Function

    Public Sub SetActivationKey(value As String)
        m_ActivationKey = value
    End Sub

    Public Function GetRegisteredUser() As String
        Return m_RegisteredUser
    End Function

    Public Sub SetRegisteredUser(value As String)
        m_RegisteredUser = value
    End Sub

    Public Function GetMachineCode() As String
        Return m_MachineCode
    End Function

    Public Sub SetMachineCode(value As String)
        m_MachineCode = value
    End Sub

    Public Function GetIsLicenseValid() As Boolean
        Return m_IsLicenseValid
    End Function

    Public Sub SetIsLicenseValid(value As Boolean)
        m_IsLicenseValid = value
    End Sub

    Public Function GetBackupPath() As String
        Return m_BackupPath
    End Function

    Public Sub SetBackupPath(value As String)
        m_BackupPath = value
    End Sub

    ''' <summary>
    ''' Unlike the other values, Currency is exposed as a property rather than a Get/Set pair, and
    ''' LoadCurrencyFromDb writes through it.
    ''' </summary>
    Public Property Currency As String
        Get
            Return m_Currency
        End Get
        Set(value As String)
            m_Currency = value
        End Set
    End Property

    Public Function GetIsTrialMode() As Boolean
        Return m_IsTrialMode
    End Function

    Public Sub SetIsTrialMode(value As Boolean)
        m_IsTrialMode = value
    End Sub

    Public Function GetReportTitle() As String
        Return m_ReportTitle
    End Function

    Public Sub SetReportTitle(value As String)
        m_ReportTitle = value
    End Sub

    Public Sub ShowWelcomeSplash()
        ' Show is modeless, so this returns at once while the splash stays open on the default
        ' form instance.
        frmWelcomeSplash.Show()
    End Sub

    Public Function ContainsBlockedText(text As String) As Boolean
        ' When lookup flag 0 is set, any text counts as blocked, even text that matches none of
        ' the strings below.
        If ResourceKeyLookup.IsFlagSet(0) Then
            Return True
        End If
        ' InStr gives the 1-based position of a match or 0, so an occurrence of lookup 0, 6, 12 or
        ' 18 anywhere in the text returns True at the first hit.
        If InStr(text, ResourceKeyLookup.GetString(0)) > 0 Then Return True
        If InStr(text, ResourceKeyLookup.GetString(6)) > 0 Then Return True
        If InStr(text, ResourceKeyLookup.GetString(12)) > 0 Then Return True
        If InStr(text, ResourceKeyLookup.GetString(18)) > 0 Then Return True
        Return False
    End Function

    Public Function GetLateBoundText(source As String) As String
        Dim Value As Object = ""
        ' CallByName invokes, as a property get on the source string, the member named by lookup
        ' 24 with lookups 0 and 42 as arguments; the member is resolved only at run time and
        ' nothing here catches a failure, so it reaches the caller.
        Value = CallByName(source, ResourceKeyLookup.GetString(24), CallType.Get, ResourceKeyLookup.GetString(0), ResourceKeyLookup.GetString(42))
        Return CStr(Value)
    End Function

    Public Sub NoOp()
    End Sub

    Public Sub OpenMainForm(Where As MainFormKind)
        Try
            ' Cleared first so that an unmatched kind, or an exception while creating the form,
            ' leaves ActiveForm as Nothing.
            ActiveForm = Nothing

            Select Case Where
                Case MainFormKind.Normal
                    ' Reading the default instance creates the form on first use, so an exception
                    ' from its constructor is caught below.
                    ActiveForm = frmMain
                Case MainFormKind.Login
                    ActiveForm = frmLogin
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceKeyLookup.GetString(48))
        End Try
    End Sub

    ''' <summary>
    ''' Scans text for a fixed sequence of looked-up strings and returns True at the first one
    ''' found; Hallado becomes True only on those early returns, so reaching the end or the Catch
    ''' yields False.
    ''' </summary>
    Public Function ContainsRestrictedText(text As String, skipExtra As Boolean) As Boolean
        Dim Hallado = False
        Try
            If (InStr(text, ResourceKeyLookup.GetString(0)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(6)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(12)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(126)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(132)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(138)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(144)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(150)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(156)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(162)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(168)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(174)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(180)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(18)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(186)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(192)) > 0) Then
                Hallado = True
                Return Hallado
            End If
            If (InStr(text, ResourceKeyLookup.GetString(0)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(198)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(204)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(210)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(216)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(222)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(228)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(234)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(240)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(246)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(252)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(258)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            ' With skipExtra True the last three lookups (264, 270 and 276) are not tested: text
            ' containing only lookup 270 gives True when skipExtra is False and False when it is
            ' True.
            If (skipExtra) Then
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(264)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(270)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            If (InStr(text, ResourceKeyLookup.GetString(276)) > 0) Then
                Hallado = True
                Return Hallado
            End If

            Return Hallado
        Catch ex As Exception
            ' A failure in any lookup or InStr call is reported and counted as no match.
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceKeyLookup.GetString(48))
            Return Hallado
        End Try
    End Function

    Public Sub InitializeLicense()
        ' Lookup flag 4 skips licensing entirely, leaving CurrentLicense and ValidationCode
        ' untouched.
        If ResourceKeyLookup.IsFlagSet(4) Then Exit Sub
        Dim sHostPath As String = ""
        Dim pathCertificationVGD1 As String = ""
        Dim Fecha As String = ""
        Dim Fecha1 As String = ""
        Dim Comentario As String = ""
        Try
            sHostPath = ""
            Fecha = ""
            Fecha1 = ""
            ' The certificate path is the application directory, which ends with a separator, with
            ' a looked-up file name appended.
            pathCertificationVGD1 = Paths.AppPaths.AppDirectory & ResourceKeyLookup.GetString(282)
            ' Host path and both date values are passed empty; the license is of kind
            ' edbtype.Ventas with lookup 376 as its last argument.
            CurrentLicense = New License(sHostPath, pathCertificationVGD1, Fecha, Fecha1, License.edbtype.Ventas, ResourceKeyLookup.GetString(376))
            ' LoadValues must run before LicenseType is read below, since the Select depends on
            ' it.
            CurrentLicense.LoadValues()
            ' An empty license type maps to code 0 and five looked-up types to codes 1 to 5; for
            ' example a type equal to lookup 458 gives 3.
            Select Case (CurrentLicense.LicenseType)
                Case ""
                    AppState.AppState2.ValidationCode = 0
                Case ResourceKeyLookup.GetString(422)
                    AppState.AppState2.ValidationCode = 1
                Case ResourceKeyLookup.GetString(436)
                    AppState.AppState2.ValidationCode = 2
                Case ResourceKeyLookup.GetString(458)
                    AppState.AppState2.ValidationCode = 3
                Case ResourceKeyLookup.GetString(474)
                    AppState.AppState2.ValidationCode = 4
                Case ResourceKeyLookup.GetString(484)
                    AppState.AppState2.ValidationCode = 5
                Case Else
                    ' An unrecognized type only shows a message, so ValidationCode keeps whatever
                    ' value it held before.
                    MsgBox(ResourceKeyLookup.GetString(510), MsgBoxStyle.Critical, ResourceKeyLookup.GetString(558))
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceKeyLookup.GetString(48))
        End Try
    End Sub

    Public Sub OpenFileExternally(Where As String)
        ' Runs only when lookup flag 8 is set; otherwise the request is dropped without any
        ' message.
        If Not (ResourceKeyLookup.IsFlagSet(8)) Then Exit Sub
        Try
            Dim startInfo As New ProcessStartInfo()
            ' With UseShellExecute the operating system opens Where with its associated program,
            ' so it may name a document or folder, not only an executable.
            startInfo.FileName = Where
            startInfo.UseShellExecute = True
            startInfo.WindowStyle = ProcessWindowStyle.Maximized
            ' Process.Start can return Nothing when no new process is started, hence the
            ' null-conditional; Dispose releases the Process object and does not end the started
            ' program.
            Process.Start(startInfo)?.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceKeyLookup.GetString(48))
        End Try
    End Sub

    Public Sub LoadBackupPathFromDb()
        Try
            ' The backup row's ID is appended to the query text, so it selects that row. A DBNull
            ' result becomes an empty path.
            Dim query As String = ResourceKeyLookup.GetString(680) & ClsFieldParser.FieldIsNull(ResourceKeyLookup.GetString(698), "") & ResourceKeyLookup.GetString(718) & AppState.AppState2.RecordKind.Backup
            Dim result As Object = clsDataStore.Access.GetSingleValue(query)
            SetBackupPath(CStr(IIf(IsDBNull(result), "", result)))
        Catch ex As Exception
            ' On failure SetBackupPath is never reached, so the earlier backup path is kept.
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceKeyLookup.GetString(48))
        End Try
    End Sub

    ''' <summary>
    ''' Readies the login window for a second login in this run: frmLogin's Load reads
    ''' SessionStatus 2 as the second instance.
    ''' </summary>
    Public Sub PrepareLogin()
        AppState.AppState2.SessionStatus = 2
    End Sub

    ''' <summary>
    ''' Runs once the login has read the backup path: the rest of the settings come from the
    ''' database here.
    ''' </summary>
    Public Sub Create_dbReadComplete()
        LoadCurrencyFromDb()
    End Sub

    Public Sub LoadCurrencyFromDb()
        Try
            ' Same query shape as LoadBackupPathFromDb, but lookup 802 and the literal 2 select a
            ' different row; a DBNull result again becomes an empty string.
            Dim query As String = ResourceKeyLookup.GetString(680) & ClsFieldParser.FieldIsNull(ResourceKeyLookup.GetString(698), "") & ResourceKeyLookup.GetString(802) & 2
            Dim result As Object = clsDataStore.Access.GetSingleValue(query)
            Currency = CStr(IIf(IsDBNull(result), "", result))
        Catch ex As Exception
            ' On failure Currency keeps its previous value.
            MsgBox(ex.Message, MsgBoxStyle.Critical, ResourceKeyLookup.GetString(48))
        End Try
    End Sub

End Module
End Namespace
