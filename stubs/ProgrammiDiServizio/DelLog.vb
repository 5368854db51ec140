' Sostituto di del_log.exe, che "Cancella log" (gestione_log) avvia accanto al programma principale
' prima di chiuderlo: svuota error.log, il log delle operazioni accanto al programma.
Module DelLog

    Sub Main()
        Dim log As String = Path.Combine(Application.StartupPath, "error.log")
        If File.Exists(log) Then File.WriteAllText(log, "")
    End Sub

End Module
