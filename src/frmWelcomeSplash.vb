' Splash form that starts its timer on load and does its work on the first tick. It sets
' SessionStatus to 1 and, only if authentication.dll sits in AppDirectory, passes the version
' numbers to StartupHelpers, initializes the license, optionally checks it and opens the login
' form.
Imports System.IO
Imports App.Core
Imports AppState
Imports Globals
Imports Paths

Public Class frmWelcomeSplash
    Private Sub frmWelcomeSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        tmrTimerPowerTimeOut.Enabled = True
    End Sub
    Private Sub tmrTimerPowerTimeOut_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTimerPowerTimeOut.Tick
        ' The timer is disabled first so the startup work runs only once.
        tmrTimerPowerTimeOut.Enabled = False
        Try
            SessionStatus = 1
            If File.Exists(AppDirectory & "authentication.dll") Then
                Dim appVersion As Version
                appVersion = New Version(Application.ProductVersion)
                ' Major, Minor and Build are passed in before InitializeLicense; a product version
                ' of 3.1.0 gives 3, 1 and 0.
                StartupHelpers.ConnectionLabel = CStr(appVersion.Major)
                StartupHelpers.DataFolderPath = CStr(appVersion.Minor)
                StartupHelpers.ServerName = CStr(appVersion.Build)

                StartupHelpers.InitializeLicense()


                If ValidationCode <> 0 Then
                    StartupHelpers.CurrentLicense.IsValid()
                End If

                GlobalState.LoginFormRef = New frmLogin()
                GlobalState.LoginFormRef.Show()

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


    Private Sub frmWelcomeSplash_Paint(sender As Object, e As EventArgs)

    End Sub
End Class
