''' <summary>
''' Chiede il titolo di un allegato (o di una e-mail) prima del salvataggio. Si apre con ShowDialog;
''' alla chiusura il form resta in vita, così il chiamante legge subito txt_titolo.Text.
''' </summary>
Public Class titolo_allegati

    Private Sub titolo_allegati_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Acceso e spento subito: la finestra si porta davanti senza restare sempre in primo piano.
        Me.TopMost = True
        Me.TopMost = False
        Try
            Me.Icon = principale.Icon
        Catch ex As Exception
        End Try
        txt_titolo.SelectAll()
        Me.ActiveControl = txt_titolo
    End Sub

    Private Sub bt_conferma_Click(sender As Object, e As EventArgs) Handles bt_conferma.Click
        Me.Close()
    End Sub

    Private Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub

End Class
