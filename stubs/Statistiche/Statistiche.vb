' Sostituto semplice di statistiche.exe, il programma che il programma principale avvia accanto a sé
' ("nuovainstallazione|", "aggiornamento|<versione>") per mandare le statistiche d'uso al server del
' produttore, che qui non si può avere: riceve l'argomento e termina senza inviare nulla.
Module Statistiche
    Sub Main(args As String())
    End Sub
End Module
