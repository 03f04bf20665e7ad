Namespace Globals
''' <summary>
''' Form references and counters that the forms share, and the captions and messages of the login
''' window.
''' </summary>
Module GlobalState
    ''' <summary>
    ''' Module fields are shared by all forms for the whole run, and each holds Nothing until some
    ''' code assigns it, so check for Nothing before use.
    ''' </summary>
    Public LoginFormRef As frmLogin
    Public MainRef As welneRix.Main_Form
    Public ControlPanelRef As frmControlPanel
    Public RegisterRef As frmRegister
    Public StartTicks As Long
    Public LoggedInUserName As String
    ''' <summary>
    ''' "H" or "T" makes FolderPathEditor open a folder dialog.
    ''' </summary>
    Public FolderEditorMode As String

    Public Const gERR_CAP As String = "welneRix"
    Public Const gEMAIL As String = "support@welnerix.example"
    Public Const gMM_IPCODE As String = "welneRix Installation"
    Public Const gMM_COPYRIGHT As String = "Copyright (c) welneRix. All rights reserved."
    Public Const ksUSER As String = "user"
    Public Const ksPASSWORD As String = "user"
    ''' <summary>
    ''' The administrator's login, kept in the program's settings (App.config).
    ''' </summary>
    Public ReadOnly Property ksADMN_USER As String
        Get
            ' The setting is read again on every access rather than cached, so a change made to
            ' Settings.Default during the run shows up on the next read.
            Return welneRix.Properties.Settings.Default.AdminUser
        End Get
    End Property
    ''' <summary>
    ''' Works the same way as ksADMN_USER, reading the AdminPassword setting on each access.
    ''' </summary>
    Public ReadOnly Property ksADMN_PASSWORD As String
        Get
            Return welneRix.Properties.Settings.Default.AdminPassword
        End Get
    End Property
    Public Const ksNOTReady As String = "Not Registered"
    Public Const ksReady As String = "Registered"
    ''' <summary>
    ''' The database file that the login looks for in the program's folder.
    ''' </summary>
    Public Const sTEST_FILE As String = "BB_DAT.mdb"
    Public Const sLogin_File As String = "http://help.example/1/"
    Public Const sMM_CODE As String = "Code"
    ''' <summary>
    ''' Prefixes like this one end in ": " so that a value can be appended directly.
    ''' </summary>
    Public Const sMM_PELRORIO As String = "Trial: "
    Public Const sMM_USR_INSTALL As String = "Installation: "
    Public Const sMM_TS_ACTIVE As String = "Terminal Services are active. Login is not allowed in a terminal session."
    Public Const sMM_DB_CONNECT_CAP As String = "The database file could not be found. Cannot connect to the database."
    Public Const sMM_LOGIN_CAP As String = "Login"
    Public Const sMM_LOGIN_ERROR As String = "Invalid user name or password."
    Public Const sMM_LOGIN_TOO_MANY As String = "Too many failed login attempts. The program will close."
    Public Const sMM_LOGIN_USR_DISABLED As String = "This user is disabled or unknown."
    Public Const sMM_NTU_UPDATE As String = "This user is already logged in. Reset the login of this user?"
    Public Const sMM_NTU_UPDATE_DESCRIPTION As String = "The login of this user has been reset. Please start the program again."
    Public Const sMM_LIC_ctop As String = "The licence could not be validated. The program will close."
    Public Const sMM_LICNO_BTTP As String = "No licence is registered. Do you want to register now?"
    ''' <summary>
    ''' The three PRODUCT pieces carry their own spaces and punctuation, so joining them around two
    ''' names gives one sentence: "This program is " &amp; "A" &amp; " but the licence is for "
    ''' &amp; "B" &amp; ". Do you want to update the licence?".
    ''' </summary>
    Public Const sMM_LICPD_PRODUCT_1 As String = "This program is "
    Public Const sMM_LICPD_PRODUCT_2 As String = " but the licence is for "
    Public Const sMM_LICPD_PRODUCT_3 As String = ". Do you want to update the licence?"
    ''' <summary>
    ''' The VERSION and EDITION pairs have no third piece, so their sentence ends with the second
    ''' value unless the caller adds more text.
    ''' </summary>
    Public Const sMM_LICPD_VERSION_1 As String = "This program version is "
    Public Const sMM_LICPD_VERSION_2 As String = " but the licence is for version "
    Public Const sMM_LICPD_EDITION_1 As String = "This program edition is "
    Public Const sMM_LICPD_EDITION_2 As String = " but the licence is for edition "
    ''' <summary>
    ''' Joining these two pieces around a status gives "The licence status is X. Do you want to
    ''' register again?".
    ''' </summary>
    Public Const sMM_LICPD_STATUS_1 As String = "The licence status is "
    Public Const sMM_LICPD_STATUS_2 As String = ". Do you want to register again?"
    Public Const sMM_LICPD_CLICK_YES As String = "Click Yes to open the registration window."
    Public Const sMM_LICPD_CLICK_YES_2 As String = "Register the licence for this product and restart the program."
    Public Const sMMT_PELRORIO As String = "Licence: "
    Public Const sMMT_TB30 As String = "30 days"
    Public Const sMMT_TB90 As String = "90 days"
    Public Const sMMT_TB365 As String = "365 days"
    ''' <summary>
    ''' The text starts with a space so it can follow a value without one.
    ''' </summary>
    Public Const sMMT_EXPIRYDATE As String = " until expiry date"
    Public Const sMMT_EXPIRES As String = "Expires: "
End Module
End Namespace

''' <summary>
''' This module sits outside the Globals namespace, so msgcaption can be used without naming
''' Globals.
''' </summary>
Public Module AppMessages
    Public Const msgcaption As String = "Control Panel"
End Module

''' <summary>
''' Implementers must supply all seven members, but the interface sets no order in which they are
''' called.
''' </summary>
Public Interface IMaster
    Function wf_Isvalid() As Boolean
    Sub wp_Add()
    Sub wp_Clear()
    Sub wp_Delete()
    Sub wp_Edit()
    Sub wp_Fill()
    Sub wp_Retrieve()
End Interface

Public Class ClsDMSFile
End Class
