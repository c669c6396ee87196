Imports System.Net.Sockets
Imports System.IO
Imports System.Text

''' <summary>
''' Asynchronous TcpClient with data recived event 
''' </summary>

Public Class EventDrivenTcpClient

    ' the underlying TcpClient
    Private objClient As TcpClient
    ' how many bytes should be read from the network stream
    Private Const BYTES_TO_READ As Integer = &HFF
    ' read buffer
    Private byReadBuffer As Byte() = New Byte(BYTES_TO_READ) {}
    ' to keep the connection state
    Private bConnected As Boolean
    ''' <summary>
    '''   Delegate to handle everything that's thrown up from async calls. 
    ''' </summary>
    ''' <param name="szErr">Error message</param>

    Public Delegate Sub exErrEventHandler(ByVal szErr As String)
    ''' <summary>
    '''   Notice your UI interface element that I have / have lost contact 
    '''   with the remote destination. 
    ''' </summary>
    ''' <param name="szErr">Error message</param>

    Public Event exErr As exErrEventHandler
    ''' <summary>
    '''   Delegate to handle raw data reads 
    ''' </summary>
    ''' <param name="szData">Data received</param>

    Public Delegate Sub dataReceivedEventHandler(ByVal szData As String)
    ''' <summary>
    '''   Event that the client of your class can receive to process 
    '''   raw inbound data. 
    ''' </summary>

    Public Event dataReceived As dataReceivedEventHandler

    ''' <summary>
    '''   Public function to return connection status 
    ''' </summary>
    ''' <returns>bConnected</returns>

    Public Function isConnected()

        ' Set by connect and disconnect, and cleared when the remote side closes the connection.
        Return bConnected

    End Function

    ''' <summary>
    '''   Public function to connect to a remote device / client 
    ''' </summary>
    ''' <param name="szIP">Destination IP address</param>
    ''' <param name="Port">Destination Port</param>
    ''' <returns>True if connected, False if the connection failed (the exErr event is raised)</returns>

    Public Function connect(ByVal szIP As String, ByVal Port As Integer) As Boolean
        bConnected = True
        ' The TcpClient constructor connects synchronously, so this call blocks until the
        ' connection succeeds or fails.
        Try
            ' New up the TCP client object
            objClient = New TcpClient(szIP, Port)
            ' start aysnch reads
            objClient.GetStream().BeginRead(byReadBuffer, 0, BYTES_TO_READ, _
                                            AddressOf doRead, Nothing)
            Return bConnected
        Catch e As Exception
            RaiseEvent exErr(e.ToString())
            bConnected = False
            Return bConnected
        End Try
    End Function

    Public Sub disconnect()

        If bConnected Then

            ' Closing ends the pending read, so exErr may be raised afterwards.
            objClient.Close()
            bConnected = False

        End If

    End Sub
    ''' <summary>
    '''   Read callback.  Raises the dataReceived event 
    ''' </summary>
    ''' <param name="ar">IAsyncResult</param>
    Private Sub doRead(ByVal ar As IAsyncResult)

        ' Stays 0 when EndRead throws, so no dataReceived is raised for that pass.
        Dim iBytesRead As Integer
        Try
            ' This callback runs on whatever thread completes the read, so dataReceived and exErr
            ' handlers on a form must marshal to the UI thread.
            iBytesRead = objClient.GetStream().EndRead(ar)
        Catch e As Exception
            RaiseEvent exErr(e.ToString())
        End Try
        ' ASCII decoding turns bytes above 127 into '?', and one message may arrive split over
        ' several chunks.
        If iBytesRead > 0 Then

            ' convert data into string
            Dim szData As String = Encoding.ASCII.GetString(byReadBuffer, 0, iBytesRead)
            ' fire dataReceived
            RaiseEvent dataReceived(szData)

        Else
            ' Zero bytes, or a failed read, means the remote side closed the connection: this end
            ' is closed too and no read is started again.
            objClient.Close()
            bConnected = False
            Return
        End If
        Try
            ' Re-armed after every pass that read data. Each read asks for at most 255 bytes into
            ' the 256-element buffer.
            objClient.GetStream().BeginRead(byReadBuffer, 0, BYTES_TO_READ, _
                                            AddressOf doRead, Nothing)
        Catch e As Exception
            RaiseEvent exErr(e.ToString())
        End Try
    End Sub
    ''' <summary>
    '''   Public function 
    ''' </summary>
    ''' <param name="SzMsg">Message to send</param>
    Public Sub sendMessage(ByVal SzMsg As String)
        Try
            ' Left undisposed because disposing the writer would close the network stream. Flush
            ' pushes out its buffered text.
            Dim outData As StreamWriter = New StreamWriter(objClient.GetStream())

            outData.Write(SzMsg)
            outData.Flush()

        Catch e As Exception
            RaiseEvent exErr(e.ToString())
        End Try

    End Sub
End Class
