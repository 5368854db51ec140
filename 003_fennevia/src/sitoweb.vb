''' <summary>
''' Form that closes on Escape and disposes itself once closed; on load it takes the icon of
''' principale and appends the executable's file version to its title.
''' </summary>
Public Class sitoweb
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Dispose()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub
    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    Private Sub sitoweb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Switching TopMost on then off raises the window above others once without keeping it
        ' pinned there.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon
        ' Stripping any existing version suffix first keeps the title from gaining a second one if
        ' Load runs again.
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
    End Sub
End Class
