''' <summary>
''' Dialog that lets the user pick a print quantity from 1 to 200, with 20 as the default, and hands
''' the choice back by writing shared fields on inserisci_e_genera_qrcode before closing. On load it
''' copies the icon from principale, strips the version suffix from its title and paints its panels
''' with the colour stored in loading.
''' </summary>
Public Class quantità_stampa
    Private Sub anno_archivio_email_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        Me.Icon = principale.Icon
        ' Removes " - v." plus the executable's file version from the title; a title without that
        ' suffix stays unchanged.
        Me.Text = Replace(Me.Text, " - v." + FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        For i = 1 To 200
            ComboBox1.Items.Add(i)
        Next
        Me.TopMost = False
        ComboBox1.Text = "20"
        ' Color1 and Color2 are set to the same colour, so each panel shows a single flat colour.
        KryptonPanel24.StateCommon.Color1 = (Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre))
        KryptonPanel24.StateCommon.Color2 = (Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre))
        barra_superiore.StateCommon.Color1 = (Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre))
        barra_superiore.StateCommon.Color2 = (Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre))
    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        ' Clears flagstampa on the shared form and leaves quantitastampa untouched.
        inserisci_e_genera_qrcode.flagstampa = 0
        Me.Close()
    End Sub

    Private Sub bt_stampa_Click(sender As Object, e As EventArgs) Handles bt_stampa.Click
        ' CInt raises an exception if the box text is not a number, for example when it is empty.
        inserisci_e_genera_qrcode.quantitastampa = CInt(ComboBox1.Text)
        Me.Close()
    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub
End Class
