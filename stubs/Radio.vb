' Stand-in for the transceiver, which is a device: a plain CAT port on 127.0.0.1 and on the rig
' end of a pty pair, holding the radio's settings so that the front panel can be run and tested
' without a radio. It reads commands up to each ";", logs each one, answers queries from its
' state, applies settings, never answers a setting and answers "?;" to a command it can't
' carry out.
Imports System.Collections.Generic
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class Radio
    Implements IDisposable

    ''' <summary>
    ''' The radio's settings, each under the key the panel queries with and in the width it reads
    ''' back. A query is the key alone; a command longer than its key sets that key.
    ''' </summary>
    Public ReadOnly State As New Dictionary(Of String, String) From {
        {"FA", "007074000"}, {"FB", "014195000"}, {"MD0", "2"}, {"PS", "1"}, {"VX", "0"},
        {"BI", "0"}, {"FT", "0"}, {"AG0", "120"}, {"RG0", "255"}, {"SQ0", "000"}, {"NL0", "005"},
        {"PC", "050"}, {"MG", "050"}, {"PL", "005"}, {"IS0", "+0000"}, {"SH0", "10"}, {"RL0", "08"},
        {"RA0", "0"}, {"NA0", "0"}, {"PR0", "0"}, {"NB0", "0"}, {"NR0", "0"}, {"GT0", "2"},
        {"PA0", "0"}, {"BC0", "0"}, {"CO00", "0000"}, {"CO01", "0010"}, {"CO02", "0000"},
        {"CO03", "0000"}, {"BP00", "000"}, {"BP01", "010"}, {"SM0", "120"}, {"RM2", "050"},
        {"KS", "020"}, {"MS", "0"}, {"MX", "0"}, {"RT", "0"}, {"XT", "0"}}

    ''' <summary>Clarifier offset in Hz, moved by RU/RD, cleared by RC and reported in IF.</summary>
    Public Clarifier As Integer = 0

    ''' <summary>Every command received, without its ";", in order.</summary>
    Public ReadOnly Log As New List(Of String)

    ''' <summary>Where each command is also written as it arrives, when set.</summary>
    Public Output As TextWriter

    ' VFO-A after BSnn, in the order of the panel's band list that gives the codes; 0 where the
    ' entry is no band.
    Private Shared ReadOnly BandFrequency As Integer() = {1800000, 3500000, 0, 7000000, 10100000,
        14000000, 18068000, 21000000, 24890000, 28000000, 50000000, 0, 531000, 0, 118000000,
        144000000, 430000000}

    Private listener As TcpListener
    Private ReadOnly streams As New List(Of Stream)

    ''' <summary>Answers one command (without its ";"); the empty string when it gets no answer.</summary>
    Public Function Answer(command As String) As String
        SyncLock Log
            Log.Add(command)
            If Output IsNot Nothing Then Output.WriteLine(command & ";")

            If command = "IF" Then
                Return "IF001" & State("FA") & If(Clarifier < 0, "-", "+") & Math.Abs(Clarifier).ToString("d4") &
                    State("RT") & State("XT") & State("MD0") & "00000;"
            ElseIf command = "AB" Then
                State("FB") = State("FA")
            ElseIf command = "SV" Then
                Dim a As String = State("FA")
                State("FA") = State("FB")
                State("FB") = a
            ElseIf command = "FT2" OrElse command = "FT3" Then
                State("FT") = If(command = "FT3", "1", "0")
            ElseIf command = "RC" Then
                Clarifier = 0
            ElseIf command.StartsWith("RU") OrElse command.StartsWith("RD") Then
                Clarifier += If(command.StartsWith("RU"), 1, -1) * Integer.Parse(command.Substring(2))
            ElseIf command.StartsWith("BS") Then
                Dim hz As Integer = BandFrequency(Integer.Parse(command.Substring(2)))
                If hz > 0 Then State("FA") = hz.ToString("d9")
            Else
                Dim key As String = ""
                For Each k As String In State.Keys
                    If command.StartsWith(k) AndAlso k.Length > key.Length Then key = k
                Next
                If key.Length > 0 Then
                    If command = key Then Return key & State(key) & ";"
                    State(key) = command.Substring(key.Length)
                End If
            End If
            Return ""
        End SyncLock
    End Function

    ''' <summary>Listens on 127.0.0.1; port 0 takes a free one. Returns the port.</summary>
    Public Function ListenTcp(port As Integer) As Integer
        listener = New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Run(Sub()
                Try
                    Do
                        Dim stream As Stream = listener.AcceptTcpClient().GetStream()
                        Run(Sub() Serve(stream))
                    Loop
                Catch ex As SocketException
                Catch ex As ObjectDisposedException
                End Try
            End Sub)
        Return CType(listener.LocalEndpoint, IPEndPoint).Port
    End Function

    ''' <summary>Serves the rig end of a pty pair, whose other end the panel opens as its COM port.</summary>
    Public Sub ServeSerial(path As String)
        Dim stream As New FileStream(path, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 8)
        Run(Sub() Serve(stream))
    End Sub

    Private Sub Serve(stream As Stream)
        SyncLock streams
            streams.Add(stream)
        End SyncLock
        Dim pending As String = ""
        Dim buffer(255) As Byte
        Try
            Do
                Dim count As Integer = stream.Read(buffer, 0, buffer.Length)
                If count <= 0 Then Exit Do
                pending &= Encoding.ASCII.GetString(buffer, 0, count)
                Dim pos As Integer = pending.IndexOf(";"c)
                Do While pos >= 0
                    Dim answered As String
                    Try
                        answered = Answer(pending.Substring(0, pos))
                    Catch ex As Exception
                        ' A command it can't read or carry out (RU with no number, an unknown band)
                        ' gets "?;", as a radio answers it, and the port goes on.
                        answered = "?;"
                    End Try
                    Dim reply As Byte() = Encoding.ASCII.GetBytes(answered)
                    stream.Write(reply, 0, reply.Length)
                    stream.Flush()
                    pending = pending.Substring(pos + 1)
                    pos = pending.IndexOf(";"c)
                Loop
            Loop
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        End Try
        stream.Close()
    End Sub

    Private Shared Sub Run(work As ThreadStart)
        Dim t As New Thread(work) With {.IsBackground = True}
        t.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If listener IsNot Nothing Then listener.Stop()
        SyncLock streams
            For Each s As Stream In streams
                s.Close()
            Next
        End SyncLock
    End Sub
End Class
