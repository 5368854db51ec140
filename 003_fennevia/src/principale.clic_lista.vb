' Routes each mouse click on the main list view to an action chosen from the clicked row's text,
' its image index and the form's navigation state. A left click first checks fixed command rows,
' each of which opens a dialog or reloads the folder list. If none matches, it either enters a
' folder or opens a viewer for an item inside the open folder, depending on flag. A right click
' skips command, heading and blank rows and shows the context menu that fits the row, first
' adjusting entries for favorites, passwords, PDF-only actions and encryption. The shared fields
' read and written here (flag, appoggiocategoria, appoggio_idcarpetta, controllocarpettabloccata)
' tell the rest of the form which folder is open. Exceptions are caught and written to the error
' log with the current user name rather than raised.
Imports System.IO
Imports System.IO.Path

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    ''' <summary>
    ''' Only the left and right buttons do anything. In the left branch, order matters: the first
    ''' matching command row ends the handler with Exit Sub, so fixed command texts are always
    ''' handled before the folder and item logic at the bottom.
    ''' </summary>
    Public Sub ListView1a_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        ' Filled from MousePosition just before each context menu is shown, because
        ' ContextMenuStrip.Show(x, y) takes screen coordinates, not the list view's client
        ' coordinates carried in e.
        Dim pos As Point
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Try
                ' Each command check has its own Try. If nothing is selected, Item(0) throws, the
                ' error is logged and control moves on to the next block, so an empty selection
                ' writes one log entry per block. For the folder-list row, caricacat runs before
                ' indietro.
                If ListView1.SelectedItems.Item(0).Text = "LISTA CARPETTE" Then
                    Call caricacat()
                    Call indietro()
                    Exit Sub
                End If
            Catch ex As Exception
                ' Every Catch logs the same way: a separator line, then the message and the stack
                ' trace (all spaces stripped), both prefixed with the user name from
                ' label_txt_user, then a closing separator. The separator lines pass False and the
                ' detail lines pass True.
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            Try
                If ListView1.SelectedItems.Item(0).Text = "CREA CARPETTA" Then
                    ' Disposing the default form instance first makes the next reference to it
                    ' create a new form, so the dialog opens fresh instead of reusing controls and
                    ' values from an earlier showing.
                    crea_carpette.Dispose()
                    crea_carpette.ShowDialog()
                    Exit Sub
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            Try
                If ListView1.SelectedItems.Item(0).Text = "CREA SOTTO CARPETTA" Then
                    crea_sottocarpetta.Dispose()
                    crea_sottocarpetta.ShowDialog()
                    Exit Sub
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            Try
                If ListView1.SelectedItems.Item(0).Text = "UNISCI DOCUMENTI" Then
                    mergefile.Dispose()
                    mergefile.ShowDialog()
                    Exit Sub
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try

            Try
                If ListView1.SelectedItems.Item(0).Text = "GESTISCI GRUPPI" Then
                    ' Properties are set after Dispose so that they land on the new instance that
                    ' ShowDialog displays; values set before Dispose would be lost with the old
                    ' form. The category passed in is appoggionomegruppo, held by this form.
                    gestione_gruppi.Dispose()
                    gestione_gruppi.flag = "contenitori"
                    gestione_gruppi.categoria = appoggionomegruppo
                    gestione_gruppi.ShowDialog()
                    Exit Sub
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try

            Try
                If ListView1.SelectedItems.Item(0).Text = "AGGIUNGI DOCUMENTO" Then
                    inseriscidocumenti.Dispose()
                    ' page is set on the fresh instance before showing it. The document dialog
                    ' gets "s" and the memo dialog below gets "principale".
                    inseriscidocumenti.page = "s"
                    inseriscidocumenti.ShowDialog()
                    Exit Sub
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            Try
                If ListView1.SelectedItems.Item(0).Text = "AGGIUNGI MEMO" Then
                    inseriscimemo.Dispose()
                    inseriscimemo.page = "principale"
                    inseriscimemo.ShowDialog()
                    Exit Sub
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            Try
                ' Both reminder commands are acted on only while appoggiocategoria is the events
                ' category. attivaevento is called on the document dialog's default instance
                ' without showing it. In any other category these rows fall through to the later
                ' checks.
                If appoggiocategoria = "Eventi da ricordare" AndAlso ListView1.SelectedItems.Item(0).Text = "ATTIVA PROMEMORIA" Then
                    inseriscidocumenti.attivaevento()
                    Exit Sub
                ElseIf appoggiocategoria = "Eventi da ricordare" AndAlso ListView1.SelectedItems.Item(0).Text = "AGGIUNGI PROMEMORIA" Then
                    inserisci_promemoria.Dispose()
                    inserisci_promemoria.ShowDialog()
                    Exit Sub
                End If

            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            Try
                If appoggiocategoria = "Memo" AndAlso ListView1.SelectedItems.Item(0).Text = "AGGIUNGI MEMO" Then
                    inseriscimemo.Dispose()
                    inseriscimemo.ShowDialog()

                    Exit Sub
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            Try
                ' A row whose text is a single space is a spacer and does nothing. Because this
                ' check comes before the flag logic, a spacer row never reaches the folder or item
                ' handling.
                If ListView1.SelectedItems.Item(0).Text = " " Then
                    Exit Sub
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            Try
                If ListView1.SelectedItems.Item(0).Text = "RUBRICA E-MAIL" Then
                    rubrica_telefonica.Dispose()
                    rubrica_telefonica.page = "principale."
                    rubrica_telefonica.ShowDialog()
                    Exit Sub
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try

            Try
                If ListView1.SelectedItems.Item(0).Text = "E-MAIL INVIATE" Then
                    gestione_mail.Dispose()
                    ' The shared attachment name, the starting tab (index 1, the second tab) and
                    ' the disabled SuperTabItem5 are all set on the new instance before
                    ' ShowDialog, so the mail window opens already configured.
                    nomeallegatomail = "vuota.pdf"
                    gestione_mail.tabella.SelectedTabIndex = 1
                    gestione_mail.SuperTabItem5.Enabled = False
                    gestione_mail.ShowDialog()
                    Exit Sub
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try

            Try
                ' The row text is built at run time by joining "ANNO " with annoarchivioemail, so
                ' only the row for the year currently held in that variable matches.
                If ListView1.SelectedItems.Item(0).Text = "ANNO " & annoarchivioemail Then
                    anno_archivio_email.Dispose()
                    anno_archivio_email.ShowDialog()
                    Exit Sub
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            Try
                If ListView1.SelectedItems.Item(0).Text = "E-MAIL IN ENTRATA" Then
                    menu_mail.Dispose()
                    menu_mail.ShowDialog()
                    Exit Sub
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try


            ' flag is the navigation level. At 0 the list shows folders and a click enters one.
            ' Any other value means a folder is open, and a click opens one of its rows in a
            ' viewer.
            If flag = 0 Then
                Try
                    ' Column 2 of a folder row decides whether a password is required. A value
                    ' longer than one character, such as "abc", sends the user to
                    ' password_carpetta. An empty value or one character such as "0" opens the
                    ' folder directly.
                    If Len(ListView1.SelectedItems.Item(0).SubItems(2).Text) > 1 Then
                        password_carpetta.Dispose()
                        password_carpetta.ShowDialog()

                    Else
                        ' Entering the events table sets controllocarpettabloccata to "1". Later
                        ' clicks compare that field with 0 to send rows to visualizzaunevento and
                        ' right clicks to men_promemoria.
                        If ListView1.SelectedItems.Item(0).Text = nometabellaeventi Then
                            controllocarpettabloccata = "1"
                        End If
                        ' flag, the category name (Text) and the folder id (column 1) are stored
                        ' before the counter refresh and visualizzadocumenti run, so any of those
                        ' calls that read the shared fields see the folder just opened. The two
                        ' sort controls become usable only once a folder is open.
                        flag = 1
                        appoggiocategoria = ListView1.SelectedItems.Item(0).Text
                        appoggio_idcarpetta = ListView1.SelectedItems.Item(0).SubItems(1).Text
                        Call aggiornatotalecontatorecategorie()
                        ordinamento.Enabled = True
                        ordinamento1.Enabled = True
                        Call visualizzadocumenti()
                    End If
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                End Try
            Else
                Try
                    visualizza.page = "principale."
                    ' ImageIndex is turned into a string and compared with an integer, which VB
                    ' evaluates numerically. Index 21 or 23 opens a new visualizzamemo, 42 opens
                    ' visualizza_email_entrata, and any other index goes to the folder-content
                    ' checks. Viewers opened with Show are modeless, and the newly built ones
                    ' become children of this form's MdiParent.
                    If ListView1.SelectedItems.Item(0).ImageIndex.ToString = 21 Or ListView1.SelectedItems.Item(0).ImageIndex.ToString = 23 Then
                        Dim visual As New visualizzamemo With {
                            .MdiParent = MdiParent,
                            .page = ("principale.")
                        }
                        visual.Show()

                    ElseIf ListView1.SelectedItems.Item(0).ImageIndex.ToString = 42 Then
                        visualizza_email_entrata.Dispose()
                        visualizza_email_entrata.Show()

                    Else
                        ' Outside the events table, column 2 decides the viewer: "0" opens a new
                        ' visualizza for the row, and any other value opens
                        ' visualizza_sottocarpette. While the events table is open, every
                        ' remaining row opens visualizzaunevento.
                        If controllocarpettabloccata = 0 Then
                            If ListView1.SelectedItems.Item(0).SubItems(2).Text = "0" Then
                                Dim visual As New visualizza With {
                                    .MdiParent = MdiParent,
                                    .page = ("principale.")
                                }
                                visual.Show()
                            Else
                                visualizza_sottocarpette.Dispose()
                                visualizza_sottocarpette.Show()
                            End If
                        Else
                            Dim visual As New visualizzaunevento With {
                                .MdiParent = MdiParent
                            }
                            visual.Show()
                        End If


                    End If

                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                End Try
            End If

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            Try
                ' Right clicks on category headings, command rows, mail section rows, the year
                ' row, and blank or spacer rows return without a menu. This list mirrors the
                ' left-click command texts, so a new command row must be added here too, or it
                ' will get a folder or document menu.
                If ListView1.SelectedItems.Item(0).Text = "Memo" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "Eventi da ricordare" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "LISTA CARPETTE" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "AGGIUNGI MEMO" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "ATTIVA PROMEMORIA" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "CREA CARPETTA" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "CREA SOTTO CARPETTA" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "UNISCI DOCUMENTI" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "AGGIUNGI PROMEMORIA" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "GESTISCI GRUPPI" Then
                    Exit Sub
                End If

                If ListView1.SelectedItems.Item(0).Text = "AGGIUNGI DOCUMENTO" Then
                    Exit Sub
                End If

                If ListView1.SelectedItems.Item(0).Text = "Archivio E-mail" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "E-MAIL IN ENTRATA" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "E-MAIL IN USCITA" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "E-MAIL INVIATE" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "RUBRICA E-MAIL" Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "ANNO " & annoarchivioemail Then
                    Exit Sub
                End If

                If ListView1.SelectedItems.Item(0).Text = " " Then
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).Text = "" Then
                    Exit Sub
                End If
                ' Rows with image index 42 get men_mail_entrata. Because each branch ends with
                ' Exit Sub, a row gets only one menu, and image-index rows never reach the folder
                ' and document menus below.
                If ListView1.SelectedItems.Item(0).ImageIndex.ToString = 42 Then
                    pos.X = MousePosition.X
                    pos.Y = MousePosition.Y
                    men_mail_entrata.Show(pos.X, pos.Y)
                    Exit Sub
                End If
                If ListView1.SelectedItems.Item(0).ImageIndex.ToString = 21 Or ListView1.SelectedItems.Item(0).ImageIndex.ToString = 23 Then
                    pos.X = MousePosition.X
                    pos.Y = MousePosition.Y
                    men_memo.Show(pos.X, pos.Y)
                    ' ckpreferiti receives the row's column 3 value, and its result is compared
                    ' with the string "True". A single menu entry serves as both add and remove,
                    ' with its caption and checked state switched to match.
                    If ckpreferiti(ListView1.SelectedItems.Item(0).SubItems(3).Text) = "True" Then
                        AggiungiAPreferitiToolStripMenuItem1.Checked = True
                        AggiungiAPreferitiToolStripMenuItem1.CheckState = CheckState.Checked
                        AggiungiAPreferitiToolStripMenuItem1.Text = "Elimina dai Preferiti"
                    Else
                        AggiungiAPreferitiToolStripMenuItem1.Checked = False
                        AggiungiAPreferitiToolStripMenuItem1.Text = "Aggiungi a Preferiti"
                    End If
                    Exit Sub
                End If

                ' The events table row itself gets no menu, because none of the branches below run
                ' for it.
                If Not ListView1.SelectedItems.Item(0).Text = nometabellaeventi Then

                    ' A value of 0 means normal folders and documents. Any other value, set when
                    ' the events table was entered, shows men_promemoria for every remaining row.
                    If controllocarpettabloccata = 0 Then
                        If flag = 0 Then
                            ' At folder level the password entries follow the same column 2 rule
                            ' as the left click. With more than one character, only modify and
                            ' delete are enabled; otherwise only add is enabled.
                            If Len(ListView1.SelectedItems.Item(0).SubItems(2).Text) > 1 Then
                                AggiungiPasswordToolStripMenuItem.Enabled = False
                                ModificaPasswordToolStripMenuItem1.Enabled = True
                                EliminaPasswordToolStripMenuItem1.Enabled = True
                            Else
                                AggiungiPasswordToolStripMenuItem.Enabled = True
                                ModificaPasswordToolStripMenuItem1.Enabled = False
                                EliminaPasswordToolStripMenuItem1.Enabled = False
                            End If
                            pos.X = MousePosition.X
                            pos.Y = MousePosition.Y
                            men_carpette.Show(pos.X, pos.Y)
                        Else
                            ' Inside a folder, column 2 chooses the menu, as on left click: "0"
                            ' gets the document menu and any other value gets men_sotto_carpette.
                            If ListView1.SelectedItems.Item(0).SubItems(2).Text = "0" Then
                                pos.X = MousePosition.X
                                pos.Y = MousePosition.Y
                                men_documenti.Show(pos.X, pos.Y)

                                If ckpreferiti(ListView1.SelectedItems.Item(0).SubItems(3).Text) = "True" Then
                                    AggiungiAPreferitiToolStripMenuItem.Checked = True
                                    AggiungiAPreferitiToolStripMenuItem.CheckState = CheckState.Checked
                                    AggiungiAPreferitiToolStripMenuItem.Text = "Elimina dai Preferiti"
                                Else
                                    AggiungiAPreferitiToolStripMenuItem.Checked = False
                                    AggiungiAPreferitiToolStripMenuItem.Text = "Aggiungi a Preferiti"
                                End If
                                ' Split and PDF protection are enabled only for PDF files, judged
                                ' by the lower-cased extension of column 1. For example,
                                ' "report.PDF" gives ".pdf" and enables both, while "note.docx"
                                ' gives ".docx" and disables them.
                                If GetExtension(ListView1.SelectedItems.Item(0).SubItems(1).Text).ToLower <> ".pdf" Then

                                    DividiUnDocumentoToolStripMenuItem.Enabled = False
                                    ProtezionePdfToolStripMenuItem.Enabled = False
                                Else
                                    DividiUnDocumentoToolStripMenuItem.Enabled = True
                                    ProtezionePdfToolStripMenuItem.Enabled = True
                                End If
                                ' The encrypt entry's caption switches on verificafileprotetto for
                                ' column 3, so one menu item offers either encryption or
                                ' decryption depending on the file's current state.
                                If verificafileprotetto(ListView1.SelectedItems.Item(0).SubItems(3).Text) = False Then
                                    bt_criptafile.Text = "Cripta il File nella cartella."
                                Else
                                    bt_criptafile.Text = "Decripta il File nella cartella."
                                End If
                            Else
                                pos.X = MousePosition.X
                                pos.Y = MousePosition.Y
                                men_sotto_carpette.Show(pos.X, pos.Y)
                            End If
                        End If
                    Else
                        pos.X = MousePosition.X
                        pos.Y = MousePosition.Y
                        men_promemoria.Show(pos.X, pos.Y)
                    End If

                End If

            Catch ex As Exception
                ' The whole right-click branch shares this one Try, so a failure while choosing or
                ' preparing a menu, including an empty selection, is logged once and no menu is
                ' shown.
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
        End If
    End Sub

End Class
