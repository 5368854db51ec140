Public Class attendere
    ''' <summary>
    ''' Finestra di attesa: i chiamanti la aprono con Show prima di un lavoro lungo e la chiudono
    ''' con Close alla fine. Il testo viene disegnato subito, perché il lavoro che segue di solito
    ''' blocca il ciclo dei messaggi.
    ''' </summary>
    Private Sub attendere_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        Try
            If Me.Visible Then Me.Refresh()
        Catch ex As Exception
        End Try
    End Sub
End Class
