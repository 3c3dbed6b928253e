' Keeps one TcpClient for talking to a server with a length-prefixed framing: each command goes
' out as a fixed binary header (payload byte count, device ID, zero, padding) followed by the
' UTF-8 payload. ConnectToServer must run before SendCommand or ReceiveData, since both use the
' client it creates. It also stores the address so ReConnect can redial with a 3000 ms timeout.
' ReceiveData reads a header, accepts it only when its device ID matches, then reads the announced
' number of body bytes as text.
Imports System
Imports System.Net.Sockets
Imports System.Runtime.InteropServices
Imports System.Text

Public Class NetworkingClass
    Private WinsockClient As TcpClient
    Private gReceivedBytes As Integer
    Private gServerIP As String
    Private gServerPort As Integer

    Public Function ConnectToServer(serverIP As String, serverPort As Integer, timeOut As Integer) As Integer
        Try
            gServerIP = serverIP
            gServerPort = serverPort
            WinsockClient = New TcpClient()
            Dim connectResult As IAsyncResult = WinsockClient.BeginConnect(serverIP, serverPort, Nothing, Nothing)
            ' The wait bounds the connect in milliseconds; on timeout the half-open client is
            ' closed and -1 returned.
            If Not connectResult.AsyncWaitHandle.WaitOne(timeOut) Then
                WinsockClient.Close()
                Return -1 ' Connection timed out
            End If
            ' EndConnect rethrows any connection error, which the Catch below turns into -1.
            WinsockClient.EndConnect(connectResult)
            Return If(WinsockClient.Connected, 0, -1) ' Return 0 on success, -1 on failure
        Catch ex As Exception
            Console.WriteLine("Error: {0}", ex.Message)
            Return -1 ' Connection failed
        Finally
            ' Nothing to do here
        End Try
    End Function

    Public Sub CloseConnect()
        If WinsockClient IsNot Nothing Then
            WinsockClient.Close()
        End If
    End Sub

    Public Sub ReConnect()
        CloseConnect()
        ConnectToServer(gServerIP, gServerPort, 3000)
    End Sub

    Public Function SendCommand(cmdData As String) As Integer
        Dim dataBytes As Byte() = Encoding.UTF8.GetBytes(cmdData)
        Dim customStruct As New CustomStructure()
        ' The payload byte count lets the receiver know how much text follows, e.g. "AB" gives 2.
        customStruct.field1 = dataBytes.Length
        customStruct.field2 = mdlPublic.S_VL.DEVICE_ID
        customStruct.field3 = 0
        customStruct.field4 = New Byte(20) {}

        Dim cmdBytes As Byte() = StructureToByteArray(customStruct)
        If WinsockClient.Connected Then
            Dim Serverstream As NetworkStream = WinsockClient.GetStream()
            ' The header is written before the payload, so the stream carries header then body in
            ' that order.
            Serverstream.Write(cmdBytes, 0, cmdBytes.Length)
            Serverstream.Write(dataBytes, 0, dataBytes.Length)
            Return 0
        Else
            Return -1
        End If
    End Function

    Public Function ReceiveData() As String
        Dim respData As String = ""
        ' Only bytes already buffered are read, so the pause gives the reply time to arrive.
        System.Threading.Thread.Sleep(500)
        Dim lenData As Integer = -1
        If WinsockClient.GetStream().DataAvailable Then
            Dim Serverstream As NetworkStream = WinsockClient.GetStream()
            Dim receiveBuffer As Byte() = New Byte(31) {}
            ' The first 4 bytes of this block hold the body length and the next 4 the device ID.
            Serverstream.Read(receiveBuffer, 0, receiveBuffer.Length)
            lenData = ProcessReceivedData(receiveBuffer)
        End If

        Dim countTimeout As Integer = 0

        System.Threading.Thread.Sleep(500)

        If lenData > 0 And WinsockClient.GetStream().DataAvailable Then
            Dim Serverstream As NetworkStream = WinsockClient.GetStream()
            ' This caps the read at what is already buffered, e.g. lenData 100 with 60 available
            ' reads only 60.
            Dim readLength As Integer = Math.Min(lenData, WinsockClient.Available)
            Dim receiveBuffer As Byte() = New Byte(readLength - 1) {}
            Serverstream.Read(receiveBuffer, 0, readLength)
            respData = Encoding.UTF8.GetString(receiveBuffer)
            If respData.Substring(0, 1) <> "{" Then
                respData = "{" + respData
            End If
            Return respData
        End If
        Return ""
    End Function

    Private Function ProcessReceivedData(data As Byte()) As Integer
        ' Process the received data here
        Dim lenData As Integer = BitConverter.ToInt32(data, 0) ' Assuming the first 4 bytes represent the size

        Dim field2 As Integer = BitConverter.ToInt32(data, 4)
        ' A mismatched device ID returns -1, which makes ReceiveData skip the body and return "".
        If field2 <> mdlPublic.S_VL.DEVICE_ID Then
            Return -1
        Else
            Return lenData
        End If
    End Function

    Private Function StructureToByteArray(customStruct As CustomStructure) As Byte()
        ' Convert the custom structure to a byte array
        Dim size As Integer = Marshal.SizeOf(customStruct)
        Dim byteArray As Byte() = New Byte(size - 1) {}
        Dim ptr As IntPtr = Marshal.AllocHGlobal(size)
        ' The structure is copied through unmanaged memory, which is freed once the bytes are
        ' copied out.
        Marshal.StructureToPtr(customStruct, ptr, True)
        Marshal.Copy(ptr, byteArray, 0, size)
        Marshal.FreeHGlobal(ptr)
        Return byteArray
    End Function

    Private Structure CustomStructure
        Public field1 As Integer
        Public field2 As Integer
        Public field3 As Integer

        ''' <summary>
        ''' This embeds field4 in the marshaled layout as exactly 20 inline bytes rather than a
        ''' reference.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=20)>
        Public field4 As Byte()
    End Structure
End Class
