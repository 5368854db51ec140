' Shows a window that lets the user type an absolute address into a toolbar box and press Enter to
' load it in the embedded browser. On load it brings itself to the front and adds the executable's
' file version to its title. Escape closes it.
Imports System.Windows.Forms

Public Class donazione
    Inherits DevComponents.DotNetBar.Office2007Form


    Private Sub donazione_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Turning TopMost on and then off raises the window to the front without keeping it always
        ' on top.
        Me.TopMost = 1
        Me.TopMost = 0

        ' Removing the suffix before adding it leaves exactly one version tag, even if Text
        ' already carried it.
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        Me.Icon = loading.Icon
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Return) Then
            ' Text that is not an absolute URI is ignored.
            Dim nuovolink As String = ToolStripTextBox1.Text
            Dim indirizzo As System.Uri = Nothing
            If System.Uri.TryCreate(nuovolink, System.UriKind.Absolute, indirizzo) Then Me.WebBrowser1.Url = indirizzo
        End If
    End Sub
    Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    Private Sub chiudi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            ' Any exception from disposing the form and then closing it is ignored.
            Me.Dispose()
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripTextBox1_Click(sender As Object, e As EventArgs) Handles ToolStripTextBox1.Click

    End Sub
End Class
