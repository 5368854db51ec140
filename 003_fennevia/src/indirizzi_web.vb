'Su Linux Process.Start(file o indirizzo) di Mono non apre un file, un indirizzo web o una cartella col programma
'predefinito ("Access denied", "Cannot find the specified file"): passano da qui, che lì usa xdg-open; un file che
'non c'è dà l'errore che darebbe Windows. Il verbo "PrintTo" non c'è: le stampe passano da StampaFile, che lì usa lp.
Public Module indirizzi_web
    Public Sub ApriIndirizzo(ByVal indirizzo As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            indirizzo = indirizzo.Replace("\"c, "/"c)
            If Not indirizzo.Contains(":") AndAlso Not IO.File.Exists(indirizzo) AndAlso Not IO.Directory.Exists(indirizzo) Then Throw New IO.FileNotFoundException("Impossibile trovare il file specificato.", indirizzo)
            Process.Start("xdg-open", """" & indirizzo & """")
        Else
            Process.Start(indirizzo)
        End If
    End Sub

    ''' <summary>
    ''' Avvia il processo di stampa preparato col verbo "PrintTo" (FileName il file, Arguments la stampante tra
    ''' virgolette). Su Linux il file va al comando di stampa del sistema, lp, sulla stampante scelta se ha un nome;
    ''' se lp non stampa (nessuna stampante, stampante sconosciuta) il suo messaggio diventa l'errore della stampa.
    ''' </summary>
    Public Sub StampaFile(ByVal stampa As Process)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Dim stampante As String = stampa.StartInfo.Arguments.Trim().Trim(""""c)
            stampa.StartInfo = New ProcessStartInfo("lp", If(stampante = "", "", "-d """ & stampante & """ ") & """" & stampa.StartInfo.FileName.Replace("\"c, "/"c) & """") With {.UseShellExecute = False, .RedirectStandardError = True}
            stampa.Start()
            Dim messaggio As String = stampa.StandardError.ReadToEnd().Trim()
            stampa.WaitForExit()
            If stampa.ExitCode <> 0 Then Throw New Exception(messaggio)
        Else
            stampa.Start()
        End If
    End Sub
End Module
