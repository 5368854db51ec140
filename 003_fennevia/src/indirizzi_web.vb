'Su Linux Process.Start(indirizzo) di Mono non passa un indirizzo web o una cartella al programma predefinito
'(Win32Exception "Cannot find the specified file"): i collegamenti del programma passano da qui, che lì usa xdg-open.
Public Module indirizzi_web
    Public Sub ApriIndirizzo(ByVal indirizzo As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Process.Start("xdg-open", """" & indirizzo & """")
        Else
            Process.Start(indirizzo)
        End If
    End Sub
End Module
