Imports System.IO
Imports System.Text
Imports System.Net.Mail

Partial Public Class loading
    Inherits Form

    ''' <summary>
    ''' Builds an HTML report of installation, machine and archive figures and emails it through the
    ''' SMTP settings held in this form. Every step sits inside one Try with an empty Catch. Any
    ''' exception not caught by an inner Try ends the method silently with no mail sent, and
    ''' execution then continues at the final Pausa call.
    ''' </summary>
    Sub inviomail()
        Try
            ' The whole HTML report accumulates in this one builder. Rows appear in the mail in
            ' exactly the order their Append calls run, so a new figure must be appended at the
            ' point where it should show in the table.
            Dim messaggio As New StringBuilder
            ' The installation id appears both in the subject and in the first data row, so
            ' received reports can be matched to an installation from the subject alone.
            Dim titolomail = "Aggiornamento con ID: " & id_installazione
            ' StartupPath has no trailing separator, so the explicit backslash is needed. For a
            ' program folder C:\App this gives C:\App\error.log.
            Dim perc_error As String = (Application.StartupPath & "\error.log")
            ' My.User.Name is split on the backslash, and element 1 is shown as the user name in
            ' the report. If the name contains no backslash, that index throws when the row is
            ' built, and the whole mail is abandoned.
            Dim logUtente As Object = Split(My.User.Name, "\")
            ' Sender and recipient are the same fixed address. The configured SMTP account only
            ' authenticates and is not used as the From address.
            Dim from_ As String = "statistiche@docs-software.example"
            Dim to_ As String = "statistiche@docs-software.example"
            ' The header image is referenced by URL rather than embedded. A mail client shows it
            ' only if it fetches remote images.
            messaggio.Append("<html><head></head><body><div align='center'><table class='MsoNormalTable' border='0' cellpadding='0' style='width: 924px; border-collapse:collapse' height='508' bordercolor='#FFFFFF'><tr><td colspan='3' style='width: 916px; border: medium none; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt'><p align='center' style='text-align:center'><img width='916' height='274' id='_x0000_i1025' src='http://www.docs-software.example/images/document_management.png' border='0'></p><p align='center' style='text-align:center'>&nbsp;</td></tr>")
            ' This blank row gives its two cells widths of 286px and 606px. Later rows repeat
            ' those widths for the label and value columns, and these cells sit under a header
            ' that spans three columns.
            messaggio.Append("<tr><td style='background-position: 0% 0%; width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background-image:none; background-repeat:repeat; background-attachment:scroll' bgcolor='#FFFFFF'>" & vbTab & vbTab & vbTab & "&nbsp;</td>")
            ' The second cell closes the spacer row. Only two cells are emitted here, so the row
            ' fills the label and value columns and leaves the narrow third column empty.
            messaggio.Append("<td style='background-position: 0% 0%; width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background-image:none; background-repeat:repeat; background-attachment:scroll' bgcolor='#FFFFFF'>&nbsp;</td></tr>")
            ' The last cell spans two rows, so the row that follows already has its third column
            ' occupied.
            messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'><p align='center'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF' rowspan='2'>&nbsp;</td></tr>")

            ' This opens the teal band for the installation id. It spans the label and value
            ' columns only, because the narrow third column is still covered by the rowspan cell
            ' of the row before.
            messaggio.Append("<tr><td style='border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #008080; ' colspan='2'>")
            ' The installation id is written as white text on the teal band. It is the same value
            ' that appears in the mail subject.
            messaggio.Append("<font size='3'>&nbsp;</font>&nbsp;<font color='#FFFFFF'>Id Software :</font>&nbsp;&nbsp;&nbsp; </span></font><font size='3' color='#FFFFFF'>" & id_installazione & "</font></span></td></tr>")
            ' These light-blue rows each span two columns and then add their own narrow third
            ' cell. No rowspan reaches into them, so they need that cell to complete the row.
            messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #8DBFCF'>")
            ' The codiceidentificativo value goes in green text inside the spanning cell. The
            ' label and the value share that single cell instead of the separate label and value
            ' columns used further down.
            messaggio.Append("<font size='3'>&nbsp; Codice Identificativo : </font><span style='color:green'><font size='3'>" & codiceidentificativo & "</font></span></span></td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' The orange band for the device id follows the same two-column span and narrow third
            ' cell as the identifier row above.
            messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FF9933'>")
            ' The three id rows for device, previous and old installation read their values from
            ' members of principale, not from this form. Each is joined in with &, so a Nothing
            ' value shows as an empty cell.
            messaggio.Append("<font size='3'>&nbsp; Id Software Dispositivo : </font><span style='color:green'><font size='3'>" & principale.id_installazione_unita & "</font></span></span></td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' This blank spacer row again ends with a cell spanning two rows. It separates the
            ' current ids from the earlier installation ids that follow.
            messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'><p align='center'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF' rowspan='2'>&nbsp;</td></tr>")

            ' The penultimate and old installation ids share the light-blue background, so the
            ' pair reads as one group.
            messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #8DBFCF'>")
            messaggio.Append("<font size='3'>&nbsp; Id Software Penultimo : </font><span style='color:green'><font size='3'>" & principale.id_installazione_penultimo & "</font></span></span></td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' This row has the same shape as the previous one. Only the label and the principale
            ' member it reads differ.
            messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #8DBFCF'>")
            messaggio.Append("<font size='3'>&nbsp; Id Software Vecchio : </font><span style='color:green'><font size='3'>" & principale.id_installazione_vecchio & "</font></span></span></td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' This spacer closes the id section before the machine rows. Its third cell again
            ' spans two rows into the computer-name row that follows.
            messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'><p align='center'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF' rowspan='2'>&nbsp;</td></tr>")

            ' Machine details switch from spanning cells to the label and value layout. Coloured
            ' 286px label cells sit beside 606px value cells with a grey-blue background.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #00FFCC'>")
            ' The computer name is read at the moment this runs. This row has only two cells
            ' because the rowspan from the spacer above fills its third column.
            messaggio.Append("<font size='4'>&nbsp; Nome Pc:</font></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #D1D1E7'>" & My.Computer.Name & "</td></tr>")
            ' The user-name row opens with its own label colour. Its value comes from the split
            ' done at the start of the method.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #33CCFF'>")
            ' Values are concatenated straight into the cell markup as they stand.
            messaggio.Append("<font size='4'>&nbsp; Nome Utente: </font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #D1D1E7'><p class='MsoNormal'>" & logUtente(1) & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' Declared outside the inner Try, this value stays in scope for the report row after
            ' the Catch. If the inner Try fails, it keeps its empty default.
            Dim sisoperativo As String = ""
            Try
                ' The label starts empty and is always overwritten by one of the two branches
                ' below before it is used.
                Dim bitt32 As String = ""
                ' The 64 or 32 bit label comes from the bitness the operating system reports.
                If Environment.Is64BitOperatingSystem Then
                    bitt32 = "64 Bit"
                Else
                    bitt32 = "32 Bit"
                End If
                ' If reading the OS information throws, sisoperativo stays empty and the report
                ' row shows a blank value instead of stopping the mail.
                sisoperativo = My.Computer.Info.OSFullName & " " & My.Computer.Info.OSVersion & "  " & bitt32
            Catch ex1 As Exception

            End Try

            ' The operating system row follows the user-name row in the machine section. It uses a
            ' lilac label colour.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #9999FF'>")
            ' The value joins the full OS name, one space, the OS version, two spaces and the
            ' bitness label. An example result is "<name> <version>  64 Bit".
            messaggio.Append("<font size='4'>&nbsp; Sistema Operativo: </font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #D1D1E7'><p class='MsoNormal'>" & sisoperativo & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' The two version rows share a pale yellow for both label and value. This sets them
            ' apart from the machine rows above.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFCC'>")
            ' The version recorded before the update is shown here. The next row shows the file
            ' version of the running executable, so a report carries both side by side.
            messaggio.Append("<font size='4'>&nbsp; Versione Precedente :</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFCC'><p class='MsoNormal'>" & versioneprecedenteprimadellaggiornamento & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFCC'>")
            ' This reads the file version from the running executable's version resource. If that
            ' resource has no file version, the call on it throws and the mail is not sent.
            messaggio.Append("<font size='4'>&nbsp; Versione Aggiornamento: </font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFCC'><p class='MsoNormal'>" & System.Diagnostics.FileVersionInfo.GetVersionInfo(System.Windows.Forms.Application.ExecutablePath).FileVersion.ToString & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' This spacer separates the version rows from the installation path. Its third cell
            ' spans into the path row.
            messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'><p align='center'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF' rowspan='2'>&nbsp;</td></tr>")
            ' The path row uses the label and value layout. Its value cell has the same pale
            ' yellow as the version rows.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFCCFF'>")
            ' StartupPath is the folder of the running executable. This is the same folder used to
            ' build the error log path near the top of the method.
            messaggio.Append("<font size='4'>&nbsp; Percorso Installazione: </font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFCC'><p class='MsoNormal'>" & Application.StartupPath & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' A spacer with a two-row third cell opens the archive totals group.
            messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'><p align='center'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF' rowspan='2'>&nbsp;</td></tr>")
            ' Each archive total gets its own label colour, while the value cells share a pale
            ' blue background.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #33CC33'>")
            ' The folder total is joined in with &, which converts it to text. Nothing shows as an
            ' empty cell and a number shows its default string form.
            messaggio.Append("<font size='4'>&nbsp; Carpette Totali: </font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #DDEEFF'><p class='MsoNormal'>" & total_doc & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #99FF99'>")
            ' The subfolder total follows the same pattern as the row above.
            messaggio.Append("<font size='4'>&nbsp; Sottocarpette Totali: </font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #DDEEFF'><p class='MsoNormal'>" & total_sottocarpette & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #CCFF66'>")
            ' The file total follows the same pattern.
            messaggio.Append("<font size='4'>&nbsp; Fascicoli Totali: </font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #DDEEFF'><p class='MsoNormal'>" & total_fascicoli & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFF00'>")
            ' The subfile total is the last of the four archive figures.
            messaggio.Append("<font size='4'>&nbsp; Sottofascicoli Totali: </font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #DDEEFF'><p class='MsoNormal'>" & total_sottofascicoli & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' An all-blank three-cell row is used as a vertical separator between groups of
            ' figures.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' The incoming and outgoing mail counts use grey for both label and value.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>")
            ' The incoming total is placed straight in the cell, without the paragraph wrapper the
            ' archive rows use.
            messaggio.Append("<font size='4'>&nbsp; Email in Entrata totali: </font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & total_email_entrata & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>")
            ' The outgoing count comes from total_total_email_uscita, used as it stands.
            messaggio.Append("<font size='4'>&nbsp; Email in Uscita totali: </font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & total_total_email_uscita & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' This spacer precedes the rows built from listaestensioni. Each of those rows
            ' supplies its own third cell.
            messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'><p align='center'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF' rowspan='2'>&nbsp;</td></tr>")

            ' This loop has no enclosing Try of its own. If listaestensioni is Nothing, the
            ' exception reaches the outer Catch and no mail is sent. A failure on a single entry
            ' only skips that row.
            For Each kvp As KeyValuePair(Of String, Integer) In listaestensioni
                ' Wrapping each entry separately means one bad entry drops only its own row. The
                ' remaining entries and the rest of the report still go out.
                Try
                    Dim chiave As String = kvp.Key
                    ' The Integer count is converted to text implicitly, so this line depends on
                    ' Option Strict being off.
                    Dim valore As String = kvp.Value
                    ' Pausa runs before the row is appended. If it throws, the Catch skips the
                    ' whole row, and no half-built row is left in the builder.
                    Pausa(1)
                    ' Every entry gets the same grey label and value cells, so all per-key rows
                    ' look alike whatever their key.
                    messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>")
                    ' The key becomes part of the label text. For example, a key "pdf" with count
                    ' 12 produces the label "Documenti pdf:" and the value 12. The rows follow the
                    ' enumeration order of the collection.
                    messaggio.Append("<font size='4'>&nbsp; Documenti " & chiave & ":</font></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & valore & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
                Catch ex112 As Exception

                End Try
            Next
            ' These fixed rows come after all per-key rows. Their position therefore depends on
            ' how many entries the loop produced.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>")
            ' The memo count is shown with the same grey styling as the per-key rows, so it reads
            ' as part of that list.
            messaggio.Append("<font size='4'>&nbsp; Documenti Memo:</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & tot_memo & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>")
            ' The reminder total follows the memo row in the same style.
            messaggio.Append("<font size='4'>&nbsp; Documenti Promemoria:</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & tot_prom & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFCC00'>")
            ' The overall total uses an amber label to stand out. The same tot_doc value is used
            ' again in the combined row further down.
            messaggio.Append("<font size='4'>&nbsp; Documenti Totali: </font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & tot_doc & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>")
            ' This shows the count of documents imported from mail, taken from tot_import_email.
            messaggio.Append("<font size='4'>&nbsp; Documenti importati da Email:</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & tot_import_email & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>")
            ' The attachment count shown here is the second operand of the combined row below.
            messaggio.Append("<font size='4'>&nbsp; Documenti Allegati Presenti:</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & tot_allegati & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFCC00'>")
            ' In Visual Basic, + binds tighter than &. The two counts are therefore combined
            ' before being joined to the markup, and the cell shows one figure. For example, with
            ' 120 and 30 numeric, the cell shows 150.
            messaggio.Append("<font size='4'>&nbsp; Documenti Totali + Allegati: </font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & tot_doc + tot_allegati & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' A blank three-cell row separates the document figures from the active reminders.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' A blue label marks the active reminders row.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #6699FF'>")
            ' prom_attivi is shown on its own row, apart from the reminder total above.
            messaggio.Append("<font size='4'>&nbsp; Documenti Promemoria attivi:</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & prom_attivi & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' The address book total gets its own group, with separators above and below.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #00FF99'>")
            ' tot_rubrica is joined in with & like the other figures.
            messaggio.Append("<font size='4'>&nbsp; Rubrica telefonica Totali:</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & tot_rubrica & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' The stored-password row reports only a count, taken from tot_password.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFCC66'>")
            ' Only the tot_password number enters the markup. No stored entry is read here.
            messaggio.Append("<font size='4'>&nbsp; Password memorizzate Totale:</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & tot_password & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' A pink label marks the container groups total.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FF99CC'>")
            ' tot_gruppi_contenitori is shown as it stands.
            messaggio.Append("<font size='4'>&nbsp; Gruppi contenitori totali:</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & tot_gruppi_contenitori & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' The QR code count is the last figure before the storage sizes.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #00CCFF'>")
            ' tot_qrcode fills the value cell.
            messaggio.Append("<font size='4'>&nbsp; QrCode presenti:</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & tot_qrcode & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")

            ' This default is what the report shows when the database size cannot be read. Its
            ' comma decimal matches the text format the size is shown in.
            Dim dimensione As String = "00,00 MB"
            ' Because the call has its own Try, a failing size lookup keeps the default text
            ' instead of dropping the mail.
            Try
                ' The path comes from the text of the percorsodatabase control. The returned text
                ' replaces the default only when the call completes.
                dimensione = restituiscidimensionefile(percorsodatabase.Text)
            Catch ex11 As Exception

            End Try

            ' The three size rows share a lilac label colour and grey value cells.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #9999FF'>")
            messaggio.Append("<font size='4'>&nbsp; Dimensione Database:</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & dimensione & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #9999FF'>")
            ' Unlike the database size, the folder sizes are not wrapped in their own Try. An
            ' exception from dimensionecartella here or on the backup row abandons the whole mail.
            messaggio.Append("<font size='4'>&nbsp; Dimensione Documenti:</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & dimensionecartella(percorsodoc.Text) & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' The backup folder size uses the path in the percorsoback control, read the same way
            ' as the documents folder.
            messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #9999FF'>")
            messaggio.Append("<font size='4'>&nbsp; Dimensione backup:</font></span></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & dimensionecartella(percorsoback.Text) & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
            ' This spacer separates the storage sizes from the licence rows. It is appended even
            ' when listalicenze yields no rows.
            messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'><p align='center'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF' rowspan='2'>&nbsp;</td></tr>")
            Try
                ' The outer Try lets the report continue without licence rows if iterating
                ' listalicenze fails, for example when the list is Nothing. The inner Try skips
                ' only the entry that failed.
                For Each kvp As KeyValuePair(Of Integer, String) In listalicenze
                    ' A per-entry Try lets the other licences still be listed if one entry fails.
                    Try
                        ' The Integer key becomes text by implicit conversion and appears in the
                        ' label as "Licenza <key>:".
                        Dim chiave As String = kvp.Key
                        ' The licence text is shown as the value. A Nothing value gives an empty
                        ' cell.
                        Dim valore As String = kvp.Value
                        ' As in the earlier loop, Pausa runs before anything is appended, so a
                        ' failure here skips the row cleanly.
                        Pausa(1)
                        ' Licence rows reuse the grey styling of the per-key document rows.
                        messaggio.Append("<tr><td style='width: 286px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>")
                        messaggio.Append("<font size='4'>&nbsp; Licenza " & chiave & ":</font></td><td style='width: 606px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #EFEFEF'>" & valore & "</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'>&nbsp;</td></tr>")
                    Catch ex As Exception
                    End Try
                Next
            Catch ex As Exception
            End Try
            ' The spacer before the closing band runs whether or not any licence rows were
            ' written.
            messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF'><p align='center'>&nbsp;</td><td style='width: 4px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FFFFFF' rowspan='2'>&nbsp;</td></tr>")
            ' Only text equal to this banner message gives the closing row a red background. Any
            ' other activation text, including an empty one, gives it teal.
            If principale.testoattivazione <> "Software in versione con banner pubblicitari." Then
                ' Teal is chosen for every activation text except the one banner message.
                messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #008080'>")
            Else
                ' Red marks installations whose activation text equals the banner message exactly.
                ' Any difference in case or spacing falls to the teal branch.
                messaggio.Append("<tr><td colspan='2' style='width: 903px; border: 1.0pt solid white; padding-left: 3.0pt; padding-right: 3.0pt; padding-top: .75pt; padding-bottom: .75pt; background: #FF0000'>")
            End If
            ' This closes the table, body and html elements. Any row appended after this line
            ' would land outside the document.
            messaggio.Append("<p align='center'><font color='#FFFFFF'>" & principale.testoattivazione & "</font></td></tr></table></div></body></html>")
            ' The notice is raised before the SMTP client is built, so it appears even when the
            ' send later fails.
            Alert("Sta per essere inviata una statistica " & vbLf & "totalmente anonima al programmatore per aiutare" & vbLf & "a migliorare il programma.", "Statistiche", frmAlert.alertTypeEnum.Info)
            ' This runs after the notice and before any SMTP setting is read, so whatever it does
            ' precedes the send.
            Pausa(9000)
            ' Client and message are created outside the inner Try so the Finally below can reach
            ' both of them to dispose them.
            Dim mySmtpClient As New SmtpClient()
            ' The fully qualified name resolves to the same MailMessage type imported at the top
            ' of the file.
            Dim myMailMessage As New System.Net.Mail.MailMessage()
            ' This Try has no Catch. Errors pass to the outer Catch, but only after the Finally
            ' has disposed the message and the client.
            Try
            ' This must stay before the Credentials assignment. Setting UseDefaultCredentials on
            ' SmtpClient replaces Credentials, and False clears them, so swapping the two lines
            ' would send without the configured user and password.
            mySmtpClient.UseDefaultCredentials = False
            ' The user name and password come from the text of the smtp_user and smtp_psw controls
            ' on this form.
            mySmtpClient.Credentials = New Net.NetworkCredential(smtp_user.Text, smtp_psw.Text)
            ' The server name is the raw text of the smtp control. An empty or unknown host
            ' surfaces only when Send runs.
            mySmtpClient.Host = smtp.Text
            ' CBool on text accepts "True" or "False" and numeric strings. Anything else throws,
            ' and the outer Catch then drops the mail.
            mySmtpClient.EnableSsl = CBool(smtp_EnableSsl.Text)
            ' CInt throws on non-numeric or out-of-range text. That also ends the method without
            ' sending.
            mySmtpClient.Port = CInt(smtp_porta.Text)
            ' MailAddress parses the fixed sender text here. A malformed address would throw
            ' before any connection is made.
            myMailMessage.From = New MailAddress(from_)
            ' To.Add parses the text into an address and adds one recipient, so the report goes to
            ' a single mailbox.
            myMailMessage.To.Add(to_)
            ' The subject carries the installation id built at the start of the method, for
            ' example "Aggiornamento con ID: " followed by the id.
            myMailMessage.Subject = titolomail
            ' The body is the HTML built above, so the mail is flagged as HTML for the client to
            ' render the table.
            myMailMessage.IsBodyHtml = True
            ' ToString copies the builder's current content. Appends made after this line would
            ' not reach the mail.
            myMailMessage.Body = messaggio.ToString
            ' Send is synchronous and blocks the calling thread until the server answers or the
            ' client times out. Failures such as SmtpException go to the outer Catch, and nothing
            ' is reported.
            mySmtpClient.Send(myMailMessage)
            Finally
                ' Disposing the message first releases the body and any resources it holds. This
                ' runs on success and on failure alike.
                myMailMessage.Dispose()
                ' Disposing the client closes its connection to the server. Both disposals run
                ' before control returns to the outer Try or its Catch.
                mySmtpClient.Dispose()
            End Try
        Catch ex As Exception
        End Try
        ' This sits outside the Try, so it runs whether the mail was sent, failed, or was never
        ' built.
        Pausa(9000)
    End Sub

End Class
