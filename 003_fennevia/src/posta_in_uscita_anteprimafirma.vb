' Builds an HTML preview of an outgoing email and shows it in a browser control when the form
' loads. Fixed sample document details sit between the header and footer texts typed on the
' posta_in_uscita form. The handler also tints the top panel from loading's colour values and
' centres the title label.
Imports System.Text

Public Class posta_in_uscita_anteprimafirma

    Private Sub posta_in_uscita_anteprimafirma_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting TopMost on and then off raises the window once without keeping it above others.
        TopMost = True
        TopMost = False
        Icon = loading.Icon

        Dim messaggio As New StringBuilder("")
        ' Header text under four characters is dropped along with its rule, and CRLF becomes <br>
        ' so line breaks survive as HTML.
        If Len(posta_in_uscita.txt_superiore.Text) >= 4 Then messaggio.Append("<b>" + posta_in_uscita.txt_superiore.Text.Replace(vbCrLf, "<br>") + "</b>")
        If Len(posta_in_uscita.txt_superiore.Text) >= 4 Then messaggio.Append("<hr align='left' size='1' width='100' color='#C0C0C0' noshade>")

        messaggio.Append("<br>")
        messaggio.Append("<font size='1'>Documento n.01 con prot.01/00")
        messaggio.Append("<br>Titolo del documento : Documento di Test")
        ' Both timestamps read Now, so they show the same moment.
        messaggio.Append("<br>Data/Ora inserimento : " & Now & ", data/ora invio email " & Now)
        messaggio.Append("<br>File allegato -  Nome file : file.pdf (1 MB) (MD5 : 657CE9AC8AAE58FF08B0AADAC1851168)")
        messaggio.Append("</font><br>")

        messaggio.Append("<br>")
        messaggio.Append("Invio test di prova.")

        messaggio.Append("<br>")

        ' The footer uses the same four-character threshold as the header.
        If Len(posta_in_uscita.txt_inferiore.Text) >= 4 Then messaggio.Append("<br>")
        If Len(posta_in_uscita.txt_inferiore.Text) >= 4 Then messaggio.Append("<hr align='left' size='1' width='300' color='red' noshade>")
        If Len(posta_in_uscita.txt_inferiore.Text) >= 4 Then messaggio.Append("<br>")
        If Len(posta_in_uscita.txt_inferiore.Text) >= 4 Then messaggio.Append(posta_in_uscita.txt_inferiore.Text.Replace(vbCrLf, "<br>"))

        messaggio.Append("<br>")
        messaggio.Append("<font size='1'>Software utilizzato : <a target='_blank' href='https://www.docsoftware.example'>Fennevia Software Documentale</a></font>")

        messaggio.Append(loading.privacyemail())
        superiore.DocumentText = messaggio.ToString

        ' Each channel is lightened by 35, so a value above 220 gives more than 255, which
        ' FromArgb rejects.
        sopra1.BackColor = Color.FromArgb(CInt(loading.coloreuno + 35), CInt(loading.coloredue + 35), CInt(loading.coloretre + 35))
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the label: a parent 400 wide and a label 100 wide give Left =
        ' 150.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
    End Sub
End Class
