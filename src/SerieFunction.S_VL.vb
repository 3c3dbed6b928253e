Imports PremiumTime.SerieFunction.S_VL.ListUSERINFOFromCSDB
Imports PremiumTime.SerieFunction.S_VL.ListGLOG
Imports System.Data.OleDb


Partial Public Class SerieFunction
    Partial Class S_VL

        Public Class TimeGroupsDataModel
            Public Property sun() As String()
            Public Property mon() As String()
            Public Property tue() As String()
            Public Property wed() As String()
            Public Property thu() As String()
            Public Property fri() As String()
            Public Property sat() As String()
        End Class

        Private Class UsersTimeGroupsDataModel
            Public Property usersId() As String()
            Public Property timeGroups As TimeGroupsDataModel
        End Class

        Private Class UsersTimeGroupsModel
            Public Property cmd As String
            Public Property data As UsersTimeGroupsDataModel
        End Class

    End Class

    Public Class USERINFO
        Public ID As Long = 0
        Public NAME As String = ""
        Public PRIVILEGE As String
        Public FINGER(9) As Object
        Public CARD As Boolean = False
        Public PASS As Boolean = False
        Public FACE As Boolean = False
        Public PALM(1) As Object
        Public ENABLE As Boolean = False
    End Class

    Public Class enumMachinePrivilege
        ' ----------- Cac muc quyen trong may -----------------
        Public MP_NONE As Integer = 0 'Normal can verify before entering data
        Public MP_MANAGER_KIND1 As Integer = 1 'can enter data directly (without verify to change)
        Public MP_MANAGER_KIND2 As Integer = 2 'can access ony departments (VF range only)
        Public MP_MANAGER_KIND3 As Integer = 3 'can access ony departments and change data of users
        Public MP_MANAGER_KIND1_5 As Integer = 4
    End Class
    Public Class GLOG
        Public ENROLLID As String
        Public TIMEREC As DateTime
        Public VERIFY As Integer = 0
        Public ACTION As Integer = 0
    End Class


    Friend Enum ConnectionModel
        Unknown
        Zd100
        Zd101
        Zd2910
        Zd3000
    End Enum

#Region "Enum"
    ''' <summary>
    ''' Trang thai trong qua trinh dong bo du lieu
    ''' </summary>
    ''' <remarks></remarks>
    Friend Enum DeviceZD100Status
        'lien quan den quyen
        Managers = &H1   'Get number of managers
        Users = &H2   'Get number of enrolled data
        'lien quan den du lieu
        Fingerprints = &H3   'Get number of fingerprints
        Passwords = &H4   'Get number of passwords
        'lien quan den record
        NewlyManagement = &H5   'Get number of newly management records(management records)
        NewlyAttendance = &H6   'Get number of newly attendance records(log kind A/R), (KIND=1) time must later than last downloaded records.
        Cards = &H7   'Get number of cards
        'truong hop download duoc tu ngay thi lien quan den record
        AllAttendance = &H8   'Get number of all attendance records (including A/R (KIND=1)
        AllManagement = &H9   'Get number of manage records
    End Enum
#End Region
End Class
