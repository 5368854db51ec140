' Sostituto del server degli aggiornamenti (che qui non si può avere): un piccolo server web locale
' che serve i file di una cartella (versione.txt, aggiorna.txt, report.txt, update.exe) su 127.0.0.1.
' Uso: mono ServerAggiornamenti.exe <cartella> <porta>
Imports System.IO
Imports System.Net
Imports System.Threading

Public Class ServerAggiornamenti
    Private ReadOnly cartella As String
    Private ReadOnly ascoltatore As New HttpListener

    Public Sub New(cartella As String, porta As Integer)
        Me.cartella = cartella
        ascoltatore.Prefixes.Add("http://127.0.0.1:" & porta & "/")
    End Sub

    Public Sub Avvia()
        ascoltatore.Start()
        Dim t As New Thread(AddressOf Servi) With {.IsBackground = True}
        t.Start()
    End Sub

    Public Sub Ferma()
        ascoltatore.Stop()
    End Sub

    Private Sub Servi()
        While ascoltatore.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = ascoltatore.GetContext()
            Catch ex As Exception
                Exit While
            End Try
            Dim percorso = Path.Combine(cartella, Uri.UnescapeDataString(ctx.Request.Url.AbsolutePath).TrimStart("/"c))
            Try
                If File.Exists(percorso) Then
                    Dim dati = File.ReadAllBytes(percorso)
                    ctx.Response.ContentLength64 = dati.Length
                    ctx.Response.OutputStream.Write(dati, 0, dati.Length)
                Else
                    ctx.Response.StatusCode = 404
                End If
                ctx.Response.Close()
            Catch ex As Exception
            End Try
        End While
    End Sub

    Public Shared Sub Main(args As String())
        Dim server As New ServerAggiornamenti(Path.GetFullPath(args(0)), CInt(args(1)))
        server.Avvia()
        Console.WriteLine("Server aggiornamenti su http://127.0.0.1:" & args(1) & "/ da " & args(0))
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Class
