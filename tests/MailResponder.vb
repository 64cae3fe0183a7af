Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' An SMTP or POP3 responder on 127.0.0.1 for the tests: it takes every message sent to it, and
''' accepts a POP3 logon only with its user and password.
''' </summary>
Friend Class MailResponder
    Implements IDisposable

    ''' <summary>
    ''' Port 0 makes the system pick a free port, read back through Port, so an SMTP and a POP3
    ''' responder can run side by side.
    ''' </summary>
    Private ReadOnly _listener As New TcpListener(IPAddress.Loopback, 0)
    Private ReadOnly _user As String
    Private ReadOnly _password As String
    ''' <summary>SMTP: each message as sent after DATA. POP3: each logon it accepted, as "user:password".</summary>
    Public ReadOnly Received As New List(Of String)

    ''' <param name="user">Nothing for SMTP; the POP3 user otherwise.</param>
    Public Sub New(Optional user As String = Nothing, Optional password As String = Nothing)
        _user = user
        _password = password
        ' The listener starts before the serving thread and before Port is read, so a client that
        ' connects as soon as the object exists is queued rather than refused.
        _listener.Start()
        ' A background thread does not keep the test process alive if the listener is never
        ' stopped.
        Dim serving As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        serving.Start()
    End Sub

    Public ReadOnly Property Port As Integer
        Get
            Return CType(_listener.LocalEndpoint, IPEndPoint).Port
        End Get
    End Property

    Private Sub Serve()
        ' Dispose stops the listener, which makes the waiting AcceptTcpClient throw
        ' SocketException or ObjectDisposedException; catching both ends the thread quietly.
        Try
            Do
                ' Clients are served one at a time: the Using closes each connection when its
                ' session returns, then the next one is accepted.
                Using client = _listener.AcceptTcpClient(), stream = client.GetStream(),
                      reader As New StreamReader(stream), writer As New StreamWriter(stream) With {.AutoFlush = True, .NewLine = vbCrLf}
                    ' A Nothing user is what makes this an SMTP responder.
                    If _user Is Nothing Then Smtp(reader, writer) Else Pop3(reader, writer)
                End Using
            Loop
        Catch ex As SocketException
        Catch ex As ObjectDisposedException
        End Try
    End Sub

    Private Sub Smtp(reader As StreamReader, writer As StreamWriter)
        writer.WriteLine("220 test")
        Do
            Dim line As String = reader.ReadLine()
            ' A closed connection reads as Nothing and is taken as QUIT; only the first word picks
            ' the reply, so greetings, MAIL FROM and RCPT TO all get 250.
            Select Case If(line, "QUIT").Split(" "c)(0).ToUpperInvariant()
                Case "DATA"
                    writer.WriteLine("354 go on")
                    Dim message As New Text.StringBuilder()
                    ' Every line up to the lone dot is kept, headers included, and MailTests
                    ' searches that raw text.
                    line = reader.ReadLine()
                    Do Until line = "."
                        message.AppendLine(line)
                        line = reader.ReadLine()
                    Loop
                    ' Received is filled on this thread and read by the test thread, hence the
                    ' lock around each add.
                    SyncLock Received
                        Received.Add(message.ToString())
                    End SyncLock
                    writer.WriteLine("250 queued")
                Case "QUIT"
                    writer.WriteLine("221 bye")
                    Exit Do
                Case Else
                    writer.WriteLine("250 ok")
            End Select
        Loop
    End Sub

    Private Sub Pop3(reader As StreamReader, writer As StreamWriter)
        writer.WriteLine("+OK test")
        Dim user As String = Nothing
        Do
            ' The split makes at most two parts, so a password containing spaces stays whole.
            Dim words As String() = If(reader.ReadLine(), "QUIT").Split({" "c}, 2)
            Select Case words(0).ToUpperInvariant()
                Case "USER"
                    user = words(1)
                    writer.WriteLine("+OK")
                Case "PASS"
                    ' Only the exact pair given to the constructor is accepted and recorded, so a
                    ' refused logon leaves Received empty.
                    If user = _user AndAlso words(1) = _password Then
                        SyncLock Received
                            Received.Add(user & ":" & words(1))
                        End SyncLock
                        writer.WriteLine("+OK logged on")
                    Else
                        writer.WriteLine("-ERR refused")
                    End If
                Case "STAT"
                    ' STAT reports an empty mailbox.
                    writer.WriteLine("+OK 0 0")
                Case "QUIT"
                    writer.WriteLine("+OK bye")
                    Exit Do
                Case Else
                    ' Any other command is refused, so a logon can only succeed by USER and PASS.
                    writer.WriteLine("-ERR unknown")
            End Select
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the listener is stopped; a session already in progress runs to its end.
        _listener.Stop()
    End Sub
End Class
