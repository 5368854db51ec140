''' <summary>
''' Sets up a help window when it loads, with double buffering, always on top, the icon of
''' principale and one version suffix in the title. The panel and the button's hover colour are set
''' 35 above each of loading's three colour values.
''' </summary>
Public Class guida_qrcode

    Private Sub guida_qrcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True

        Me.Icon = principale.Icon

        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion

        Panel_button.BackColor = Color.FromArgb(CInt(loading.coloreuno + 35), CInt(loading.coloredue + 35), CInt(loading.coloretre + 35))

        aggiorna.OnHovercolor = Color.FromArgb(CInt(loading.coloreuno + 35), CInt(loading.coloredue + 35), CInt(loading.coloretre + 35))

    End Sub

End Class
