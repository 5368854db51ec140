'Il blocco d'errore delle form: riga nel log con l'utente di principale e finestra gestione_errore,
'come lo scrivono in linea le form del programma.
Public Module errori_form
    Public Sub segnala_errore(ByVal ex As Exception)
        loading.ScriviLogErroreData("  ***  ", False)
        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
        loading.ScriviLogErroreData("  ***  ", False)
        gestione_errore.Dispose()
        gestione_errore.testo.Text = ex.Message
        gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
        gestione_errore.ShowDialog()
    End Sub
End Module
