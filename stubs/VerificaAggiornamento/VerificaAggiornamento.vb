' Sostituto semplice di verifica_aggiornamento.exe, che il programma principale avvia ogni 4 ore per
' chiedere al server del produttore se c'è un aggiornamento: quel server qui non si può avere, quindi
' termina subito. L'aggiornamento vero e proprio resta quello di aggiorna.exe (001_FenneviaAgg).
Module VerificaAggiornamento
    Sub Main(args As String())
    End Sub
End Module
