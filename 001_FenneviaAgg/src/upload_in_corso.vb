'Avviso mostrato da aggiornamento.lancia_aggiornamento quando il server non ha ancora l'aggiornamento pronto (aggiorna.txt diverso da "si").
Public Class upload_in_corso

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Me.Close()
    End Sub
End Class
