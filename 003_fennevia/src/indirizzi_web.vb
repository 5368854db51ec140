'Su Linux Process.Start(file o indirizzo) di Mono non apre un file, un indirizzo web o una cartella col programma
'predefinito ("Access denied", "Cannot find the specified file"): passano da qui, che lì usa xdg-open; un file che
'non c'è dà l'errore che darebbe Windows.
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
End Module
