' Stand-in for the RealSvrOcxTcp ActiveX control (interop namespace AxRealSvrOcxTcpLib) that receives the
' punches time clocks send as they happen. OpenNetwork(port) listens on TCP on this machine
' (127.0.0.1:port); a sender writes one plain text line per punch:
'   deviceId,enrollNumber,verifyMode,inOutMode,yyyy-MM-dd HH:mm:ss
' e.g. "1,12,1,0,2026-12-15 08:01:02". Each line read raises OnReceiveGLogData on the thread that
' called OpenNetwork (the form's UI thread); a line that does not read is skipped. CloseNetwork(port)
' stops listening and drops the senders. Only the members the program calls.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Namespace Global.AxRealSvrOcxTcpLib

    Public Class _DRealSvrOcxTcpEvents_OnReceiveGLogDataEvent
        Public anDeviceID As Integer
        Public anSEnrollNumber As Integer
        Public anVerifyMode As Integer
        Public anInOutMode As Integer
        Public anLogDate As Date

        Public Sub New(ByVal deviceID As Integer, ByVal enrollNumber As Integer, ByVal verifyMode As Integer, ByVal inOutMode As Integer, ByVal logDate As Date)
            anDeviceID = deviceID
            anSEnrollNumber = enrollNumber
            anVerifyMode = verifyMode
            anInOutMode = inOutMode
            anLogDate = logDate
        End Sub
    End Class

    Public Class AxRealSvrOcxTcp
        Inherits Control
        Implements ISupportInitialize

        Public Event OnReceiveGLogData(ByVal sender As Object, ByVal e As _DRealSvrOcxTcpEvents_OnReceiveGLogDataEvent)

        Private ReadOnly mListeners As New Dictionary(Of Integer, TcpListener)
        Private ReadOnly mClients As New List(Of TcpClient)
        Private mContext As SynchronizationContext

        ''' <summary>The designer's saved control state; the stand-in keeps none of its own.</summary>
        Public Property OcxState As AxHost.State

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>1 when listening on the port, 0 when the port cannot be opened.</summary>
        Public Function OpenNetwork(ByVal port As Integer) As Integer
            SyncLock mListeners
                If mListeners.ContainsKey(port) Then Return 1
                Dim listener As TcpListener
                Try
                    listener = New TcpListener(IPAddress.Loopback, port)
                    listener.Start()
                Catch ex As Exception
                    ' Taken, or no port number (above 65535).
                    Return 0
                End Try
                mContext = SynchronizationContext.Current
                mListeners(port) = listener
                Dim t As New Thread(AddressOf AcceptLoop)
                t.IsBackground = True
                t.Start(listener)
                Return 1
            End SyncLock
        End Function

        Public Function CloseNetwork(ByVal port As Integer) As Integer
            SyncLock mListeners
                If Not mListeners.ContainsKey(port) Then Return 0
                mListeners(port).Stop()
                mListeners.Remove(port)
                If mListeners.Count = 0 Then
                    SyncLock mClients
                        For Each c As TcpClient In mClients
                            c.Close()
                        Next
                        mClients.Clear()
                    End SyncLock
                End If
                Return 1
            End SyncLock
        End Function

        ''' <summary>A control that goes away stops listening.</summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then
                For Each port As Integer In New List(Of Integer)(mListeners.Keys)
                    CloseNetwork(port)
                Next
            End If
            MyBase.Dispose(disposing)
        End Sub

        Private Sub AcceptLoop(ByVal state As Object)
            Dim listener As TcpListener = CType(state, TcpListener)
            Try
                Do
                    Dim client As TcpClient = listener.AcceptTcpClient()
                    SyncLock mClients
                        mClients.Add(client)
                    End SyncLock
                    Dim t As New Thread(AddressOf ReadLoop)
                    t.IsBackground = True
                    t.Start(client)
                Loop
            Catch ex As Exception
                ' The listener was stopped.
            End Try
        End Sub

        Private Sub ReadLoop(ByVal state As Object)
            Dim client As TcpClient = CType(state, TcpClient)
            Try
                Using reader As New StreamReader(client.GetStream())
                    Do
                        Dim line As String = reader.ReadLine()
                        If line Is Nothing Then Exit Do
                        Dim e As _DRealSvrOcxTcpEvents_OnReceiveGLogDataEvent = ParsePunch(line)
                        If e IsNot Nothing Then Raise(e)
                    Loop
                End Using
            Catch ex As Exception
                ' The sender went away or the network was closed.
            Finally
                SyncLock mClients
                    mClients.Remove(client)
                End SyncLock
                client.Close()
            End Try
        End Sub

        Private Shared Function ParsePunch(ByVal line As String) As _DRealSvrOcxTcpEvents_OnReceiveGLogDataEvent
            Dim p As String() = line.Trim.Split(","c)
            If p.Length <> 5 Then Return Nothing
            Dim deviceID, enrollNumber, verifyMode, inOutMode As Integer
            Dim logDate As Date
            If Not Integer.TryParse(p(0).Trim, deviceID) OrElse Not Integer.TryParse(p(1).Trim, enrollNumber) OrElse
               Not Integer.TryParse(p(2).Trim, verifyMode) OrElse Not Integer.TryParse(p(3).Trim, inOutMode) OrElse
               Not Date.TryParseExact(p(4).Trim, "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture, DateTimeStyles.None, logDate) Then
                Return Nothing
            End If
            Return New _DRealSvrOcxTcpEvents_OnReceiveGLogDataEvent(deviceID, enrollNumber, verifyMode, inOutMode, logDate)
        End Function

        Private Sub Raise(ByVal e As _DRealSvrOcxTcpEvents_OnReceiveGLogDataEvent)
            If mContext Is Nothing Then
                RaiseEvent OnReceiveGLogData(Me, e)
            Else
                mContext.Post(Sub(s) RaiseEvent OnReceiveGLogData(Me, e), Nothing)
            End If
        End Sub
    End Class

End Namespace
