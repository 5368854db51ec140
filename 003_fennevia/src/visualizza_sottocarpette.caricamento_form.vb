' Sets up the sub-folder viewer form when it loads: it sizes and themes the window, fills the icon
' list, works out which sub-folder to show, and mirrors the sort, date and search settings of the
' main form before loading the content. State flows both ways with the main form (`principale`).
' The IDs and category are read from its selected row and written back into its fields, so later
' code there sees this sub-folder. Documents are loaded with `caricadocumenti` before the cloud
' menus and counters are set up, and the search is applied last with `caricacercaper`. A wait
' window (`attendere`) stays open for the whole load and is closed on both the success and error
' paths.
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports System.Data.OleDb
Imports iTextSharp.text.pdf
Imports System.Drawing.Imaging
Imports System.Drawing.Bitmap
Imports System.Drawing

Partial Public Class visualizza_sottocarpette
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Keeps the form above other windows while it loads; `TopMost` is switched back off at the
    ''' end, once loading is done.
    ''' </summary>
    Private Sub visualizza_sottocarpette_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
        ' Only screens wider than 1600 pixels resize the form. For 1920×1080 the size becomes
        ' 1920/1.6 = 1200 by 1080/1.3 ≈ 830.8, which VB rounds to 831 when converting to Integer.
        ' The form is also shifted 120 pixels left.
        If Val(My.Computer.Screen.Bounds.Width) > 1600 Then
            Me.Size = New Size(Val(My.Computer.Screen.Bounds.Width) / 1.6, Val(My.Computer.Screen.Bounds.Height) / 1.3)
            Me.Left = Me.Left - 120
        End If

        Me.Icon = principale.Icon

        attendere.Show()
        loading.Pausa(0)

        ' The bars use the theme colour lightened by 35 on each channel. `Color.FromArgb` throws
        ' if a channel exceeds 255, so each theme component must be at most 220 here. This runs
        ' outside the Try, so a failure here leaves `Load`.
        barrasopra1.StateCommon.Color1 = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        barrasopra1.StateCommon.Color2 = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        PanelEx3.Style.BackColor1.Color = Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        PanelEx3.Style.BackColor2.Color = Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        barra_superiore.StateCommon.Color1 = Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        barra_superiore.StateCommon.Color2 = Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        barra_superiore.StateCommon.Color2 = Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        loading.Pausa(4000)

        ' `SmallImageList` gets 20×20, but both views of `ListView1` are assigned the 48×48 list
        ' below, so every view draws the 48-pixel images.
        LargeImageList.ImageSize = New Size(48, 48)
        SmallImageList.ImageSize = New Size(20, 20)

        ' 32-bit depth keeps the alpha channel of the PNG icons, so transparent edges are not
        ' drawn on a solid background.
        LargeImageList.ColorDepth = ColorDepth.Depth32Bit

        ' The Integer passed first is converted to the image's String key. An image's numeric
        ' index is its position in insertion order, counted from zero.
        LargeImageList.Images.Add(0, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\categorie.png"))
        LargeImageList.Images.Add(1, ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum.png"))
        LargeImageList.Images.Add(2, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum1.png"))
        LargeImageList.Images.Add(3, ImmagineDaFile(Application.StartupPath & "\icon\pdf1.png"))
        LargeImageList.Images.Add(4, ImmagineDaFile(Application.StartupPath & "\icon\pdf2.png"))
        LargeImageList.Images.Add(5, ImmagineDaFile(Application.StartupPath & "\icon\pdflock.png"))
        LargeImageList.Images.Add(6, ImmagineDaFile(Application.StartupPath & "\icon\carpette\indietro.png"))
        LargeImageList.Images.Add(7, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_sottocarpetta.png"))
        LargeImageList.Images.Add(8, ImmagineDaFile(Application.StartupPath & "\icon\mergepdf.png"))
        LargeImageList.Images.Add(9, ImmagineDaFile(Application.StartupPath & "\icon\icona_menu.png"))
        LargeImageList.Images.Add(10, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum2.png"))
        LargeImageList.Images.Add(11, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum3.png"))
        LargeImageList.Images.Add(12, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum4.png"))
        LargeImageList.Images.Add(13, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum5.png"))
        LargeImageList.Images.Add(14, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum6.png"))
        LargeImageList.Images.Add(15, ImmagineDaFile(Application.StartupPath & "\icon\evento.png"))
        LargeImageList.Images.Add(16, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\attiva_evento.png"))
        LargeImageList.Images.Add(17, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum7.png"))
        LargeImageList.Images.Add(18, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum8.png"))
        LargeImageList.Images.Add(19, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum9.png"))
        LargeImageList.Images.Add(20, ImmagineDaFile(Application.StartupPath & "\icon\carpette\icon_note.png"))
        LargeImageList.Images.Add(21, ImmagineDaFile(Application.StartupPath & "\icon\memo.png"))
        LargeImageList.Images.Add(22, ImmagineDaFile(Application.StartupPath & "\icon\add_memo.png"))
        LargeImageList.Images.Add(23, ImmagineDaFile(Application.StartupPath & "\icon\memo1.png"))
        LargeImageList.Images.Add(24, ImmagineDaFile(Application.StartupPath & "\icon\add_promemoria.png"))
        LargeImageList.Images.Add(25, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_documento.png"))
        LargeImageList.Images.Add(26, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum1a.png"))
        LargeImageList.Images.Add(27, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum2a.png"))
        LargeImageList.Images.Add(28, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum3a.png"))
        LargeImageList.Images.Add(29, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum4a.png"))
        LargeImageList.Images.Add(30, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum5a.png"))
        LargeImageList.Images.Add(31, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum6a.png"))
        LargeImageList.Images.Add(32, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum7a.png"))
        LargeImageList.Images.Add(33, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum8a.png"))
        LargeImageList.Images.Add(34, ImmagineDaFile(Application.StartupPath & "\icon\fascicoli\docum9a.png"))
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
        LargeImageList.Images.Add(45, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\xls.png"))
        LargeImageList.Images.Add(46, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\doc.png"))
        LargeImageList.Images.Add(46, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\ppt.png"))
        LargeImageList.Images.Add(48, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\zip.png"))
        LargeImageList.Images.Add(49, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\rar.png"))

        ' Both the small and large image lists point to the same 48×48 collection, so switching
        ' views of `ListView1` does not change which icon set is used.
        ListView1.SmallImageList = LargeImageList

        ListView1.LargeImageList = LargeImageList


        ' Zero means no sub-folder was chosen before the form opened. In that case the ID,
        ' category and name come from the row selected in the main list: sub-item 1, sub-item 3
        ' and column 0. A row must be selected then, or `SelectedItems(0)` throws.
        If id_sottocarpetta = 0 Then
            'ID TRAMITE CLICK SULLA LISTA

            id_sottocarpetta = principale.ListView1.SelectedItems(0).SubItems(1).Text
            appoggio_categoria = principale.ListView1.SelectedItems(0).SubItems(3).Text
            nomesottocarpette = principale.ListView1.SelectedItems(0).SubItems(0).Text


        End If
        principale.attiva_admin()

        ' The three sort keys and two directions are added before copying the main form's text.
        ' That way the copied value matches one of the items just added.
        ordinamento.Items.Add("Nome del documento")
        ordinamento.Items.Add("Data di creazione")
        ordinamento.Items.Add("Data di scadenza")
        ordinamento.Text = principale.ordinamento.Text
        ordinamento1.Items.Add("Crescente")
        ordinamento1.Items.Add("Decrescente")
        ordinamento1.Text = principale.ordinamento1.Text
        ' Taking the Date part drops the time of day, independent of the current culture.
        ordina_data_da.Value = principale.ordina_data_da.Value.Date
        ordina_data_a.Value = principale.ordina_data_a.Value.Date
        ' Documents are loaded only after the sort choice and date range hold the main form's
        ' values.
        caricadocumenti()
        Try

            ' Each cloud share menu pair is enabled only when its local sync folder exists. This
            ' keeps copy or share commands from targeting a missing directory.
            If Not Directory.Exists(loading.percorsodropbox.Text) Then
                condividiconDropBoxToolStripMenuItem.Enabled = False
                condividisuDropBoxToolStripMenuItem.Enabled = False
            Else
                condividiconDropBoxToolStripMenuItem.Enabled = True
                condividisuDropBoxToolStripMenuItem.Enabled = True
            End If
            If Not Directory.Exists(loading.percorso_onedrive.Text) Then
                OneDriveToolStripMenuItem.Enabled = False
                condividisuonedriveToolStripMenuItem.Enabled = False
            Else
                OneDriveToolStripMenuItem.Enabled = True
                condividisuonedriveToolStripMenuItem.Enabled = True
            End If
            If Not Directory.Exists(loading.percorso_googledrive.Text) Then
                GoogleDriveToolStripMenuItem.Enabled = False
                GoogleDriveToolStripMenuItem1.Enabled = False
            Else
                GoogleDriveToolStripMenuItem.Enabled = True
                GoogleDriveToolStripMenuItem1.Enabled = True
            End If
            ' The custom cloud path is also disabled when empty; `Or` evaluates both tests, and an
            ' empty path fails the existence check anyway.
            If Not Directory.Exists(loading.percorso_personalizzato.Text) Or loading.percorso_personalizzato.Text = "" Then
                CloudPersonalizzatoToolStripMenuItem.Enabled = False
                condividisupersonalizzatoToolStripMenuItem.Enabled = False
            Else
                CloudPersonalizzatoToolStripMenuItem.Enabled = True
                condividisupersonalizzatoToolStripMenuItem.Enabled = True
            End If

            ' These values are pushed back into the main form so that actions started from there
            ' use this sub-folder as the associated parent.
            principale.appoggiocategoria = appoggio_categoria
            principale.flag_aggiungicarpetta_idassociato = id_sottocarpetta
            ' For example, category "Contratti", folder ID 5, name "2023" and ID 12 give
            ' "Contratti ( ID : 5 ) / 2023 ( ID : 12 )".
            txt_titolo.Text = appoggio_categoria & " ( ID : " & principale.appoggio_idcarpetta & " ) / " & nomesottocarpette & " ( ID : " & principale.flag_aggiungicarpetta_idassociato & " )"


            ' Errors from the counter are swallowed here so the theming that follows still runs
            ' and the outer handler is not triggered.
            Try
                loading.Pausa(0)
                contatore()
            Catch ex As Exception

            End Try

            ' The search box and filter box share one scheme: the background is the base theme
            ' colour, the watermark is +35 lighter and the text and underline are +65 lighter. So
            ' every theme component must be at most 190.
            sopra.Height = 32
            sopra.BackColor = Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
            text_cerca.WatermarkColor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
            text_cerca.BackColor = Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
            text_cerca.ForeColor = Drawing.Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)

            ' The underline separators take the width of the box they sit under, so they line up
            ' whatever size the designer gave the box.
            separator_cerca_text.Width = text_cerca.Width


            separator_cerca_text.LineColor = Drawing.Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)

            BunifuTextBox1.WatermarkColor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
            BunifuTextBox1.BackColor = Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
            BunifuTextBox1.ForeColor = Drawing.Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)

            separator_filtro.Width = BunifuTextBox1.Width

            separator_filtro.LineColor = Drawing.Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)

            ordinamento.IndicatorColor = Drawing.Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
            ordinamento.BackgroundColor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
            ordinamento.BorderColor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

            ' Item borders use the unlightened theme colour, so they blend with the form
            ' background while the highlight uses the +35 shade.
            ordinamento.ItemBorderColor = Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
            ordinamento.ItemHighLightColor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

            ordinamento.ItemHighLightForeColor = Drawing.Color.White
            ordinamento.ForeColor = Drawing.Color.White


            ordinamento1.IndicatorColor = Drawing.Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
            ordinamento1.BackgroundColor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
            ordinamento1.BorderColor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

            ordinamento1.ItemHighLightColor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

            ordinamento1.ItemHighLightForeColor = Drawing.Color.White
            ordinamento1.ForeColor = Drawing.Color.White


        Catch ex As Exception
            ' The error is written to the log between two star lines. The stack trace has all
            ' spaces stripped, both in the log and in the dialog.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            ' The wait window is closed before the modal error dialog, so it does not stay open
            ' behind it.
            attendere.Close()
            ' Disposing the default-instance form makes the next access to `gestione_errore`
            ' create a fresh instance. The dialog therefore opens with clean fields before its
            ' text is filled in.
            gestione_errore.Dispose()

            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        End Try
        ' The main form's search text is copied only after the documents are loaded.
        ' `caricacercaper` then runs with that text in place.
        text_cerca.Text = principale.text_cerca.Text
        caricacercaper()

        attendere.Close()

        ' Loading is finished, so the form stops forcing itself above other windows and behaves
        ' normally from here on.
        Me.TopMost = False

    End Sub

End Class
