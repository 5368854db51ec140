' Holds the form's labels, buttons and side panel as WithEvents fields so that event handlers can
' bind to them, and closes the form when a KeyPress arrives whose character equals
' Chr(Keys.Escape), code 27; this handler leaves every other key alone.
Partial Public Class visualizzamemo
    Inherits System.Windows.Forms.Form

    Private WithEvents Label2 As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label5 As Label
    Private WithEvents Button1 As Button
    Private WithEvents SidePanel_button As Panel
    Private WithEvents ButtonX2 As Button
    Private WithEvents ButtonX1 As Button
    Private WithEvents ButtonX3 As Button
    Private WithEvents Button2 As Button
    Private WithEvents bt_email_inviate As Button
    Private WithEvents bt_cronologia As Button
    Private WithEvents Button3 As Button
    Private WithEvents Label6 As Label
    Private WithEvents Label4 As Label
    Private WithEvents Label1 As Label
    Private WithEvents bt_cerca As Button

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
End Class
