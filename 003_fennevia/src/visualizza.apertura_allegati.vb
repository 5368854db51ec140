Imports ADODB
Imports System.Web.Mail
Imports ComponentFactory.Krypton.Toolkit
Imports Bunifu
Imports System.IO
Imports System.Drawing.Imaging
Imports Bunifu.Framework.UI
Imports Bunifu.Framework.Lib
Imports System.Math
Imports Saraff.Twain
Imports System.Xml.XPath

Partial Public Class visualizza
    Inherits Form

    Private Sub visualizza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
        appoggio_categoria = principale.appoggiocategoria
        Me.Icon = principale.Icon
        Me.lista_documenti.Items.Clear()

        lista_documenti.SmallImageList = principale.mImageList
        lista_documenti.LargeImageList = principale.mImageList

        lista_allegati.SmallImageList = principale.mImageList
        lista_allegati.LargeImageList = principale.mImageList

        SidePanel_button.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        Panel1.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        DateTimePicker_Inserimento.CalendarTodayDate = DateTime.Now
        DateTimePicker_Inserimento.Format = DateTimePickerFormat.Custom
        DateTimePicker_Inserimento.CustomFormat = "dd/MM/yyyy HH:mm"

        datascadenza.CalendarTodayDate = DateTime.Now
        datascadenza.Format = DateTimePickerFormat.Custom
        datascadenza.CustomFormat = "dd/MM/yyyy HH:mm"

        data.CalendarTodayDate = DateTime.Now
        data.Format = DateTimePickerFormat.Custom
        data.CustomFormat = "dd/MM/yyyy HH:mm"

        loading.Pausa(0)


        Me.AxWindowsMediaPlayer1.Visible = False
        Me.combo_carpette.Enabled = False
        Me.combo_sottocarpetta.Enabled = False
        Me.combo_fascicoli.Enabled = False
        Me.bt_salva_chiudi.Visible = False


        ' 0 To 30 gives 31 entries.
        For mese As Integer = 0 To 30
            giorni.Items.Add(mese)
        Next
        caricacat()
        Try

            attendere.Show()

            loading.Pausa(4000)

            allarme.Items.Clear()
            allarme.Items.Add("Attiva")
            allarme.Items.Add("Non attiva")

            ' The page value names the screen this form was opened from, and each case reads the
            ' file name from that screen's current selection. With no row selected,
            ' SelectedItems(0) throws and the Catch below shows the error dialog.
            Select Case page
                Case "principale."
                    url = loading.percorsodoc.Text & "\" & principale.ListView1.SelectedItems(0).SubItems(1).Text
                    principale.nomeallegatomail = principale.ListView1.SelectedItems(0).SubItems(1).Text
                Case "cercadoc"
                    url = loading.percorsodoc.Text & "\" & cercadoc.ListView1.SelectedItems(0).SubItems(1).Text
                    principale.nomeallegatomail = cercadoc.ListView1.SelectedItems(0).SubItems(1).Text
                Case "piupagine"
                    url = loading.percorsodoc.Text & "\" & visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(1).Text
                    principale.nomeallegatomail = visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(1).Text
                Case "recent"
                    url = loading.percorsodoc.Text & "\" & principale.documentorecente
                    principale.nomeallegatomail = principale.documentorecente
                Case "organigramma"
                    url = organigramma.percorsofile
                    principale.nomeallegatomail = organigramma.percorsofile
                Case "lista_preferiti"
                    ' Favourites, print list and missing-documents rows keep the file name in
                    ' column 7 and the fascicolo/sottofascicolo ids in columns 4 and 5. The other
                    ' list screens keep the file name in column 1.
                    url = loading.percorsodoc.Text & "\" & lista_preferiti.ListView1.SelectedItems(0).SubItems(7).Text
                    principale.nomeallegatomail = lista_preferiti.ListView1.SelectedItems(0).SubItems(7).Text
                    idappoggiofascicoli = lista_preferiti.ListView1.SelectedItems(0).SubItems(4).Text
                    idappoggiosottofascicoli = lista_preferiti.ListView1.SelectedItems(0).SubItems(5).Text

                Case "organigrammaAllegato"
                    Dim conn As Connection = New ConnectionClass()
                    Dim rs As Recordset = New RecordsetClass()
                    conn.ConnectionString = loading.stringa_connect_db
                    conn.Open()
                    Try
                    ' CLng makes sure only a number is concatenated into the query; a non-numeric
                    ' id throws before the query runs.
                    rs.Open("Select * From doc where id =" & CLng(organigramma.idfile), conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    ' Here nomeallegatomail gets the full path, while most other cases store only
                    ' the file name.
                    principale.nomeallegatomail = loading.percorsodoc.Text & "\" & rs.Fields("documento").Value
                    url = loading.percorsodoc.Text & "\" & rs.Fields("documento").Value

                    Finally
                        If (rs.State And ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
                        conn.Close()
                    End Try

                Case "fascicoli"
                    url = loading.percorsodoc.Text & "\" & visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(1).Text
                    principale.nomeallegatomail = visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(1).Text
                    idappoggiofascicoli = principale.flag_aggiungifascicolo_idassociato
                Case "sottofascicoli"
                    url = loading.percorsodoc.Text & "\" & visualizza_sottofascicoli.ListView1.SelectedItems(0).SubItems(1).Text
                    principale.nomeallegatomail = visualizza_sottofascicoli.ListView1.SelectedItems(0).SubItems(1).Text
                    idappoggiofascicoli = principale.flag_aggiungifascicolo_idassociato
                    idappoggiosottofascicoli = principale.flag_aggiungisottofascicolo_idassociato
                Case "stampalista"
                    url = loading.percorsodoc.Text & "\" & stampalista.ListView1.SelectedItems(0).SubItems(7).Text
                    principale.nomeallegatomail = stampalista.ListView1.SelectedItems(0).SubItems(7).Text
                    idappoggiofascicoli = stampalista.ListView1.SelectedItems(0).SubItems(4).Text
                    idappoggiosottofascicoli = stampalista.ListView1.SelectedItems(0).SubItems(5).Text
                Case "verifica_mancanza_documenti"
                    url = loading.percorsodoc.Text & "\" & verifica_mancanza_documenti.listview1.SelectedItems(0).SubItems(7).Text
                    principale.nomeallegatomail = verifica_mancanza_documenti.listview1.SelectedItems(0).SubItems(7).Text
                    idappoggiofascicoli = verifica_mancanza_documenti.listview1.SelectedItems(0).SubItems(4).Text
                    idappoggiosottofascicoli = verifica_mancanza_documenti.listview1.SelectedItems(0).SubItems(5).Text
                Case "verifica_mancanza_documenti"
                    url = loading.percorsodoc.Text & "\" & verifica_mancanza_documenti.listview1.SelectedItems(0).SubItems(7).Text
                    principale.nomeallegatomail = verifica_mancanza_documenti.listview1.SelectedItems(0).SubItems(7).Text
                    idappoggiofascicoli = verifica_mancanza_documenti.listview1.SelectedItems(0).SubItems(4).Text
                    idappoggiosottofascicoli = verifica_mancanza_documenti.listview1.SelectedItems(0).SubItems(5).Text
                Case "legame_email"
                    ' Column 7 holds pipe-separated values and element 1 is the file name. A value
                    ' without a "|" throws IndexOutOfRange, which the Catch handles.
                    Dim appoggiostring() As String = aggiungi_email_entrata_outlook.listview1.SelectedItems(0).SubItems(7).Text.Split("|")
                    url = loading.percorsodoc.Text & "\" & appoggiostring(1).ToString
                    principale.nomeallegatomail = appoggiostring(1).ToString
                Case "scorciatoia_documento"

                    Dim conn As Connection = New ConnectionClass()
                    Dim rs As Recordset = New RecordsetClass()
                    conn.ConnectionString = loading.stringa_connect_db
                    conn.Open()
                    Try
                    ' CInt limits the id to the Int32 range, unlike the CLng used by the other
                    ' cases.
                    rs.Open("Select * From doc where id =" & CInt(principale.appoggio_idcarpetta), conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    idappoggio = rs.Fields("id").Value
                    ' A NULL column gives "" from ToString, and the implicit Integer conversion
                    ' then throws.
                    Dim idcarpetta As Integer = rs.Fields("id_carpetta").Value.ToString
                    idassociato = rs.Fields("id_associato").Value.ToString
                    idappoggiofascicoli = rs.Fields("id_fascicolo").Value.ToString
                    idappoggiosottofascicoli = rs.Fields("id_sottofascicolo").Value.ToString
                    url = loading.percorsodoc.Text & "\" & rs.Fields("documento").Value
                    principale.nomeallegatomail = rs.Fields("documento").Value

                    Finally
                        If (rs.State And ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
                        conn.Close()
                    End Try

                Case "lista_promemoria"

                    Dim conn As Connection = New ConnectionClass()
                    Dim rs As Recordset = New RecordsetClass()
                    conn.ConnectionString = loading.stringa_connect_db
                    conn.Open()
                    Try
                    rs.Open("Select * From doc where id =" & CLng(lista_promemoria.idrichiedente), conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    idappoggio = rs.Fields("id").Value
                    Dim idcarpetta As Integer = rs.Fields("id_carpetta").Value.ToString
                    idassociato = rs.Fields("id_associato").Value.ToString
                    idappoggiofascicoli = rs.Fields("id_fascicolo").Value.ToString
                    idappoggiosottofascicoli = rs.Fields("id_sottofascicolo").Value.ToString
                    url = loading.percorsodoc.Text & "\" & rs.Fields("documento").Value
                    principale.nomeallegatomail = rs.Fields("documento").Value

                    Finally
                        If (rs.State And ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
                        conn.Close()
                    End Try
                Case "cronologia"

                    Dim conn As Connection = New ConnectionClass()
                    Dim rs As Recordset = New RecordsetClass()
                    conn.ConnectionString = loading.stringa_connect_db
                    conn.Open()
                    Try
                    ' Only the first matching history row is read. If there are no rows, reading
                    ' Fields at EOF throws.
                    rs.Open("Select * From doc_logmodifiche where id_doc =" & CLng(idcronologia), conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    idappoggio = rs.Fields("id").Value
                    Dim idcarpetta As Integer = rs.Fields("id_carpetta").Value.ToString
                    idassociato = rs.Fields("id_associato").Value.ToString
                    idappoggiofascicoli = rs.Fields("id_fascicolo").Value.ToString
                    idappoggiosottofascicoli = rs.Fields("id_sottofascicolo").Value.ToString
                    ' A deleted history entry skips the file-existence check and shows a reminder
                    ' instead.
                    If rs.Fields("elemento_eliminato").Value = True Then
                        controlloeliminato = "si"
                    End If
                    url = loading.percorsodoc.Text & "\" & rs.Fields("documento").Value
                    principale.nomeallegatomail = rs.Fields("documento").Value

                    Finally
                        If (rs.State And ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
                        conn.Close()
                    End Try
                    ' History entries are shown with the data panel disabled.
                    PanelEx1.Enabled = False
                Case "insert"
                    url = loading.percorsodoc.Text & "\" & inseriscidocumenti.lista_documenti_da_salvare.SelectedItems(0).SubItems(1).Text
                    principale.nomeallegatomail = inseriscidocumenti.lista_documenti_da_salvare.SelectedItems(0).SubItems(1).Text
                    edit.Enabled = False
                    invia_mail.Enabled = False


            End Select
            ' For a deleted document the file is not looked for. On the
            ' verifica_mancanza_documenti page a missing file raises no warning.
            If controlloeliminato <> "si" Then
                If Not File.Exists(url) And Not page = "verifica_mancanza_documenti" Then

                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & url & "Il documento non esiste o è stato spostato", True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    errorerilevatosuldocumento = 1
                    ' Disposing the default instance first means the next access creates a fresh
                    ' msg_show, so no text or state is left from an earlier message.
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore nel percorso."
                    msg_show.testo.Text = "Ho appena effettuato una verifica del file da te selezionato e non è presente nella cartella dei documenti, si consiglia di ricaricare il documento."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()

                End If
            Else
                MsgBox("Ricordo che il documento e' stato eliminato.")
            End If

            ' The document load starts even after a missing-file warning has been shown.
            carica_documento.Start()
            aggiornabarrasopra()
            Me.TopMost = False
            Me.fileallegato1.Enabled = False
            Me.agg_file_scanner.Enabled = False
            Me.SidePanel_button.Height = Me.exprort.Height
            Me.SidePanel_button.Left = Me.exprort.Left - 8
            attendere.Close()
            nav_dati_doc.Checked = True


        Catch ex As Exception

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            attendere.Close()
            ' Same as msg_show: disposing gives a fresh default instance before the error text is
            ' filled in.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Matrix33 scales each pixel's alpha. For example 0.5 halves it, 1 leaves the image unchanged
    ''' and 0 makes it fully transparent. The source image is left as is and the caller owns the
    ''' returned bitmap.
    ''' </summary>
    Public Shared Function ChangeOpacity(ByVal img As Image, ByVal opacityvalue As Single) As Bitmap
        Dim bmp As New Bitmap(img.Width, img.Height) ' Determining Width and Height of Source Image
        Dim gr As Graphics = Graphics.FromImage(bmp)
        Dim colormatrix As New ColorMatrix()
        colormatrix.Matrix33 = opacityvalue
        Dim imgAttribute As New ImageAttributes()
        imgAttribute.SetColorMatrix(colormatrix, ColorMatrixFlag.[Default], ColorAdjustType.Bitmap)
        gr.DrawImage(img, New Rectangle(0, 0, bmp.Width, bmp.Height), 0, 0, img.Width, img.Height, GraphicsUnit.Pixel, imgAttribute)
        gr.Dispose()
        Return bmp
    End Function
    Public Sub caricaallegati(ByVal id As Integer)
        Dim cont As Integer = 0
        Dim conn As Connection = New ConnectionClass()
        Dim rs As Recordset = New RecordsetClass()
        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()
        Dim selectallegati As String
        ' In history mode the id parameter is not used. Attachments are looked up in the log table
        ' by idappoggio, the id of the history row.
        If page = "cronologia" Then

            selectallegati = "Select * From allegati_logmodifiche where id_doc=" & CLng(idappoggio)
        Else
            selectallegati = "Select * From allegati where id_documento =" & id
        End If
        rs.Open(selectallegati, conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
        Dim item As ListViewItem

        combo_sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        Do Until rs.EOF
            Dim estensione As String = System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs.Fields("percorso_allegato").Value.ToString).ToLower
            If Not principale.mImageList.Images.ContainsKey(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs.Fields("percorso_allegato").Value.ToString)) Then
                ' The icon file is named after the extension without its dot, so ".PDF" looks for
                ' "icon\icons\pdf.png". Extensions without an icon get estensionenonpresente.png.
                If System.IO.File.Exists(Application.StartupPath & "\icon\icons\" & System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs.Fields("percorso_allegato").Value.ToString).ToLower.Replace(".", "") & ".png") Then

                    ' The key is the lowercased extension, the same key the list item uses below,
                    ' so each extension is added to the shared image list once.
                    If Not principale.mImageList.Images.ContainsKey(estensione) Then
                        principale.mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs.Fields("percorso_allegato").Value.ToString).ToLower.Replace(".", "") & ".png"))
                    End If

                Else

                    If Not principale.mImageList.Images.ContainsKey(estensione) Then
                        principale.mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & "estensionenonpresente.png"))
                    End If

                End If

            End If

            ' The image key must match the lowercased extension stored above.
            item = lista_allegati.Items.Add(rs.Fields("titoloallegato").Value.ToString, estensione)
            item.SubItems.Add(rs.Fields("percorso_allegato").Value.ToString)

            item.SubItems.Add("presente")
            ' If the size lookup fails, an empty column is still added so the later columns keep
            ' their positions: 0 title, 1 path, 2 status, 3 size, 4 id, 5 md5.
            Try
                item.SubItems.Add(restituiscidimensionefile(loading.percorsodoc.Text & "\" & rs.Fields("percorso_allegato").Value.ToString).ToString)
            Catch ex As Exception
                item.SubItems.Add("")

            End Try

            item.SubItems.Add(rs.Fields("id").Value)
            item.SubItems.Add(rs.Fields("documento_md5").Value.ToString)

            cont += 1
            rs.MoveNext()
        Loop
        rs.Close()
        conn.Close()
        ' The count is padded to four digits, so 7 attachments shows "Allegati ( 0007 )". Counts
        ' over 9999 show more digits and are not cut.
        bt_allegati_men.Text = "Allegati ( " & lista_allegati.Items.Count.ToString.PadLeft(4, "0") & " )"
    End Sub
End Class
