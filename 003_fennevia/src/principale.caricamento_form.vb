' Sets up the main ribbon window when it loads. It sizes and centres the window against the
' screen, fills the icon list and the list view columns, and sets the view and sort choices from
' values held by loading. The setup runs inside a Try. Its Catch writes the exception to the log
' through loading.ScriviLogErroreData and shows it in gestione_errore. The Finally always closes
' the wait form and then acts on what loading holds from start-up: a file to import, reminder
' switches and shortcut arguments. Because the Finally also runs after a failure, that second part
' may find the setup only partly done.
Imports System.IO

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    Private Sub principale_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Both double-buffering switches are set so the large icon list and ribbon repaint without
        ' flicker while this form is resized or filled.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        Try
            Me.IsMdiContainer = True

            ' attendere is closed in the Finally below, so it disappears whether or not the setup
            ' that follows throws.
            attendere.Show()

            loading.Pausa(0)

            ' Wide screens get a window smaller than the screen. For 1920x1080 the size is
            ' (1920+40)/1.3 = 1507.7, rounded to 1508, by (1080+60)/1.1 = 1036.4, rounded to 1036.
            ' With a 1040-high working area, Top = 520 - 518 = 2 and Left = 960 - 754 = 206.
            If Val(My.Computer.Screen.Bounds.Width) > 1600 Then
                Me.Size = New System.Drawing.Size(CInt(Val(My.Computer.Screen.Bounds.Width + 40) / 1.3), CInt(Val(My.Computer.Screen.Bounds.Height + 60) / 1.1))
                Me.Top = (My.Computer.Screen.WorkingArea.Height \ 2) - (Me.Height \ 2)
                Me.Left = (My.Computer.Screen.WorkingArea.Width \ 2) - (Me.Width \ 2)
            Else
                ' Narrower screens keep the full width. For 1366x768 the height is (768+20)/1.1 =
                ' 716.4, rounded to 716, and the form is centred with integer division as above.
                Me.Size = New System.Drawing.Size(CInt(Val(My.Computer.Screen.Bounds.Width)), CInt(Val(My.Computer.Screen.Bounds.Height + 20) / 1.1))
                Me.Top = (My.Computer.Screen.WorkingArea.Height \ 2) - (Me.Height \ 2)
                Me.Left = (My.Computer.Screen.WorkingArea.Width \ 2) - (Me.Width \ 2)
            End If

            ' The donation link carries loading.id_installazione, so that id must already be
            ' loaded before this form opens.
            urldonazione = ("https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=donazioni%40software%2eexample&lc=IT&item_name=FenneVia%20%2d%20Catalogo%20e%20promemoria%20documenti,%20donazione%20volontaria%20senza%20licenza.&item_number=ID:%20" & loading.id_installazione & "&no_note=0&currency_code=EUR&bn=PP%2dDonationsBF%3abtn_donateCC_LG%2egif%3aNonHostedGuest")


            ' If the stored user icon file is missing, login.icona itself is reset to user.png, so
            ' later code reading login.icona sees the fallback and not the missing name.
            If File.Exists(Application.StartupPath & "\icon\user_icone\" & login.icona) = False Then
                login.icona = "user.png"
                user_logo.Image = ImmagineDaFile(Application.StartupPath & "\icon\user_icone\" & login.icona)
            Else
                user_logo.Image = ImmagineDaFile(Application.StartupPath & "\icon\user_icone\" & login.icona)
            End If

            loading.Pausa(3000)

            verificacloud()

            ' The version suffix is removed before it is appended, so the title shows it exactly
            ' once even if Text already contained it.
            Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
            Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
            Me.Icon = loading.Icon

            ' An empty user id field means no name was typed at login, and the label then shows
            ' Autologin.
            If Len(login.txt_idutente.Text) < 1 Then
                label_txt_user.Text = "Autologin"
            Else
                label_txt_user.Text = login.txt_idutente.Text
            End If

            ' ImageSize and ColorDepth are set before any image is added, because changing either
            ' on a WinForms ImageList discards the images it already holds.
            LargeImageList.ImageSize = New System.Drawing.Size(48, 48)
            SmallImageList.ImageSize = New System.Drawing.Size(20, 20)
            LargeImageList.ColorDepth = ColorDepth.Depth32Bit


            ' The numeric first argument becomes the entry's text key. The position index, which
            ' the list items use, equals that number only because entries are appended in exactly
            ' this order from 0, provided the list starts empty. Inserting or moving a line shifts
            ' every later icon.
            LargeImageList.Images.Add(0, ImmagineDaFile(Application.StartupPath & "\icon\carpette\categorie.png"))
            LargeImageList.Images.Add(1, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum.png"))
            LargeImageList.Images.Add(2, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum1.png"))
            LargeImageList.Images.Add(3, ImmagineDaFile(Application.StartupPath & "\icon\pdf1.png"))
            LargeImageList.Images.Add(4, ImmagineDaFile(Application.StartupPath & "\icon\pdf2.png"))
            LargeImageList.Images.Add(5, ImmagineDaFile(Application.StartupPath & "\icon\pdflock.png"))
            LargeImageList.Images.Add(6, ImmagineDaFile(Application.StartupPath & "\icon\carpette\indietro.png"))
            LargeImageList.Images.Add(7, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_sottocarpetta.png"))
            LargeImageList.Images.Add(8, ImmagineDaFile(Application.StartupPath & "\icon\mergepdf.png"))
            LargeImageList.Images.Add(9, ImmagineDaFile(Application.StartupPath & "\icon\icona_menu.png"))
            LargeImageList.Images.Add(10, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum2.png"))
            LargeImageList.Images.Add(11, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum3.png"))
            LargeImageList.Images.Add(12, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum4.png"))
            LargeImageList.Images.Add(13, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum5.png"))
            LargeImageList.Images.Add(14, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum6.png"))
            LargeImageList.Images.Add(15, ImmagineDaFile(Application.StartupPath & "\icon\evento.png"))
            LargeImageList.Images.Add(16, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\attiva_evento.png"))
            LargeImageList.Images.Add(17, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum7.png"))
            LargeImageList.Images.Add(18, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum8.png"))
            LargeImageList.Images.Add(19, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum9.png"))
            LargeImageList.Images.Add(20, ImmagineDaFile(Application.StartupPath & "\icon\carpette\icon_note.png"))
            LargeImageList.Images.Add(21, ImmagineDaFile(Application.StartupPath & "\icon\memo.png"))
            LargeImageList.Images.Add(22, ImmagineDaFile(Application.StartupPath & "\icon\add_memo.png"))
            LargeImageList.Images.Add(23, ImmagineDaFile(Application.StartupPath & "\icon\memo1.png"))
            LargeImageList.Images.Add(24, ImmagineDaFile(Application.StartupPath & "\icon\add_promemoria.png"))
            LargeImageList.Images.Add(25, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_documento.png"))

            LargeImageList.Images.Add(26, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum1a.png"))
            LargeImageList.Images.Add(27, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum2a.png"))
            LargeImageList.Images.Add(28, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum3a.png"))
            LargeImageList.Images.Add(29, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum4a.png"))
            LargeImageList.Images.Add(30, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum5a.png"))
            LargeImageList.Images.Add(31, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum6a.png"))
            LargeImageList.Images.Add(32, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum7a.png"))
            LargeImageList.Images.Add(33, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum8a.png"))
            LargeImageList.Images.Add(34, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum9a.png"))

            LargeImageList.Images.Add(35, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_memo.png"))
            LargeImageList.Images.Add(36, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_fascicolo.png"))

            LargeImageList.Images.Add(37, ImmagineDaFile(Application.StartupPath & "\icon\carpette\archivia_email.png"))
            LargeImageList.Images.Add(38, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_email_entrata.png"))
            LargeImageList.Images.Add(39, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_email_uscita.png"))
            LargeImageList.Images.Add(40, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\email_inviate.png"))
            LargeImageList.Images.Add(41, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\email_rubrica.png"))

            LargeImageList.Images.Add(42, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\icon_email_entrata.png"))
            LargeImageList.Images.Add(43, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\icon_email_uscita.png"))
            LargeImageList.Images.Add(44, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\anno_archivio_email.png"))

            ' carica icona xls
            LargeImageList.Images.Add(45, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\xls.png"))
            LargeImageList.Images.Add(46, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\doc.png"))
            LargeImageList.Images.Add(47, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\ppt.png"))
            LargeImageList.Images.Add(48, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\zip.png"))
            LargeImageList.Images.Add(49, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\rar.png"))


            ' Entries 50 to 68 repeat the folder and document icons from the psw subfolder, in the
            ' same order as 0 and 2 to 19 above.
            LargeImageList.Images.Add(50, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\categorie.png"))
            LargeImageList.Images.Add(51, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum1.png"))
            LargeImageList.Images.Add(52, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum2.png"))
            LargeImageList.Images.Add(53, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum3.png"))
            LargeImageList.Images.Add(54, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum4.png"))
            LargeImageList.Images.Add(55, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum5.png"))
            LargeImageList.Images.Add(56, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum6.png"))
            LargeImageList.Images.Add(57, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum7.png"))
            LargeImageList.Images.Add(58, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum8.png"))
            LargeImageList.Images.Add(59, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum9.png"))
            LargeImageList.Images.Add(60, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum1a.png"))
            LargeImageList.Images.Add(61, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum2a.png"))
            LargeImageList.Images.Add(62, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum3a.png"))
            LargeImageList.Images.Add(63, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum4a.png"))
            LargeImageList.Images.Add(64, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum5a.png"))
            LargeImageList.Images.Add(65, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum6a.png"))
            LargeImageList.Images.Add(66, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum7a.png"))
            LargeImageList.Images.Add(67, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum8a.png"))
            LargeImageList.Images.Add(68, ImmagineDaFile(Application.StartupPath & "\icon\carpette\psw\docum9a.png"))


            ' These three entries are found by key, not by position, so they can follow the
            ' numbered block without disturbing it.
            LargeImageList.Images.Add("icona_creasottofascicolo", ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_sottofascicolo.png"))
            LargeImageList.Images.Add("icona_creacarpetta", ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_carpetta.png"))
            LargeImageList.Images.Add("icona_gruppi", ImmagineDaFile(Application.StartupPath & "\icon\gruppi.png"))


            ' Both views use the 48x48 list, so the small-icon view also draws large images, and
            ' SmallImageList with its 20-pixel size is not used by ListView1 here.
            ListView1.SmallImageList = LargeImageList
            ListView1.LargeImageList = LargeImageList
            ' Only the title column is visible. The four zero-width columns hold file name, id and
            ' protected flag as sub-items, read per row but hidden in Details view.
            ListView1.Columns.Add("Titolo del documento", 504, HorizontalAlignment.Left)
            ListView1.Columns.Add("Nome del file", 0, HorizontalAlignment.Left)
            ListView1.Columns.Add("Nome del file", 0, HorizontalAlignment.Left)
            ListView1.Columns.Add("Numero Id", 0, HorizontalAlignment.Left)
            ListView1.Columns.Add("Protetto", 0, HorizontalAlignment.Left)


            coloreform()

            loading.Pausa(0)
            ' Text is compared with a number, so it is converted. 0, 1 and 3 pick a view, any
            ' other number falls back to large icons, and non-numeric text throws into the outer
            ' Catch, skipping the rest of the setup.
            If loading.visualizza.Text = 0 Then
                ListView1.View = View.LargeIcon
            ElseIf loading.visualizza.Text = 1 Then
                ListView1.View = View.SmallIcon
            ElseIf loading.visualizza.Text = 3 Then
                ListView1.View = View.Details
            Else : ListView1.View = View.LargeIcon
            End If

            recenti()
            caricacat()

            patch_avvioapplicazione = Application.StartupPath

            attiva_admin()

            aggiorna_orario.Start()

            ' Index 0 in both combos matches the defaults stored in ordinaper and ordinaper1
            ' below, so the combos and the sort fields start in agreement.
            ordinamento.Items.Add("Nome del documento")
            ordinamento.Items.Add("Data di creazione")
            ordinamento.Items.Add("Data di scadenza")
            ordinamento.SelectedIndex = 0

            ordinamento1.Items.Add("Crescente")
            ordinamento1.Items.Add("Decrescente")
            ordinamento1.SelectedIndex = 0

            ordinaper = "Descrizione"
            ordinaper1 = "Asc"
            loading.Pausa(90000)

            ' Reached only when every step above succeeded, so this success entry appears in the
            ' log only for a complete setup.
            loading.ScriviLogErroreData("  - Utente:  " & label_txt_user.Text & "  Fennevia avviato correttamente ", True)
            loading.Pausa(9000)
            combo_visu_categorie_carpette.Items.Add("Visualizza carpette divise per categoria")
            combo_visu_categorie_carpette.Items.Add("Non visualizza carpette divise per categoria")

            ' Only 0 and 1 select an entry. Any other numeric value leaves the combo text empty.
            If loading.vis_categorie_carpette.Text = 0 Then combo_visu_categorie_carpette.Text = "Visualizza carpette divise per categoria"
            If loading.vis_categorie_carpette.Text = 1 Then combo_visu_categorie_carpette.Text = "Non visualizza carpette divise per categoria"


            visuale_list.Items.Add("Visualizza icone grandi")
            visuale_list.Items.Add("Visualizza icone piccole")
            visuale_list.Items.Add("Visualizza icone a elenco")

            ' Uses the same 0/1/3 mapping as the ListView1.View choice above, so the combo shows
            ' the view actually applied.
            If loading.visualizza.Text = 0 Then
                visuale_list.Text = "Visualizza icone grandi"
            ElseIf loading.visualizza.Text = 1 Then
                visuale_list.Text = "Visualizza icone piccole"
            ElseIf loading.visualizza.Text = 3 Then
                visuale_list.Text = "Visualizza icone a elenco"
            Else : visuale_list.Text = "Visualizza icone grandi"
            End If


            'se non è popolato queste varibili alla prima installazione valorizzo io

            Try
                ' At most one title checkbox is set, for values 1 to 7. A value outside that range
                ' checks none. Only a value that cannot be compared reaches the Catch, which
                ' forces option 7 and stores it back.
                If loading.visulizzatitolodeidocumenti = 1 Then ck_titolo1.Checked = True
                If loading.visulizzatitolodeidocumenti = 2 Then ck_titolo2.Checked = True
                If loading.visulizzatitolodeidocumenti = 3 Then ck_titolo3.Checked = True
                If loading.visulizzatitolodeidocumenti = 4 Then ck_titolo4.Checked = True
                If loading.visulizzatitolodeidocumenti = 5 Then ck_titolo5.Checked = True
                If loading.visulizzatitolodeidocumenti = 6 Then ck_titolo6.Checked = True
                If loading.visulizzatitolodeidocumenti = 7 Then ck_titolo7.Checked = True
            Catch ex As Exception
                ck_titolo7.Checked = True
                loading.visulizzatitolodeidocumenti = 7
            End Try


            ' Only the exact string "si" counts as activated. Any other value, including empty,
            ' shows the activation bar and enables both activation buttons.
            If verificaattivazione = "si" Then
                bt_attiva1.Enabled = False
                bt_attiva1.Text = "Software Attivo"
                b_attiva.Visible = False
                barra_attivazione.Visible = False
            Else
                barra_attivazione.Visible = True
                bt_attiva1.Enabled = True
                b_attiva.Enabled = True
            End If


            Try
                ' The window is maximised only when the maximizzato key under Generale reads 0. A
                ' missing or non-numeric value throws here, and the empty Catch keeps the size
                ' computed earlier.
                If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "maximizzato").ToString) = "0" Then Me.WindowState = FormWindowState.Maximized
            Catch ex As Exception

            End Try


        Catch ex As Exception


            ' The stack trace is logged with all spaces removed and trimmed, and the same text is
            ' shown below, so the log and the dialog match.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            ' Disposing the default instance first makes the next access create a fresh
            ' gestione_errore, so no text from an earlier error remains in the dialog.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()


        Finally

            ' Everything from here runs after both success and failure, so the launch actions
            ' below happen even if the setup stopped part-way.
            attendere.Close()

            loading.Pausa(9000)

            ' A name longer than two characters opens the document insertion dialog with the file
            ' already filled in.
            If Len(loading.nomedelfiledaimportare) > 2 Then
                Try
                    '  controlla se è la prima volta che accede ai dialoghi di windows e inserisce quindi il file
                    If CInt(loading.leggi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "guida_invia_a_di_windows")) = 0 Then
                        ' Shown only while guida_invia_a_di_windows is 0. Writing 1 afterwards
                        ' means the hint appears only on the first such import. If the key cannot
                        ' be read, the hint is skipped but the insertion dialog still opens.
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Velocizza l'inserimento dei documenti."
                        msg_show.testo.Text = "Grazie per aver usato la nuova funzione d'inserimento per i documenti." & vbLf & vbLf & _
                        "Non ti resta che aggiungere un titolo al documento."
                        msg_show.icona = "esclamativo"
                        msg_show.ShowDialog()
                        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "guida_invia_a_di_windows", 1)
                    End If
                Catch ex As Exception

                End Try
                ' Disposing first gives a fresh insertion form, so FileName holds only this file.
                inseriscidocumenti.Dispose()
                inseriscidocumenti.FileName.Text = loading.nomedelfiledaimportare
                loading.Pausa(9000)
                inseriscidocumenti.ShowDialog()

            End If


            ' Needs the whole argument string to equal the switch. The reminder form is disposed
            ' first, so it opens empty.
            If loading.argomentostring = "-lanciainseriscipromemoria" Then inserisci_promemoria.Dispose() : inserisci_promemoria.ShowDialog()

            ' The view switch also needs a non-empty reminder id. Otherwise nothing opens.
            If loading.argomentostring = "-lanciavisualizzapromemoria" AndAlso Len(loading.idargomentostringpromemoria) > 0 Then
                visualizzaunevento.Dispose()
                visualizzaunevento.page = "lanciatodaevento"
                loading.Pausa(9000)
                visualizzaunevento.ShowDialog()
            End If


            'lancia direttamente una carpetta e se risulta un memo in formato html apre la pagina memo
            'attenzione il controllo è positivo se la stringa è posizionata al primo posto se viene utilizzata in seconda posizione non viene lanciata la funzione
            'stessa cosa per i memo

            If loading.argomentostring.IndexOf("-scorciatoia_documento") = 0 Then
                ' Only an argument that starts with this switch gets here.
                ' "-scorciatoia_documento|42" splits into the switch and "42", and 42 goes to
                ' appoggio_idcarpetta. An argument starting with "-scorciatoia_documento_memo"
                ' also passes this test, so the memo block below runs for it as well.
                Dim pper As New ArrayList(loading.argomentostring.Split("|"c))

                ' Only a positive id starts the shortcut. This conversion sits before the inner
                ' Try, so its failures are not shown by the MsgBox below.
                If CInt(pper.Item(1).ToString) > 0 Then
                    Try
                        ' The id is stored in the shared field before apri_scorciatoia is started,
                        ' so it is already set when that runs.
                        appoggio_idcarpetta = CInt(pper.Item(1).ToString)

                        apri_scorciatoia.Start()
                        loading.Pausa(900)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If

            'attenzione il controllo è positivo se la stringa è posizionata al primo posto se viene utilizzata in seconda posizione non viene lanciata la funzione
            'stessa cosa per i memo

            If loading.argomentostring.IndexOf("-scorciatoia_documento_memo") = 0 Then
                ' Same split and id handling as the document shortcut, for arguments starting with
                ' the memo switch.
                Dim pper As New ArrayList(loading.argomentostring.Split("|"c))

                If CInt(pper.Item(1).ToString) > 0 Then
                    Try
                        appoggio_idcarpetta = CInt(pper.Item(1).ToString)

                        apri_scorciatoia.Start()
                        loading.Pausa(900)
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End If


            ' apertura per file che non sono sul cloud ma nel pc
            If loading.argomentostring.IndexOf("-scorciatoia:") = 0 Then

                ' Local-file shortcuts start apri_scorciatoia without setting appoggio_idcarpetta.
                ' "-scorciatoia_documento" does not match this prefix because of the colon.
                apri_scorciatoia.Start()


            End If


            caricacercaper()


        End Try


        ' Set after the Try block, so the closing program path is filled in even when the setup
        ' failed.
        filechiusura = IO.Path.Combine(Application.StartupPath, "chiusura_programma.exe")


    End Sub

End Class
