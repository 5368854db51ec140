' Drives the memo viewer's extra actions: opening the history window (gated by a permission
' check), exporting the memo to PDF and copying it wherever the user chooses, and refreshing the
' sent-email, modification and favourite indicators for the attachment in id_allegato. It also
' manages the note_file rich text box: a placeholder text, links opened as web or mail addresses,
' and a right-click Copy/Paste menu. A search highlights every match in red and shows the count in
' txt_tot_cerca through the shared totalOccurrences field. Dialogs such as msg_show are disposed
' before use, so each one opens empty.
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Word
Imports PdfSharp.Pdf
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports System.IO
Partial Public Class visualizzamemo
    Inherits System.Windows.Forms.Form


    Private Sub bt_cronologia_Click(sender As Object, e As EventArgs) Handles bt_cronologia.Click

        ' Access is allowed when the login form's visualizza_cronologia flag is set or the user id
        ' text is exactly "Programmatore"; anyone else gets the error dialog and the sub returns
        ' before the history window opens.
        If login.visualizza_cronologia OrElse login.txt_idutente.Text = "Programmatore" Then
        Else
            ' Disposing the default instance first means the next access creates a fresh form, so
            ' no text or icon from an earlier message carries over.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        visualizza_cronologia.Dispose()
        visualizza_cronologia.page = "visualizzamemo"
        ' The history window learns the calling page and the current attachment id, which is the
        ' same id the verifica timer uses.
        visualizza_cronologia.idappoggio = id_allegato
        visualizza_cronologia.ShowDialog()
    End Sub

    Private Sub bt_salva_chiudi_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Slashes and colons from the current date-time are replaced by underscores so the text
        ' can be part of a file name; spaces are left as they are.
        Dim nome_file As String = "memo_stampa_" & Now.ToString.Replace("/", "_").Replace(":", "_") & ".pdf"
        creahtml(nome_file)
        Try
            ' creahtml has already reported a failed PDF: there is nothing to save.
            If IO.File.Exists(loading.percorsodoc.Text & "\temp\" & nome_file & ".pdf") = False Then Exit Try
            SaveFileDialog1.Filter = "Salva File (*.Pdf)|*.pdf"
            SaveFileDialog1.FileName = ""
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' File.Copy without an overwrite flag throws if the chosen target already exists,
                ' and that case ends in the Catch below, whose message asks for a different name.
                System.IO.File.Copy(loading.percorsodoc.Text & "\temp\" & nome_file & ".pdf", SaveFileDialog1.FileName.ToString)
                principale.operazioneconclusa()
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul file."
            ' The message is set to close itself after a countdown of 10.
            msg_show.testo.Text = "Il file " & System.IO.Path.GetFileName(SaveFileDialog1.FileName) & " non puo' essere sovrascritto, cambiare nome."
            msg_show.icona = "autoclose"
            msg_show.contatorechiusura = 10
            msg_show.ShowDialog()
        End Try

        ' When the window was opened only to export a PDF, it closes afterwards, whether or not
        ' the user saved, once its Load is over (Mono would dispose it inside Load).
        If estraiunastampa = "pdf" Then
            Me.BeginInvoke(New MethodInvoker(AddressOf Close))
        End If

    End Sub


    Sub verificapreferiti(id As Integer)
        Dim conn As New ADODB.Connection
        Try
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            Dim rs As New ADODB.Recordset
            ' Rows are looked up by id_documento only. The keyset cursor lets RecordCount report
            ' the real number of rows, which the test below depends on.
            rs.Open("Select * From preferiti where id_documento =" & id, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Try
                If rs.RecordCount >= 1 Then
                    ck_preferiti.Checked = True
                    ' The tooltip shows the date of the first matching row, formatted as
                    ' day/month/year hours:minutes.
                    BunifuToolTip1.SetToolTip(ck_preferiti, "Documento aggiunto ai preferiti in data " & Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm"))
                Else
                    ck_preferiti.Checked = False
                End If
            Catch ex As Exception

            End Try
            rs.Close()
            conn.Close()
        Catch ex As Exception

        Finally
            ' Errors from the query are swallowed, so the checkbox keeps its previous state. This
            ' check still closes the connection if an exception skipped the Close above.
            If conn.State <> ADODB.ObjectStateEnum.adStateClosed Then conn.Close()
        End Try
    End Sub

    Private Sub verifica_Tick(sender As Object, e As EventArgs) Handles verifica.Tick
        ' Stopping the timer first makes the three checks run once for each Start of verifica
        ' rather than on every interval.
        verifica.Stop()
        verificaemailinviate(id_allegato)
        verificamodifiche(id_allegato)
        verificapreferiti(id_allegato)
    End Sub


    Private Sub RichTextBox1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles note_file.LinkClicked
        ' Any link text containing "@" is treated as an email address and opened with a mailto:
        ' prefix; everything else is passed on unchanged.
        Dim link As String = e.LinkText

        ' Verifica se il link contiene un indirizzo email
        If link.Contains("@") Then
            ' Se è un indirizzo email, apri il client di posta con l'indirizzo
            ApriIndirizzo("mailto:" & link)
        Else
            ' Altrimenti, apri il link nel browser predefinito
            ApriIndirizzo(link)
        End If

    End Sub

    Private Sub ShowPlaceholderText()
        ' The placeholder is written only when the box holds nothing but whitespace and does not
        ' have focus, so text the user is typing is never replaced.
        If note_file.Text.Trim = "" And note_file.Focused = False Then
            note_file.Text = placeholderText
        End If
    End Sub
    Private Sub note_file_Enter(sender As Object, e As EventArgs) Handles note_file.Enter
        ' The box is cleared on entry only when it holds exactly the placeholder, so real notes
        ' survive focus changes.
        If note_file.Text = placeholderText Then
            note_file.Text = ""
        End If
    End Sub
    Private Sub note_file_Leave(sender As Object, e As EventArgs) Handles note_file.Leave
        ShowPlaceholderText()
    End Sub

    Private menu_note As ContextMenuStrip
    Private Sub richTextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles note_file.MouseDown
        If e.Button = MouseButtons.Right Then
            ' The previous menu is disposed before a new one is built on every right click, so
            ' menus and their handlers do not pile up.
            If menu_note IsNot Nothing Then menu_note.Dispose()
            Dim contextMenu As New ContextMenuStrip
            menu_note = contextMenu

            ' Aggiungi l'opzione "Copia" al ContextMenuStrip
            Dim copyMenuItem As New ToolStripMenuItem("Copia")
            AddHandler copyMenuItem.Click, AddressOf CopyMenuItem_Click
            contextMenu.Items.Add(copyMenuItem)

            ' Incolla is offered only when the clipboard holds text at the moment of the click.
            If Clipboard.ContainsText Then
                ' Aggiungi l'opzione "Incolla" al ContextMenuStrip
                Dim pasteMenuItem As New ToolStripMenuItem("Incolla")
                AddHandler pasteMenuItem.Click, AddressOf PasteMenuItem_Click
                contextMenu.Items.Add(pasteMenuItem)
            End If

            contextMenu.Show(note_file, e.Location)
        End If
    End Sub

    Private Sub CopyMenuItem_Click(sender As Object, e As EventArgs)

        note_file.Copy()
    End Sub
    Private Sub PasteMenuItem_Click(sender As Object, e As EventArgs)
        ' Esegui l'azione di incollamento del testo tramite la RichTextBox
        note_file.Paste()
    End Sub


    Public Sub ShowSearchDialog()
        ' The text is read after ricercatestomemo has closed. A modal dialog is hidden, not
        ' disposed, when it closes, so its textbox is still readable.
        Dim ricerca As String = ricercatestomemo.testo.Text
        If ricerca <> "" Then
            ResetTextColor()

            Dim searchStart As Integer = 0
            Dim foundIndex As Integer = 0
            Dim searchOptions As RichTextBoxFinds = RichTextBoxFinds.None

            Dim firstOccurrence As Integer = -1 ' Variable to store the first occurrence position
            totalOccurrences = 0
            ' Searching loop to select all occurrences
            While foundIndex <> -1
                ' Without MatchCase in the options, the search ignores case. Find returns -1 when
                ' no further match exists, which ends the loop.
                foundIndex = note_file.Find(ricerca, searchStart, note_file.TextLength, searchOptions)

                If foundIndex <> -1 Then
                    ' Store the first occurrence position
                    If firstOccurrence = -1 Then
                        firstOccurrence = foundIndex
                    End If
                    ' Highlight the occurrence
                    note_file.SelectionStart = foundIndex
                    note_file.SelectionLength = ricerca.Length
                    note_file.SelectionColor = Color.Red

                    ' Update the search start position to continue searching after the last occurrence
                    searchStart = foundIndex + ricerca.Length

                    totalOccurrences += 1
                End If
            End While

            ' Scroll to the first occurrence
            If firstOccurrence <> -1 Then
                note_file.SelectionStart = firstOccurrence
                note_file.SelectionLength = 0 ' Deselect the text
                ' With the selection collapsed at the first match, ScrollToCaret brings it into
                ' view without leaving text selected.
                note_file.ScrollToCaret() ' Scroll to the caret position
            End If
        Else
            ' An empty search only clears earlier highlights, and the label shows "Trovati (0)".
            ResetTextColor()
            totalOccurrences = 0
        End If
        txt_tot_cerca.Text = "Trovati (" & totalOccurrences & ")"
    End Sub

    Private Sub ResetTextColor()
        ' Every character is selected and recoloured black. The selection stays in place until the
        ' search moves it.
        note_file.SelectAll()
        note_file.SelectionColor = Color.Black
    End Sub

    Private Sub bt_cerca_Click(sender As Object, e As EventArgs) Handles bt_cerca.Click
        ricercatestomemo.Dispose()
        ricercatestomemo.ShowDialog()
        txt_tot_cerca.Visible = True
        ShowSearchDialog()
    End Sub

    Private Sub note_file_TextChanged(sender As Object, e As EventArgs) Handles note_file.TextChanged

    End Sub

    Private Sub Button1_MouseHover(sender As Object, e As EventArgs) Handles Button1.MouseHover
        ' The side marker takes the button's height and sits 8 pixels left of it while the mouse
        ' is over the button.
        SidePanel_button.Height = Button1.Height
        SidePanel_button.Left = Button1.Left - 8
        SidePanel_button.Visible = True
    End Sub

    Private Sub Button1_MouseLeave(sender As Object, e As EventArgs) Handles Button1.MouseLeave
        SidePanel_button.Visible = False
    End Sub

End Class
