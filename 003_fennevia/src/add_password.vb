Imports ADODB

''' <summary>
''' Add/edit form for one gestione_password row; the selected list view item's text is the icon
''' value stored in the icona column.
''' </summary>
Public Class add_password
    ''' <summary>
    ''' Untyped and Public, so it holds whatever the caller assigns; Load turns it into an item
    ''' index with CInt, so it must come to a number from 0 to 64 or the Items indexer throws.
    ''' </summary>
    Public iconaappoggio

    ''' <summary>
    ''' One of the two FormClosed handlers in this class; both call Hide, and this one swallows any
    ''' exception Hide raises.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub add_password_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Reuses the loading form's icon for this window.
        Me.Icon = Global.fennevia.loading.Icon
        Dim ImageList_large As New ImageList
        Dim ImageList_small As New ImageList
        ' Size and depth are set before any image is added, because changing ImageSize or
        ' ColorDepth on a filled ImageList discards the images already in it. The 32-bit depth
        ' keeps the PNG alpha channel.
        ImageList_large.ImageSize = New Size(30, 30)
        ImageList_small.ImageSize = New Size(14, 34)
        ImageList_large.ColorDepth = ColorDepth.Depth32Bit

        ' The integer key becomes the string "0", "1", ... and each image's position follows
        ' insertion order, so the order of these lines fixes the icon numbering saved in the icona
        ' column. Reordering or inserting lines changes which icon existing records show.
        ImageList_large.Images.Add(0, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_2_google_maps_gps_navigation_traffice_direction_2109131.png"))
        ImageList_large.Images.Add(1, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_13_setting_configure_repair_support_optimization_google_2109142.png"))
        ImageList_large.Images.Add(2, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_16_gmail_email_mail_communication_message_service_2109144.png"))
        ImageList_large.Images.Add(3, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_25_video_player_media_google_multimedia_2109150.png"))
        ImageList_large.Images.Add(4, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_27_search_setting_configuration_optimization_find_bug_2109151.png"))
        ImageList_large.Images.Add(5, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_31_shield_protection_safety_security_google_2109155.png"))
        ImageList_large.Images.Add(6, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_addthis_2308085.png"))
        ImageList_large.Images.Add(7, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Amazon_2062062.png"))
        ImageList_large.Images.Add(8, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_App_Store_2062064.png"))
        ImageList_large.Images.Add(9, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_ask_2308092.png"))
        ImageList_large.Images.Add(10, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Audio_1891017.png"))
        ImageList_large.Images.Add(11, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_badoo_2308094.png"))
        ImageList_large.Images.Add(12, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_blackwhite_2357309.png"))
        ImageList_large.Images.Add(13, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_blogger_2308082.png"))
        ImageList_large.Images.Add(14, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Camera_1891018.png"))
        ImageList_large.Images.Add(15, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Chat_1891019.png"))
        ImageList_large.Images.Add(16, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Compose_1891025.png"))
        ImageList_large.Images.Add(17, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_dailymotion_2308102.png"))
        ImageList_large.Images.Add(18, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_deviantart_2308104.png"))
        ImageList_large.Images.Add(19, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_disqus_2308075.png"))
        ImageList_large.Images.Add(20, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_dribbble_2308107.png"))
        ImageList_large.Images.Add(21, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_dropbox_2308070.png"))
        ImageList_large.Images.Add(22, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_dupral_2308110.png"))
        ImageList_large.Images.Add(23, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_ebay_2308111.png"))
        ImageList_large.Images.Add(24, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Edit_1891026.png"))
        ImageList_large.Images.Add(25, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_email_2308112.png"))
        ImageList_large.Images.Add(26, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Evernote_2062073.png"))
        ImageList_large.Images.Add(27, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_facebook_2308066.png"))
        ImageList_large.Images.Add(28, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_flickr_2308115.png"))
        ImageList_large.Images.Add(29, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_github_2308116.png"))
        ImageList_large.Images.Add(30, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Globe_1891027.png"))
        ImageList_large.Images.Add(31, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_google_2308117.png"))
        ImageList_large.Images.Add(32, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_hex_2256837.png"))
        ImageList_large.Images.Add(33, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_hex_2257462.png"))
        ImageList_large.Images.Add(34, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_hexson_2257014.png"))
        ImageList_large.Images.Add(35, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_instagram_2155338.png"))
        ImageList_large.Images.Add(36, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_instagram_2308118.png"))
        ImageList_large.Images.Add(37, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_iph_2062079.png"))
        ImageList_large.Images.Add(38, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_linkedin_2308061.png"))
        ImageList_large.Images.Add(39, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Lock_1891014.png"))
        ImageList_large.Images.Add(40, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Lock_red_1891028.png"))
        ImageList_large.Images.Add(41, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_mail_2155336.png"))
        ImageList_large.Images.Add(42, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Marker_red_1891013.png"))
        ImageList_large.Images.Add(43, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Menu_green_1891031.png"))
        ImageList_large.Images.Add(44, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_messenger_2308120.png"))
        ImageList_large.Images.Add(45, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_msn_2308058.png"))
        ImageList_large.Images.Add(46, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_myspace_2308121.png"))
        ImageList_large.Images.Add(47, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Paypal_2062083.png"))
        ImageList_large.Images.Add(48, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_paypal_2308123.png"))
        ImageList_large.Images.Add(49, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_photobucket_2308055.png"))
        ImageList_large.Images.Add(50, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_pinterest_2308052.png"))
        ImageList_large.Images.Add(51, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_rss_2308127.png"))
        ImageList_large.Images.Add(52, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_skype_2308128.png"))
        ImageList_large.Images.Add(53, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_slack_2308129.png"))
        ImageList_large.Images.Add(54, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_tumblr_2308134.png"))
        ImageList_large.Images.Add(55, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_twitter_2308045.png"))
        ImageList_large.Images.Add(56, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_vimeo_2308136.png"))
        ImageList_large.Images.Add(57, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_wechathex_2221103.png"))
        ImageList_large.Images.Add(58, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_weheartit_2308138.png"))
        ImageList_large.Images.Add(59, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_whatsapp_2308043.png"))
        ImageList_large.Images.Add(60, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_wordpress_2308140.png"))
        ImageList_large.Images.Add(61, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_xing_2308141.png"))
        ImageList_large.Images.Add(62, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_yahoo_2308142.png"))
        ImageList_large.Images.Add(63, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_youtube2_2308040.png"))
        ImageList_large.Images.Add(64, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_yumminky-social-media-45_2082512.png"))

        ' The same 30x30 list backs both views, so the icons look alike whichever view the list
        ' uses.
        icona.SmallImageList = ImageList_large
        icona.LargeImageList = ImageList_large

        ' The bound 64 must match the last image index above. Each item's text is its own index
        ' ("0" to "64"), and that text is what saving stores.
        For i = 0 To 64
            icona.Items.Add(i & "", i)
        Next

        loading.Pausa(900)
        ' The item must be Selected as well as Focused, because saving reads SelectedItems(0).
        ' HideSelection is False, so the mark stays visible without focus. CInt makes the index a
        ' number: unset (a new entry) it is 0, and an edit hands the stored text, such as "7".
        icona.Items(CInt(iconaappoggio)).Focused = True
        icona.Items(CInt(iconaappoggio)).Selected = True

        ' Each panel and hover colour is the base colour from loading raised by 35 per channel.
        ' For example, base 40,60,90 gives 75,95,125. FromArgb throws an ArgumentException above
        ' 255, so every base channel must be at most 220.
        Me.sopra1.BackColor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, System.Drawing.FontStyle.Regular)
        ' Centres the label with integer division. For example, a parent 400 wide and a label 120
        ' wide give Left = 200 - 60 = 140; Top is worked out the same way from the heights.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Drawing.Color.White
        Panel_button.BackColor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        salva.OnHovercolor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        Panel1.BackColor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_web.OnHovercolor = Drawing.Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

    End Sub

    ''' <summary>
    ''' Close raises FormClosed, and both handlers in this class answer it with Hide.
    ''' </summary>
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Saves the form. The mode comes from the button's caption: "Aggiungi" appends a row, "Salva"
    ''' edits the row selected in Archivio_Password.
    ''' </summary>
    Private Sub bt_crea_Click(sender As Object, e As EventArgs) Handles salva.Click
        ' Len of an empty box is 0, so both checks require at least four characters: "abc" is
        ' rejected and "abcd" passes.
        If Len(titolo.Text) <= 3 Then
            ' Disposing the default instance first means the next reference to msg_show creates a
            ' fresh dialog, so no text or state carries over from an earlier message.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Verifica di aver inserito correttamente il 'Nome' "
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If

        If Len(pass.Text) <= 3 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Verifica di aver inserito correttamente la 'Password' "
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If

        Try
            Dim conn As New ConnectionClass
            Dim rs As New RecordsetClass
            conn.ConnectionString = loading.stringa_connect_db

            conn.Open()
            ' If the caption is neither string, rs is never opened, the field writes below raise
            ' an error, and the Catch reports it.
            If salva.Text = "Aggiungi" Then
                ' A keyset cursor with optimistic locking makes the recordset updatable, which
                ' AddNew and Update need.
                rs.Open("gestione_password", conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                ' The log line is written before Update, so it records the attempt even when the
                ' write then fails.
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  PASSWORD INSERITA :  Nominativo aggiunto ' " & titolo.Text & "'", True)
                rs.AddNew()
            ElseIf salva.Text = "Salva" Then
                ' The id is the fifth subitem (index 4) of the row selected in
                ' Archivio_Password.ListView1, so that list must have a selection. CInt lets only
                ' a number into the query text: "12" gives "Select * From gestione_password where
                ' id =12", and non-numeric text throws before the query runs.
                rs.Open("Select * From gestione_password where id =" & CInt(Archivio_Password.ListView1.SelectedItems(0).SubItems(4).Text), conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  PASSWORD INSERITA :  Nominativo modificato ' " & titolo.Text & "'", True)
            End If

            rs.Fields("titolo").Value = titolo.Text
            rs.Fields("descr").Value = descr.Text
            ' The pass column gets the value loading.Crypt returns, not the text typed in the box.
            rs.Fields("pass").Value = loading.Crypt(pass.Text)
            rs.Fields("username").Value = username.Text
            ' Stores the selected item's text, its index as a string such as "7". Load later turns
            ' this back into an item with CInt(iconaappoggio). If the user has cleared the
            ' selection, SelectedItems(0) throws and the Catch handles it.
            rs.Fields("icona").Value = icona.SelectedItems(0).SubItems(0).Text

            ' Update writes the new or changed row. The recordset is closed before its connection.
            rs.Update()
            rs.Close()


            loading.Pausa(900000)
            conn.Close()

            ' The archive list is reloaded only after the row is committed, so it shows the saved
            ' data.
            Archivio_Password.caricapsw()
            loading.Pausa(900000)
            ' Returns the button to add mode, so a later save on this instance appends unless the
            ' caption is set to "Salva" again.
            salva.Text = "Aggiungi"
            principale.operazioneconclusa()
            Me.Close()

        Catch ex As Exception
            ' The message and the stack trace, with all spaces removed, are logged between two
            ' "***" marker lines. The same text is then shown in a freshly created gestione_errore
            ' dialog, disposed first like msg_show.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()


        End Try
    End Sub

    Private Sub add_password_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Opens titolo as an address through ApriIndirizzo, using the same test that
    ''' titolo_TextChanged applies. Substring(0, 9) needs at least nine characters; the button is
    ''' enabled only when the text is longer than nine.
    ''' </summary>
    Private Sub bt_web_Click(sender As Object, e As EventArgs) Handles bt_web.Click

        If titolo.Text.Substring(0, 9).ToLower.Contains("http://") Or titolo.Text.ToLower.Contains("https://") Then
            Try
                ApriIndirizzo(titolo.Text)

            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                attendere.Close()
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()


            End Try
        End If

    End Sub

    Private Sub titolo_TextChanged(sender As Object, e As EventArgs) Handles titolo.TextChanged
        Try
            ' Checking the length first keeps Substring(0, 9) from throwing on short text; any
            ' other exception is swallowed and leaves the button unchanged.
            If Len(titolo.Text) > 9 Then
                If titolo.Text.Substring(0, 9).ToLower.Contains("http://") Or titolo.Text.ToLower.Contains("https://") Then
                    bt_web.Enabled = True
                Else
                    bt_web.Enabled = False
                End If
            Else
                bt_web.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
