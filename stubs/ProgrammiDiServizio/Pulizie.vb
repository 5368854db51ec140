' Sostituto di pulizie.exe, che il programma principale avvia accanto a sé ("Verifica e cancella
' temporanei", "Cancella cache", la pulizia programmata dell'avvio con "auto") e che autobackup avvia
' con "auto" aspettando che finisca: cancella i file temporanei del programma, cioè quelli nella cartella
' temp dei documenti e nelle sue sottocartelle e le stampe provvisorie (stampa.html, stampa.pdf) che
' l'avvio stesso cancella; mai un documento dell'archivio. Con o senza "auto" fa lo stesso lavoro,
' senza finestre, e lo annota in error.log.
Module Pulizie

    Sub Main()
        Dim documenti As String = Percorso("Documenti")
        If Not Directory.Exists(documenti) Then Exit Sub
        Dim temporanei As New List(Of String) From {
            Path.Combine(documenti, "stampa.html"),
            Path.Combine(documenti, "stampa.pdf"),
            Path.Combine(Application.StartupPath, "stampa.html")}
        If Directory.Exists(Path.Combine(documenti, "temp")) Then temporanei.AddRange(Directory.GetFiles(Path.Combine(documenti, "temp"), "*", SearchOption.AllDirectories))
        Dim cancellati As Integer = 0
        For Each file_temporaneo As String In temporanei
            Try
                If File.Exists(file_temporaneo) Then
                    File.Delete(file_temporaneo)
                    cancellati += 1
                End If
            Catch ex As Exception
                ' un file in uso resta per la prossima pulizia
            End Try
        Next
        ScriviLog("  - Pulizia dei file temporanei: " & cancellati & " file cancellati")
    End Sub

End Module
