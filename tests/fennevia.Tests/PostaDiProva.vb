Imports System.IO

''' <summary>
''' Un server SMTP minimo su 127.0.0.1, al posto di quello vero: accetta i messaggi e ne tiene
''' destinatari e testo. I test vi mandano la posta del programma al posto del server vero.
''' </summary>
Public Class PostaDiProva
    Implements IDisposable
    ''' <summary>
    ''' Port 0 lets the system pick a free port, so several servers can run side by side; Porta
    ''' reads back the port actually bound.
    ''' </summary>
    Private ReadOnly ascolto As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
    ''' <summary>
    ''' Holds one entry per finished connection. The server thread adds to it and the test thread
    ''' reads it, so every access goes through SyncLock on this list.
    ''' </summary>
    Private ReadOnly ricevuti As New List(Of String)

    ''' <summary>
    ''' Listening starts before the thread, so a client that connects right after construction is
    ''' queued. The thread is a background one, so it does not keep the test process alive.
    ''' </summary>
    Public Sub New()
        ascolto.Start()
        Dim t As New Threading.Thread(AddressOf servi) With {.IsBackground = True}
        t.Start()
    End Sub

    Public ReadOnly Property Porta As Integer
        Get
            Return CType(ascolto.LocalEndpoint, Net.IPEndPoint).Port
        End Get
    End Property

    ''' <summary>
    ''' Returns a copy taken under the lock, so callers can enumerate it while the server thread
    ''' keeps adding entries.
    ''' </summary>
    Public Function Messaggi() As List(Of String)
        SyncLock ricevuti
            Return ricevuti.ToList()
        End SyncLock
    End Function

    Private Sub servi()
        ' Serves one connection at a time until the listener stops. AcceptTcpClient then throws,
        ' and the empty Catch ends the thread.
        Try
            Do
                Using client As Net.Sockets.TcpClient = ascolto.AcceptTcpClient()
                    Dim flusso As Net.Sockets.NetworkStream = client.GetStream()
                    Dim lettore As New StreamReader(flusso)
                    Dim scrittore As New StreamWriter(flusso) With {.AutoFlush = True, .NewLine = vbCrLf}
                    Dim messaggio As New Text.StringBuilder
                    scrittore.WriteLine("220 prova")
                    Do
                        Dim riga As String = lettore.ReadLine()
                        If riga Is Nothing Then Exit Do
                        If riga.StartsWith("DATA", StringComparison.OrdinalIgnoreCase) Then
                            scrittore.WriteLine("354 avanti")
                            Do
                                riga = lettore.ReadLine()
                                ' A lone dot ends the body; the 250 written after the inner loop
                                ' is the reply to it.
                                If riga Is Nothing OrElse riga = "." Then Exit Do
                                messaggio.AppendLine(riga)
                            Loop
                        ElseIf riga.StartsWith("RCPT", StringComparison.OrdinalIgnoreCase) Then
                            messaggio.AppendLine(riga)
                        ElseIf riga.StartsWith("QUIT", StringComparison.OrdinalIgnoreCase) Then
                            scrittore.WriteLine("221 ciao")
                            Exit Do
                        End If
                        ' Every command not handled above, such as the greeting or MAIL FROM, gets
                        ' the same positive reply.
                        scrittore.WriteLine("250 ok")
                    Loop
                    ' The entry is recorded even when the client drops without QUIT. It holds the
                    ' RCPT lines followed by the body lines.
                    SyncLock ricevuti
                        ricevuti.Add(messaggio.ToString())
                    End SyncLock
                End Using
            Loop
        Catch
        End Try
    End Sub

    ''' <summary>Il primo messaggio arrivato, aspettandolo al più dieci secondi ("" se non arriva).</summary>
    Public Function PrimoMessaggio() As String
        ' Polls every 50 ms, because the server thread records a message only once its connection
        ' ends.
        Dim fine As Date = Now.AddSeconds(10)
        While Messaggi().Count = 0 AndAlso Now < fine
            Threading.Thread.Sleep(50)
        End While
        Return If(Messaggi().Count > 0, Messaggi()(0), "")
    End Function

    ''' <summary>
    ''' Stopping the listener ends servi's loop and frees the port. A test relies on this to get a
    ''' port where nothing answers.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ascolto.Stop()
    End Sub
End Class
