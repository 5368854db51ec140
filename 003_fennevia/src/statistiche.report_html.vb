' Builds a statistics report as an HTML page from the counters shown on the statistiche form,
' writes it to the temp folder under the document path, converts it to PDF with wkhtmltopdf and
' opens the PDF. The page has a header image and four side-by-side columns of label/value tables
' for containers, documents, disk space and extras. Below them come a grid of file extensions with
' their counts and a timestamp. creafile reads its values from the form's labels and a few numeric
' members, so those must be filled before the button is pressed. Any exception that escapes the
' inner guards is logged and shown in an error dialog, and then no PDF is opened.
Imports System.Data.OleDb
Imports DevComponents.AdvTree
Imports System.IO
Imports System.Management
Imports DevComponents.DotNetBar
Imports System.Text
Imports System.Windows.Forms
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports iTextSharp.text.xml
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class statistiche
    Inherits System.Windows.Forms.Form

    Public Sub creafile()

        Try

            ' Placeholder kept when the size lookup below throws, so the Database cell always has
            ' text.
            Dim dimensione_dat As String = "00,00 MB"
            Try
                dimensione_dat = loading.restituiscidimensionefile(loading.percorsodatabase.Text)
            Catch ex As Exception

            End Try

            Dim username() As String = Split(My.User.Name, "\")
            Dim computer_os As String = "00"
            Dim computer_bit As String = "00"
            Try

                Dim _64_bit As String = ""
                If Directory.Exists("C:\Program Files (x86)") Then
                    _64_bit = "64 Bit"
                Else
                    _64_bit = "32 Bit"
                End If
                computer_os = My.Computer.Info.OSFullName & " " & My.Computer.Info.OSVersion & "  " & _64_bit
            Catch ex As Exception

            End Try
            Dim computer_screen_width As String = Screen.PrimaryScreen.Bounds.Width
            Dim computer_screen_height As String = Screen.PrimaryScreen.Bounds.Height

            ' The whole page is built in memory as one string and written to disk in a single step
            ' further down; values from the form are inserted as-is, without HTML escaping.
            Dim SB As New StringBuilder("")
            'header
            SB.Append("<html><head><meta http-equiv='Content-Language' content='it'></head><body><div align='center'><table border='0' width='36%' height='760' cellspacing='0' cellpadding='0'><tr><td height='274'>")
            ' The header image uses an absolute web address, so the converter fetches it while
            ' rendering rather than reading it from disk.
            SB.Append("<div align='center'><img width='916' height='274' id='_x0000_i1025' src='http://www.vendor.example/images/report_header.png' border='0'></div></td></tr>")
            ' Inner 916-pixel table with four columns whose widths, 230, 240, 228 and 217, are
            ' reused by the header cells and the nested tables below.
            SB.Append("<tr><td valign='top'><div align='center'><table border='0' width='916' cellspacing='0' cellpadding='0' height='358'>")
            SB.Append("<tr><td height='26' width='916' colspan='4'>&nbsp;</td></tr><tr><td width='230' height='48'><p align='center' style='margin-top: 0; margin-bottom: 0'>")
            SB.Append("<b>Contenitori</b></td><td width='240' height='48'><p align='center' style='margin-top: 0; margin-bottom: 0'><b>Documenti</b></td>")
            SB.Append("<td width='228' height='48'><p align='center' style='margin-top: 0; margin-bottom: 0'><b>Spazio Occupato</b></td>")
            SB.Append("<td width='217' height='48'><p align='center' style='margin-top: 0; margin-bottom: 0'><b>Extra</b></td></tr>")
            SB.Append("<tr><td width='230' height='215' valign='top'><div align='center'>")
            SB.Append("<table border ='0' width='217' cellspacing='0' cellpadding='0' height='134'>")
            SB.Append("<tr><td height='23' width='149' bgcolor='#FFFFFF'><p style='margin-top: 0; margin-bottom: 0'>")
            ' Each count comes straight from a label's Text, so the report shows the label's text
            ' unchanged.
            SB.Append("Carpette : </td><td height='23' width='68' align='center' bgcolor='#FFFFFF' height='24'>" & Me.tot_carpette.Text & "</td></tr>")
            SB.Append("<tr><td width='149' bgcolor='#FFFFFF'>Sottocarpette :</td><td width='68' align='center' bgcolor='#FFFFFF' height='24'>" & Me.tot_sottocarpette.Text & "</td></tr>")
            SB.Append("<tr><td width='149' bgcolor='#FFFFFF'>Fascicoli :</td><td width='68' align='center' bgcolor='#FFFFFF' height='24'>" & Me.tot_fascicoli.Text & "</td></tr>")
            SB.Append("<tr><td width='149' bgcolor='#FFFFFF'>Sottofascicoli :</td><td width='68' align='center' bgcolor='#FFFFFF' height='24'>" & Me.tot_sottofascicoli.Text & "</td></tr>")
            ' The totals row is shaded #E6E6E6 to set it apart from the white detail rows.
            SB.Append("<tr><td width='149' bgcolor='#E6E6E6'>Totali</td><td width='68' bgcolor='#E6E6E6' align='center' height='24'>" & Me.tot_carp_sott_fasc.Text & "</td></tr>")
            SB.Append("</table></div></td><td width='240' height='215' valign='top'><div align='center'><table border='0' width='226' cellspacing='0' cellpadding='0' height='189'>")
            SB.Append("<tr><td height='23' width='149' bgcolor='#FFFFFF'><p style='margin-top: 0; margin-bottom: 0'>Allegati</td><td height='24' width='77' align='center' bgcolor='#FFFFFF'>" & Me.tot_allegati.Text & "</td></tr>")
            SB.Append("<tr><td width='149' height='28' bgcolor='#FFFFFF'>Doc.con promemoria :</td><td width='77' align='center' height='24' bgcolor='#FFFFFF'>" & Me.prom_attivi.Text & "</td></tr>")
            SB.Append("<tr><td width='149' bgcolor='#FFFFFF' height='24'>Memo :</td><td width='77' align='center' bgcolor='#FFFFFF' height='26'>" & Me.tot_memo.Text & "</td></tr>")
            SB.Append("<tr><td width='149' bgcolor='#FFFFFF'>Promemoria :</td><td width='77' align='center' bgcolor='#FFFFFF' height='24'>" & Me.tot_prom.Text & "</td></tr>")
            SB.Append("<tr><td width='149' bgcolor='#FFFFFF' height='24'>Da Email :</td><td width='77' align='center' bgcolor='#FFFFFF' height='24'>" & Me.tot_doc_da_email.Text & "</td></tr>")
            SB.Append("<tr><td width='149' bgcolor='#FFFFFF' height='27'>In Rilievo :</td><td width='77' bgcolor='#FFFFFF' align='center' height='24'>" & Me.tot_doc_rilievo.Text & "</td></tr>")
            SB.Append("<tr><td width='149' bgcolor='#F4F4F4' height='26'>Doc Totali</td><td width='77' bgcolor='#F4F4F4' align='center' height='24'>" & Me.tot_doc.Text & "</td></tr>")
            ' Both label texts go through CInt, so non-numeric text raises an exception that
            ' reaches the outer Catch and stops the report; for example "120" and "35" give 155,
            ' written as "00000155".
            SB.Append("<tr><td width='149' bgcolor='#E6E6E6' height='21'>Doc + Allegati Tot.</td><td width='77' bgcolor='#E6E6E6' align='center' height='24'>" & (CInt(Me.tot_doc.Text) + CInt(Me.tot_allegati.Text)).ToString("D8") & "</td></tr>")
            SB.Append("</table><br></div></td><td width='228' height='215' valign='top'><div align='center'><table border='0' width='217' cellspacing='0' cellpadding='0' height='134'>")
            ' Shows the size returned by the lookup above, or the "00,00 MB" placeholder if that
            ' lookup failed.
            SB.Append("<tr><td height='23' width='142' bgcolor='#FFFFFF'><p style='margin-top: 0; margin-bottom: 0'>Database : </td><td height='23' width='75' align='center' bgcolor='#FFFFFF'>" & dimensione_dat & "</td></tr>")
            SB.Append("<tr><td width='142' bgcolor='#FFFFFF'>Cartella Documenti :</td><td width='75' align='center' bgcolor='#FFFFFF' height='24'> " & Me.total_doc_dimensione.Text & "</td></tr>")
            SB.Append("<tr><td width='142' bgcolor='#FFFFFF'>Cartella Backup. :</td><td width='75' align='center' bgcolor='#FFFFFF' height='24'>" & Me.tot_back.Text & "</td></tr>")
            ' These two non-breaking-space rows give the space column five rows.
            SB.Append("<tr><td width='142' bgcolor='#FFFFFF'>&nbsp;</td><td width='75' align='center' bgcolor='#FFFFFF' height='24'>&nbsp;</td></tr>")
            SB.Append("<tr><td width='142' bgcolor='#FFFFFF'>&nbsp;</td><td width='75' bgcolor='#FFFFFF' align='center' height='24'>&nbsp;</td></tr>")
            SB.Append("</table></div><p style='margin-top: 0; margin-bottom: 0'>&nbsp;</td><td width='217' height='215' valign='top'><div align='center'><table border='0' width='217' cellspacing='0' cellpadding='0' height='134'>")
            ' total_total_email_uscita is a numeric member, not a control, so it is zero-padded
            ' here with D8; the same holds for tot_gruppi below.
            SB.Append("<tr><td height='23' width='142' bgcolor='#FFFFFF'><p style='margin-top: 0; margin-bottom: 0'>Email in Uscita : </td><td height='23' width='75' align='center' bgcolor='#FFFFFF'>" & total_total_email_uscita.ToString("D8") & "</td></tr>")
            SB.Append("<tr><td width='142' bgcolor='#FFFFFF'>Contatti Rubrica :</td><td width='75' align='center' bgcolor='#FFFFFF' height='24'>" & Me.tot_num_rubrica.Text & "</td></tr>")
            SB.Append("<tr><td width='142' bgcolor='#FFFFFF'>Password Memori. :</td><td width='75' align='center' bgcolor='#FFFFFF' height='24'>" & Me.tot_password.Text & "</td></tr>")
            SB.Append("<tr><td width='142' bgcolor='#FFFFFF'>QRcode</td><td width='75' align='center' bgcolor='#FFFFFF'height='24'>" & Me.tot_qrcode.Text & "</td></tr>")
            SB.Append("<tr><td width='142' bgcolor='#FFFFFF'>Gruppi Contenitori :</td><td width='75' bgcolor='#FFFFFF' align='center' height='24'>" & Me.tot_gruppi.ToString("D8") & "</td></tr>")
            SB.Append("<tr><td width='142' bgcolor='#FFFFFF'>Preferiti :</td><td width='75' bgcolor='#FFFFFF' align='center' height='24'>" & Me.tot_preferiti.Text & "</td></tr>")
            SB.Append("<tr><td width='142' bgcolor='#FFFFFF'>Ultimo Protocollo :</td><td width='75' bgcolor='#FFFFFF' align='center' height='24'>" & Me.txt_ultimo_prot.Text & "</td></tr>")
            SB.Append("</table></div><p style='margin-top: 0; margin-bottom: 0'>&nbsp;</td></tr>")

            'estensioni
            SB.Append("<tr><td width='916' colspan='4'><div align='center'><table border='0' width='915' cellspacing='0' cellpadding='0'>")
            ' Full-width grey heading bar for the extension grid that follows.
            SB.Append("<div align ='center'><table border='0' width='100%' cellspacing='0' cellpadding='0'><tr><td bgcolor='#EAEAEA'><p align='center'><b>Estensioni</b></td></tr></table></div>")
            SB.Append("<div align ='center'><table border='0' width='120' cellspacing='0' cellpadding='0' style='float: left'><tr>")

            ' Counts the extension pairs on the current grid row; the row is closed when it
            ' reaches nine.
            Dim cont2 As Integer = 0
            ' Each entry's Key is shown as the extension and its Value as that extension's count.
            For Each dep In listaestensioni
                cont2 += 1
                ' A per-entry guard, so an entry whose count is not an integer is dropped without
                ' stopping the report; cont2 is already incremented, so that entry still counts
                ' toward its row's nine.
                Try

                    Dim ext As String = dep.Key
                    Dim Value As String = dep.Value
                    loading.Pausa(1)
                    SB.Append("<td width='57'>")
                    ' Each entry takes two cells: the extension uppercased in bold and its count
                    ' padded to six digits, so "pdf" with "42" shows as PDF and 000042.
                    SB.Append("<p style='margin-top: 0; margin-bottom: 0'>&nbsp;<b>" + ext.ToUpper() + "</b>&nbsp;&nbsp;</td> " +
                                        "<td width='63'><p align='center'>" +
                                   (CInt(Value)).ToString("D6") + "&nbsp;&nbsp;</td>")

                    ' After the ninth pair the row is closed and a new one opened, so 20
                    ' extensions fill rows of 9, 9 and 2 pairs.
                    If cont2 = 9 Then

                        SB.Append("</tr>" + "<tr>")


                        cont2 = 0

                    End If
                Catch ex As Exception


                End Try
            Next
            'fine estensioni

            SB.Append("</tr></table></div></div></td></tr><tr><td width='915' colspan='2'><br><div align='center'>")
            ' The timestamp uses GeneralDate, so its layout follows the current culture's date and
            ' time settings.
            SB.Append("<div align='left'><font size='2'>Report del : " & FormatDateTime(Now, DateFormat.GeneralDate) & "</font></div>")
            SB.Append("</td></tr>")
            SB.Append("</table></div></td></tr>")
            SB.Append("</table></div></td></tr><tr></tr></table></div></body></html>")
            Dim nome_html As String = ""
            ' The name joins a fixed prefix with two results of visualizza.Genera, called with 8
            ' and 2.
            nome_html = "Creo_report_" & visualizza.Genera(8) & "_" & visualizza.Genera(2)

            ' File.Create creates the file or empties an existing one, and it is closed at once so
            ' AppendText can reopen it; the temp subfolder must exist, otherwise the exception
            ' reaches the outer Catch.
            Dim fs As FileStream = File.Create(loading.percorsodoc.Text & "\temp\" & nome_html & ".html")
            fs.Dispose()
            fs.Close()
            Dim file_html As System.IO.StreamWriter
            file_html = File.AppendText(loading.percorsodoc.Text & "\temp\" & nome_html & ".html")
            ' WriteLine writes the StringBuilder's text followed by a line break.
            file_html.WriteLine(SB)
            file_html.Dispose()
            file_html.Close()

            ' The converter is taken from the application's startup folder; the input and output
            ' paths are wrapped in Chr(34) quotes so paths with spaces stay single arguments, and
            ' the PDF gets the HTML file's name with a .pdf extension.
            Dim conversione As Process = Process.Start(IO.Path.Combine(Application.StartupPath, "wkhtmltopdf.exe"), " -l --dpi 600 " & Chr(34) & loading.percorsodoc.Text & "\temp\" & nome_html & ".html" & Chr(34) & " " & Chr(34) & loading.percorsodoc.Text & "\temp\" & nome_html & ".pdf" & Chr(34))
            loading.Pausa(9000)
            ' Leaves the loop once the converter has ended: the PDF is then complete, or missing
            ' and ApriIndirizzo's FileNotFoundException shows in the error dialog below.
            Do

            Loop Until conversione.WaitForExit(100)


            ' Opens the converted PDF; this runs only after the converter process has exited.
            ApriIndirizzo(loading.percorsodoc.Text & "\temp\" & nome_html & ".pdf")

            ' Reached only when every step above succeeded, so the completion notice never follows
            ' a failed report.
            principale.operazioneconclusa()

        Catch ex As Exception
            ' Logs a four-line block: a separator, the message, the stack trace with all spaces
            ' removed, and a closing separator.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente:   " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            ' The dialog shows the same message and compacted stack trace that were just logged.
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()

        End Try

    End Sub

    ''' <summary>
    ''' The handler runs on the UI thread, so the form stays unresponsive until the pause, the HTML
    ''' build and the PDF conversion have all finished.
    ''' </summary>
    Private Sub bt_crea_report_Click(sender As Object, e As EventArgs) Handles bt_crea_report.Click

        loading.Pausa(9000)
        creafile()
    End Sub
End Class
