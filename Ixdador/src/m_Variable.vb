''' <summary>
''' Holds process-wide settings and state that any part of the program can read or change: the
''' database connection choice, application paths, licence status, menu-disable flags, login state
''' and the machine's identity strings. The enums name the message and caption kinds used for
''' message boxes. Initialisers that read My.Settings run when the module is first used, so later
''' changes to those settings are not picked up.
''' </summary>
Module m_Variable

#Region "Declare All Function Here.. "

    ''' <summary>
    ''' Caption has every member of this enum plus Require.
    ''' </summary>
    Public Enum MessageBoxMessage
        Save
        Update
        Delete
        Close
    End Enum

    Public Enum Caption
        Save
        Update
        Delete
        Close
        Require
    End Enum

#End Region


#Region " ADO Data Base Connection Related Globle Variable "

    Public strAppVersion As String = ""
    Public G_ConString As String
    Public G_strAppMode As String
    ''' <summary>
    ''' Read from application settings once, when the module is first used.
    ''' </summary>
    Public strQueryAnalyzerPassword As String = My.Settings.QueryAnalyzerPassword
    Public G_strDbServer As String = String.Empty
    Public G_TempVariableString As String
    Public G_Date As Date
    Public G_strAuthMode As String
    Public G_strInstanceNm As String
    Public G_strServerNm As String
    Public G_strDbUserNm As String
    Public G_strDbPassword As String
    Public G_strDatabaseNm As String
    Public strOracle_Port As String
    Public G_strDbPath As String
    Public G_blnInstance As Boolean
    ''' <summary>
    ''' Used as the folder for files this program writes, such as GetAllDeviceLog.txt, so it must be
    ''' set before a log download runs.
    ''' </summary>
    Public G_AplPath As String

    Public gstrNoDevice As String
    Public strWindowPath As String
    Public strRegPathG As String
    Public strAppTag As String
    Public strLoginUser_Name As String
    Public strstaticTable As String
    Public dt_CurrentMonth As DateTime

    'For Name of The Seracial number of Licence File 
    Public strLicWinFilNm As String = "edmdsch.ini"

    'License related Filed
    Public blnValidLic As Boolean
    Public blnActiveLic As Boolean
    Public dtValidity As Date
    Public intDaysLeft As Integer
    Public strProdSerial As String
    Public strVersion As String
    Public strLicType As String
    ''' <summary>
    ''' Built from the LicServer setting when the module initialises, so the server name is fixed
    ''' for the rest of the run.
    ''' </summary>
    Public strLicConString As String = "Server=" & My.Settings.LicServer & ";Database=EFM_License;User Id=lic;Password=<password>;Integrated Security=false;"

    'Variable used for Allowing Master Hiding ..
    Public blnDeviceDisable As Boolean
    Public blnDailyRptDisable As Boolean
    Public blnLevEntryDisable As Boolean
    Public blnSalProcesDisable As Boolean
    Public blnManulPunchDisable As Boolean
    Public blnEmpMstDisable As Boolean
    Public blnHelpDisable As Boolean
    Public blnMasterCreationDisable As Boolean

    'Login General Variable....
    Public intGlobalUserID As Integer = -1
    ''' <summary>
    ''' Created empty here; it has no columns until code fills it.
    ''' </summary>
    Public dt_AllowedMaster As New DataTable
    ''' <summary>
    ''' In a single VB.NET declaration, the As Boolean applies to all four names.
    ''' </summary>
    Public blnWizardOn, blnHome, blnAttProcess, blnDownload As Boolean
    Public blnEmpWisePunch As Boolean
    Public blnDateWisePunch As Boolean
    Public blnEmpMaster As Boolean
    Public blnGroup As Boolean
    Public bln_GrpTranGlobal As Boolean
    Public intCurRelease_Id As Integer
    Public intValid_Machine As Integer
    Public intValid_Emp As Integer
    Public intValid_Stu As Integer

#End Region

#Region "Other Module Level Variables "

    Public strBtnName As String
    Public strAutoReportStat As String
    Public blnDbAppled As Boolean
    Public blnGlobalLicExpired As Boolean
    Public blnGlobalIsCancel As Boolean
    Public strLicCate As String
    Public strLicDbType As String
    Public intGlobalAppType As Integer
    Public strSysName As String
    Public strOSName As String
    Public strOSVersion As String
    Public strProcessorSerial As String
    Public strMACSerial As String
    Public strMBSerial As String
    Public strHDSerial As String
    Public strTotMemory As String
  
#End Region

#Region "Miscellaneous variables "
    ''' <summary>
    ''' These three flags each mark one database kind.
    ''' </summary>
    Public blnSqlServer As Boolean
    Public blnOracle As Boolean
    Public blnAccess As Boolean
    Public intval As Integer
    Public intval2 As Integer
    Public cirOrec As Integer
    Public int_TranIdGlobal As Integer
    Public G_SubIdint As Integer
#End Region

End Module
