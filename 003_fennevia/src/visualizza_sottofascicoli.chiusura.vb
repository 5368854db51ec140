' Closes the form when Escape is pressed, then hides and disposes it once closed, discarding any
' error raised while doing so.
Imports System.Windows.Media.Media3D
Imports Bunifu.Framework.UI
Imports Bunifu.Framework.Lib
Imports ADODB

Partial Public Class visualizza_sottofascicoli
    Inherits System.Windows.Forms.Form

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Exceptions from hiding, disposing or closing are ignored.
        Try


            Me.Hide()
            Me.Dispose()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        'premendo esc chiude la form
        If e.KeyChar = ChrW(Keys.Escape) Then
            ' Close raises FormClosed, which runs the hide and dispose steps above.
            Me.Close()
        End If
    End Sub
End Class
