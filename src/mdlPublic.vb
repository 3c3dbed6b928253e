' Holds the shared codes and data plumbing for several native device libraries: module-level
' numeric constants, a result-code-to-text lookup, and helpers that move Visual Basic structures
' to and from unmanaged memory. The helpers work in pairs. ConvertMarshalStructureToString turns a
' structure into space-separated two-digit hex text, and ConvertStringToMarshalStructure parses
' that text back into a BELLINFO or DOORTIME. ConvertStructureToByteArray and
' ConvertByteArrayToStructure make the same round trip through raw byte arrays. FOWAttend1,
' FOWAttend2, LFWAttend, FK623 and RIMAPI declare native entry points, each class bound to its own
' library file under the dll folder, so a call with the same name in two classes reaches a
' different library, often with a different signature. S_VL carries its own result codes, string
' keys and list-index mappings, and FK623 adds two text helpers and one shared handle field.
Imports System.Runtime.InteropServices

Module mdlPublic

    ''' <summary>
    ''' Module-wide text constant. S_VL declares its own gstrNoDevice, and code inside S_VL sees
    ''' that one instead of this.
    ''' </summary>
    Public Const gstrNoDevice As String = "��辺����ͧ�ѹ�֡���"

    Public Const NEWS_EXTEND As Short = 2 'bit7:0 extend verify  bit6-bit0 news id
    Public Const NEWS_STANDARD As Short = 1 'bit7:1 standard verift  bit6-bit0 news id
    ''' <summary>
    ''' The bells of a day; BELLINFO's arrays are sized from it.
    ''' </summary>
    Public Const MAX_BELLCOUNT_DAY As Short = 24
    Public Const MAX_PASSTIMECOUNT As Integer = 6
    ''' <summary>
    ''' 255 is the largest value a single Byte can hold, so a group number up to this limit fits in
    ''' one byte.
    ''' </summary>
    Public Const MAX_TIMEGROUP As Integer = 255
    Public Const MAX_PASSCTRL_COUNT As Short = 7

    '-- Connect Kind
    Public Const PROTOCOL_TCPIP As Integer = 0
    ''' <summary>
    ''' The protocol codes are Integers. The declarations with an nProtocolType parameter are
    ''' FK_ConnectNet in FOWAttend1, FOWAttend2 and FK623; LFWAttend's FK_ConnectNet has no such
    ''' parameter.
    ''' </summary>
    Public Const PROTOCOL_UDP As Integer = 1

    '-- Backup Number
    Public Const BACKUP_FP_0 As Integer = 0
    ''' <summary>
    ''' The BACKUP_FP_ values run from 0 to 9 without gaps, so a loop from BACKUP_FP_0 to
    ''' BACKUP_FP_9 visits all ten.
    ''' </summary>
    Public Const BACKUP_FP_1 As Integer = 1
    Public Const BACKUP_FP_2 As Integer = 2
    Public Const BACKUP_FP_3 As Integer = 3
    Public Const BACKUP_FP_4 As Integer = 4
    Public Const BACKUP_FP_5 As Integer = 5
    Public Const BACKUP_FP_6 As Integer = 6
    Public Const BACKUP_FP_7 As Integer = 7
    Public Const BACKUP_FP_8 As Integer = 8
    Public Const BACKUP_FP_9 As Integer = 9
    ''' <summary>
    ''' BACKUP_PSW and BACKUP_CARD continue the same numbering right after the ten BACKUP_FP_
    ''' values. A test of "below 10" therefore separates the BACKUP_FP_ group from these two.
    ''' </summary>
    Public Const BACKUP_PSW As Integer = 10
    Public Const BACKUP_CARD As Integer = 11

    '-- SLOG Kind
    Public Const LOG_ENROLL_USER As Integer = 3             '//add user
    ''' <summary>
    ''' The super-log kinds run from 3 to 14 with no gaps. Values 1 and 2 have no constant in this
    ''' list.
    ''' </summary>
    Public Const LOG_ENROLL_MANAGER As Integer = 4          '//add manager
    Public Const LOG_ENROLL_DELFP As Integer = 5            '//delete fp
    Public Const LOG_ENROLL_DELPASS As Integer = 6          '//delete password
    Public Const LOG_ENROLL_DELCARD As Integer = 7          '//delete card number
    Public Const LOG_LOG_ALLDEL As Integer = 8              '//delete all logs
    Public Const LOG_SETUP_SYS As Integer = 9               '//chage system option
    ''' <summary>
    ''' LOG_SETUP_TIME through LOG_SETUP_DOOR (10 to 14) share their numbers with LOG_OPEN_DOOR
    ''' through LOG_PROG_CLOSE below. A bare kind value cannot tell the two lists apart; the log it
    ''' was read from decides which list applies.
    ''' </summary>
    Public Const LOG_SETUP_TIME As Integer = 10             '//change system time
    Public Const LOG_SETUP_LOG As Integer = 11              '//change log option
    Public Const LOG_SETUP_COMM As Integer = 12
    Public Const LOG_PASSTIME As Integer = 13
    Public Const LOG_SETUP_DOOR As Integer = 14


    '-- GLOG Kind
    Public Const LOG_FPVERIFY As Integer = 1
    ''' <summary>
    ''' General-log kinds run from 1 to 7. Values 3 to 7 equal LOG_ENROLL_USER through
    ''' LOG_ENROLL_DELCARD, so these lists are also kept apart by log type, not by value.
    ''' </summary>
    Public Const LOG_PASSVERIFY As Integer = 2
    Public Const LOG_CARDVERIFY As Integer = 3
    Public Const LOG_FPPASS_VERIFY As Integer = 4
    Public Const LOG_FPCARD_VERIFY As Integer = 5
    Public Const LOG_PASSFP_VERIFY As Integer = 6
    ''' <summary>
    ''' LOG_CARDFP_VERIFY at 7 is the highest general-log kind. The door kinds start at 10, which
    ''' leaves 8 and 9 without a constant among the log kinds here.
    ''' </summary>
    Public Const LOG_CARDFP_VERIFY As Integer = 7


    '-- AGLOG Kind
    Public Const LOG_OPEN_DOOR As Integer = 10
    ''' <summary>
    ''' The door-event kinds run from 10 to 19 without gaps. The first five overlap the super-log
    ''' setup kinds 10 to 14.
    ''' </summary>
    Public Const LOG_CLOSE_DOOR As Integer = 11
    Public Const LOG_OPEN_HAND As Integer = 12
    Public Const LOG_OPEN_THREAT As Integer = 13
    Public Const LOG_PROG_OPEN As Integer = 14
    Public Const LOG_PROG_CLOSE As Integer = 15
    Public Const LOG_OPEN_IREGAL As Integer = 16
    Public Const LOG_CLOSE_IREGAL As Integer = 17
    Public Const LOG_OPEN_COVER As Integer = 18
    Public Const LOG_CLOSE_COVER As Integer = 19

    '-- IOMode
    Public Const LOG_IOMODE_IN As Integer = 0           '//IN
    ''' <summary>
    ''' The in/out modes are four consecutive values, 0 to 3. The two "over" modes come after plain
    ''' IN and OUT.
    ''' </summary>
    Public Const LOG_IOMODE_OUT As Integer = 1           '//Out
    Public Const LOG_IOMODE_OVER_IN As Integer = 2           '//Over IN
    Public Const LOG_IOMODE_OVER_OUT As Integer = 3           '//Over Out

    Public Const MP_NONE As Integer = 0
    Public Const MP_ALL As Integer = 1

    Public Const GET_MANAGERS As Integer = 1
    ''' <summary>
    ''' The GET_ selectors form one run from 1 to 9. An array indexed directly by them needs an
    ''' upper bound of 9, and element 0 stays unused.
    ''' </summary>
    Public Const GET_USERS As Integer = 2
    Public Const GET_FPS As Integer = 3
    Public Const GET_PSWS As Integer = 4
    Public Const GET_SLOGS As Integer = 5
    Public Const GET_GLOGS As Integer = 6
    Public Const GET_ASLOGS As Integer = 7
    Public Const GET_AGLOGS As Integer = 8
    Public Const GET_CARDS As Integer = 9


    ''' <summary>
    ''' The device-info indexes are not contiguous: they run 1 to 10, then jump to DI_VERIFY_KIND at
    ''' 24 and DI_MULTIUSERS at 77. A loop over 1 to 10 therefore misses those two.
    ''' </summary>
    Public Const DI_MANAGERS As Integer = 1
    Public Const DI_MACHINENUM As Integer = 2
    Public Const DI_LANGAUGE As Integer = 3
    Public Const DI_POWEROFF_TIME As Integer = 4
    Public Const DI_LOCK_CTRL As Integer = 5
    Public Const DI_GLOG_WARNING As Integer = 6
    Public Const DI_SLOG_WARNING As Integer = 7
    Public Const DI_VERIFY_INTERVALS As Integer = 8
    Public Const DI_RSCOM_BPS As Integer = 9
    Public Const DI_DATE_SEPARATE As Integer = 10
    Public Const DI_VERIFY_KIND As Integer = 24
    Public Const DI_MULTIUSERS As Integer = 77
    ''' <summary>
    ''' Each BPS_ constant holds a small code from 3 to 7, not the rate in its name. Code that needs
    ''' the actual rate must map the code itself.
    ''' </summary>
    Public Const BPS_9600 As Integer = 3
    Public Const BPS_19200 As Integer = 4
    Public Const BPS_38400 As Integer = 5
    Public Const BPS_57600 As Integer = 6
    Public Const BPS_115200 As Integer = 7

    '-- Query Product Data
    Public Const PRODUCT_SERIALNUMBER As Short = 1
    ''' <summary>
    ''' The product-data indexes are declared Short, while the FK_GetProductData declarations take
    ''' nDataIndex As Integer. Short widens to Integer implicitly, so passing them needs no explicit
    ''' conversion.
    ''' </summary>
    Public Const PRODUCT_BACKUPNUMBER As Short = 2
    Public Const PRODUCT_CODE As Short = 3
    Public Const PRODUCT_NAME As Short = 4
    Public Const PRODUCT_WEB As Short = 5
    Public Const PRODUCT_DATE As Short = 6
    Public Const PRODUCT_SENDTO As Short = 7

    '-- Door
    Public Const DOOR_CONROLRESET As Integer = 0
    Public Const DOOR_OPEND As Integer = 1
    Public Const DOOR_CLOSED As Integer = 2
    Public Const DOOR_COMMNAD As Integer = 3


    ''' <summary>
    ''' Module-level result codes use 1 for success, 0 for not supported and negative values for
    ''' failures, and no constant is -13. S_VL declares different codes under some of the same names
    ''' (its RUN_SUCCESS is 0), and inside S_VL those shadow these.
    ''' </summary>
    Public Const RUN_SUCCESS As Integer = 1                                 '   //Runned Success
    Public Const RUNERR_NOSUPPORT As Integer = 0                            '   //No support
    Public Const RUNERR_UNKNOWNERROR As Integer = -1                        '   //Unknown error
    Public Const RUNERR_NO_OPEN_COMM As Integer = -2                        '   //No Open Comm
    Public Const RUNERR_WRITE_FAIL As Integer = -3                          '   //Write Error
    Public Const RUNERR_READ_FAIL As Integer = -4                           '   //Read Error
    Public Const RUNERR_INVALID_PARAM As Integer = -5                       '   //Parameter Error
    Public Const RUNERR_NON_CARRYOUT As Integer = -6                        '   //execution of command failed
    Public Const RUNERR_DATAARRAY_END As Integer = -7                       '   //End of data
    ''' <summary>
    ''' Unlike its neighbours, RUNERR_DATAARRAY_NONE has no trailing description, but
    ''' ReturnResultPrint still has a Case for -8.
    ''' </summary>
    Public Const RUNERR_DATAARRAY_NONE As Integer = -8
    Public Const RUNERR_MEMORY As Integer = -9                              '   //Memory Allocating Error
    Public Const RUNERR_MIS_PASSWORD As Integer = -10                       '   //License Error
    Public Const RUNERR_MEMORYOVER As Integer = -11                         '   //full enrolldata & can`t put enrolldata
    Public Const RUNERR_DATADOUBLE As Integer = -12                         '   //this id is already  existed.
    Public Const RUNERR_MANAGEROVER As Integer = -14                        '   //full manager & can`t put manager.
    Public Const RUNERR_FPDATAVERSION As Integer = -15                      '   //mistake fp data version.

    ''' <summary>
    ''' Maps a module-level result code to display text. Each Case is written as an offset from
    ''' RUNERR_FPDATAVERSION (-15): -15 + 16 = 1 matches RUN_SUCCESS, and -15 + 13 = -2 matches
    ''' RUNERR_NO_OPEN_COMM. Offset 2 (value -13) has no Case, so -13 reaches Case Else, as does any
    ''' code above 1 or below -15. The argument is ByRef but is only read, never changed.
    ''' </summary>
    Public Function ReturnResultPrint(ByRef anResultCode As Integer) As String
        Select Case anResultCode
            Case RUNERR_FPDATAVERSION + 16 '1' ' (RUN_SUCCESS)
                ReturnResultPrint = "Successful!"
            Case RUNERR_FPDATAVERSION + 15 '0' ' (RUNERR_NOSUPPORT)
                ReturnResultPrint = "No support"
            Case RUNERR_FPDATAVERSION + 14 '-1' ' (RUNERR_UNKNOWNERROR)
                ReturnResultPrint = "Unknown error"
            Case RUNERR_FPDATAVERSION + 13 '-2' ' (RUNERR_NO_OPEN_COMM)
                ReturnResultPrint = "No Open Comm"
            Case RUNERR_FPDATAVERSION + 12 '-3' ' (RUNERR_WRITE_FAIL)
                ReturnResultPrint = "Write Error"
            Case RUNERR_FPDATAVERSION + 11 '-4' ' (RUNERR_READ_FAIL)
                ReturnResultPrint = "Read Error"
            Case RUNERR_FPDATAVERSION + 10 '-5' ' (RUNERR_INVALID_PARAM)
                ReturnResultPrint = "Parameter Error"
            Case RUNERR_FPDATAVERSION + 9 '-6' ' (RUNERR_NON_CARRYOUT)
                ReturnResultPrint = "execution of command failed"
            Case RUNERR_FPDATAVERSION + 8 '-7' ' (RUNERR_DATAARRAY_END)
                ReturnResultPrint = "End of data"
            Case RUNERR_FPDATAVERSION + 7 '-8' ' (RUNERR_DATAARRAY_NONE)
                ReturnResultPrint = "���辺�����Ź�"
            Case RUNERR_FPDATAVERSION + 6 '-9' ' (RUNERR_MEMORY)
                ReturnResultPrint = "Memory Allocating Error"
            Case RUNERR_FPDATAVERSION + 5 '-10' ' (RUNERR_MIS_PASSWORD)
                ReturnResultPrint = "License Error"
            Case RUNERR_FPDATAVERSION + 4 '-11' ' (RUNERR_MEMORYOVER)
                ReturnResultPrint = "full enrolldata & can`t put enrolldata"
            Case RUNERR_FPDATAVERSION + 3 '-12' ' (RUNERR_DATADOUBLE)
                ReturnResultPrint = "this ID is already  existed."
            Case RUNERR_FPDATAVERSION + 1 '-14' ' (RUNERR_MANAGEROVER)
                ReturnResultPrint = "full manager & can`t put manager."
            Case RUNERR_FPDATAVERSION '-15' ' (RUNERR_FPDATAVERSION)
                ReturnResultPrint = "mistake fp data version."
            ' Case Else returns the same text as -1, so the text alone cannot tell an unrecognised
            ' code from RUNERR_UNKNOWNERROR.
            Case Else
                ReturnResultPrint = "Unknown error"
        End Select
    End Function

    ''' <summary>
    ''' Parses text in the form ConvertMarshalStructureToString produces, two hex digits per byte
    ''' with one separator character between pairs. The bytes go into unmanaged memory and are read
    ''' back as the structure anTypeNumber selects: 1 gives a BELLINFO, 5 gives a DOORTIME, and any
    ''' other number gives Nothing. Pairs are read every third character, so the separator can be
    ''' any single character, not only a space. The result is boxed in Object, so the caller casts
    ''' it back to the structure type.
    ''' </summary>
    Public Function ConvertStringToMarshalStructure(ByVal astrBuff As String, ByVal anTypeNumber As Integer) As Object
        Dim alwBuff() As Byte
        Dim lnLoop As Integer
        Dim alwTemp As Int32
        Dim lptrVal As IntPtr

        ' Length / 3 is floating-point division, and the assignment to Int32 rounds to the nearest
        ' whole number. For "0A 1B 2C", which has length 8, 8 / 3 + 1 is about 3.67 and becomes 4.
        ' Four bytes are therefore copied later: the three parsed values plus one zero.
        alwTemp = astrBuff.Length / 3 + 1
        ' ReDim with upper bound alwTemp creates alwTemp + 1 zero-filled elements. Any slot the
        ' loop does not write stays 0.
        ReDim alwBuff(alwTemp)
        ' Starts at 1 because Mid counts characters from 1.
        lnLoop = 1
        While lnLoop <= astrBuff.Length
            ' lnLoop steps by 3 (1, 4, 7, ...), so lnLoop - 1 is always a multiple of 3 and the
            ' division gives exact indexes 0, 1, 2. Mid takes two characters, and Val with the &H
            ' prefix reads them as hexadecimal, so "1B" becomes 27. If the string ends after a
            ' single character, Mid returns just that character and it is read alone.
            alwBuff(((lnLoop - 1) / 3)) = Val("&H" & Mid(astrBuff, lnLoop, 2))
            lnLoop = lnLoop + 3
        End While
        ' The CoTaskMem block is exactly alwTemp bytes, filled from the start of alwBuff.
        ' PtrToStructure copies the block's contents into a new managed structure. That copy is
        ' why the block can be freed at the end, after the Select, without affecting the returned
        ' value.
        lptrVal = Marshal.AllocCoTaskMem(alwTemp)
        Marshal.Copy(alwBuff, 0, lptrVal, alwTemp)
        Select Case anTypeNumber
            Case 1 '//bell
                ConvertStringToMarshalStructure = CType(Marshal.PtrToStructure(lptrVal, GetType(BELLINFO)), BELLINFO)
            Case 5
                ConvertStringToMarshalStructure = CType(Marshal.PtrToStructure(lptrVal, GetType(DOORTIME)), DOORTIME)
            Case Else
                ConvertStringToMarshalStructure = Nothing
        End Select
        Marshal.FreeCoTaskMem(lptrVal)
    End Function

    ''' <summary>
    ''' Serialises any marshalable structure to text. Marshal.SizeOf gives its unmanaged size,
    ''' StructureToPtr lays it out in a CoTaskMem block, the bytes are copied into a managed array,
    ''' and the block is freed. Each byte is then written as two uppercase hex digits followed by a
    ''' space. For example, a DOORTIME holding 8, 0, 17, 30 comes out as "08 00 11 1E", which
    ''' ConvertStringToMarshalStructure with type 5 reads back.
    ''' </summary>
    Public Function ConvertMarshalStructureToString(ByVal aptrVal As Object) As String
        Dim alnSize As Int32
        Dim lbytBuff() As Byte
        Dim lpFloatData As IntPtr
        Dim lnLoop As Int32
        Dim lstrTemp As String
        ' SizeOf works on the structure boxed in aptrVal. A Nothing argument makes it throw, and
        ' nothing in this function catches that.
        alnSize = Marshal.SizeOf(aptrVal)
        lpFloatData = Marshal.AllocCoTaskMem(alnSize)
        ' Passing False for fDeleteOld is correct here because the block comes fresh from
        ' AllocCoTaskMem, so there is no earlier content whose references need releasing.
        Marshal.StructureToPtr(aptrVal, lpFloatData, False)
        ' ReDim with upper bound alnSize creates alnSize + 1 elements. The copy and the loop use
        ' only the first alnSize.
        ReDim lbytBuff(alnSize)
        Marshal.Copy(lpFloatData, lbytBuff, 0, alnSize)
        Marshal.FreeCoTaskMem(lpFloatData)
        ConvertMarshalStructureToString = ""
        For lnLoop = 0 To alnSize - 1
            ' Format with "X" adds no leading zero, so 5 becomes "5" and the next line pads it to
            ' "05". Every byte thus takes exactly two characters, which the parser relies on when
            ' it steps by three.
            lstrTemp = Format(lbytBuff(lnLoop), "X")
            If lstrTemp.Length = 1 Then lstrTemp = "0" & lstrTemp
            ConvertMarshalStructureToString = ConvertMarshalStructureToString & lstrTemp & " "
        Next
        ' Trim removes only the single trailing space left after the last byte. A zero-size
        ' structure would give "".
        ConvertMarshalStructureToString = Trim(ConvertMarshalStructureToString)
    End Function

    ''' <summary>
    ''' Copies a structure's unmanaged layout into the caller's existing array. The array must
    ''' already hold at least Marshal.SizeOf(aStruct) bytes; a shorter array makes the Sub return at
    ''' once and leaves the array as it was. Only the first SizeOf bytes are overwritten. With the
    ''' 4-byte DOORTIME and a 6-byte array, for example, elements 4 and 5 keep their old values.
    ''' Although the array is passed ByRef, it is never resized or replaced.
    ''' </summary>
    Public Sub ConvertStructureToByteArray(ByVal aStruct As Object, ByRef aByteArray As Byte())
        ' Any error jumps to lblError, which frees the block if one was allocated and then
        ' returns, so the caller gets no signal that the copy failed. A Nothing array also lands
        ' there, because reading .Length throws.
        On Error GoTo lblError
        Dim alnSize As Integer
        Dim lptr As IntPtr = IntPtr.Zero
        alnSize = Marshal.SizeOf(aStruct)
        If aByteArray.Length < alnSize Then
            Exit Sub
        End If
        ' AllocHGlobal here, unlike the CoTaskMem pair used by the text helpers. Each block is
        ' released with its matching Free call, on both the normal path and the error path.
        lptr = Marshal.AllocHGlobal(alnSize)
        Marshal.StructureToPtr(aStruct, lptr, False)
        Marshal.Copy(lptr, aByteArray, 0, alnSize)
        Marshal.FreeHGlobal(lptr)
        Exit Sub
lblError:
        If lptr <> IntPtr.Zero Then Marshal.FreeHGlobal(lptr)
    End Sub


    ''' <summary>
    ''' Reverse of ConvertStructureToByteArray. It copies the first Marshal.SizeOf(aType) bytes of
    ''' the array into an HGlobal block and reads a new instance of aType from it; bytes beyond that
    ''' size are ignored. An array shorter than the size returns Nothing, and so does any error,
    ''' because lblError sets no result. The caller casts the Object result, for example to DOORTIME
    ''' from a 4-byte array.
    ''' </summary>
    Public Function ConvertByteArrayToStructure(ByVal aByteArray As Byte(), ByVal aType As Type) As Object
        On Error GoTo lblError
        Dim llngSize As Integer
        Dim llngReturn As Object
        Dim lptr As IntPtr

        llngSize = Marshal.SizeOf(aType)
        If aByteArray.Length < llngSize Then
            Exit Function
        End If
        lptr = Marshal.AllocHGlobal(llngSize)
        Marshal.Copy(aByteArray, 0, lptr, llngSize)
        llngReturn = Marshal.PtrToStructure(lptr, aType)
        ' PtrToStructure has already copied the data into llngReturn, so freeing the block before
        ' the result is returned leaves the result intact.
        Marshal.FreeHGlobal(lptr)
        ConvertByteArrayToStructure = llngReturn
        Exit Function
