' Sets up the document search form when it loads and fills its category combo box from the
' database. The Load handler keeps the form on top and shows a wait window while it loads a keyed
' image list, tints a few controls from the shared colour values in loading and fills the sort
' combos. It then calls caricacarpette and adds extra file-type icons found on disk, and may open
' the search guide. caricacarpette clears the combo, reads the categorie table in name order and
' preselects the category held in principale.appoggiocategoria, or "Tutte" when that is empty.
Imports System.IO
Imports DevComponents.DotNetBar
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Threading

Partial Public Class cercadoc
    Inherits System.Windows.Forms.Form

#Region "Caricamento"

    ''' <summary>
    ''' The wait window opened here is closed near the end of this handler, and caricacarpette also
    ''' closes it on its error paths.
    ''' </summary>
    Private Sub cercadoc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Keeps the form in front while the wait window is up; it is set back to False once the
        ' combos are filled.
        TopMost = True

        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        DoubleBuffered = True
        Icon = principale.Icon
        attendere.Show()
        loading.Pausa(0)
        attiva_sottofascicoli.Value = True
        ListView1.View = View.LargeIcon

        ' Set before any image is added: changing ColorDepth on an ImageList that already holds
        ' images clears them, and 32-bit depth keeps the PNG transparency.
        mImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit

        '0
        mImageList.Images.Add("0", ImmagineDaFile(Application.StartupPath & "\icon\carpette\categorie.png"))

        '1
        mImageList.Images.Add("1", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum.png"))

        '2
        mImageList.Images.Add("2", ImmagineDaFile(Application.StartupPath & "\icon\carpette\docum1.png"))

        '3
        mImageList.Images.Add("3", ImmagineDaFile(Application.StartupPath & "\icon\pdf1.png"))

        '4
        mImageList.Images.Add("4", ImmagineDaFile(Application.StartupPath & "\icon\pdf2.png"))

        '5
        mImageList.Images.Add("5", ImmagineDaFile(Application.StartupPath & "\icon\pdflock.png"))

        '6
        mImageList.Images.Add("6", ImmagineDaFile(Application.StartupPath & "\icon\evento.png"))

        '7
        mImageList.Images.Add("7", ImmagineDaFile(Application.StartupPath & "\icon\memo.png"))

        '8
        mImageList.Images.Add("8", ImmagineDaFile(Application.StartupPath & "\icon\memo1.png"))

        '9
        mImageList.Images.Add("9", ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\xls.png"))

        '10
        mImageList.Images.Add(10, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum2.png"))

        '11
        mImageList.Images.Add(11, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum3.png"))

        '12
        mImageList.Images.Add(12, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum4.png"))

        '13
        mImageList.Images.Add(13, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum5.png"))

        '14
        mImageList.Images.Add(14, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum6.png"))

        '15
        mImageList.Images.Add(15, ImmagineDaFile(Application.StartupPath & "\icon\evento.png"))

        '16
        mImageList.Images.Add(16, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\attiva_evento.png"))


        '17 sottofascicoli
        mImageList.Images.Add(17, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum7.png"))

        '18 sottofascicoli
        mImageList.Images.Add(18, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum8.png"))

        '19 sottofascicoli
        mImageList.Images.Add(19, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum9.png"))

        '20
        mImageList.Images.Add(20, ImmagineDaFile(Application.StartupPath & "\icon\carpette\icon_note.png"))

        '21
        mImageList.Images.Add(21, ImmagineDaFile(Application.StartupPath & "\icon\memo.png"))

        '22
        mImageList.Images.Add(22, ImmagineDaFile(Application.StartupPath & "\icon\add_memo.png"))

        '23
        mImageList.Images.Add(23, ImmagineDaFile(Application.StartupPath & "\icon\memo1.png"))

        '24
        mImageList.Images.Add(24, ImmagineDaFile(Application.StartupPath & "\icon\add_promemoria.png"))

        '25
        mImageList.Images.Add(25, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_documento.png"))

        '26 sottofascicoli
        mImageList.Images.Add(26, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum1a.png"))

        '27 sottofascicoli
        mImageList.Images.Add(27, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum2a.png"))

        '28 sottofascicoli
        mImageList.Images.Add(28, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum3a.png"))

        '29 sottofascicoli
        mImageList.Images.Add(29, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum4a.png"))

        '30 sottofascicoli
        mImageList.Images.Add(30, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum5a.png"))

        '31 sottofascicoli
        mImageList.Images.Add(31, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum6a.png"))

        '32 sottofascicoli
        mImageList.Images.Add(32, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum7a.png"))


        '33 sottofascicoli
        mImageList.Images.Add(33, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum8a.png"))


        '34 sottofascicoli
        mImageList.Images.Add(34, ImmagineDaFile(Application.StartupPath & "\icon\sottofascicoli\docum9a.png"))

        ' Keys from 10 upward are passed as integers, which are converted to the string keys "10",
        ' "11" and so on. Each image is added in key order, so index and key agree from 0 to 49,
        ' and both forms of lookup reach the same image.
        mImageList.Images.Add(35, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_memo.png"))

        mImageList.Images.Add(36, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_fascicolo.png"))

        mImageList.Images.Add(37, ImmagineDaFile(Application.StartupPath & "\icon\carpette\archivia_email.png"))

        mImageList.Images.Add(38, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_email_entrata.png"))
        mImageList.Images.Add(39, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\add_email_uscita.png"))
        mImageList.Images.Add(40, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\email_inviate.png"))
        mImageList.Images.Add(41, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\email_rubrica.png"))
        mImageList.Images.Add(42, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\icon_email_entrata.png"))
        mImageList.Images.Add(43, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\icon_email_uscita.png"))
        mImageList.Images.Add(44, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\anno_archivio_email.png"))
        mImageList.Images.Add(45, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\xls.png"))
        mImageList.Images.Add(46, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\doc.png"))
        mImageList.Images.Add(47, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\ppt.png"))
        mImageList.Images.Add(48, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\zip.png"))
        mImageList.Images.Add(49, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\rar.png"))


        ' Each base colour component gets 35 added before Color.FromArgb, so every component must
        ' be 220 or less: 200 becomes 235, while 230 would give 265 and FromArgb would throw.
        bt_cerca.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_ferma_ricerca.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Panel3.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)


        ' Adding ListView1 to the form's own Controls collection moves it out of any container
        ' that held it before.
        Me.Controls.Add(ListView1)

        caricacercaper()

        ' The captions are added in this order and the first one is shown as the starting choice;
        ' "Crescente" is likewise the starting direction.
        ordinaper.Items.Add("Nome documento")
        ordinaper.Items.Add("Numero Protocollo")
        ordinaper.Items.Add("Data inserimento")
        ordinaper.Items.Add("Data scadenza")
        ordinaper.Text = "Nome documento"

        ordinedivisualizzazione.Items.Add("Crescente")
        ordinedivisualizzazione.Items.Add("Decrescente")
        ordinedivisualizzazione.Text = "Crescente"

        caricacarpette()
        ' Starts from the text already typed in the main window's search box.
        textcerca.Text = principale.text_cerca.Text
        tot_file_esaminati.Visible = False
        testo_ricerca_tooltip.Visible = False

        TopMost = False


        Try

            Dim icon As Object

            ' Any exception in this block is swallowed, and the files not yet handled are then
            ' skipped. The key is the lower-cased extension of the name left after removing
            ' ".png", leading dot included.
            Dim images As String() = Directory.GetFiles(Application.StartupPath + "\icon\icons")
            For Each fileName As String In images
                icon = Path.GetExtension(fileName.Replace(".png", "").ToLower)

                ' Trace: "...\icons\.pdf.png" becomes "...\icons\.pdf", which gives the key
                ' ".pdf", and the image loaded is "...\icons\pdf.png". A plain "pdf.png" leaves no
                ' extension, so the key is empty and the check looks for "...\icons\.png".
                If File.Exists(Application.StartupPath + "\icon\icons\" + Path.GetExtension(fileName.Replace(".png", "").ToLower).ToLower.Replace(".", "") + ".png") Then

                    ' A key already present, from this loop or from the fixed list above, keeps
                    ' its first image.
                    If Not mImageList.Images.ContainsKey(icon) Then
                        mImageList.Images.Add(icon, ImmagineDaFile(Application.StartupPath + "\icon\icons\" + Path.GetExtension(fileName.Replace(".png", "").ToLower).ToLower.Replace(".", "") + ".png"))
                    End If

                End If

            Next
        Catch ex As Exception
        End Try


        ' The guide opens only when the "guida_ricerca" value in the "generale" section converts
        ' to 0; the value must be convertible by CInt.
        If CInt(loading.leggi_ini(principale.patch_avvioapplicazione & "\impostazioni.ini", "generale", "guida_ricerca")) = 0 Then

            Guida_ricerca.Show()

        End If

        ' The wait window closes only after the database and disk loading above has finished.
        attendere.Close()
        Timer1.Start()

        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title in its parent: with a parent 400 wide and a title 120
        ' wide, Left = 200 - 60 = 140.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
        titolo_form.Top = titolo_form.Parent.Height \ 2 - titolo_form.Height \ 2
        titolo_form.ForeColor = Color.White
        bt_ferma_ricerca.Visible = False
        Panel3.Visible = False
        textcerca.Focus()
    End Sub

    ''' <summary>
    ''' Public, so it can be called again to rebuild the list: the combo is cleared first, so a
    ''' repeated call gives no duplicate entries.
    ''' </summary>
    Public Sub caricacarpette()
        combo_carpette.Items.Clear()
        ' "Tutte" is always item 0, so index 0 means no category filter and the categories follow
        ' from index 1.
        combo_carpette.Items.Add("Tutte")
        Try
            Dim connection As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            Dim sql As String
            Try

                connection.ConnectionString = loading.stringa_connect_db
                connection.Open()
            Catch ex As Exception
                ' If opening fails, the error is logged and shown, and execution still goes on to
                ' the query, whose own failure then reaches the outer handler.
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                attendere.Close()
                MessageBox.Show("Errore : " & ex.Message)
            End Try

            sql = "Select * From categorie ORDER BY categorie Asc"
            Try
                ' Each row becomes an ExtendComboBox item that pairs the row's id with its
                ' category name, in ascending name order as set by the ORDER BY.
                rs.Open(sql, connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                Do While Not rs.EOF
                    combo_carpette.Items.Add(New inseriscidocumenti.ExtendComboBox(rs.Fields("id").Value, rs.Fields("categorie").Value))
                    rs.MoveNext()
                Loop
            Finally
                ' Closes the recordset and connection whether the read loop succeeded or threw,
                ' and only if they are actually open.
                If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
                If connection.State <> ADODB.ObjectStateEnum.adStateClosed Then connection.Close()
            End Try
            Try
                ' A non-empty value selects the category by its displayed text; an empty one
                ' selects "Tutte". If the assignment throws, only the wait window is closed.
                If principale.appoggiocategoria = "" Then
                    combo_carpette.SelectedIndex = 0
                Else
                    combo_carpette.Text = principale.appoggiocategoria
                End If

            Catch ex As Exception
                attendere.Close()
            End Try

        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            ' Disposing the default instance first means the next reference to gestione_errore
            ' creates a new form, so the message and trace are set on a fresh dialog. Spaces are
            ' removed from the trace both here and in the log.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        End Try

    End Sub

#End Region


End Class
