''' <summary>
''' Holds the shared constants, record layouts and module-level arrays used to exchange users, logs,
''' time zones, bells and messages with a device, plus a few helpers. The arrays are sized from the
''' constants declared here, so a count change should be made in both places. The helpers convert a
''' dotted IPv4 string to a signed 32-bit integer and turn the shared gErrorCode into a message or a
''' seriousness flag. gErrorCode is the only state those two error helpers share, so it must be set
''' before either is called.
''' </summary>
Module mdlPubicFunction

    '=====================================================
    '1 BASIC User Information Constants
    '2 ATOMIC and other basic time range format
    '3 ATOMIC settings constants
    '4 PRINCE and other Device settings constants ( non TYPE deifnition)
    '5 PRINCE Settings for basic message and alarm
    '6 PRINCE Bell Messages Settings
    '7 PRINCE Bell Alarm Settings
    '=====================================================

    '***************************************************************
    '***************************************************************
    '1 BASIC User Information Constants
    '***************************************************************
    Public Const MB_OK As Integer = &H0S
    ''' <summary>
    ''' These constants have no type clause, so each is typed from its literal, here Integer.
    ''' </summary>
    Public Const MAX_ENROLL_COUNT = 10000
    Public Const FP_FEATURE_SIZE = 1404
    Public Const USER_BRIEFINFO_SIZE = 24

    '2 LOCALE constants
    Public Const LOCALE_USER_DEFAULT As Integer = &H400S
    Public Const LOCALE_SSHORTDATE As Integer = &H1FS
    Public Const LOCALE_SLONGDATE As Integer = &H20S

    'Log/Event log structures
    Public Const MAX_SLOG_COUNT = 5000
    Public Const SUPERLOG_SIZE = 40
    ''' <summary>
    ''' MAX_GLOG_COUNT is 100000, the same count that LOGDATA9DEGIT.Initialize allocates (indexes 0
    ''' to 99999).
    ''' </summary>
    Public Const MAX_GLOG_COUNT As Long = 100000
    Public Const GENERALLOG_SIZE As Long = 36


    '***************************************************************'
    '***************************************************************
    '2 ATOMIC and other basic time range format
    '***************************************************************
    Public Structure ATOMIC_TZONE
        ''' <summary>
        ''' Each field is one Byte, which gives the four bytes counted by ATOMIC_TZONE_SIZE.
        ''' </summary>
        Public SHour As Byte
        Public SMin As Byte
        Public EHour As Byte
        Public EMin As Byte
    End Structure
    '***************************************************************'
    '3 ATOMIC settings constants
    '***************************************************************
    Public Const SZ_NAME_LEN = 24
    Public Const SZ_PWD_LEN = 6
    Public Const SZ_INFO_LEN = 64
    Public Const SZ_FNAME_LEN = 20

    Public Const ATOMIC_TZONE_SIZE = 4

    'Arrangement of DB_ACCESS_TS and DB_ACCESS_TG
    Public DbAccessTSArray(0 To 6, 0 To 49) As ATOMIC_TZONE
    ''' <summary>
    ''' The first index of DbAccessTSArray runs 0 to 6, giving seven rows. Its second index runs 0
    ''' to 49, giving 50 entries per row, which matches DB_ACCESS_TS_COUNT.
    ''' </summary>
    Public DbAccessTGArray(0 To 19) As Byte
    Public DbMultiIdentSetArray(0 To 49) As Byte
    Public DbTimeRecordSetArray(0 To 49) As Byte
    Public tempTZArray(499) As Integer
    Public tempBuff(4096) As Integer

    'User
    Public Const DB_ACCESS_TS_COUNT = 50
    Public Const DB_ACCESS_TG_COUNT = 5
    Public Const DB_MULTIIDENT_SET_COUNT = 10
    Public Const DB_TIMERECORD_SET_COUNT = 10


    'Time Zone
    Public Const DB_PASS_TZ_COUNT = 32
    Public Const DB_GROUP_TZ_COUNT = 32
    Public Const DB_TIMEZONE_TZ_COUNT = 32

    ''' <summary>
    ''' The bound comes from DB_PASS_TZ_COUNT, so this array always holds exactly that many zones,
    ''' indexes 0 to 31.
    ''' </summary>
    Public DbPassTZArray(0 To DB_PASS_TZ_COUNT - 1) As ATOMIC_TZONE
    Public DbGroupTZArray(0 To 319) As Byte
    Public DbTimeTZArray(0 To 223) As Byte


    Public Structure USERINFO_FLAG_TYPE
        Public dwID As Integer
        Public dwUsedFlag As Integer
        Public byUseGroupTZ As Integer
        Public byUseGroupVM As Integer
        Public byMgr As Integer
        Public bEnable As Integer
    End Structure
    Public Structure SUPERLOG_TYPE
        Public dwID As Integer
        Public dwUID As Integer
        Public byAction As Integer
        Public bySupData As Integer
        Public dwYear As Integer
        Public dwMonth As Integer
        Public dwDay As Integer
        Public dwHour As Integer
        Public dwMin As Integer
        Public dwSec As Integer
    End Structure
    'For 16 bit fingerprint device
    Public Structure GENERALLOG_TYPE
        Public dwID As Long
        Public byAction As Long
        Public bySupData As Long
        Public dwYear As Long
        Public dwMonth As Long
        Public dwDay As Long
        Public dwHour As Long
        Public dwMin As Long
        Public dwSec As Long
        ''' <summary>
        ''' Zeroes dwID through dwMin so that a reused record starts from a known state.
        ''' </summary>
        Public Sub Initialize()
            dwID = 0
            byAction = 0
            bySupData = 0
            dwYear = 0
            dwMonth = 0
            dwDay = 0
            dwHour = 0
            dwMin = 0
        End Sub
    End Structure
    Public Structure LOGDATA9DEGIT
        <VBFixedArray(6)> Public LogPasstiem() As GENERALLOG_TYPE
        ''' <summary>
        ''' Must be called before LogPasstiem is indexed, because a structure's array field starts
        ''' as Nothing. The ReDim replaces whatever array was there before, so any earlier entries
        ''' are lost.
        ''' </summary>
        Public Sub Initialize()
            ReDim LogPasstiem(99999)
            Dim i As Integer
            For i = 0 To 99999
                ' Every one of the 100000 entries is reset in turn, so a call costs time
                ' proportional to MAX_GLOG_COUNT.
                LogPasstiem(i).Initialize()
            Next
        End Sub
    End Structure

    '***************************************************************'
    '4 PRINCE and other Device settings constants ( non TYPE deifnition)
    '***************************************************************
    Public Const MSG_LEN = 60

    'Time shared for other device
    Public Const DB_BELLINFO_SIZE = 20
    Public Const DB_BELLINFO_COUNT = 10
    Public Const DB_MSGINFO_SIZE = 100
    Public Const DB_MSGINFO_COUNT = 10
    Public Const POWER_OPTION_OFF = 0
    Public Const POWER_OPTION_ON = 1
    Public Const POWER_OPTION_RESTART = 2
    '*******************************************************************************'
    '5 PRINCE Settings for basic message and alarm
    Public Structure DB_MSGINFO
        Public SMSID As Integer
        Public Valid As Integer
        Public Tag As Integer
        Public Belong As Integer
        Public ValidMin As Integer
        Public dwYear As Integer
        Public dwMonth As Integer
        Public dwDay As Integer
        Public dwHour As Integer
        Public dwMin As Integer
        <VBFixedArray(MSG_LEN - 1)> Public Contents() As Byte

        ''' <summary>
        ''' ReDim with an upper bound of MSG_LEN - 1 gives 60 bytes, indexes 0 to 59. Until this
        ''' runs, Contents is Nothing, and that includes the elements of DbMSGInfoArray.
        ''' </summary>
        Public Sub Initialize()
            ReDim Contents(MSG_LEN - 1)
        End Sub
    End Structure
    '6 PRINCE Bell Messages Settings
    Public Structure DB_BELLINFO
        Public byHour As Integer
        Public byMin As Integer
        Public bySec As Integer
        Public wLength As Integer
        Public byBellKind As Integer
    End Structure

    '7 PRINCE Bell Alarm Settings

    Public DbBellInfoArray(0 To DB_BELLINFO_COUNT - 1) As DB_BELLINFO
    ''' <summary>
    ''' Each element's Contents array starts as Nothing, so Initialize must be called on an element
    ''' before its message bytes are written.
    ''' </summary>
    Public DbMSGInfoArray(0 To DB_MSGINFO_COUNT - 1) As DB_MSGINFO

    'Support device
    Public gMachineNumber As Integer
    ''' <summary>
    ''' pubGetErrorString and pubIsSeriousError both read this value, so it must hold the code of
    ''' the last operation before either is called.
    ''' </summary>
    Public gErrorCode As Integer

    '''DLL Windows funtion declare
    Public Declare Function GetSystemDefaultLangID Lib "kernel32" () As Short

    ''' <summary>
    ''' The ANSI entry point writes into the caller's string, so lpLCData must already hold at least
    ''' cchData characters.
    ''' </summary>
    Public Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer, ByVal LCType As Integer, ByVal lpLCData As String, ByVal cchData As Integer) As Integer

    ''' <summary>
    ''' Parses a dotted address octet by octet and builds the result as a base-256 number in a
    ''' Double. If any of the first three dots is missing, it returns 0. Because txtIP is ByRef, the
    ''' caller's string is shortened as octets are consumed, so the caller should pass a copy if the
    ''' original text is still needed.
    ''' </summary>
    Public Function pubIPAddrToLong(ByRef txtIP As String) As Integer
        Dim Point As Integer
        Dim tempStr As String
        Dim result As Double

        Point = InStr(1, txtIP, ".", vbTextCompare)
        If Point = 0 Then pubIPAddrToLong = 0 : Exit Function

        tempStr = Strings.Left(txtIP, Point - 1)
        ' Mid drops the octet just read together with its dot, so the next InStr call finds the
        ' following separator.
        txtIP = Mid(txtIP, Point + 1)
        result = Val(tempStr)


        Point = InStr(1, txtIP, ".", vbTextCompare)
        If Point = 0 Then pubIPAddrToLong = 0 : Exit Function
        tempStr = Strings.Left(txtIP, Point - 1)
        txtIP = Mid(txtIP, Point + 1)
        result = result * 256 + Val(tempStr)


        Point = InStr(1, txtIP, ".", vbTextCompare)
        If Point = 0 Then pubIPAddrToLong = 0 : Exit Function
        tempStr = Strings.Left(txtIP, Point - 1)
        txtIP = Mid(txtIP, Point + 1)
        result = result * 256 + Val(tempStr)


        result = result * 256 + Val(txtIP)
        ' Values above the signed 32-bit maximum are wrapped into the negative range so that CInt
        ' does not overflow. In the example, 3232235786 - 4294967296 = -1062731510, which has the
        ' same 32-bit pattern as the unsigned value.
        If result > &H7FFFFFFF Then
            result = result - &H100000000
        End If
        pubIPAddrToLong = CInt(result)

    End Function
    ''' <summary>
    ''' Maps gErrorCode to a fixed English message. Any code not listed leaves the result
    ''' unassigned, so the function returns Nothing.
    ''' </summary>
    Public Function pubGetErrorString() As String
        Select Case gErrorCode
            Case 0
                pubGetErrorString = "No Error"
            Case 1
                pubGetErrorString = "Can 't open com port"
            Case 2
                pubGetErrorString = "Can 't set com port"
            Case 3
                pubGetErrorString = "Error in creating socket"
            Case 4
                pubGetErrorString = "Error in setting socket option"
            Case 5
                pubGetErrorString = "Error in connecting"
            Case 6
                pubGetErrorString = "The Password (or the machine ID) is incorrect"
            Case 100
                pubGetErrorString = "No connected machine"
            Case 101
                pubGetErrorString = "Can 't send data to device"
            Case 102
                pubGetErrorString = "Can 't read data from device"
            Case 103
                pubGetErrorString = "Error in parameter"
            Case 104
                pubGetErrorString = "Can't carry out the operation."
            Case 105
                pubGetErrorString = "Duplicated FP(or CARD) data"
            Case 106
                pubGetErrorString = "Error in allocating memory"
        End Select
    End Function
    ''Declare enable device
    Public Function pubEnabeDevice(ByRef Enable As Integer) As Boolean

    End Function

    Public Function pubIsSeriousError() As Boolean
        ' Only codes 103, 104 and 105 are classed as not serious. Every other value, including 0,
        ' returns True, so callers should check for success before asking whether an error is
        ' serious.
        If gErrorCode = 103 Or gErrorCode = 104 Or gErrorCode = 105 Then
            pubIsSeriousError = False

        Else
            pubIsSeriousError = True
        End If

    End Function

End Module
