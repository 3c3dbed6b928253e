Partial Public Class frm_Main
    Inherits System.Windows.Forms.Form

    ' Thread bodies of "Attendance Record (Newly)" and "(All)": the parameter is "New" or "All".
    Private Sub StartDownloadLogAllNew(ByVal parameter As Object)
        DowLog(CStr(parameter))
    End Sub

    Private Sub StartDownloadLogAll(ByVal parameter As Object)
        DowLog(CStr(parameter))
    End Sub

    ' Thread body of "Upload Name": the parameter is "L", the checked users of CheckedListBox2.
    Private Sub UploadFaceData(ByVal parameter As Object)
        UploadUserName(CStr(parameter))
    End Sub

    ' FilterLog keeps the logs of "Attendance Record (All)" that fall in the range chosen in
    ' gardezo_Logfilter.
    Private Function CheckGLogDuplicate(ByVal ID As String, ByVal TIME As Date) As Boolean
        Return TIME >= FStart AndAlso TIME <= FStop
    End Function

    ' USERINFO.FINGER and .PALM hold the enrolled number (index + 1) or Nothing.
    Private Function CheckEnroll(ByVal value As Object) As Boolean
        Return value IsNot Nothing
    End Function

    Private Function IsEnrollNumber(ByVal value As Object) As Boolean
        Return IsNumeric(value)
    End Function

    Private Function findEnrollFp(ByVal value As Object) As Boolean
        Return value IsNot Nothing
    End Function

    Private Function selectEnrollFp(ByVal value As Object) As Boolean
        Return IsNumeric(value)
    End Function

    Private Function findEnrollPalm(ByVal value As Object) As Boolean
        Return value IsNot Nothing
    End Function

    Private Function selectEnrollPalm(ByVal value As Object) As Boolean
        Return IsNumeric(value)
    End Function
End Class
