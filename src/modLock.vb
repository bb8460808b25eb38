' Declares the exported functions of sevLock.dll so the rest of the program can call them as
' ordinary module members. Two enums give names to integer codes that cross that boundary. Each
' Declare binds a .NET name to an export through Alias. The DLL is resolved at the first call, so
' a missing DLL shows up as an exception at call time. The enums appear directly in signatures, so
' their numeric values are part of the binary contract.
Option Strict Off
Option Explicit On 

Imports System

Module modLock

    ''' <summary>
    ''' Selects the user field that GetUserData and SetUserData address; the raw number is what
    ''' reaches the DLL.
    ''' </summary>
    Public Enum eUserData

        UserName = 0
        UserCompany = 1
        UserAddress = 2
        UserPostalcode = 3
        UserCity = 4
        UserOtherInfo = 5
        ''' <summary>
        ''' Jumps to 9 and leaves 6 to 8 unused; renumbering any member would address a different
        ''' field in the DLL.
        ''' </summary>
        UserKey = 9

    End Enum

    ''' <summary>
    ''' Return type of LastErrorCode, so the DLL's integer lands straight in this enum; a number not
    ''' listed here still arrives as an unnamed value.
    ''' </summary>
    Public Enum eErrorCode
        ErrorCode_None = 0
        ErrorCode_NoDevLicense = 1
        ErrorCode_NoInit = 2
        ErrorCode_NoAppID = 3
        ErrorCode_MissingUserData = 4
        ErrorCode_SaveReg = 5
        ErrorCode_DeleteReg = 6
        ErrorCode_WrongDate = 7
        ErrorCode_RestartExceeded = 8
        ErrorCode_InvalidFile = 9
        ErrorCode_NoUserData = 10
        ErrorCode_DeleteFile = 11
        ErrorCode_BadIndex = 12
        ''' <summary>
        ''' Sits apart from the contiguous 0 to 12 range.
        ''' </summary>
        ErrorCode_Unknown = 99


    End Enum


    ''' <summary>
    ''' No Ansi or Unicode keyword is given, so strings marshal as ANSI; ByRef lets the callee's
    ''' changes flow back.
    ''' </summary>
    Public Declare Function sevLock_Init Lib "sevLock.dll" Alias "Init" (ByRef sUserName As String, ByRef sOrganization As String, ByRef sLicenseKey As String) As Integer

    Public Declare Function sevLock_VerifyDLL Lib "sevLock.dll" Alias "VerifyDLL" () As String

    Public Declare Function sevLock_SetDataFile Lib "sevLock.dll" Alias "SetDataFile" (ByRef sFilename As String) As Integer

    Public Declare Function sevLock_StartUp Lib "sevLock.dll" Alias "StartUp" (ByRef sAppID As String) As Integer

    Public Declare Function sevLock_AppID Lib "sevLock.dll" Alias "AppID" () As String
    Public Declare Function sevLock_InstallDate Lib "sevLock.dll" Alias "InstallDate" () As String

    Public Declare Function sevLock_StartedCount Lib "sevLock.dll" Alias "StartedCount" () As Integer
    Public Declare Function sevLock_DaysUsed Lib "sevLock.dll" Alias "DaysUsed" () As Integer
    Public Declare Function sevLock_LastRunDate Lib "sevLock.dll" Alias "LastRunDate" () As String

    ''' <summary>
    ''' Integer is 32-bit here; these flags come back as numbers, not Boolean, and Option Strict Off
    ''' lets callers test them in If directly.
    ''' </summary>
    Public Declare Function sevLock_IsRegistered Lib "sevLock.dll" Alias "IsRegistered" () As Integer
    Public Declare Function sevLock_HasExpired Lib "sevLock.dll" Alias "HasExpired" () As Integer
    Public Declare Function sevLock_SetExpired Lib "sevLock.dll" Alias "SetExpired" (ByVal nExpired As Integer) As Integer

    Public Declare Function sevLock_GetUserCounter Lib "sevLock.dll" Alias "GetUserCounter" (ByVal Index As Integer) As Integer
    Public Declare Function sevLock_IncUserCounter Lib "sevLock.dll" Alias "IncUserCounter" (ByVal Index As Integer) As Integer

    Public Declare Function sevLock_GetUserData Lib "sevLock.dll" Alias "GetUserData" (ByVal nData As eUserData) As String
    Public Declare Function sevLock_SetUserData Lib "sevLock.dll" Alias "SetUserData" (ByVal nData As eUserData, ByRef sData As String) As Integer

    Public Declare Function sevLock_LastErrorCode Lib "sevLock.dll" Alias "LastErrorCode" () As eErrorCode
    Public Declare Function sevLock_Version Lib "sevLock.dll" Alias "Version" () As String
    Public Declare Function sevLock_CheckKey Lib "sevLock.dll" Alias "CheckKey" (ByRef sKey As String) As Integer
    Public Declare Function sevLock_SaveUserData Lib "sevLock.dll" Alias "SaveUserData" () As Integer
    ''' <summary>
    ''' bDeleteFile is an Integer, so callers pass 0 or a nonzero value rather than a Boolean.
    ''' </summary>
    Public Declare Function sevLock_ReadKeyFile Lib "sevLock.dll" Alias "ReadKeyFile" (ByRef sFile As String, ByVal bDeleteFile As Integer) As Integer
    Public Declare Function sevLock_WriteKeyFile Lib "sevLock.dll" Alias "WriteKeyFile" (ByRef sFile As String) As Integer
    ''' <summary>
    ''' The only Sub among these declarations, so it gives no return value to check.
    ''' </summary>
    Public Declare Sub sevLock_ReadUserData Lib "sevLock.dll" Alias "ReadUserData" ()
    Public Declare Function sevLock_RemoveData Lib "sevLock.dll" Alias "RemoveData" (ByVal nOption As Integer) As Integer
    Public Declare Function sevLock_ResetData Lib "sevLock.dll" Alias "ResetData" (ByVal nData As Integer, ByVal nMaxRestart As Integer) As Integer
    Public Declare Function sevLock_ResetUserCounter Lib "sevLock.dll" Alias "ResetUserCounter" (ByVal Index As Integer) As Integer

    Public Declare Function sevLock_CreateNewKey Lib "sevLock.dll" Alias "CreateNewKey" (ByRef sAppID As String) As String


    Public Declare Function sevLock_EnumMacAddresses Lib "sevLock.dll" Alias "EnumMacAddresses" () As Integer
    Public Declare Function sevLock_MacAddress Lib "sevLock.dll" Alias "MacAddress" (ByVal nIndex As Integer) As String
    Public Declare Function sevLock_MacAdapter Lib "sevLock.dll" Alias "MacAdapter" (ByVal nIndex As Integer) As String
    ''' <summary>
    ''' The .NET name differs from the exported name VolumeSerialNumber, so a search for one will
    ''' not find the other.
    ''' </summary>
    Public Declare Function sevLock_VolumeID Lib "sevLock.dll" Alias "VolumeSerialNumber" (ByRef sDriveLetter As String) As String

End Module
