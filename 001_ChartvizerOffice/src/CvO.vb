' Holds process-wide state for an Excel charting add-in, along with the native entry points it can
' call. Because this is a Module, every field, property and declaration is shared. A value set by
' one caller, such as the import range or the tool mode, is what every later caller reads until it
' is overwritten. The Declare statements bind VB names to exports of two native DLLs: one handles
' license keys and user data, the other handles zip archives. Nothing in this module calls them.
' The properties are plain pass-throughs over private fields, except ExcelApp, which reads the
' host application on every access.
Imports System.Runtime.InteropServices
Imports Telerik.WinControls
Imports ChartvizerOfficeCore
Imports Steema.TeeChart.Drawing
Imports Telerik.WinControls.UI
Imports Steema.TeeChart.Styles
Imports ADODB
Imports Steema.TeeChart
Imports ChartvizerOffice.CvO
Module CvO
    ''' <summary>
    ''' These ten flags are set to False explicitly. The remaining fields rely on VB defaults:
    ''' Integer fields start at 0, String and Range fields at Nothing, and Date fields at
    ''' Date.MinValue (midnight, 1 January of year 1).
    ''' </summary>
    Private _cvO_Rbx_Modul1 As Boolean = False
    Private _cvO_Rbx_Modul2 As Boolean = False
    Private _cvO_Rbx_Modul3 As Boolean = False
    Private _cvO_Rbx_Modul4 As Boolean = False
    Private _cvO_Rbx_Modul5 As Boolean = False
    Private _cvO_Rbx_Modul6 As Boolean = False
    Private _cvO_Rbx_Modul7 As Boolean = False
    Private _cvO_Rbx_Modul8 As Boolean = False
    Private _cvO_Rbx_Modul9 As Boolean = False
    Private _cvO_Rbx_Modul10 As Boolean = False
    Private _cvO_Rbx_InstallNewLicense As Boolean
    Private _cvO_Rbx_WriteUpdate As Boolean
    Private _cvO_Rbx_DaysOfUse As Integer
    Private _cvO_Rbx_DaysOfTest As Integer
    Private _cvO_Rbx_LizensKey As String
    Private _cvO_Rbx_LizensInstallDate As Date
    Private _cvO_Rbx_LizensTyp As String
    Private _cvO_Rbx_LizensDayOfUse As Integer
    Private _cvO_Rbx_DayOfFirstUse As Date
    Private _cvO_Rbx_CurrentTime As Date
    Private _cvO_Rbx_MachineName As String
    Private _cvO_Rbx_Machinemmac As String
    Private _x_Axis_IsDateTime As Boolean
    Private _y_Axis_IsDateTime As Boolean
    Private _z_Axis_IsDateTime As Boolean
    Private m_AddSeries_DataTimeColumn As Integer
    Private m_AddSeries_DataTimeRow As Integer
    Private m_CvO_DigiCounter As Integer
    Private m_CvO_DigiCounterRuns As Boolean
    Private m_CvO_MoreSeriesTyps As String
    Private m_CvO_ToolMode As String
    Private m_Datenanordnung As String
    Private m_HatCaption As Boolean
    Private m_ImportPath As String
    Private m_ImportRange As Microsoft.Office.Interop.Excel.Range
    Private m_ImportSeriesTyp As String
    ''' <summary>
    ''' Declare binds lazily, so sevLock.dll is located through the normal DLL search order on the
    ''' first call to any of these functions. A missing DLL therefore surfaces as
    ''' DllNotFoundException at that call, not when the module loads. Declare without Ansi, Unicode
    ''' or Auto uses ANSI marshaling, so strings cross as single-byte text in the system code page.
    ''' </summary>
    Public Declare Function sevLock_AppID Lib "sevLock.dll" Alias "AppID" () As String
    ''' <summary>
    ''' These values are passed ByVal as their underlying Integer to GetUserData and SetUserData.
    ''' They must stay 0, 1 and 2 to keep selecting the same slots on the native side.
    ''' </summary>
    Public Enum eUserData
        eUserName = 0
        eOrganization = 1
        eLicenseKey = 2
    End Enum
    ''' <summary>
    ''' Success is 1 and a missing key is 0, so callers must compare against NO_ERROR rather than
    ''' treat zero as success. Any other integer the DLL returns still converts to eErrorCode, just
    ''' without a name.
    ''' </summary>
    Public Enum eErrorCode
        NO_ERROR = 1
        ERR_LICENSEKEY_MISSING = 0
        ERR_INVALID_LICENSEKEY = -1
        ERR_INVALID_USERDATA = -2
    End Enum
    ''' <summary>
    ''' A ByRef String in a Declare is marshaled so the native side can write into it, and the text
    ''' is copied back into the caller's variable after the call. That variable can therefore hold
    ''' different text afterwards even when it was meant only as input.
    ''' </summary>
    Public Declare Function sevLock_CheckKey Lib "sevLock.dll" Alias "CheckKey" (ByRef sKey As String) As Integer

    Public Declare Function sevLock_CreateNewKey Lib "sevLock.dll" Alias "CreateNewKey" (ByRef sAppID As String) As String
    Public Declare Function sevLock_DaysUsed Lib "sevLock.dll" Alias "DaysUsed" () As Integer
    Public Declare Function sevLock_EnumMacAddresses Lib "sevLock.dll" Alias "EnumMacAddresses" () As Integer
    Public Declare Function sevLock_GetUserCounter Lib "sevLock.dll" Alias "GetUserCounter" (ByVal Index As Integer) As Integer
    Public Declare Function sevLock_GetUserData Lib "sevLock.dll" Alias "GetUserData" (ByVal nData As eUserData) As String
    Public Declare Function sevLock_HasExpired Lib "sevLock.dll" Alias "HasExpired" () As Integer
    Public Declare Function sevLock_IncUserCounter Lib "sevLock.dll" Alias "IncUserCounter" (ByVal Index As Integer) As Integer
    Public Declare Function sevLock_Init Lib "sevLock.dll" Alias "Init" (ByRef sUserName As String, ByRef sOrganization As String, ByRef sLicenseKey As String) As Integer
    Public Declare Function sevLock_InstallDate Lib "sevLock.dll" Alias "InstallDate" () As String
    Public Declare Function sevLock_IsRegistered Lib "sevLock.dll" Alias "IsRegistered" () As Integer
    ''' <summary>
    ''' The raw Integer from the native LastErrorCode is reinterpreted as eErrorCode with no range
    ''' check.
    ''' </summary>
    Public Declare Function sevLock_LastErrorCode Lib "sevLock.dll" Alias "LastErrorCode" () As eErrorCode
    Public Declare Function sevLock_LastRunDate Lib "sevLock.dll" Alias "LastRunDate" () As String
    Public Declare Function sevLock_MacAdapter Lib "sevLock.dll" Alias "MacAdapter" (ByVal nIndex As Integer) As String
    Public Declare Function sevLock_MacAddress Lib "sevLock.dll" Alias "MacAddress" (ByVal nIndex As Integer) As String
    Public Declare Function sevLock_ReadKeyFile Lib "sevLock.dll" Alias "ReadKeyFile" (ByRef sFile As String, ByVal bDeleteFile As Integer) As Integer
    Public Declare Sub sevLock_ReadUserData Lib "sevLock.dll" Alias "ReadUserData" ()
    Public Declare Function sevLock_RemoveData Lib "sevLock.dll" Alias "RemoveData" (ByVal nOption As Integer) As Integer
    Public Declare Function sevLock_ResetData Lib "sevLock.dll" Alias "ResetData" (ByVal nData As Integer, ByVal nMaxRestart As Integer) As Integer
    Public Declare Function sevLock_ResetUserCounter Lib "sevLock.dll" Alias "ResetUserCounter" (ByVal Index As Integer) As Integer
    Public Declare Function sevLock_SaveUserData Lib "sevLock.dll" Alias "SaveUserData" () As Integer
    Public Declare Function sevLock_SetDataFile Lib "sevLock.dll" Alias "SetDataFile" (ByRef sFilename As String) As Integer
    Public Declare Function sevLock_SetExpired Lib "sevLock.dll" Alias "SetExpired" (ByVal nExpired As Integer) As Integer
    Public Declare Function sevLock_SetUserData Lib "sevLock.dll" Alias "SetUserData" (ByVal nData As eUserData, ByRef sData As String) As Integer
    Public Declare Function sevLock_StartedCount Lib "sevLock.dll" Alias "StartedCount" () As Integer
    Public Declare Function sevLock_StartUp Lib "sevLock.dll" Alias "StartUp" (ByRef sAppID As String) As Integer
    Public Declare Function sevLock_VerifyDLL Lib "sevLock.dll" Alias "VerifyDLL" () As String
    Public Declare Function sevLock_Version Lib "sevLock.dll" Alias "Version" () As String
    ''' <summary>
    ''' Alias names the exported entry point, while the VB name is only what callers write. This
    ''' function is called as sevLock_VolumeID although the export is VolumeSerialNumber. Changing
    ''' an Alias, not a VB name, is what can raise EntryPointNotFoundException at the first call.
    ''' </summary>
    Public Declare Function sevLock_VolumeID Lib "sevLock.dll" Alias "VolumeSerialNumber" (ByRef sDriveLetter As String) As String
    Public Declare Function sevLock_WriteKeyFile Lib "sevLock.dll" Alias "WriteKeyFile" (ByRef sFile As String) As Integer
    ''' <summary>
    ''' VB names are case-insensitive, so the mixed sevZIP_ and sevZip_ prefixes belong to one
    ''' namespace. Adding a declaration that differs from an existing one only in case would clash.
    ''' </summary>
    Public Declare Sub sevZIP_CancelZip Lib "sevZip40.dll" Alias "CancelZip" ()
    Public Declare Function sevZIP_CheckZipFile Lib "sevZip40.dll" Alias "CheckZipFile" (ByRef sZipFile As String, ByRef sPassword As String) As Integer
    Public Declare Function sevZIP_CheckZipFileEx Lib "sevZip40.dll" Alias "CheckZipFileEx" (ByRef sZipFile As String, ByRef sPassword As String, ByVal hStatus As Integer) As Integer
    Public Declare Sub sevZip_CloseZip Lib "sevZip40.dll" Alias "CloseZip" ()
    ''' <summary>
    ''' AnsiBStr marshals the string as a length-prefixed BSTR holding ANSI text, which lets the
    ''' native side allocate or replace the returned value. ReadZip, UnZipGetCurrentFile and
    ''' ZipFileInfoEx use the same pattern for their output buffers.
    ''' </summary>
    Public Declare Function sevZip_GetComment Lib "sevZip40.dll" Alias "GetComment" (ByRef sZipFile As String, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef sComment As String) As Integer
    Public Declare Function sevZip_GetEncryption Lib "sevZip40.dll" Alias "GetEncryption" (ByRef sZipFile As String) As Integer
    ''' <summary>
    ''' A ByVal Boolean is marshaled as a four-byte Win32 BOOL (0 for False, 1 for True), not as a
    ''' single byte.
    ''' </summary>
    Public Declare Sub sevZIP_IncludeHiddenFiles Lib "sevZip40.dll" Alias "IncludeHiddenFiles" (ByVal HiddenFiles As Boolean)
    Public Declare Sub sevZIP_IncludeOnlyArchivFiles Lib "sevZip40.dll" Alias "IncludeOnlyArchivFiles" (ByVal ArchivFiles As Boolean)
    Public Declare Sub sevZIP_IncludeSystemFiles Lib "sevZip40.dll" Alias "IncludeSystemFiles" (ByVal SystemFiles As Boolean)
    ''' <summary>
    ''' LPStr passes the text as a null-terminated ANSI string. The Boolean result is read back as a
    ''' four-byte BOOL, so any nonzero value returned becomes True.
    ''' </summary>
    Public Declare Function sevZIP_Init Lib "sevZip40.dll" Alias "InitZip" (<MarshalAs(UnmanagedType.LPStr)> ByRef sInit As String) As Boolean
    Public Declare Function sevZip_IsPasswordProtected Lib "sevZip40.dll" Alias "IsPasswordProtected" (ByRef sZipFile As String) As Boolean
    Public Declare Function sevZip_IsZipFile Lib "sevZip40.dll" Alias "IsZipFile" (ByRef sZipFile As String) As Boolean
    Public Declare Function sevZip_OpenZip Lib "sevZip40.dll" Alias "OpenZip" (ByRef sZipFile As String) As Integer
    Public Declare Function sevZip_ReadZip Lib "sevZip40.dll" Alias "ReadZip" (ByVal nIndex As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef sBuffer As String) As Integer
    Public Declare Sub sevZip_ResetArchivBit Lib "sevZip40.dll" Alias "ResetArchiveBit" (ByVal ResetArchivBitOnZip As Integer)
    Public Declare Function sevZip_SetComment Lib "sevZip40.dll" Alias "SetComment" (ByRef sZipFile As String, ByRef sComment As String) As Integer
    Public Declare Sub sevZIP_SetCompressionRate Lib "sevZip40.dll" Alias "SetCompressionRate" (ByVal nRate As Integer)
    ''' <summary>
    ''' The enum is declared As Int16, so SetEncryption receives a two-byte value. Changing the
    ''' underlying type changes the width passed to the native call.
    ''' </summary>
    Public Enum EncryptMode As Int16
        None = 0
        AES128 = 1
        AES192 = 1
        AES256 = 2
    End Enum
    Public Declare Sub sevZip_SetEncryption Lib "sevZip40.dll" Alias "SetEncryption" (ByVal EncryptionMode As EncryptMode)
    Public Declare Sub sevZIP_SetLanguage Lib "sevZip40.dll" Alias "SetLanguage" (ByVal nLanguage As Integer)
    Public Declare Sub sevZIP_SetRootDir Lib "sevZip40.dll" Alias "SaveFolderLocation" (<MarshalAs(UnmanagedType.LPStr)> ByRef sRootPath As String)
    Public Declare Function sevZIP_SetTempPath Lib "sevZip40.dll" Alias "SetTempPath" (ByRef sPath As String) As Boolean
    Public Declare Function sevZIP_UnZip Lib "sevZip40.dll" Alias "UnZip" (ByRef sZipFile As String, ByRef sDestPath As String, ByRef sPassword As String, ByVal nOverwriteState As Integer, ByVal hStatus As Integer) As Integer
    Public Declare Sub sevZip_UnZipCurFile Lib "sevZip40.dll" Alias "UnZipGetCurrentFile" (<MarshalAs(UnmanagedType.AnsiBStr)> ByRef sFile As String)
    Public Declare Function sevZIP_UnzipEx Lib "sevZip40.dll" Alias "UnZipEx" (ByRef sZipFile As String, ByRef sDestPath As String, ByRef sFileSpec As String, ByVal nSubFolder As Integer, ByRef sPassword As String, ByVal nOverwriteState As Integer, ByVal hStatus As Integer) As Integer
    Public Declare Function sevZIP_ZipAddFile Lib "sevZip40.dll" Alias "ZipAddFile" (ByRef sZipFile As String, ByRef sFilesToAdd As String, ByVal nOverwrite As Integer, ByVal hStatus As Integer) As Integer
    Public Declare Function sevZIP_ZipAddFileEx Lib "sevZip40.dll" Alias "ZipAddFileEx" (ByRef sZipFile As String, ByRef sFilesToAdd As String, ByRef sPassword As String, ByVal nOverwrite As Integer, ByVal hStatus As Integer) As Integer
    Public Declare Function sevZIP_ZipDeleteFile Lib "sevZip40.dll" Alias "ZipDeleteFile" (ByRef sZipFile As String, ByRef sFilesToDelete As String, ByVal hStatus As Integer) As Integer
    Public Declare Function sevZIP_ZipFile Lib "sevZip40.dll" Alias "ZipFile" (<MarshalAs(UnmanagedType.LPStr)> ByRef sZipFile As String, <MarshalAs(UnmanagedType.LPStr)> ByRef sSourceFile As String, <MarshalAs(UnmanagedType.LPStr)> ByRef sPassword As String, ByVal nOverwrite As Integer, ByVal hStatus As Integer) As Integer
    Public Declare Function sevZIP_ZipFileCount Lib "sevZip40.dll" Alias "ZipFileCount" (ByRef sZipFile As String) As Integer
    Public Declare Function sevZIP_ZipFileInfo Lib "sevZip40.dll" Alias "ZipFileInfo" (ByRef sZipFile As String, ByVal nIndex As Integer, ByVal hWnd As Integer) As Integer
    Public Declare Function sevZIP_ZipFileInfoEx Lib "sevZip40.dll" Alias "ZipFileInfoEx" (ByRef sZipFile As String, ByVal nIndex As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef sBuffer As String) As Integer
    Public Declare Function sevZIP_ZipFolder Lib "sevZip40.dll" Alias "ZipFolder" (ByRef sZipFile As String, ByRef sSourcePath As String, ByRef sPassword As String, ByVal nOverwrite As Integer, ByVal hStatus As Integer) As Integer
    Public Declare Function sevZIP_ZipFolderEx Lib "sevZip40.dll" Alias "ZipFolderEx" (ByRef sZipFile As String, ByRef sSourcePath As String, ByRef sFileSpec As String, ByVal nSubFolder As Integer, ByRef sPassword As String, ByVal nOverwrite As Integer, ByVal hStatus As Integer) As Integer
    Public Declare Function sevZIP_ZipProgress Lib "sevZip40.dll" Alias "ZipProgress" () As Integer
    ''' <summary>
    ''' WithEvents lets methods in this module bind to the panel's events through Handles clauses.
    ''' Assigning a different GalleryPanel moves those handlers from the old instance to the new
    ''' one, and while the field is Nothing no handler runs.
    ''' </summary>
    Public WithEvents galleryPanel1 As Steema.TeeChart.GalleryPanel
    ''' <summary>
    ''' The value is stored with no range check, so any Integer, including a negative one, is
    ''' accepted and read back unchanged. It starts at 0 until set.
    ''' </summary>
    Public Property AddSeries_DataTimeColumn As Integer
        Get
            Return m_AddSeries_DataTimeColumn
        End Get
        Set(value As Integer)
            m_AddSeries_DataTimeColumn = value
        End Set
    End Property
    Public Property AddSeries_DataTimeRow As Integer
        Get
            Return m_AddSeries_DataTimeRow
        End Get
        Set(value As Integer)
            m_AddSeries_DataTimeRow = value
        End Set
    End Property
    ''' <summary>
    ''' The counter and its running flag are independent stores: setting CvO_DigiCounterRuns does
    ''' not touch the count, and nothing in this module increments it.
    ''' </summary>
    Public Property CvO_DigiCounter As Integer
        Get
            Return m_CvO_DigiCounter
        End Get
        Set(value As Integer)
            m_CvO_DigiCounter = value
        End Set
    End Property
    Public Property CvO_DigiCounterRuns As Boolean
        Get
            Return m_CvO_DigiCounterRuns
        End Get
        Set(value As Boolean)
            m_CvO_DigiCounterRuns = value
        End Set
    End Property
    ''' <summary>
    ''' String-backed properties start as Nothing, not an empty string. Code that calls string
    ''' methods on them before the first assignment must allow for Nothing.
    ''' </summary>
    Public Property CvO_MoreSeriesTyps As String
        Get
            Return m_CvO_MoreSeriesTyps
        End Get
        Set(value As String)
            m_CvO_MoreSeriesTyps = value
        End Set
    End Property
    ''' <summary>
    ''' Friend limits this property to the same assembly. Datenanordnung and HatCaption are Private
    ''' to the module, and the remaining properties are Public.
    ''' </summary>
    Friend Property CvO_ToolMode As String
        Get
            Return m_CvO_ToolMode
        End Get
        Set(value As String)
            m_CvO_ToolMode = value
        End Set
    End Property
    Private Property Datenanordnung As String
        Get
            Return m_Datenanordnung
        End Get
        Set(value As String)
            m_Datenanordnung = value
        End Set
    End Property
    ''' <summary>
    ''' The value is not cached: each read fetches HostApplication from AddinModule.CurrentInstance,
    ''' so it follows whichever add-in instance is current. It throws NullReferenceException if
    ''' CurrentInstance is Nothing at that moment.
    ''' </summary>
    Public ReadOnly Property ExcelApp As Microsoft.Office.Interop.Excel._Application
        Get
            Return AddinModule.CurrentInstance.HostApplication
        End Get
    End Property
    Private Property HatCaption As Boolean
        Get
            Return m_HatCaption
        End Get
        Set(value As Boolean)
            m_HatCaption = value
        End Set
    End Property
    Public Property ImportPath As String
        Get
            Return m_ImportPath
        End Get
        Set(value As String)
            m_ImportPath = value
        End Set
    End Property
    ''' <summary>
    ''' The property stores the Excel Range wrapper itself, not a copy of its cells, so reads return
    ''' the live range. The referenced Excel object stays held by this shared field until the
    ''' property is set to another value.
    ''' </summary>
    Public Property ImportRange As Microsoft.Office.Interop.Excel.Range
        Get
            Return m_ImportRange
        End Get
        Set(value As Microsoft.Office.Interop.Excel.Range)
            m_ImportRange = value
        End Set
    End Property
    Public Property ImportSeriesTyp As String
        Get
            Return m_ImportSeriesTyp
        End Get
        Set(value As String)
            m_ImportSeriesTyp = value
        End Set
    End Property
End Module
