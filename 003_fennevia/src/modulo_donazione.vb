''' <summary>
''' Shows a web page in an embedded browser; set link before the form loads, since loading navigates
''' to it.
''' </summary>
Public Class modulo_donazione

#Disable Warning IDE1006 ' Stili di denominazione
    Public link As String
#Enable Warning IDE1006 ' Stili di denominazione

    Private Sub back_ftp_donazione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        Me.TopMost = True
        ' Setting then clearing TopMost brings the form to the front without keeping it above
        ' other windows.
        Me.TopMost = False

        'icona del form
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        ' The previous line strips any existing suffix, so the version appears once.
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        Me.Icon = loading.Icon


        Me.WebBrowser1.Navigate(link)

    End Sub
End Class
