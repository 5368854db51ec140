''' <summary>
''' Small search form: Enter in the text box clicks the search button, which, like Escape on the
''' form or the text box, just closes the form. On load it takes the icon of principale.
''' </summary>
Public Class ricercatestomemo

    Private Sub ricercatestomemo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' gestione doppio buffering per evitare sfarfallio
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        DoubleBuffered = True

        ' Raising and then lowering TopMost brings the window to the front once, without keeping
        ' it above other windows.
        Me.TopMost = True
        Me.Icon = principale.Icon
        Me.TopMost = False


    End Sub

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress

        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub bt_cerca_Click(sender As Object, e As EventArgs) Handles bt_cerca.Click
        Me.Close()
    End Sub

    Private Sub testo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles testo.KeyPress

        ' INVIO
        If e.KeyChar = ChrW(Keys.Enter) Then

            bt_cerca.PerformClick()

        End If

        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If

    End Sub
End Class