lblError:
    End Function

    ''' <summary>
    ''' Declares entry points in dll\FOWAttend. The three connect calls take a machine number and
    ''' transport settings. FK_ConnectGetIP takes only a string, and every other declaration takes
    ''' nHandleIndex first; FK_DisConnect takes nothing else. Most declarations return an Integer
    ''' and deliver their data through ByRef parameters. String outputs marked AnsiBStr travel as
    ''' ANSI BSTRs, while unmarked ByRef strings use Declare's default ByRef string marshaling,
    ''' which lets the native side change the caller's string.
    ''' </summary>
    Public Class FOWAttend1

        Public Declare Function FK_ConnectComm Lib "dll\FOWAttend" (ByVal nMachineNo As Integer, ByVal nComPort As Integer, ByVal nBaudRate As Integer, ByRef pstrTelNumber As String, ByVal nWaitDialTime As Integer, ByVal nLicense As Integer, ByVal nComTimeOut As Integer) As Integer
        ''' <summary>
        ''' Takes the address as a ByRef string, plus port, timeout, nProtocolType (an Integer, like
        ''' the PROTOCOL_ constants), a numeric password and a license value.
        ''' </summary>
        Public Declare Function FK_ConnectNet Lib "dll\FOWAttend" (ByVal nMachineNo As Integer, ByRef strIpAddress As String, ByVal nNetPort As Integer, ByVal nTimeOut As Integer, ByVal nProtocolType As Integer, ByVal nNetPassword As Integer, ByVal nLicense As Integer) As Integer
        Public Declare Function FK_ConnectUSB Lib "dll\FOWAttend" (ByVal nMachineNo As Integer, ByVal nLicense As Integer) As Integer
        ''' <summary>
        ''' Declared as a Sub, so any value the library returns is discarded and a failed disconnect
        ''' cannot be detected through this declaration.
        ''' </summary>
        Public Declare Sub FK_DisConnect Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer)
        ''' <summary>
        ''' nEnableFlag is Byte here and in LFWAttend but Integer in FK623's declaration. An Integer
        ''' argument passed here is narrowed to Byte at the call, and a value above 255 causes an
        ''' overflow error when the call is made.
        ''' </summary>
        Public Declare Function FK_EnableDevice Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnableFlag As Byte) As Integer
        Public Declare Sub FK_PowerOnAllDevice Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer)
        Public Declare Function FK_PowerOffDevice Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_GetDeviceStatus Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nStatusIndex As Integer, ByRef pnValue As Integer) As Integer
        ''' <summary>
        ''' Date parameters cross as OLE Automation dates, a Double day count, which is the default
        ''' platform-invoke marshaling for System.DateTime.
        ''' </summary>
        Public Declare Function FK_GetDeviceTime Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef pnDateTime As Date) As Integer
        Public Declare Function FK_SetDeviceTime Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nDateTime As Date) As Integer
        Public Declare Function FK_GetDeviceInfo Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nInfoIndex As Integer, ByRef pnValue As Integer) As Integer
        Public Declare Function FK_SetDeviceInfo Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nInfoIndex As Integer, ByVal nValue As Integer) As Integer
        ''' <summary>
        ''' pstrValue has no AnsiBStr mark in this class, unlike FK623's FK_GetProductData, so the
        ''' two declarations pass the output string in different unmanaged forms.
        ''' </summary>
        Public Declare Function FK_GetProductData Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nDataIndex As Integer, ByRef pstrValue As String) As Integer
        Public Declare Function FK_GetDeviceVersion Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef pnValue As Integer) As Integer
        ''' <summary>
        ''' Log reading is declared as a Load call taking nReadMark and a Get call that returns its
        ''' fields through ByRef parameters. The USB...FromFile variants take a file path in place
        ''' of nReadMark.
        ''' </summary>
        Public Declare Function FK_LoadSuperLogData Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nReadMark As Integer) As Integer
        Public Declare Function FK_USBLoadSuperLogDataFromFile Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef astrFilePath As String) As Integer
        ''' <summary>
        ''' Every output is ByRef. Passing a literal or a read-only expression still compiles, but
        ''' the value the library writes is then lost.
        ''' </summary>
        Public Declare Function FK_GetSuperLogData Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef pnSEnrollNumber As Integer, ByRef pnGEnrollNumber As Integer, ByRef nManipulation As Integer, ByRef pnBackupNumber As Integer, ByRef pnDateTime As Date) As Integer
        Public Declare Function FK_EmptySuperLogData Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_LoadGeneralLogData Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nReadMark As Integer) As Integer
        Public Declare Function FK_USBLoadGeneralLogDataFromFile Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef astrFilePath As String) As Integer
        Public Declare Function FK_GetGeneralLogData Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef pnEnrollNumber As Integer, ByRef pnVerifyMode As Integer, ByRef pnInOutMode As Integer, ByRef pnDateTime As Date) As Integer
        Public Declare Function FK_EmptyGeneralLogData Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer) As Integer
        ''' <summary>
        ''' The getter marks its string AnsiBStr while FK_SetBellTimeWithString leaves its string
        ''' unmarked. The two halves of the pair therefore pass their strings in different unmanaged
        ''' forms, and the same pattern repeats in the other WithString Get/Set pairs of this class.
        ''' </summary>
        Public Declare Function FK_GetBellTimeWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef pnBellCount As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrBellInfo As String) As Integer
        Public Declare Function FK_SetBellTimeWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nBellCount As Integer, ByRef apstrBellInfo As String) As Integer
        ''' <summary>
        ''' Takes nMachinePrivilege, unlike LFWAttend's FK_PutEnrollDataWithString.
        ''' FK_SaveEnrollData is declared separately and takes only the handle.
        ''' </summary>
        Public Declare Function FK_PutEnrollDataWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, ByVal nMachinePrivilege As Integer, ByRef pnEnrollData As String) As Integer
        Public Declare Function FK_SaveEnrollData Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_DeleteEnrollData Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer) As Integer
        Public Declare Function FK_USBReadAllEnrollDataFromFile Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef pstrFilePath As String) As Integer
        Public Declare Function FK_USBReadAllEnrollDataCount Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef pnValue As Integer) As Integer
        ''' <summary>
        ''' Returns six values through ByRef, with the enroll data and the name marked AnsiBStr.
        ''' FK_USBSetOneEnrollDataWithString takes the same fields in the same order, ByVal except
        ''' for its strings.
        ''' </summary>
        Public Declare Function FK_USBGetOneEnrollDataWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef pnEnrollNumber As Integer, ByRef pnBackupNumber As Integer, ByRef pnMachinePrivilege As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrEnrollData As String, ByRef pnEnableFlag As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef pnEnrollName As String) As Integer
        Public Declare Function FK_USBSetOneEnrollDataWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, ByVal nMachinePrivilege As Integer, ByRef apstrEnrollData As String, ByVal nEnableFlag As Integer, ByRef pnEnrollName As String) As Integer
        Public Declare Function FK_USBWriteAllEnrollDataToFile Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef pstrFilePath As String) As Integer
        Public Declare Function FK_EnableUser Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, ByVal nEnableFlag As Integer) As Integer
        Public Declare Function FK_ModifyPrivilege Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, ByVal nMachinePrivilege As Integer) As Integer
        Public Declare Function FK_ReadAllUserID Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_GetAllUserID Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef pnEnrollNumber As Integer, ByRef pnBackupNumber As Integer, ByRef pnMachinePrivilege As Integer, ByRef pnEnable As Integer) As Integer
        Public Declare Function FK_EmptyEnrollData Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_ClearKeeperData Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer) As Integer
        ''' <summary>
        ''' The name arrives as an AnsiBStr, while FK_SetUserName sends it with the default ByRef
        ''' string form.
        ''' </summary>
        Public Declare Function FK_GetUserName Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef pstrUserName As String) As Integer
        Public Declare Function FK_SetUserName Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByRef pstrUserName As String) As Integer
        Public Declare Function FK_GetNewsMessage Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nNewsId As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef pstrNews As String) As Integer
        Public Declare Function FK_SetNewsMessage Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nNewsId As Integer, ByRef pstrNews As String) As Integer
        Public Declare Function FK_GetUserNewsID Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByRef pnNewsId As Integer) As Integer
        Public Declare Function FK_SetUserNewsID Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nNewsId As Integer) As Integer
        ''' <summary>
        ''' Door status travels as an Integer, the same type as the DOOR_ constants 0 to 3.
        ''' </summary>
        Public Declare Function FK_GetDoorStatus Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef apnStatusVal As Integer) As Integer
        Public Declare Function FK_SetDoorStatus Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal anStatusVal As Integer) As Integer
        Public Declare Function FK_GetPassTimeWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal anPassTimeID As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrPassTime As String) As Integer
        Public Declare Function FK_SetPassTimeWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal anPassTimeID As Integer, ByRef apstrPassTime As String) As Integer
        ''' <summary>
        ''' Passes a single Integer by reference together with anPassTimeSize, whereas FK623's
        ''' FK_GetPassTime passes a Byte array and a size.
        ''' </summary>
        Public Declare Function FK_GetPassTime Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal anPassTimeID As Integer, ByRef apnPassTime As Integer, ByVal anPassTimeSize As Integer) As Integer
        Public Declare Function FK_SetPassTime Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal anPassTimeID As Integer, ByRef apnPassTime As Integer, ByVal anPassTimeSize As Integer) As Integer
        Public Declare Function FK_GetUserPassTime Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByRef apnPassTime As Integer) As Integer
        Public Declare Function FK_SetUserPassTime Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal anPassTime As Integer) As Integer
        Public Declare Function FK_GetUserPassTimeWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apnPassTime As String) As Integer
        Public Declare Function FK_SetUserPassTimeWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByRef apnPassTime As String) As Integer
        Public Declare Function FK_GetGroupPassTimeWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal anGroupID As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrPassTimeID As String) As Integer
        Public Declare Function FK_SetGroupPassTimeWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal anGroupID As Integer, ByRef apstrPassTimeID As String) As Integer
        Public Declare Function FK_GetGroupMatchWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrGroupMatch As String) As Integer
        Public Declare Function FK_SetGroupMatchWithString Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef apstrGroupMatch As String) As Integer
        Public Declare Function FK_BenumbAllManager Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer) As Integer
        ''' <summary>
        ''' The only declaration in this class without a handle index, and the only one returning
        ''' Long, a 64-bit value. Assigning its result to an Integer narrows it.
        ''' </summary>
        Public Declare Function FK_ConnectGetIP Lib "dll\FOWAttend" (<MarshalAs(UnmanagedType.AnsiBStr)> ByRef apnComName As String) As Long
        ''' <summary>
        ''' Ten ByRef Integers come back in a fixed order: adjusted state, month, day, hour and
        ''' minute, then the same five for the restored setting. FK_SetAdjustInfo takes them ByVal
        ''' in that same order.
        ''' </summary>
        Public Declare Function FK_GetAdjustInfo Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByRef dwAdjustedState As Integer, ByRef dwAdjustedMonth As Integer, ByRef dwAdjustedDay As Integer, ByRef dwAdjustedHour As Integer, ByRef dwAdjustedMinute As Integer, ByRef dwRestoredState As Integer, ByRef dwRestoredMonth As Integer, ByRef dwRestoredDay As Integer, ByRef dwRestoredHour As Integer, ByRef dwRestoredMinte As Integer) As Integer
        Public Declare Function FK_SetAdjustInfo Lib "dll\FOWAttend" (ByVal nHandleIndex As Integer, ByVal dwAdjustedState As Integer, ByVal dwAdjustedMonth As Integer, ByVal dwAdjustedDay As Integer, ByVal dwAdjustedHour As Integer, ByVal dwAdjustedMinute As Integer, ByVal dwRestoredState As Integer, ByVal dwRestoredMonth As Integer, ByVal dwRestoredDay As Integer, ByVal dwRestoredHour As Integer, ByVal dwRestoredMinte As Integer) As Integer

    End Class

    ''' <summary>
    ''' Binds to dll\FOWAttend2, a library file separate from FOWAttend1's. Besides connect and
    ''' disconnect, it declares only FK_GetEnrollDataWithString, which also returns the machine
    ''' privilege through pnMachinePrivilege; LFWAttend's version of that call has no privilege
    ''' output.
    ''' </summary>
    Public Class FOWAttend2

        ''' <summary>
        ''' Same parameter list as FOWAttend1.FK_ConnectComm, but the Lib clause sends the call to
        ''' dll\FOWAttend2.
        ''' </summary>
        Public Declare Function FK_ConnectComm Lib "dll\FOWAttend2" (ByVal nMachineNo As Integer, ByVal nComPort As Integer, ByVal nBaudRate As Integer, ByRef pstrTelNumber As String, ByVal nWaitDialTime As Integer, ByVal nLicense As Integer, ByVal nComTimeOut As Integer) As Integer
        Public Declare Function FK_ConnectNet Lib "dll\FOWAttend2" (ByVal nMachineNo As Integer, ByRef strIpAddress As String, ByVal nNetPort As Integer, ByVal nTimeOut As Integer, ByVal nProtocolType As Integer, ByVal nNetPassword As Integer, ByVal nLicense As Integer) As Integer
        Public Declare Function FK_ConnectUSB Lib "dll\FOWAttend2" (ByVal nMachineNo As Integer, ByVal nLicense As Integer) As Integer
        Public Declare Sub FK_DisConnect Lib "dll\FOWAttend2" (ByVal nHandleIndex As Integer)
        Public Declare Function FK_GetEnrollDataWithString Lib "dll\FOWAttend2" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, ByRef pnMachinePrivilege As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef pnEnrollData As String) As Integer

    End Class

    ''' <summary>
    ''' Same function names as FOWAttend1, but bound to dll\LFWAttend and with several different
    ''' signatures. FK_ConnectComm has no nComTimeOut, and FK_ConnectNet has no machine number or
    ''' protocol type. FK_EnableUser and FK_ModifyPrivilege take no backup number, and
    ''' FK_PutEnrollDataWithString takes no privilege. Code moving between these classes must change
    ''' its argument lists, not only the class name. The C-style comments give the native prototypes
    ''' for the later declarations.
    ''' </summary>
    Public Class LFWAttend

        Public Declare Function FK_ConnectComm Lib "dll\LFWAttend" (ByVal nMachineNo As Integer, ByVal nComPort As Integer, ByVal nBaudRate As Integer, ByRef pstrTelNumber As String, ByVal nWaitDialTime As Integer, ByVal nLicense As Integer) As Integer
        Public Declare Function FK_ConnectNet Lib "dll\LFWAttend" (ByRef strIpAddress As String, ByVal nNetPort As Integer, ByVal nTimeOut As Integer, ByVal nNetPassword As Integer, ByVal nLicense As Integer) As Integer
        Public Declare Function FK_ConnectUSB Lib "dll\LFWAttend" (ByVal nMachineNo As Integer, ByVal nLicense As Integer) As Integer
        Public Declare Sub FK_DisConnect Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer)
        Public Declare Function FK_EnableDevice Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nEnableFlag As Byte) As Integer
        Public Declare Sub FK_PowerOnAllDevice Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer)
        Public Declare Function FK_PowerOffDevice Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer) As Integer

        Public Declare Function FK_GetDeviceStatus Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nStatusIndex As Integer, ByRef pnValue As Integer) As Integer
        Public Declare Function FK_GetDeviceTime Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef pnDateTime As Date) As Integer
        Public Declare Function FK_SetDeviceTime Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nDateTime As Date) As Integer
        Public Declare Function FK_GetDeviceInfo Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nInfoIndex As Integer, ByRef pnValue As Integer) As Integer
        Public Declare Function FK_SetDeviceInfo Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nInfoIndex As Integer, ByVal nValue As Integer) As Integer
        Public Declare Function FK_GetProductData Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nDataIndex As Integer, ByRef pstrValue As String) As Integer

        Public Declare Function FK_LoadSuperLogData Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nReadMark As Integer) As Integer
        Public Declare Function FK_USBLoadSuperLogDataFromFile Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef astrFilePath As String) As Integer
        Public Declare Function FK_GetSuperLogData Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef pnSEnrollNumber As Integer, ByRef pnGEnrollNumber As Integer, ByRef nManipulation As Integer, ByRef pnBackupNumber As Integer, ByRef pnDateTime As Date) As Integer
        Public Declare Function FK_EmptySuperLogData Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_LoadGeneralLogData Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nReadMark As Integer) As Integer
        Public Declare Function FK_USBLoadGeneralLogDataFromFile Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef astrFilePath As String) As Integer
        Public Declare Function FK_GetGeneralLogData Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef pnEnrollNumber As Integer, ByRef pnVerifyMode As Integer, ByRef pnInOutMode As Integer, ByRef pnDateTime As Date) As Integer
        Public Declare Function FK_EmptyGeneralLogData Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer) As Integer

        Public Declare Function FK_GetBellTimeWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef pnBellCount As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrBellInfo As String) As Integer
        Public Declare Function FK_SetBellTimeWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nBellCount As Integer, ByRef apstrBellInfo As String) As Integer

        ''' <summary>
        ''' Returns only the enroll data string, with no privilege output, unlike the FOWAttend2 and
        ''' FK623 declarations of the same name.
        ''' </summary>
        Public Declare Function FK_GetEnrollDataWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef pnEnrollData As String) As Integer
        Public Declare Function FK_PutEnrollDataWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, ByRef pnEnrollData As String) As Integer

        Public Declare Function FK_SaveEnrollData Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_DeleteEnrollData Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer) As Integer
        Public Declare Function FK_USBReadAllEnrollDataFromFile Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef pstrFilePath As String) As Integer
        Public Declare Function FK_USBReadAllEnrollDataCount Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef pnValue As Integer) As Integer
        ''' <summary>
        ''' Unlike FOWAttend1's version, there is no privilege or enable flag among the outputs. The
        ''' enroll data and the name both come back as AnsiBStr strings.
        ''' </summary>
        Public Declare Function FK_USBGetOneEnrollDataWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef pnEnrollNumber As Integer, ByRef pnBackupNumber As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrEnrollData As String, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef astrEnrollName As String) As Integer
        Public Declare Function FK_USBSetOneEnrollDataWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, ByRef apstrEnrollData As String, ByRef astrEnrollName As String) As Integer
        Public Declare Function FK_USBWriteAllEnrollDataToFile Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef pstrFilePath As String) As Integer
        Public Declare Function FK_EnableUser Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nEnableFlag As Integer) As Integer
        Public Declare Function FK_ModifyPrivilege Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nMachinePrivilege As Integer) As Integer
        Public Declare Function FK_ReadAllUserID Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_GetAllUserID Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef pnEnrollNumber As Integer, ByRef pnBackupNumber As Integer, ByRef pnMachinePrivilege As Integer, ByRef pnEnable As Integer) As Integer
        Public Declare Function FK_EmptyEnrollData Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_ClearKeeperData Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_GetDoorStatus Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef apnStatusVal As Integer) As Integer
        Public Declare Function FK_SetDoorStatus Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal anStatusVal As Integer) As Integer

        Public Declare Function FK_GetPassTimeWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal anPassTimeID As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrPassTime As String) As Integer
        Public Declare Function FK_SetPassTimeWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal anPassTimeID As Integer, ByRef apstrPassTime As String) As Integer

        'int   FK_GetUserPassTime(int anHandleIndex, int anEnrollNumber, int* apnGroupID, BYTE* apstrPassTimeID);
        Public Declare Function FK_GetUserPassTimeWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal anEnrollNumber As Integer, ByRef apnGroupID As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrPassTimeID As String) As Integer

        '   int   FK_SetUserPassTime(int anHandleIndex, int anEnrollNumber, int anGroupID, BYTE* apstrPassTimeID);
        Public Declare Function FK_SetUserPassTimeWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal anEnrollNumber As Integer, ByVal anGroupID As Integer, ByRef apstrPassTimeID As String) As Integer

        '   int   FK_GetGroupPassTime(int anHandleIndex, int anGroupID, BYTE* apstrPassTimeID);
        Public Declare Function FK_GetGroupPassTimeWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal anGroupID As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrPassTimeID As String) As Integer

        '   int   FK_SetGroupPassTime(int anHandleIndex, int anGroupID, BYTE* apstrPassTimeID);
        Public Declare Function FK_SetGroupPassTimeWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal anGroupID As Integer, ByRef apstrPassTimeID As String) As Integer

        '   int   FK_GetGroupMatch(int anHandleIndex, BYTE* apstrGroupMatch);
        Public Declare Function FK_GetGroupMatchWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrGroupMatch As String) As Integer

        '   int   FK_SetGroupMatch(int anHandleIndex, BYTE* apstrGroupMatch);
        Public Declare Function FK_SetGroupMatchWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByRef apstrGroupMatch As String) As Integer

        Public Declare Function FK_BenumbAllManager Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer) As Integer

        '    	int anHandleIndex, int anEnrollNumber, BYTE* apnPrivilege, BYTE* apnEnableFlag, DATE* apnBirthDate, BYTE* pstrUserName, BYTE* pstrPlace, BYTE* pstrJob, BYTE* apnBackupFlag);
        Public Declare Function FK_GetOneUserInfo Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByRef apnPrivilege As Integer, ByRef apnEnableFlag As Integer, ByRef apnBirthDate As Date, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef pstrUserName As String, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef pstrPlace As String, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef pstrJob As String, ByRef apnBackupFlag As Integer) As Integer

        ' int FK_SetOneUserInfo(int anHandleIndex, int anEnrollNumber, int anPrivilege, int anEnableFlag, DATE anBirthDate, BYTE* pstrUserName, BYTE* pstrPlace, BYTE* pstrJob);
        Public Declare Function FK_SetOneUserInfo Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal anPrivilege As Integer, ByVal anEnableFlag As Integer, ByVal anBirthDate As Date, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pstrUserName As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pstrPlace As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pstrJob As String) As Integer

        '    int   FK_DeleteOneUserInfo(int dwMachineNumber, int dwEnrollNumber);
        Public Declare Function FK_DeleteOneUserInfo Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer) As Integer

        '---Face
        '    int   FK_GetPhotoDataWithString(int fanHandleIndex, int vEnrollNumber, BYTE* fstrEnrollData);
        Public Declare Function FK_GetPhotoDataWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal vEnrollNumber As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef fstrEnrollData As String) As Integer

        '	int   FK_SetPhotoDataWithString(int fanHandleIndex, int vEnrollNumber, BYTE* fstrEnrollData);
        Public Declare Function FK_SetPhotoDataWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal vEnrollNumber As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef fstrEnrollData As String) As Integer

        '   int   FK_DeletePhoto(int fnCommHandleIndex, int vnEnrollNumber);
        Public Declare Function FK_DeletePhoto Lib "dll\LFWAttend" (ByVal fnCommHandleIndex As Integer, ByVal vnEnrollNumber As Integer) As Integer

        '   int   FK_GetPhotoDataforLogWithString(int fnCommHandleIndex, int anEnrollNumber, int anYear, int anMon, int anDay, int anHour, int anMin, int anSec, BYTE* fstrPhotoData);
        Public Declare Function FK_GetPhotoDataforLogWithString Lib "dll\LFWAttend" (ByVal fnCommHandleIndex As Integer, ByVal anEnrollNumber As Integer, ByVal anYear As Integer, ByVal anMon As Integer, ByVal anDay As Integer, ByVal anHour As Integer, ByVal anMin As Integer, ByVal anSec As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef fstrPhotoData As String) As Integer

        '---Video
        '   int   FK_GetAllRecFileName(int nHandleIndex, BYTE* pstrFileNames);
        Public Declare Function FK_GetAllRecFileName Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pstrFileNames As String) As Integer

        '   int FK_GetRecFileData(int nHandleIndex, int anBlockIndex, int aYear, int aMonth, int aDay, int aHour, int aMinute, int* anlVideoData, int anDataSize);
        Public Declare Function FK_GetRecFileData Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal anBlockIndex As Integer, ByVal aYear As Integer, ByVal aMonth As Integer, ByVal aDay As Integer, ByVal aHour As Integer, ByVal aMinute As Integer, ByRef anlVideoData As Integer, ByRef anDataSize As Integer) As Integer

        '   int FK_GetRecFileSize(int nHandleIndex, int aYear, int aMonth, int aDay, int aHour, int aMinute, int* anlVideoData);
        Public Declare Function FK_GetRecFileSize Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, ByVal aYear As Integer, ByVal aMonth As Integer, ByVal aDay As Integer, ByVal aHour As Integer, ByVal aMinute As Integer, ByRef anlVideoData As Integer) As Integer

        '----Vedio Setting
        '   int FK_GetRecordTimeWithString(int nHandleIndex, BYTE* pstrRecordInfo);
        Public Declare Function FK_GetRecordTimeWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef pstrRecordInfo As String) As Integer

        '   int FK_SetRecordTimeWithString(int nHandleIndex, BYTE* pstrRecordInfo);
        Public Declare Function FK_SetRecordTimeWithString Lib "dll\LFWAttend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef pstrRecordInfo As String) As Integer

    End Class

    ''' <summary>
    ''' Declarations for dll\FK623\FK623Attend, plus two text helpers and a shared handle field.
    ''' Many calls come in a numeric form and a _StringID form that takes or returns the enroll
    ''' number as a string. Binary payloads such as enroll data, bells, pass times, photos and user
    ''' info travel as Byte arrays marked LPArray, which pass a pointer to the first element. The
    ''' caller therefore sizes the array before the call and, where a length parameter exists,
    ''' passes that length alongside it.
    ''' </summary>
    Public Class FK623
        ''' <summary>
        ''' Shadows the module's MAX_BELLCOUNT_DAY inside FK623 with the same value, 24. Changing
        ''' one does not change the other, and BELLINFO is sized from the module's copy.
        ''' </summary>
        Public Const MAX_BELLCOUNT_DAY As Short = 24

        Public Declare Function FK_ConnectComm Lib "dll\FK623\FK623Attend" (ByVal nMachineNo As Integer, ByVal nComPort As Integer, ByVal nBaudRate As Integer, ByRef strTelNumber As String, ByVal nWaitDialTime As Integer, ByVal nLicense As Integer, ByVal nComTimeOut As Integer) As Integer
        Public Declare Function FK_ConnectNet Lib "dll\FK623\FK623Attend" (ByVal nMachineNo As Integer, ByRef strIpAddress As String, ByVal nNetPort As Integer, ByVal nTimeOut As Integer, ByVal nProtocolType As Integer, ByVal nNetPassword As Integer, ByVal nLicense As Integer) As Integer
        Public Declare Function FK_ConnectUSB Lib "dll\FK623\FK623Attend" (ByVal nMachineNo As Integer, ByVal nLicense As Integer) As Integer
        Public Declare Sub FK_DisConnect Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer)
        ''' <summary>
        ''' nEnableFlag is Integer here but Byte in FOWAttend1 and LFWAttend, so the same argument
        ''' passes as a different unmanaged width.
        ''' </summary>
        Public Declare Function FK_EnableDevice Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnableFlag As Integer) As Integer
        Public Declare Sub FK_PowerOnAllDevice Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer)
        Public Declare Function FK_PowerOffDevice Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_GetDeviceStatus Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nStatusIndex As Integer, ByRef nValue As Integer) As Integer
        Public Declare Function FK_GetDeviceTime Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef pnDateTime As Date) As Integer
        Public Declare Function FK_SetDeviceTime Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nDateTime As Date) As Integer
        Public Declare Function FK_GetDeviceInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nInfoIndex As Integer, ByRef pnValue As Integer) As Integer
        Public Declare Function FK_SetDeviceInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nInfoIndex As Integer, ByVal nValue As Integer) As Integer
        ''' <summary>
        ''' Here strValue is marked AnsiBStr, so the output string comes back as an ANSI BSTR,
        ''' unlike the unmarked string in FOWAttend1 and LFWAttend.
        ''' </summary>
        Public Declare Function FK_GetProductData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nDataIndex As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef strValue As String) As Integer
        Public Declare Function FK_LoadSuperLogData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nReadMark As Integer) As Integer
        Public Declare Function FK_USBLoadSuperLogDataFromFile Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef strFilePath As String) As Integer
        Public Declare Function FK_GetSuperLogData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef nSEnrollNumber As Integer, ByRef nGEnrollNumber As Integer, ByRef nManipulation As Integer, ByRef nBackupNumber As Integer, ByRef dtLogTime As Date) As Integer
        Public Declare Function FK_EmptySuperLogData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_LoadGeneralLogData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nReadMark As Integer) As Integer
        Public Declare Function FK_GetLogDataIsSupportStringID Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_USBLoadGeneralLogDataFromFile Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef strFilePath As String) As Integer
        ''' <summary>
        ''' The enroll number is a 64-bit Long here, in FK_GetAllUserID and in FK_GetUserName, but
        ''' an Integer in most other FK623 calls. A value read here needs narrowing before it is
        ''' passed to those calls.
        ''' </summary>
        Public Declare Function FK_GetGeneralLogData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef nEnrollNumber As Long, ByRef nVerifyMode As Integer, ByRef nInOutMode As Integer, ByRef dtLogTime As Date) As Integer
        ''' <summary>
        ''' Same outputs as FK_GetGeneralLogData, except that the enroll number arrives as an
        ''' AnsiBStr string instead of a Long.
        ''' </summary>
        Public Declare Function FK_GetGeneralLogData_StringID Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef nEnrollNumber As String, ByRef nVerifyMode As Integer, ByRef nInOutMode As Integer, ByRef dtLogTime As Date) As Integer
        Public Declare Function FK_EmptyGeneralLogData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_ReadAllUserID Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_GetAllUserID Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef nEnrollNumber As Long, ByRef nBackupNumber As Integer, ByRef nMachinePrivilege As Integer, ByRef nEnable As Integer) As Integer
        Public Declare Function FK_GetAllUserID_StringID Lib "dll\FK623\FK623Attend" (ByVal anHandleIndex As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apEnrollNumber As String, ByRef apnBackupNumber As Integer, ByRef apnMachinePrivilege As Integer, ByRef apnEnableFlag As Integer) As Integer
        ''' <summary>
        ''' The enroll number is UInteger here, while FK_PutEnrollData takes Integer. The Byte array
        ''' receives the enroll data in place, and nPassword comes back as a separate ByRef value.
        ''' </summary>
        Public Declare Function FK_GetEnrollData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As UInteger, ByVal nBackupNumber As Integer, ByRef nMachinePrivilege As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytEnrollData() As Byte, ByRef nPassword As Integer) As Integer
        Public Declare Function FK_GetEnrollData_StringID Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef nEnrollNumber As String, ByVal nBackupNumber As Integer, ByRef nMachinePrivilege As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytEnrollData() As Byte, ByRef nPassword As Integer) As Integer
        Public Declare Function FK_GetEnrollDataWithString Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, ByRef nMachinePrivilege As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef strEnrollData As String) As Integer
        ''' <summary>
        ''' The string enroll number goes in as VBByRefStr, the form the Get, Put, Delete and
        ''' user-name _StringID calls use for their incoming IDs.
        ''' </summary>
        Public Declare Function FK_PutEnrollData_StringID Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef nEnrollNumber As String, ByVal nBackupNumber As Integer, ByVal nMachinePrivilege As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytEnrollData() As Byte, ByVal nPassword As Integer) As Integer
        Public Declare Function FK_PutEnrollData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, ByVal nMachinePrivilege As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytEnrollData() As Byte, ByVal nPassword As Integer) As Integer
        Public Declare Function FK_SaveEnrollData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_DeleteEnrollData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer) As Integer
        Public Declare Function FK_DeleteEnrollData_StringID Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef nEnrollNumber As String, ByVal nBackupNumber As Integer) As Integer
        Public Declare Function FK_EnableUser Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, ByVal nEnableFlag As Integer) As Integer
        Public Declare Function FK_ModifyPrivilege Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, ByVal nMachinePrivilege As Integer) As Integer
        Public Declare Function FK_BenumbAllManager Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_EmptyEnrollData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_ClearKeeperData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer) As Integer
        Public Declare Function FK_SetUDiskFileFKModel Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef strFKModel As String) As Integer
        Public Declare Function FK_SetUSBModel Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anModel As Integer) As Integer
        Public Declare Function FK_USBReadAllEnrollDataFromFile Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef strFilePath As String) As Integer
        Public Declare Function FK_USBReadAllEnrollDataCount Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef pnValue As Integer) As Integer
        ''' <summary>
        ''' Mixes output styles: most fields come back ByRef, but the enroll data fills the caller's
        ''' Byte array in place and the name arrives as an AnsiBStr.
        ''' </summary>
        Public Declare Function FK_USBGetOneEnrollData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef nEnrollNumber As Integer, ByRef nBackupNumber As Integer, ByRef nMachinePrivilege As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal bytEnrollData() As Byte, ByRef nPassWord As Integer, ByRef nEnableFlag As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef strEnrollName As String) As Integer
        Public Declare Function FK_USBSetOneEnrollData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nBackupNumber As Integer, ByVal nMachinePrivilege As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal bytEnrollData() As Byte, ByVal nPassWord As Integer, ByVal nEnableFlag As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strEnrollName As String) As Integer
        Public Declare Function FK_USBWriteAllEnrollDataToFile Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef strFilePath As String) As Integer
        ''' <summary>
        ''' nBellCount comes back ByRef, but no buffer length is passed with bytBellInfo. The array
        ''' must therefore already be large enough for whatever the library writes.
        ''' </summary>
        Public Declare Function FK_GetBellTime Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef nBellCount As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytBellInfo() As Byte) As Integer
        Public Declare Function FK_SetBellTime Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nBellCount As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytBellInfo() As Byte) As Integer
        ''' <summary>
        ''' Takes the enroll number ByVal as a 64-bit Long, while FK_SetUserName takes a 32-bit
        ''' Integer, so the two ends of the pair pass different widths.
        ''' </summary>
        Public Declare Function FK_GetUserName Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Long, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef strUserName As String) As Integer
        Public Declare Function FK_GetUserName_StringID Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef nEnrollNumber As String, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef strUserName As String) As Integer
        Public Declare Function FK_SetUserName_StringID Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef nEnrollNumber As String, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strUserName As String) As Integer
        Public Declare Function FK_SetUserName Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strUserName As String) As Integer
        Public Declare Function FK_GetNewsMessage Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nNewsId As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef strNews As String) As Integer
        Public Declare Function FK_SetNewsMessage Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nNewsId As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strNews As String) As Integer
        Public Declare Function FK_GetUserNewsID Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByRef nNewsId As Integer) As Integer
        Public Declare Function FK_SetUserNewsID Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nNewsId As Integer) As Integer
        Public Declare Function FK_GetDoorStatus Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef nStatusVal As Integer) As Integer
        Public Declare Function FK_SetDoorStatus Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nStatusVal As Integer) As Integer
        ''' <summary>
        ''' The Byte buffer is paired with an explicit size argument, as in the user, group and
        ''' group-match pass-time calls that follow.
        ''' </summary>
        Public Declare Function FK_GetPassTime Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nPassTimeID As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytPassTimeInfo() As Byte, ByVal PassTimeInfoSize As Integer) As Integer
        Public Declare Function FK_SetPassTime Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nPassTimeID As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytPassTimeInfo() As Byte, ByVal PassTimeInfoSize As Integer) As Integer
        ''' <summary>
        ''' nGroupID comes back ByRef, and the per-user pass-time bytes fill the caller's buffer,
        ''' whose length is passed as nUserPassTimeInfoSize.
        ''' </summary>
        Public Declare Function FK_GetUserPassTime Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByRef nGroupID As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytUserPassTimeInfo() As Byte, ByVal nUserPassTimeInfoSize As Integer) As Integer
        Public Declare Function FK_SetUserPassTime Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nEnrollNumber As Integer, ByVal nGroupID As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytUserPassTimeInfo() As Byte, ByVal nUserPassTimeInfoSize As Integer) As Integer
        Public Declare Function FK_GetGroupPassTime Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nGroupID As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytGroupPassTimeInfo() As Byte, ByVal nGroupPassTimeInfoSize As Integer) As Integer
        Public Declare Function FK_SetGroupPassTime Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal nGroupID As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytGroupPassTimeInfo() As Byte, ByVal nGroupPassTimeInfoSize As Integer) As Integer
        Public Declare Function FK_GetGroupMatch Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytGroupMatchInfo() As Byte, ByVal anGroupMatchInfoSize As Integer) As Integer
        Public Declare Function FK_SetGroupMatch Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(System.Runtime.InteropServices.UnmanagedType.LPArray)> ByVal bytGroupMatchInfo() As Byte, ByVal nGroupMatchInfoSize As Integer) As Integer
        Public Declare Function FK_ConnectGetIP Lib "dll\FK623\FK623Attend" (<MarshalAs(UnmanagedType.AnsiBStr)> ByRef apnComName As String) As Long
        Public Declare Function FK_GetAdjustInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef dwAdjustedState As Integer, ByRef dwAdjustedMonth As Integer, ByRef dwAdjustedDay As Integer, ByRef dwAdjustedHour As Integer, ByRef dwAdjustedMinute As Integer, ByRef dwRestoredState As Integer, ByRef dwRestoredMonth As Integer, ByRef dwRestoredDay As Integer, ByRef dwRestoredHour As Integer, ByRef dwRestoredMinte As Integer) As Integer
        Public Declare Function FK_SetAdjustInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal dwAdjustedState As Integer, ByVal dwAdjustedMonth As Integer, ByVal dwAdjustedDay As Integer, ByVal dwAdjustedHour As Integer, ByVal dwAdjustedMinute As Integer, ByVal dwRestoredState As Integer, ByVal dwRestoredMonth As Integer, ByVal dwRestoredDay As Integer, ByVal dwRestoredHour As Integer, ByVal dwRestoredMinte As Integer) As Integer
        Public Declare Function FK_GetAccessTime Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anEnrollNumber As Integer, ByRef apnAccessTime As Integer) As Integer
        Public Declare Function FK_SetAccessTime Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anEnrollNumber As Integer, ByVal anAccessTime As Integer) As Integer
        Public Declare Function FK_SetFontName Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef aStrFontName As String, ByVal anFontType As Integer) As Integer
        Public Declare Function FK_GetRealTimeInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef apGetRealTime As Integer) As Integer
        Public Declare Function FK_SetRealTimeInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByRef apSetRealTime As Integer) As Integer
        ''' <summary>
        ''' The server address arrives as an AnsiBStr, and the port and request values come back
        ''' ByRef. FK_SetServerNetInfo takes the address as VBByRefStr and the two numbers ByVal.
        ''' </summary>
        Public Declare Function FK_GetServerNetInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef astrServerIPAddress As String, ByRef apServerPort As Integer, ByRef apServerRequest As Integer) As Integer
        Public Declare Function FK_SetServerNetInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef astrServerIPAddress As String, ByVal anServerPort As Integer, ByVal apServerReques As Integer) As Integer
        ''' <summary>
        ''' Start and end times are split into separate hour and minute Integers, and the shift name
        ''' comes back as an AnsiBStr.
        ''' </summary>
        Public Declare Function FK_GetOneShiftInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anShiftNumber As Integer, ByRef apShiftSHour As Integer, ByRef apShiftSMinute As Integer, ByRef apShiftEHour As Integer, ByRef apShiftEMinute As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrShiftName As String) As Integer
        Public Declare Function FK_SetOneShiftInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anShiftNumber As Integer, ByVal anShiftSHour As Integer, ByVal anShiftSMinute As Integer, ByVal anShiftEHour As Integer, ByVal anShiftEMinute As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef astrShiftName As String) As Integer
        Public Declare Function FK_GetOnePostInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anPostNumber As Integer, ByRef apstrPostName As Integer, ByRef apShiftNumber1 As Integer, ByRef apShiftNumber2 As Integer, ByRef apShiftNumber3 As Integer, ByRef apShiftNumber4 As Integer) As Integer
        Public Declare Function FK_SetOnePostInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anPostNumber As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef astrPostName As String, ByVal anShiftNumber1 As Integer, ByVal anShiftNumber2 As Integer, ByVal anShiftNumber3 As Integer, ByVal anShiftNumber4 As Integer) As Integer
        Public Declare Function FK_GetUserInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anEnrollNumber As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef apstrUserName As String, ByRef apNewKind As Integer, ByRef apVerifyMode As Integer, ByRef apPostID As Integer, ByRef apShiftNumber1 As Integer, ByRef apShiftNumber2 As Integer, ByRef apShiftNumber3 As Integer, ByRef apShiftNumber4 As Integer) As Integer
        Public Declare Function FK_SetUserInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anEnrollNumber As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef astrUserName As String, ByVal anNewKind As Integer, ByVal anVerifyMode As Integer, ByVal anPostID As Integer, ByVal anShiftNumber1 As Integer, ByVal anShiftNumber2 As Integer, ByVal anShiftNumber3 As Integer, ByVal anShiftNumber4 As Integer) As Integer
        ''' <summary>
        ''' The length argument is ByRef on the getter but ByVal on FK_SetPostShiftInfo.
        ''' FK_GetUserInfoEx, FK_GetEnrollPhoto and FK_GetLogPhoto follow the same getter pattern.
        ''' </summary>
        Public Declare Function FK_GetPostShiftInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal abytPostShiftInfo() As Byte, ByRef apPostShiftInfoLen As Integer) As Integer
        Public Declare Function FK_SetPostShiftInfo Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal abytPostShiftInfo() As Byte, ByVal anPostShiftInfoLen As Integer) As Integer
        Public Declare Function FK_GetUserInfoEx Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anEnrollNumber As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal abytUserInfo() As Byte, ByRef apUserInfoLen As Integer) As Integer
        Public Declare Function FK_SetUserInfoEx Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anEnrollNumber As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal abytUserInfo() As Byte, ByVal anUserInfoLen As Integer) As Integer
        Public Declare Function FK_GetEnrollPhoto Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anEnrollNumber As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal abytPhotoImage() As Byte, ByRef anPhotoLength As Integer) As Integer
        Public Declare Function FK_SetEnrollPhoto Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anEnrollNumber As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal abytPhotoImage() As Byte, ByVal anPhotoLength As Integer) As Integer
        Public Declare Function FK_DeleteEnrollPhoto Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anEnrollNumber As Integer) As Integer
        ''' <summary>
        ''' Identifies a log photo by enroll number and six separate Integer date-time parts, year
        ''' to second, rather than a Date.
        ''' </summary>
        Public Declare Function FK_GetLogPhoto Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anEnrollNumber As Integer, ByVal anYear As Integer, ByVal anMonth As Integer, ByVal anDay As Integer, ByVal anHour As Integer, ByVal anMinute As Integer, ByVal anSec As Integer, <MarshalAs(UnmanagedType.LPArray)> ByVal abytPhotoImage() As Byte, ByRef anPhotoLength As Integer) As Integer
        Public Declare Function FK_IsSupportedEnrollData Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, ByVal anBackupNumber As Integer, ByRef anSupportFlag As Integer) As Integer
        ''' <summary>
        ''' The command goes in as VBByRefStr, and the reply comes back as an AnsiBStr in
        ''' astrResult.
        ''' </summary>
        Public Declare Function FK_ExecCommand Lib "dll\FK623\FK623Attend" (ByVal nHandleIndex As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef astrCommand As String, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef astrResult As String) As Integer
        ''' <summary>
        ''' These FK_HS_ declarations have no MarshalAs attribute. A ByVal Byte array still goes to
        ''' platform invoke as a pointer to its first element, which is the default for arrays, and
        ''' no length travels with it.
        ''' </summary>
        Public Declare Function FK_HS_GetTimeZone Lib "dll\FK623\FK623Attend" (ByVal anHandleIndex As Integer, ByVal abytOneTimeZone() As Byte) As Integer
        Public Declare Function FK_HS_SetTimeZone Lib "dll\FK623\FK623Attend" (ByVal anHandleIndex As Integer, ByVal abytOneTimeZone() As Byte) As Integer
        Public Declare Function FK_HS_GetUserWeekPassTime Lib "dll\FK623\FK623Attend" (ByVal anHandleIndex As Integer, ByVal abytUserWeekPassTime() As Byte) As Integer
        Public Declare Function FK_HS_SetUserWeekPassTime Lib "dll\FK623\FK623Attend" (ByVal anHandleIndex As Integer, ByVal abytUserWeekPassTime() As Byte) As Integer

        ''' <summary>
        ''' Shared, so every piece of code that reads FK623.nCommHandleIndex sees one value. It is 0
        ''' until something assigns it.
        ''' </summary>
        Public Shared nCommHandleIndex As Integer

        ''' <summary>
        ''' Decodes the whole array as UTF-8 and drops the trailing NUL characters left by zero
        ''' padding. An error, such as a Nothing array, shows a message box and returns "".
        ''' </summary>
        Public Shared Function ByteArrayUtf8ToString(ByVal aByteArray() As Byte) As String
            Dim lstrStringData As String = ""

            Try
                lstrStringData = System.Text.Encoding.GetEncoding("utf-8").GetString(aByteArray, 0, aByteArray.Length)
                ' TrimEnd removes only trailing NUL characters, not other characters.
                lstrStringData = lstrStringData.TrimEnd(ChrW(0))
            Catch ex As Exception
                ' The message box is shown from inside this helper. Afterwards the function still
                ' returns the initial "", so an empty result can mean either empty data or a
                ' failure.
                MsgBox(ex.Message)
            End Try

            Return lstrStringData
        End Function


        ''' <summary>
        ''' Fills the caller's fixed-size buffer with the UTF-8 bytes of aString; despite the Utf16
        ''' in the name, the encoding is UTF-8. The buffer is cleared first, and at most Length - 2
        ''' bytes are copied, so the last two bytes stay 0. For example, a 10-byte buffer and
        ''' "ABCDEFGHIJ" receive the 8 bytes "ABCDEFGH", and bytes 8 and 9 stay 0. The array
        ''' reference is ByVal, but the caller sees the new contents because this writes into the
        ''' caller's array.
        ''' </summary>
        Public Shared Sub StringToByteArrayUtf16(ByVal aString As String, ByVal aByteArray() As Byte)
            Dim llngSize As Integer

            Array.Clear(aByteArray, 0, aByteArray.Length)
            Dim aByteTmp() As Byte = System.Text.Encoding.GetEncoding("utf-8").GetBytes(aString)
            llngSize = aByteTmp.Length
            ' With an array shorter than two bytes the cap goes negative and Array.Copy throws. A
            ' Nothing array makes Array.Clear throw before that point.
            If llngSize > (aByteArray.Length - 2) Then
                llngSize = (aByteArray.Length - 2)
            End If
            Array.Copy(aByteTmp, aByteArray, llngSize)
        End Sub


    End Class

    ''' <summary>
    ''' Declarations for dll\RIMSDAPI.dll, with a different calling style from the FK_ classes. Most
    ''' functions return Boolean rather than a numeric result code, and they identify the device by
    ''' dwMachineNumber or dn rather than by a handle index. CloseCommPort takes no arguments and is
    ''' declared to return Object. Dates and times cross as separate Integer or Long parts, never as
    ''' a Date.
    ''' </summary>
    Public Class RIMAPI
        ' ----Connection----
        Public Declare Function OpenCommPort Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByVal dwBaudrate As Integer, ByVal dwCommPort As Integer, ByRef dwIPAddress As String, ByVal dwPort As Integer, ByVal dwPassWord As Integer, ByVal AFlag As Integer) As Boolean
        Public Declare Function CloseCommPort Lib "dll\RIMSDAPI.dll" () As Object
        Public Declare Function EnableDevice Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByVal bFlag As Integer) As Boolean
        ''' <summary>
        ''' Time comes back in parts down to the minute, plus a day of week, with no seconds output.
        ''' SetDeviceTime takes only the machine number and no time value.
        ''' </summary>
        Public Declare Function GetDeviceTime Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByRef dwYear As Integer, ByRef dwMonth As Integer, ByRef dwDay As Integer, ByRef dwHour As Integer, ByRef dwMinute As Integer, ByRef dwDayOfWeek As Integer) As Boolean
        Public Declare Function GetSerialNumber Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef lpszSerialNumber As String) As Boolean
        Public Declare Function SetDeviceTime Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer) As Boolean

        ' ----LogData-----
        Public Declare Function ReadGeneralLogData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer) As Boolean
        ''' <summary>
        ''' Returns ten values ByRef after the machine number, with the log time split from year
        ''' down to second.
        ''' </summary>
        Public Declare Function GetGeneralLogData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByRef dwTMachineNumber As Integer, ByRef dwEnrollNumber As Integer, ByRef dwEMachineNumber As Integer, ByRef dwVerifyMode As Integer, ByRef dwYear As Integer, ByRef dwMonth As Integer, ByRef dwDay As Integer, ByRef dwHour As Integer, ByRef dwMinute As Integer, ByRef dwSecond As Integer) As Boolean
        Public Declare Function ReadAllGLogData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer) As Boolean
        Public Declare Function GetAllGLogData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByRef dwTMachineNumber As Integer, ByRef dwEnrollNumber As Integer, ByRef dwEMachineNumber As Integer, ByRef dwVerifyMode As Integer, ByRef dwYear As Integer, ByRef dwMonth As Integer, ByRef dwDay As Integer, ByRef dwHour As Integer, ByRef dwMinute As Integer, ByRef dwSecond As Integer) As Boolean
        ''' <summary>
        ''' Declares the same entry point as the line above, with Long instead of Integer
        ''' parameters. Visual Basic chooses between them by the argument types at the call site,
        ''' and the Long form passes 64-bit values to the library.
        ''' </summary>
        Public Declare Function GetAllGLogData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Long, ByRef dwTMachineNumber As Long, ByRef dwEnrollNumber As Long, ByRef dwEMachineNumber As Long, ByRef dwVerifyMode As Long, ByRef dwYear As Long, ByRef dwMonth As Long, ByRef dwDay As Long, ByRef dwHour As Long, ByRef dwMinute As Long, ByRef dwSecond As Long) As Boolean
        Public Declare Function GetAllGLogDataEXT1 Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Long, ByRef dwTMachineNumber As Long, ByRef dwEnrollNumber As Long, ByRef dwEMachineNumber As Long, ByRef dwVerifyMode As Long, ByRef dwYear As Long, ByRef dwMonth As Long, ByRef dwDay As Long, ByRef dwHour As Long, ByRef dwMinute As Long, ByRef dwSecond As Long) As Boolean
        Public Declare Function GetAllGLogDataFunc Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Long, ByRef dwTMachineNumber As Long, ByRef dwEnrollNumber As Long, ByRef dwEMachineNumber As Long, ByRef dwVerifyMode As Long, ByRef dwYear As Long, ByRef dwMonth As Long, ByRef dwDay As Long, ByRef dwHour As Long, ByRef dwMinute As Long, ByRef dwSecond As Long, ByRef dwFuncKey As Long, ByRef dwResualt As Long, ByRef dwInputdata As Long, ByRef dwDecimal As Long) As Boolean
        Public Declare Function ReadSuperLogData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer) As Boolean
        Public Declare Function GetSuperLogData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByVal dwTMachineNumber As Integer, ByVal dwSEnrollNumber As Integer, ByVal dwSMachineNumber As Integer, ByVal dwGEnrollNumber As Integer, ByVal dwGMachineNumber As Integer, ByVal dwManipulation As Integer, ByVal dwBackupNumber As Integer, ByVal dwYear As Integer, ByVal dwMonth As Integer, ByVal dwDay As Integer, ByVal dwHour As Integer, ByVal dwMinute As Integer) As Boolean
        Public Declare Function ReadAllSLogData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer) As Boolean
        Public Declare Function GetAllSLogData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByVal dwTMachineNumber As Integer, ByVal dwSEnrollNumber As Integer, ByVal dwSMachineNumber As Integer, ByVal dwGEnrollNumber As Integer, ByVal dwGMachineNumber As Integer, ByVal dwManipulation As Integer, ByVal dwBackupNumber As Integer, ByVal dwYear As Integer, ByVal dwMonth As Integer, ByVal dwDay As Integer, ByVal dwHour As Integer, ByVal dwMinute As Integer) As Boolean
        Public Declare Function EmptyGeneralLogData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer) As Boolean
        Public Declare Function EmptySuperLogData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer) As Boolean

        ' ----EnrollData-----
        Public Declare Function SetEnrollData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As Integer, ByVal dwEMachineNumber As Integer, ByVal dwBackupNumber As Integer, ByVal dwMachinePrivilege As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef dwEnrollData As String, ByVal dwPassWord As Integer) As Boolean
        ''' <summary>
        ''' Enroll data is a string marked AnsiBStr in both GetEnrollData and SetEnrollData, unlike
        ''' the FK_ classes, where the setters leave their strings unmarked.
        ''' </summary>
        Public Declare Function GetEnrollData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As Integer, ByVal dwEMachineNumber As Integer, ByVal dwBackupNumber As Integer, ByRef dwMachinePrivilege As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef dwEnrollData As String, ByRef dwPassWord As Integer) As Boolean
        Public Declare Function DeleteEnrollData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As Integer, ByVal dwEMachineNumber As Integer, ByVal dwBackupNumber As Integer) As Boolean
        ''' <summary>
        ''' DeviceKind comes first, before the machine number; the other RIMAPI calls do not take
        ''' it.
        ''' </summary>
        Public Declare Function GetUserName Lib "dll\RIMSDAPI.dll" (ByVal DeviceKind As Integer, ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As Integer, ByVal dwEMachineNumber As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef lpszUserName As String) As Boolean
        Public Declare Function SetUserName Lib "dll\RIMSDAPI.dll" (ByVal DeviceKind As Integer, ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As Integer, ByVal dwEMachineNumber As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef lpszUserName As String) As Boolean
        Public Declare Function EmptyEnrollData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer) As Boolean
        Public Declare Function ClearKeeperData Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer) As Boolean

        Public Declare Function ReadAllUserID Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer) As Boolean
        Public Declare Function GetAllUserID Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByRef dwEnrollNumber As Integer, ByRef dwEMachineNumber As Integer, ByRef dwBackupNumber As Integer, ByRef dwMachinePrivilege As Integer, ByRef dwEnable As Integer) As Boolean
        Public Declare Function GetDeviceStatus Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByVal dwStatus As Integer, ByRef dwValue As Integer) As Boolean
        Public Declare Function ModifyPrivilege Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer, ByVal dwEnrollNumber As Integer, ByVal dwEMachineNumber As Integer, ByVal dwBackupNumber As Integer, ByVal dwMachinePrivilege As Integer) As Boolean
        Public Declare Function PowerOffDevice Lib "dll\RIMSDAPI.dll" (ByVal dwMachineNumber As Integer) As Boolean

        'PassTime
        Public Declare Function GetPassTime Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef strTimeInfos As String) As Boolean
        ''' <summary>
        ''' The pass-time and group-time setters send their text as VBByRefStr, while their getters
        ''' receive it as AnsiBStr. GetTimeZone and SetTimeZone both use VBByRefStr.
        ''' </summary>
        Public Declare Function SetPassTime Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strTimeInfos As String) As Boolean
        Public Declare Function GetGroupTime Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef strTimeInfos As String) As Boolean
        Public Declare Function SetGroupTime Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strTimeInfos As String) As Boolean
        Public Declare Function GetTimeZone Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strTimeInfos As String) As Boolean
        Public Declare Function SetTimeZone Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef strTimeInfos As String) As Boolean

        Public Declare Function GetDoorKey Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, ByVal openDoorTime As Integer, ByVal openAlarmTime As Integer, ByVal forceOpenTime As Integer, ByVal inputAlarm1 As Integer, ByVal inputAlarm2 As Integer, ByVal forceAlarmFlag As Integer, ByVal forceAlarmAct As Integer, ByVal vrefyMode As Integer, ByVal userPeriod As Integer, ByVal weigand As Integer) As Boolean
        Public Declare Function SetDoorKey Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, ByVal openDoorTime As Integer, ByVal openAlarmTime As Integer, ByVal forceOpenTime As Integer, ByVal inputAlarm1 As Integer, ByVal inputAlarm2 As Integer, ByVal forceAlarmFlag As Integer, ByVal forceAlarmAct As Integer, ByVal vrefyMode As Integer, ByVal userPeriod As Integer, ByVal weigand As Integer) As Boolean
        Public Declare Function GetUserCtrl Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, ByVal din As Integer, ByVal zone As Integer, ByVal stYear As Integer, ByVal stMonth As Integer, ByVal stDay As Integer, ByVal endYear As Integer, ByVal endMonth As Integer, ByVal endDay As Integer, ByVal ctrl As Integer) As Boolean
        Public Declare Function SetUserCtrl Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, ByVal din As Integer, ByVal zone As Integer, ByVal stYear As Integer, ByVal stMonth As Integer, ByVal stDay As Integer, ByVal endYear As Integer, ByVal endMonth As Integer, ByVal endDay As Integer, ByVal ctrl As Integer) As Boolean
        Public Declare Function SetUserBirthday Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, ByVal din As Integer, ByVal year As Integer, ByVal month As Integer, ByVal day As Integer, ByVal flag As Integer) As Boolean
        Public Declare Function LogWatchGet Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, ByVal din As Integer, ByVal year As Integer, ByVal month As Integer, ByVal day As Integer, ByVal hour As Integer, ByVal minute As Integer, ByVal second As Integer, ByVal verifyMode As Integer, ByVal doorEvent As Integer, ByVal doorStatus As Integer) As Boolean
        ''' <summary>
        ''' The door status comes back ByRef in dwValue, and SetDoorStatus takes it ByVal.
        ''' </summary>
        Public Declare Function GetDoorStatus Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, ByRef dwValue As Integer) As Boolean
        Public Declare Function SetDoorStatus Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, ByVal dwValue As Integer) As Boolean
        Public Declare Function GetProductCode Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef code As String) As Boolean
        Public Declare Function GetCompanyName Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef dwValue As String) As Boolean
        Public Declare Function SetCompanyName Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, ByVal kind As Integer, <MarshalAs(UnmanagedType.AnsiBStr)> ByRef dwValue As String) As Boolean
        Public Declare Function SetGBK Lib "dll\RIMSDAPI.dll" (ByVal dn As Integer, ByVal GBK As Integer) As Boolean

    End Class

    ''' <summary>
    ''' Its functions are instance members, not Shared, so callers need an S_VL instance to use
    ''' them; its constants are reached through the class name. Its result codes differ from the
    ''' module's. Success is 0 and values 1 to 3 report device state, so ReturnResultPrint would
    ''' misread them, because 0 means not supported there.
    ''' </summary>
    Public Class S_VL
        Public Const RETRY_COUNT As Integer = 3
        Public Const DEVICE_ID As Integer = 404232216


        ''' <summary>
        ''' Shadows the module's RUN_SUCCESS (1) inside S_VL, so code in this class that writes
        ''' RUN_SUCCESS gets 0.
        ''' </summary>
        Public Const RUN_SUCCESS As Integer = 0
        ''' <summary>
        ''' Positive codes 1 to 3 describe device state rather than failure, so a test such as
        ''' "result &lt; 0" separates errors from these.
        ''' </summary>
        Public Const RUNERR_DEVICE_BUSY As Integer = 1
        Public Const RUNERR_DEVICE_WORKING As Integer = 2
        Public Const RUNERR_DEVICE_WORKING_COMPLETE As Integer = 3

        Public Const RUNERR_ERROR As Integer = -1
        Public Const RUNERR_PARAMETER_ERROR As Integer = -2
        Public Const RUNERR_TIMEOUT_ERROR As Integer = -3
        Public Const RUNERR_COMMUNICATION_ERROR As Integer = -4
        Public Const RUNERR_FULL_DEVICE_CAPACITY As Integer = -5

        ''' <summary>
        ''' The Case labels are literals matching the constants above rather than the constants
        ''' themselves, so renumbering a constant also needs its Case edited. Any code outside -5 to
        ''' 3 gets "Unknown error".
        ''' </summary>
        Public Function ReturnResultString(ByVal anResultCode As Integer) As String
            Select Case anResultCode
                Case 0
                    ReturnResultString = "Success"
                Case 1
                    ReturnResultString = "Device is busy"
                Case 2
                    ReturnResultString = "Device is working"
                Case 3
                    ReturnResultString = "Device working is completed"
                Case -1
                    ReturnResultString = "Error"
                Case -2
                    ReturnResultString = "Parameter error"
                Case -3
                    ReturnResultString = "Timeout error"
                Case -4
                    ReturnResultString = "Communication error"
                Case -5
                    ReturnResultString = "Full device capacity"

                Case Else
                    ReturnResultString = "Unknown error"
            End Select
        End Function


        ''' <summary>
        ''' The field indexes take the values 1 to 4 and 8 to 10. Values 5 to 7 have no constant
        ''' here.
        ''' </summary>
        Public Const USER_NAME_INX As Integer = 1
        Public Const USER_PRIVILEGE_INX As Integer = 2
        Public Const USER_CARD_INX As Integer = 3
        Public Const USER_PWD_INX As Integer = 4
        Public Const USER_PHOTO_INX As Integer = 8
        Public Const USER_VAILDSTART_INX As Integer = 9
        Public Const USER_VAILDEND_INX As Integer = 10

        ''' <summary>
        ''' Shadows the module's gstrNoDevice for code inside S_VL and holds different text from it.
        ''' </summary>
        Public Const gstrNoDevice As String = "No Device"

        ''' <summary>
        ''' The key strings are fixed text. Spellings such as "vaildStart" and "vaildEnd" must stay
        ''' exactly as written for anything that matches on them.
        ''' </summary>
        Public Const USER_ID As String = "userId"
        Public Const USER_NAME As String = "name"
        Public Const USER_PRIVILEGE As String = "privilege"
        Public Const USER_CARD As String = "card"
        Public Const USER_PASSWORD As String = "pwd"
        Public Const USER_FPS As String = "fps"
        ''' <summary>
        ''' fp1 to fp10 count from 1, while the module's BACKUP_FP_ constants count from 0.
        ''' </summary>
        Public Const USER_FP1 As String = "fp1"
        Public Const USER_FP2 As String = "fp2"
        Public Const USER_FP3 As String = "fp3"
        Public Const USER_FP4 As String = "fp4"
        Public Const USER_FP5 As String = "fp5"
        Public Const USER_FP6 As String = "fp6"
        Public Const USER_FP7 As String = "fp7"
        Public Const USER_FP8 As String = "fp8"
        Public Const USER_FP9 As String = "fp9"
        Public Const USER_FP10 As String = "fp10"
        Public Const USER_FACE As String = "face"
        Public Const USER_PALM As String = "palm"
        Public Const USER_PHOTO As String = "photo"
        Public Const USER_VAILDSTART As String = "vaildStart"
        Public Const USER_VAILDEND As String = "vaildEnd"
        Public Const USER_TIMEGROUPS As String = "timeGroups"
        Public Const USER_UPDATE As String = "update"
        Public Const PHOTOENROLL As String = "photoEnroll"

        Public Const SUNDAY As String = "sun"
        Public Const MONDAY As String = "mon"
        Public Const TUESDAY As String = "tue"
        Public Const WEDNESDAY As String = "wed"
        Public Const THURDAY As String = "thu"
        Public Const FRIDAY As String = "fri"
        Public Const SATURDAY As String = "sat"

        ''' <summary>
        ''' The verify-mode values are 1, 2, 3, 4 and 6. Value 5 has no constant, and the two
        ''' mapping functions below treat it as unknown.
        ''' </summary>
        Public Const PERSONAL_VERIFY As Integer = 1
        Public Const FC_OR_FP_OR_C_OR_P As Integer = 2
        Public Const P_AND_FC_OR_FP As Integer = 3
        Public Const C_AND_FC_OR_FP As Integer = 4
        Public Const FP_AND_FC As Integer = 6

        ''' <summary>
        ''' Turns a verify-mode value into a position in a five-entry list ordered 1, 2, 3, 4, 6.
        ''' Any other value, such as 0 or 5, maps to index 1, the position of value 2
        ''' (FC_OR_FP_OR_C_OR_P). A round trip through GetVerifyValueByComboInx therefore turns an
        ''' unknown 5 into 2.
        ''' </summary>
        Public Function GetVerifyModeCmbInxByValue(ByVal Value As Integer) As Integer
            Select Case Value
                Case 1 : Return 0
                Case 2 : Return 1
                Case 3 : Return 2
                Case 4 : Return 3
                Case 6 : Return 4
                Case Else
                    Return 1
            End Select
        End Function

        ''' <summary>
        ''' Inverse of GetVerifyModeCmbInxByValue. An index outside 0 to 4, such as -1, gives 2, the
        ''' same fallback the forward mapping reaches.
        ''' </summary>
        Public Function GetVerifyValueByComboInx(ByVal index As Integer) As Integer
            Select Case index
                Case 0 : Return 1
                Case 1 : Return 2
                Case 2 : Return 3
                Case 3 : Return 4
                Case 4 : Return 6
                Case Else
                    Return 2
            End Select
        End Function

        ''' <summary>
        ''' The codes keep their case as written: "en", "th" and "ja" are lowercase, while "CHS",
        ''' "CHT" and "KR" are uppercase. The lookups below match against these strings.
        ''' </summary>
        Public Const LANGUAGE_EN As String = "en"
        Public Const LANGUAGE_CHS As String = "CHS"
        Public Const LANGUAGE_CHT As String = "CHT"
        Public Const LANGUAGE_KR As String = "KR"
        Public Const LANGUAGE_TH As String = "th"
        Public Const LANGUAGE_JA As String = "ja"
        Public Const LANGUAGE_TR As String = "tr"
        Public Const LANGUAGE_ES As String = "es"
        Public Const LANGUAGE_ESAR As String = "es-AR"
        Public Const LANGUAGE_PT As String = "pt"
        Public Const LANGUAGE_PTBR As String = "pt-BR"
        Public Const LANGUAGE_ID As String = "id"
        Public Const LANGUAGE_DE As String = "de"
        Public Const LANGUAGE_FA As String = "fa"
        Public Const LANGUAGE_AR As String = "ar"
        Public Const LANGUAGE_VI As String = "vi"

        ''' <summary>
        ''' Maps a language code to its position from 0 to 15, in the order declared above. Any
        ''' unknown code, including Nothing or "", gives 0, the position of LANGUAGE_EN. String Case
        ''' matching follows the project's Option Compare setting, so whether "chs" matches "CHS"
        ''' depends on that setting.
        ''' </summary>
        Public Function GetLanguageCmbInxByValue(ByVal Value As String) As Integer
            Select Case Value
                Case LANGUAGE_EN : Return 0
                Case LANGUAGE_CHS : Return 1
                Case LANGUAGE_CHT : Return 2
                Case LANGUAGE_KR : Return 3
                Case LANGUAGE_TH : Return 4
                Case LANGUAGE_JA : Return 5
                Case LANGUAGE_TR : Return 6
                Case LANGUAGE_ES : Return 7
                Case LANGUAGE_ESAR : Return 8
                Case LANGUAGE_PT : Return 9
                Case LANGUAGE_PTBR : Return 10
                Case LANGUAGE_ID : Return 11
                Case LANGUAGE_DE : Return 12
                Case LANGUAGE_FA : Return 13
                Case LANGUAGE_AR : Return 14
                Case LANGUAGE_VI : Return 15

                Case Else
                    Return 0
            End Select
        End Function

        ''' <summary>
        ''' Inverse of GetLanguageCmbInxByValue, in the same order, so every listed code round-trips
        ''' through the pair. Indexes outside 0 to 15 fall back to LANGUAGE_EN.
        ''' </summary>
        Public Function GetLanguageValueByComboInx(ByVal index As Integer) As String
            Select Case index
                Case 0 : Return LANGUAGE_EN
                Case 1 : Return LANGUAGE_CHS
                Case 2 : Return LANGUAGE_CHT
                Case 3 : Return LANGUAGE_KR
                Case 4 : Return LANGUAGE_TH
                Case 5 : Return LANGUAGE_JA
                Case 6 : Return LANGUAGE_TR
                Case 7 : Return LANGUAGE_ES
                Case 8 : Return LANGUAGE_ESAR
                Case 9 : Return LANGUAGE_PT
                Case 10 : Return LANGUAGE_PTBR
                Case 11 : Return LANGUAGE_ID
                Case 12 : Return LANGUAGE_DE
                Case 13 : Return LANGUAGE_FA
                Case 14 : Return LANGUAGE_AR
                Case 15 : Return LANGUAGE_VI
                Case Else
                    Return LANGUAGE_EN
            End Select
        End Function


        ''' <summary>
        ''' Takes two times joined by one hyphen, such as "08:00 - 17:30". Split must give exactly
        ''' two parts, each part is trimmed, and IsTimeValid checks each one. Text with no hyphen,
        ''' such as "08:00", or with two hyphens, such as "08:00-12:00-17:00", has an upper bound
        ''' other than 1 and returns False.
        ''' </summary>
        Public Function IsValidTimeString(ByVal inputString As String) As Boolean
            Dim aryStrings() As String
            Dim strStart As String
            Dim strEnd As String
            Dim bothValid As Boolean

            aryStrings = Split(inputString, "-")
            If UBound(aryStrings) = 1 Then
                strStart = Trim(aryStrings(0))
                strEnd = Trim(aryStrings(1))
                bothValid = IsTimeValid(strStart) And IsTimeValid(strEnd)
                If bothValid Then
                    IsValidTimeString = TimeValue(strStart) <= TimeValue(strEnd)
                    Return True
                End If
            End If
            Return False
        End Function

        ''' <summary>
        ''' Accepts a time only if it is exactly five characters long and comes back unchanged
        ''' through TimeValue followed by Format "HH:mm". "17:30" passes because the round trip
        ''' gives "17:30" again. "8:05" fails on length whatever TimeValue makes of it.
        ''' </summary>
        Public Function IsTimeValid(ByVal timeString As String) As Boolean
            Dim isValid As Boolean
            On Error Resume Next
            ' And evaluates both sides, so TimeValue runs even when the length test fails. When
            ' TimeValue throws, On Error Resume Next skips the assignment and isValid stays False.
            isValid = ((Len(timeString) = 5) And (Format(TimeValue(timeString), "HH:mm") = timeString))
            On Error GoTo 0
            Return isValid
        End Function

        ''' <summary>
        ''' Removes every space from the caller's string, which is ByRef and so changes for the
        ''' caller too, then splits on commas and returns the pieces. Empty pieces are kept: "1, ,2"
        ''' becomes "1,,2" and gives "1", "" and "2". No return type is declared, so the String
        ''' array comes back typed as Object.
        ''' </summary>
        Public Function GetUserIDs(ByRef strUserIDs As String)
            Dim aryStringUser() As String
            Dim lrst As String
            strUserIDs = Replace(strUserIDs, " ", "")
            aryStringUser = Split(strUserIDs, ",")
            For Each lrst In aryStringUser
                lrst = Replace(lrst, " ", "")
            Next
            Return aryStringUser
        End Function

        ''' <summary>
        ''' Uses the same clean-up and split as GetUserIDs, including changing the caller's string,
        ''' but counts only non-empty pieces. "1, 2,,3" becomes "1,2,,3" and counts 3, and "" splits
        ''' into one empty piece and counts 0.
        ''' </summary>
        Public Function GetUsersCount(ByRef strUserIDs As String) As Integer
            Dim aryStringUser() As String
            Dim lrst As String
            Dim lint As Integer
            strUserIDs = Replace(strUserIDs, " ", "")
            aryStringUser = Split(strUserIDs, ",")
            For Each lrst In aryStringUser
                lrst = Replace(lrst, " ", "")
                If lrst <> "" Then
                    lint = lint + 1
                End If
            Next
            Return lint
        End Function

        Public Sub SaveDebugFile(ByRef strPath As String, ByRef strValue As String)
            Exit Sub
        End Sub


    End Class


    ''' <summary>
    ''' Three Byte arrays used side by side, each 24 long after Initialize, so element i of mValid,
    ''' mHour and mMinute belongs to the same bell slot. ConvertStringToMarshalStructure builds a
    ''' BELLINFO from text when anTypeNumber is 1.
    ''' </summary>
    Public Structure BELLINFO
        ''' <summary>
        ''' VBFixedArray takes an upper bound. MAX_BELLCOUNT_DAY - 1 = 23 therefore means 24
        ''' elements, one per bell. The attribute does not create the
        ''' arrays; they stay Nothing until Initialize runs.
        ''' </summary>
        <VBFixedArray(MAX_BELLCOUNT_DAY - 1)> Public mValid() As Byte
        <VBFixedArray(MAX_BELLCOUNT_DAY - 1)> Public mHour() As Byte
        <VBFixedArray(MAX_BELLCOUNT_DAY - 1)> Public mMinute() As Byte

        ''' <summary>
        ''' ReDim without Preserve, so calling Initialize again replaces all three arrays with fresh
        ''' zero-filled ones and discards any times already set. The sizes use the module's
        ''' MAX_BELLCOUNT_DAY, not FK623's constant, although both are 24.
        ''' </summary>
        Public Sub Initialize()
            ReDim mValid(MAX_BELLCOUNT_DAY - 1)
            ReDim mHour(MAX_BELLCOUNT_DAY - 1)
            ReDim mMinute(MAX_BELLCOUNT_DAY - 1)
        End Sub
    End Structure

    ''' <summary>
    ''' Same fields and Initialize as BELLINFO, but a distinct type. Values do not convert between
    ''' the two, and ConvertStringToMarshalStructure produces only BELLINFO.
    ''' </summary>
    Public Structure BellInfo263
        <VBFixedArray(MAX_BELLCOUNT_DAY - 1)> Public mValid() As Byte
        <VBFixedArray(MAX_BELLCOUNT_DAY - 1)> Public mHour() As Byte
        <VBFixedArray(MAX_BELLCOUNT_DAY - 1)> Public mMinute() As Byte

        Public Sub Initialize()
            ReDim mValid(MAX_BELLCOUNT_DAY - 1)
            ReDim mHour(MAX_BELLCOUNT_DAY - 1)
            ReDim mMinute(MAX_BELLCOUNT_DAY - 1)
        End Sub
    End Structure

    ''' <summary>
    ''' Four Byte fields in the order PassStartH, PassStartM, PassEndH, PassEndM, four bytes in all
    ''' under the default sequential layout. Hex text and byte arrays for this structure follow that
    ''' field order. ConvertStringToMarshalStructure builds one when anTypeNumber is 5.
    ''' </summary>
    Public Structure DOORTIME
        Public PassStartH As Byte
        Public PassStartM As Byte
        Public PassEndH As Byte
        Public PassEndM As Byte

        ''' <summary>
        ''' A new DOORTIME is already all zero, so Initialize matters only for resetting an existing
        ''' value. Byte fields accept 0 to 255, and nothing here limits them to valid hours or
        ''' minutes.
        ''' </summary>
        Public Sub Initialize()
            PassStartH = 0
            PassStartM = 0
            PassEndH = 0
            PassEndM = 0
        End Sub
    End Structure


End Module
