' Lets an authorised user browse, search, open, delete, print and export the entries of the
' gestione_password table in a grouped, icon-decorated list view. Load checks access, sets up the
' window and icons, and calls caricapsw. caricapsw queries the table with the chosen search field
' and fills the ListView. Every other handler depends on the sub-item layout it builds: 0 title, 1
' description, 2 username, 3 stored password, 4 record id. Delete, double-click edit and PDF
' creation all read these positions. creadocumento writes a per-user temporary PDF that the print
' and export handlers use afterwards, and those handlers close the wait form it opens.
Imports System.ComponentModel
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Windows.Forms.ListView
Imports ADODB
Imports DevComponents.DotNetBar
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Public Class Archivio_Password
	Inherits DevComponents.DotNetBar.RibbonForm
	''' <summary>
	''' Counts how many times the add dialog has been opened since the last activation check.
	''' ButtonItem14_Click runs controlloattivazione on every third add, then resets the counter to
	''' zero.
	''' </summary>
	Public falg_versione_trial As Integer = 0


	''' <summary>
	''' Adds the Win32 CS_DROPSHADOW class style (0x20000) to the window class, so the form is drawn
	''' with a drop shadow.
	''' </summary>
	Protected Overrides ReadOnly Property CreateParams As CreateParams
		Get
			Dim cp As CreateParams = MyBase.CreateParams
			cp.ClassStyle = cp.ClassStyle Or &H20000
			Return cp
		End Get
	End Property


	Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
		Select Case e.KeyCode
			' Delete on the list goes through the same confirmed deletion path as the context menu
			' item.
			Case Keys.Delete
				eliminaelemento()
		End Select
	End Sub
	Private Sub Gestione_Password_Load(sender As Object, e As EventArgs) Handles Me.Load
		' Picks a larger starting size when the primary screen is wider than 1600 pixels. For
		' example, a screen 1920 pixels wide gives 1080x740, and one 1366 pixels wide gives
		' 910x700.
		If Val(My.Computer.Screen.Bounds.Width) > 1600 Then
			Size = New Size(1080, 740)
		Else
			Size = New Size(910, 700)  ' Dimensioni iniziali della finestra
		End If
		' Entry is allowed when login.accesso_archivio_password is set or the user ID is "Programmatore" or
		' "Partner". Exit Sub after Close keeps the rest of Load from running on a closing form.
		If Not login.accesso_archivio_password Then
			If login.txt_idutente.Text <> "Programmatore" And login.txt_idutente.Text <> "Partner" Then
				' Disposing the default msg_show instance first means the next access builds a
				' fresh form, so captions and button states left over from an earlier use do not
				' carry over.
				msg_show.Dispose()
				msg_show.titolo.Text = "Errore."
				msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
				msg_show.icona = "errore"
				msg_show.ShowDialog()
				Me.Close()
				Exit Sub
			End If
		End If
		' Installations that are not activated get the record-count check every time this form is
		' opened.
		If principale.verificaattivazione = "no" Then
			controlloattivazione()
		End If

		' Any version suffix already in the caption is removed before a new one is appended, so
		' reopening the form does not pile up " - v.x - v.x".
		Text = Replace(Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
		Text &= " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
		Me.Icon = loading.Icon

		barra.BackgroundImage = ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\logo_psw.png")

		' listaico backs both the small and large icon views of ListView1.
		Dim listaico As New ImageList()
		Dim listaicosmall As New ImageList()

		' Colour depth and image size are set before any image is added, so every icon is loaded
		' at 40x40 and 32-bit.
		listaico.ImageSize = New Size(40, 40)
		listaicosmall.ImageSize = New Size(14, 34)
		listaico.ColorDepth = ColorDepth.Depth32Bit
		' Each image is added with a key equal to its position (0 to 64). The icona column of a
		' record therefore selects the same picture whether the ListView resolves it as an index
		' or as a key string.
		listaico.Images.Add(0, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_2_google_maps_gps_navigation_traffice_direction_2109131.png"))

		listaico.Images.Add(1, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_13_setting_configure_repair_support_optimization_google_2109142.png"))
		listaico.Images.Add(2, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_16_gmail_email_mail_communication_message_service_2109144.png"))
		listaico.Images.Add(3, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_25_video_player_media_google_multimedia_2109150.png"))
		listaico.Images.Add(4, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_27_search_setting_configuration_optimization_find_bug_2109151.png"))
		listaico.Images.Add(5, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_31_shield_protection_safety_security_google_2109155.png"))
		listaico.Images.Add(6, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_addthis_2308085.png"))
		listaico.Images.Add(7, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Amazon_2062062.png"))
		listaico.Images.Add(8, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_App_Store_2062064.png"))
		listaico.Images.Add(9, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_ask_2308092.png"))
		listaico.Images.Add(10, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Audio_1891017.png"))
		listaico.Images.Add(11, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_badoo_2308094.png"))
		listaico.Images.Add(12, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_blackwhite_2357309.png"))
		listaico.Images.Add(13, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_blogger_2308082.png"))
		listaico.Images.Add(14, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Camera_1891018.png"))
		listaico.Images.Add(15, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Chat_1891019.png"))
		listaico.Images.Add(16, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Compose_1891025.png"))
		listaico.Images.Add(17, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_dailymotion_2308102.png"))
		listaico.Images.Add(18, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_deviantart_2308104.png"))
		listaico.Images.Add(19, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_disqus_2308075.png"))
		listaico.Images.Add(20, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_dribbble_2308107.png"))
		listaico.Images.Add(21, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_dropbox_2308070.png"))
		listaico.Images.Add(22, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_dupral_2308110.png"))
		listaico.Images.Add(23, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_ebay_2308111.png"))
		listaico.Images.Add(24, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Edit_1891026.png"))
		listaico.Images.Add(25, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_email_2308112.png"))
		listaico.Images.Add(26, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Evernote_2062073.png"))
		listaico.Images.Add(27, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_facebook_2308066.png"))
		listaico.Images.Add(28, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_flickr_2308115.png"))
		listaico.Images.Add(29, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_github_2308116.png"))
		listaico.Images.Add(30, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Globe_1891027.png"))
		listaico.Images.Add(31, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_google_2308117.png"))
		listaico.Images.Add(32, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_hex_2256837.png"))
		listaico.Images.Add(33, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_hex_2257462.png"))
		listaico.Images.Add(34, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_hexson_2257014.png"))
		listaico.Images.Add(35, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_instagram_2155338.png"))
		listaico.Images.Add(36, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_instagram_2308118.png"))

		listaico.Images.Add(37, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_iph_2062079.png"))
		listaico.Images.Add(38, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_linkedin_2308061.png"))
		listaico.Images.Add(39, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Lock_1891014.png"))
		listaico.Images.Add(40, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Lock_red_1891028.png"))
		listaico.Images.Add(41, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_mail_2155336.png"))
		listaico.Images.Add(42, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Marker_red_1891013.png"))
		listaico.Images.Add(43, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Menu_green_1891031.png"))
		listaico.Images.Add(44, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_messenger_2308120.png"))
		listaico.Images.Add(45, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_msn_2308058.png"))
		listaico.Images.Add(46, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_myspace_2308121.png"))
		listaico.Images.Add(47, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_Paypal_2062083.png"))
		listaico.Images.Add(48, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_paypal_2308123.png"))
		listaico.Images.Add(49, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_photobucket_2308055.png"))
		listaico.Images.Add(50, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_pinterest_2308052.png"))
		listaico.Images.Add(51, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_rss_2308127.png"))
		listaico.Images.Add(52, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_skype_2308128.png"))
		listaico.Images.Add(53, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_slack_2308129.png"))
		listaico.Images.Add(54, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_tumblr_2308134.png"))
		listaico.Images.Add(55, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_twitter_2308045.png"))
		listaico.Images.Add(56, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_vimeo_2308136.png"))
		listaico.Images.Add(57, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_wechathex_2221103.png"))
		listaico.Images.Add(58, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_weheartit_2308138.png"))
		listaico.Images.Add(59, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_whatsapp_2308043.png"))
		listaico.Images.Add(60, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_wordpress_2308140.png"))
		listaico.Images.Add(61, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_xing_2308141.png"))
		listaico.Images.Add(62, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_yahoo_2308142.png"))
		listaico.Images.Add(63, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_youtube2_2308040.png"))
		listaico.Images.Add(64, ImmagineDaFile(Application.StartupPath & "\icon\icone_password\if_yumminky-social-media-45_2082512.png"))


		' Both views share the 40x40 list, so small-icon or details views show the same large
		' images.
		ListView1.SmallImageList = listaico
		ListView1.LargeImageList = listaico

		' caricapsw compares categoria.Text against these exact three strings to choose the column
		' to search. Selecting index 0 makes title search the default.
		categoria.Items.Add("Titolo")
		categoria.Items.Add("Descrizione")
		categoria.Items.Add("Username")
		categoria.SelectedIndex = 0

		' The list is filled only after the image list and search category exist, because
		' caricapsw needs both.
		caricapsw()
		bt_reset.Visible = False
	End Sub

	''' <summary>
	''' Opens its own connection and counts every row in gestione_password. When there are 20 or
	''' more rows, a fresh splashdonazione dialog is shown modally with conta set to the count
	''' divided by 10. For example, 45 rows gives 4.5 before it is stored in conta. With fewer than
	''' 20 rows nothing is shown. Errors close the wait form and are only written to the log, with
	''' no message to the user.
	''' </summary>
	Sub controlloattivazione()
		Try
			Dim conn As New ADODB.Connection
			Dim rs As New ADODB.Recordset
			conn.ConnectionString = loading.stringa_connect_db

			conn.Open()

			Dim stringasql As String = "Select COUNT(*) as TotalRecords From gestione_password"

			rs.Open(stringasql, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

			If rs.Fields("TotalRecords").Value >= 20 Then
				splashdonazione.Dispose()
				splashdonazione.conta = CInt(rs.Fields("TotalRecords").Value) / 10
				splashdonazione.ShowDialog()
			End If
			rs.Close()
			conn.Close()
		Catch ex As Exception
			attendere.Close()
			loading.ScriviLogErroreData("  ***  ", False)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
			loading.ScriviLogErroreData("  ***  ", False)
		End Try
	End Sub

	''' <summary>
	''' Rebuilds ListView1 from the database using the search text in cerca_nominativo against the
	''' column chosen in categoria. The rows are always ordered by title ascending. Then it shades
	''' alternate rows and updates the count label. Any error is logged and shown in the
	''' gestione_errore dialog, leaving whatever rows were already added.
	''' </summary>
	Sub caricapsw()

		Try
			' Only the items are cleared here. The group objects below are new on each call.
			ListView1.Items.Clear()

			Dim gruppoA As New ListViewGroup("A/B/C/D/E")
			Dim gruppoB As New ListViewGroup("F/G/H/I/J/K/L/M")
			Dim gruppoC As New ListViewGroup("N/O/P/Q/R/S/T")
			Dim gruppoD As New ListViewGroup("U/V/W/X/Y/Z")
			Dim gruppoE As New ListViewGroup("0 a 9")
			Dim gruppoF As New ListViewGroup("VARI")

			' principale.ordinamento1 controls only the order in which the groups appear, because
			' the ListView shows groups in collection order. The SQL still sorts titles ascending
			' inside each group.
			If principale.ordinamento1.Text = "Crescente" Then
				ListView1.Groups.Add(gruppoA)
				ListView1.Groups.Add(gruppoB)
				ListView1.Groups.Add(gruppoC)
				ListView1.Groups.Add(gruppoD)
				ListView1.Groups.Add(gruppoE)
				ListView1.Groups.Add(gruppoF)
			Else
				ListView1.Groups.Add(gruppoF)
				ListView1.Groups.Add(gruppoE)
				ListView1.Groups.Add(gruppoD)
				ListView1.Groups.Add(gruppoC)
				ListView1.Groups.Add(gruppoB)
				ListView1.Groups.Add(gruppoA)
			End If

			Dim conn As New ADODB.Connection
			Dim rs As New ADODB.Recordset

			Dim lista_elemento As ListViewItem
			Dim stringasql As String = Nothing

			conn.ConnectionString = loading.stringa_connect_db
			conn.Open()
			If categoria.Text = "Titolo" Then
				' Single quotes in the search text are doubled so that an apostrophe stays inside
				' the LIKE literal. For example, "l'auto" becomes '%l''auto%'. An empty search
				' text gives '%%', which matches every non-null title.
				stringasql = "Select * From gestione_password where (titolo like '%" & cerca_nominativo.Text.Replace("'", "''") & "%') ORDER BY titolo Asc"
			End If
			If categoria.Text = "Descrizione" Then
				stringasql = "Select * From gestione_password where (descr like '%" & cerca_nominativo.Text.Replace("'", "''") & "%') ORDER BY titolo Asc"
			End If

			If categoria.Text = "Username" Then
				stringasql = "Select * From gestione_password where (username like '%" & cerca_nominativo.Text.Replace("'", "''") & "%') ORDER BY titolo Asc"
			End If

			rs.Open(stringasql, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

			Do Until rs.EOF
				' The icona value is used as the item's image in listaico. The sub-items are added
				' in a fixed order, and the rest of the form reads them by position, with 3 as the
				' stored password and 4 as the record id.
				lista_elemento = ListView1.Items.Add(rs.Fields("titolo").Value, rs.Fields("icona").Value)
				lista_elemento.SubItems.Add(rs.Fields("descr").Value)
				lista_elemento.SubItems.Add(rs.Fields("username").Value.ToString)
				' The password is shown as stored. Only the edit dialog and the PDF pass it
				' through loading.Decrypt.
				lista_elemento.SubItems.Add(rs.Fields("pass").Value)
				lista_elemento.SubItems.Add(rs.Fields("id").Value)

				Dim iniziale As String = rs.Fields("titolo").Value

				' Grouping uses only the first character of titolo, upper-cased. Titles starting
				' with accented letters or symbols go to VARI. Digits go to "0 a 9".
				If iniziale(0).ToString.ToUpper = "A" Or iniziale(0).ToString.ToUpper = "B" Or iniziale(0).ToString.ToUpper = "C" Or iniziale(0).ToString.ToUpper = "D" Or iniziale(0).ToString.ToUpper = "E" Then
					gruppoA.Items.Add(lista_elemento)
				ElseIf iniziale(0).ToString.ToUpper = "F" Or iniziale(0).ToString.ToUpper = "G" Or iniziale(0).ToString.ToUpper = "H" Or iniziale(0).ToString.ToUpper = "I" Or iniziale(0).ToString.ToUpper = "J" Or iniziale(0).ToString.ToUpper = "K" Or iniziale(0).ToString.ToUpper = "L" Or iniziale(0).ToString.ToUpper = "M" Then
					gruppoB.Items.Add(lista_elemento)
				ElseIf iniziale(0).ToString.ToUpper = "N" Or iniziale(0).ToString.ToUpper = "O" Or iniziale(0).ToString.ToUpper = "P" Or iniziale(0).ToString.ToUpper = "Q" Or iniziale(0).ToString.ToUpper = "R" Or iniziale(0).ToString.ToUpper = "S" Or iniziale(0).ToString.ToUpper = "T" Then
					gruppoC.Items.Add(lista_elemento)
				ElseIf iniziale(0).ToString.ToUpper = "U" Or iniziale(0).ToString.ToUpper = "V" Or iniziale(0).ToString.ToUpper = "W" Or iniziale(0).ToString.ToUpper = "X" Or iniziale(0).ToString.ToUpper = "Y" Or iniziale(0).ToString.ToUpper = "Z" Then
					gruppoD.Items.Add(lista_elemento)
				ElseIf IsNumeric(iniziale(0).ToString) = True Then
					gruppoE.Items.Add(lista_elemento)
				Else
					gruppoF.Items.Add(lista_elemento)
				End If

				rs.MoveNext()
			Loop

			rs.Close()
			conn.Close()
			' Alternate-row shading is applied to every other row, starting with the second. At
			' i=0 pari becomes 1, so row 0 stays unshaded; at i=1 all of row 1's sub-items turn
			' beige and pari resets to 0; and so on.
			Dim pari As Integer = 0
			For i = 0 To ListView1.Items.Count - 1
				loading.Pausa(90)
				If pari = 1 Then
					' Colours one sub-item per column, so each item needs at least as many
					' sub-items as ListView1 has columns.
					For a = 0 To ListView1.Columns.Count - 1
						ListView1.Items(i).SubItems(a).BackColor = Color.Beige
					Next
					pari = 0
				Else
					pari = 1
				End If
			Next
			totale_documenti_trovati.Text = "Password presenti ( " & ListView1.Items.Count & " )"
		Catch ex As Exception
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

	''' <summary>
	''' Esc pressed while the form has focus closes the window.
	''' </summary>
	Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		If e.KeyChar = Chr(Keys.Escape) Then
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' On close the form hides itself and disposes its handle. Any exception raised during this
	''' teardown is swallowed.
	''' </summary>
	Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
		Try
			Me.Hide()
			Dispose()
			Close()
		Catch ex As Exception
		End Try
	End Sub

	Private Sub RibbonPanel1_Click(sender As Object, e As EventArgs) Handles RibbonPanel1.Click

	End Sub

	''' <summary>
	''' Opens a fresh add_password dialog in insert mode, which is marked by the "Aggiungi" caption
	''' on its save button. For example, the first and second adds only increment the counter, and
	''' the third runs the activation check (when not activated) and resets it to 0.
	''' </summary>
	Private Sub ButtonItem14_Click(sender As Object, e As EventArgs) Handles ButtonItem14.Click
		add_password.Dispose()
		add_password.salva.Text = "Aggiungi"
		add_password.ShowDialog()
		falg_versione_trial += 1
		If falg_versione_trial > 2 Then
			If principale.verificaattivazione = "no" Then
				controlloattivazione()
			End If
			falg_versione_trial = 0
		End If
	End Sub

	Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
		'RIUSULTATO  POSIZIONE
		If e.Button = MouseButtons.Right Then
			' MousePosition is in screen coordinates, which is what ContextMenuStrip.Show(x, y)
			' expects, so the menu opens at the cursor wherever the list is on screen.
			Dim Pos As New Point
			Pos.X = MousePosition.X
			Pos.Y = MousePosition.Y
			ContextMenuStrip1.Show(Pos.X, Pos.Y)
		End If

	End Sub

	''' <summary>
	''' Opens the selected entry in a fresh add_password dialog in edit mode (the "Salva" caption).
	''' The record is loaded by the id held in sub-item 4. If nothing is selected, SelectedItems(0)
	''' throws and the error dialog is shown instead.
	''' </summary>
	Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
		add_password.Dispose()
		add_password.salva.Text = "Salva"
		Try
			Dim conn As New ADODB.Connection
			conn.ConnectionString = loading.stringa_connect_db

			conn.Open()
			Dim rs As New ADODB.Recordset

			' The id goes through CInt before being concatenated, so only a number reaches the
			' WHERE clause.
			rs.Open("Select * From gestione_password where id =" & CInt(ListView1.SelectedItems(0).SubItems(4).Text), conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

			add_password.titolo.Text = rs.Fields("titolo").Value.ToString
			add_password.descr.Text = rs.Fields("descr").Value.ToString
			' The edit form gets the decrypted password, while the list keeps the stored form.
			add_password.pass.Text = loading.Decrypt(rs.Fields("pass").Value.ToString)
			add_password.iconaappoggio = rs.Fields("icona").Value.ToString
			add_password.username.Text = rs.Fields("username").Value.ToString()
			rs.Close()
			conn.Close()

			' The connection is closed before the modal dialog opens, so nothing is held open
			' while the user edits.
			add_password.ShowDialog()

		Catch ex As Exception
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

	Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

	End Sub

	Private Sub cerca_nominativo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cerca_nominativo.KeyPress
		' Enter in the search box runs the search without the button.
		If e.KeyChar = CChar(ChrW(Keys.Enter)) Then
			caricapsw()
		End If
	End Sub


	Private Sub cerca_nominativo_TextChanged(sender As Object, e As EventArgs) Handles cerca_nominativo.TextChanged
		' The reset button appears only while there is search text to clear.
		If Len(cerca_nominativo.Text) > 0 Then
			bt_reset.Visible = True
		Else
			bt_reset.Visible = False
		End If
	End Sub

	''' <summary>
	''' Reloads the list with the current search text and category.
	''' </summary>
	Private Sub bt_cerca_Click(sender As Object, e As EventArgs) Handles bt_cerca.Click
		caricapsw()
		totale_documenti_trovati.Text = "Password presenti ( " & ListView1.Items.Count & " )"
	End Sub

	''' <summary>
	''' Deletes the first selected entry after a Yes/No confirmation. It removes the database row by
	''' id, logs the deleted title, and takes the item out of the list without reloading it, so
	''' grouping and row shading keep their earlier state. With no selection it returns at once.
	''' </summary>
	Sub eliminaelemento()
		If ListView1.SelectedItems.Count = 0 Then Exit Sub
		msg_show.Dispose()
		msg_show.titolo.Text = "Elimina elemento selezionato."
		' The title is wrapped in b tags, which msg_show renders as bold.
		msg_show.testo.Text = "Sei sicuro di voler eliminare <b>" & ListView1.SelectedItems(0).SubItems(0).Text & "</b>"

		msg_show.icona = "interrogativo"
		' Only Yes and No are offered. Cancel is hidden and disabled, so the only answers are
		' msg_show.si or msg_show.no.
		msg_show.bt_Si.Visible = True
		msg_show.bt_no.Visible = True
		msg_show.bt_annulla.Visible = False
		msg_show.bt_annulla.Enabled = False
		msg_show.bt_ok.Visible = False

		msg_show.ShowDialog()


		' The row is deleted only when the user did not press No and did press Yes. Closing the
		' dialog in any other way deletes nothing.
		If Not msg_show.no = 1 Then
			If msg_show.si = 1 Then
				Try
					Dim conn As New ADODB.Connection
					conn.ConnectionString = loading.stringa_connect_db

					conn.Open()
					Dim rs As New ADODB.Recordset

					rs.Open("Select * From gestione_password where id = " & CInt(ListView1.SelectedItems(0).SubItems(4).Text), conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

					' The keyset cursor with optimistic locking deletes just the current row,
					' which is the single record matched by id.
					rs.Delete(AffectRecords:=ADODB.AffectEnum.adAffectCurrent)
					' The title is logged before the item is removed, because the log text reads
					' it from the selection.
					loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "GESTIONE PASSWORD :  Nominativo eliminato " & "' " & ListView1.SelectedItems(0).SubItems(0).Text & "'", True)

					rs.Close()
					conn.Close()
					' The list item is removed only after the database delete has succeeded, so a
					' failed delete leaves the item visible.
					ListView1.SelectedItems(0).Remove()
					principale.operazioneconclusa()
					totale_documenti_trovati.Text = "Password presenti ( " & ListView1.Items.Count & " )"
				Catch ex As Exception
					loading.ScriviLogErroreData("  ***  ", False)
					loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
					loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
					loading.ScriviLogErroreData("  ***  ", False)
					gestione_errore.Dispose()
					gestione_errore.testo.Text = ex.Message
					gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
					gestione_errore.ShowDialog()
				End Try

			End If
		End If
	End Sub

	Private Sub EliminaIlNominativoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaIlNominativoToolStripMenuItem.Click
		eliminaelemento()
	End Sub

	Private Sub ModificaToolStripMenuItem_Click(sender As Object, e As EventArgs)

	End Sub

	Private Sub barra_Click(sender As Object, e As EventArgs) Handles barra.Click

	End Sub

	Private Sub bt_reset_Click(sender As Object, e As EventArgs) Handles bt_reset.Click
		' Clearing the text also hides the reset button through TextChanged, and the reload then
		' runs with an empty filter, which shows all entries.
		cerca_nominativo.Text = ""
		loading.Pausa(9000)
		caricapsw()
	End Sub

	''' <summary>
	''' Writes the current contents of ListView1, in display order, to stampa.pdf in a per-user
	''' folder under loading.percorsodoc\temp. The folder name is the Windows user name filtered by
	''' loading.rimuovicaratterinonvalidi. It opens the attendere wait form, and on success leaves
	''' it open for the calling handler's Finally to close. Errors close it here and open the error
	''' dialog.
	''' </summary>
	Sub creadocumento()
		attendere.Show()
		loading.Pausa(9000)
		Try
			' Failures while removing the previous file or creating the folder are ignored. If
			' either step failed, the FileStream below raises an error that goes to the main
			' handler.
			If File.Exists(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName) & "\stampa.pdf") = True Then
				File.Delete(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName) & "\stampa.pdf")
			End If
		Catch ex As Exception

		End Try
		Try
			If Directory.Exists(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName)) = False Then
				Directory.CreateDirectory(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName))
			End If
		Catch ex As Exception

		End Try
		loading.Pausa(9000)

		Try
			Dim stringa As String
			' The table has four columns: title, description, username and password.
			Dim tabella As New iTextSharp.text.pdf.PdfPTable(4)
			tabella.WidthPercentage = 100


			' The widths are relative. Out of a total of 8600, 2800 gives the title about 33
			' percent, 2600 gives the description about 30 percent, and 1600 gives username and
			' password about 19 percent each. HorizontalAlignment 1 centres the table.
			Dim width() As Single = New Single(3) {2800, 2600, 1600, 1600}
			tabella.SetWidths(width)
			tabella.HorizontalAlignment = 1
			Dim fontattr As Font = iTextSharp.text.FontFactory.GetFont("Arial", 8, iTextSharp.text.Font.BOLD)
			' These four bold header cells fill the first row. After them, each list item adds
			' exactly four cells, so every item fills one row.
			tabella.AddCell(New Phrase("Descrizione", fontattr))
			tabella.AddCell(New Phrase("Nota", fontattr))
			tabella.AddCell(New Phrase("Username", fontattr))
			tabella.AddCell(New Phrase("Password", fontattr))

			Dim fontcontenuto As Font = iTextSharp.text.FontFactory.GetFont("Arial", 7, iTextSharp.text.Font.NORMAL)

			For i = 0 To ListView1.Items.Count - 1
				stringa = Regex.Replace(Regex.Replace(ListView1.Items(i).SubItems(1).Text, "<", "").ToString, ">", "").ToString

				' Angle brackets are stripped from title and description before they are written
				' to the PDF.
				tabella.AddCell(New Phrase(ListView1.Items(i).SubItems(0).Text.Replace("<", "").Replace(">", "").ToString, fontcontenuto))
				tabella.AddCell(New Phrase(ListView1.Items(i).SubItems(1).Text.Replace("<", "").Replace(">", "").ToString, fontcontenuto))

				tabella.AddCell(New Phrase(ListView1.Items(i).SubItems(2).Text, fontcontenuto))
				Try
					' Passwords are decrypted for the report. If Decrypt throws, for example on a
					' value that was never encrypted, the stored text is written as it is.
					tabella.AddCell(New Phrase(loading.Decrypt(ListView1.Items(i).SubItems(3).Text), fontcontenuto))
				Catch ex As Exception
					tabella.AddCell(New Phrase(ListView1.Items(i).SubItems(3).Text, fontcontenuto))
				End Try

			Next

			' A4 page with 100-point left and right margins and 25-point top and bottom margins.
			Dim pdfdoc As New Document(iTextSharp.text.PageSize.A4, 100.0F, 100.0F, 25.0F, 25.0F)
			Dim pdfwrite As PdfWriter
			' FileMode.Create replaces any stampa.pdf that survived the delete above.
			' FileShare.None keeps other processes out while it is written.
			Dim stream As New IO.FileStream(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName) & "\stampa.pdf", FileMode.Create, FileAccess.Write, FileShare.None)
			pdfwrite = iTextSharp.text.pdf.PdfWriter.GetInstance(pdfdoc, stream)
			pdfdoc.Open()

			Dim jpg As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(Application.StartupPath & "\icon\icone_grandi\icon_fennevia.png")
			jpg.Alignment = Element.ALIGN_CENTER
			pdfdoc.Add(jpg)
			Dim par As New iTextSharp.text.Paragraph("REPORT GESTIONE PASSWORD")
			par.Alignment = Element.ALIGN_CENTER

			pdfdoc.Add(par)
			Dim par1 As New iTextSharp.text.Paragraph("Fennevia Software Documentale")
			par1.Alignment = Element.ALIGN_CENTER
			par1.Font.Size = 7

			pdfdoc.Add(par1)

			Dim par2 As New iTextSharp.text.Paragraph("Versione " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion)
			par2.Alignment = Element.ALIGN_CENTER
			par2.Font.Size = 7

			pdfdoc.Add(par2)

			Dim parho As New iTextSharp.text.Paragraph("Password Totali : " & ListView1.Items.Count.ToString)
			parho.Alignment = Element.ALIGN_CENTER
			parho.Font.Size = 7

			pdfdoc.Add(parho)
			' The report date is the current date in the system's short date format.
			Dim par6 As New iTextSharp.text.Paragraph(FormatDateTime(Now(), DateFormat.ShortDate))
			par6.Alignment = Element.ALIGN_CENTER
			par6.Font.Size = 5
			pdfdoc.Add(par6)

			pdfdoc.Add(Chunk.NEWLINE)

			pdfdoc.Add(tabella)
			' Closing the document flushes the PDF. The PDF library leaves the FileStream open, so it
			' is closed here before the file is printed or copied.
			pdfdoc.Close()
			stream.Close()
			' Spins until the file is visible before returning, so the print and export handlers
			' find it in place.
			Do Until File.Exists(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName) & "\stampa.pdf") = True
			Loop

			loading.Pausa(9000)

		Catch ex As Exception
			attendere.Close()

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

	''' <summary>
	''' Builds the PDF, then asks for a printer. On OK it hands the file to the shell's PrintTo verb
	''' with the printer name in quotes. For example, a printer named Office Laser is passed as
	''' "Office Laser". The wait form is closed in Finally whether or not printing ran.
	''' </summary>
	Private Sub Bt_stampa_Click(sender As Object, e As EventArgs) Handles bt_stampa.Click
		creadocumento()
		Try

			Dim avvio As New Process
			Dim pd As New PrintDialog()

			Dim choice As DialogResult = pd.ShowDialog()

			' Control the returned value of this dialog
			Dim nameOfPrinter As String = pd.PrinterSettings.PrinterName

			' Cancelling the dialog skips printing. The temporary PDF stays on disk until the next
			' creadocumento deletes it.
			If choice = DialogResult.OK Then

				avvio = New Process
				avvio.StartInfo.FileName = loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName) & "\stampa.pdf"
				avvio.StartInfo.Verb = "PrintTo"
				avvio.StartInfo.Arguments = """" & nameOfPrinter & """"
				avvio.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
				avvio.StartInfo.UseShellExecute = True
				avvio.StartInfo.CreateNoWindow = True
				StampaFile(avvio)
				principale.operazioneconclusa()
			End If
		Catch ex As Exception
			loading.ScriviLogErroreData("  ***  ", False)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
			loading.ScriviLogErroreData("  ***  ", False)
			gestione_errore.Dispose()
			gestione_errore.testo.Text = ex.Message
			gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
			gestione_errore.ShowDialog()
		Finally
			attendere.Close()
		End Try

	End Sub

	''' <summary>
	''' Builds the PDF and copies it to a path the user picks. The export is logged and completion
	''' is signalled only after the copy is confirmed. The wait form is closed in Finally on every
	''' path.
	''' </summary>
	Private Sub ButtonItem1_Click(sender As Object, e As EventArgs) Handles ButtonItem1.Click
		creadocumento()
		Try
			SaveFileDialog1.Filter = "Pdf Files (*.pdf*)|*.pdf"
			If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
				' The two-argument File.Copy does not overwrite. If the target file already
				' exists, it throws an IOException, which is handled by the catch block below.
				File.Copy(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName) & "\stampa.pdf", SaveFileDialog1.FileName)

				Do Until File.Exists(SaveFileDialog1.FileName) = True
				Loop
				loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "Esportato file di stampa Gestione Password", True)
				principale.operazioneconclusa()
			End If
		Catch ex As Exception
			loading.ScriviLogErroreData("  ***  ", False)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
			loading.ScriviLogErroreData("  ***  ", False)
			gestione_errore.Dispose()
			gestione_errore.testo.Text = ex.Message
			gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
			gestione_errore.ShowDialog()
		Finally
			attendere.Close()
		End Try

	End Sub

	Private Sub ApriSulBrowserToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApriSulBrowserToolStripMenuItem.Click
		If Strings.Left(ListView1.SelectedItems(0).SubItems(0).Text, 9).ToLower().Contains("http://") Or ListView1.SelectedItems(0).SubItems(0).Text.ToLower().Contains("https://") Then
			ApriSulBrowserToolStripMenuItem.Enabled = True
			Try
				' The whole title text is passed as the address to open.
				ApriIndirizzo(ListView1.SelectedItems(0).SubItems(0).Text)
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

		Else
			ApriSulBrowserToolStripMenuItem.Enabled = False
		End If
	End Sub
	Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening
		If Len(ListView1.SelectedItems(0).SubItems(0).Text) > 9 Then
			ApriSulBrowserToolStripMenuItem.Enabled = True
		Else
			ApriSulBrowserToolStripMenuItem.Enabled = False
		End If


		If Strings.Left(ListView1.SelectedItems(0).SubItems(0).Text, 9).ToLower().Contains("http://") Or ListView1.SelectedItems(0).SubItems(0).Text.ToLower().Contains("https://") Then
			ApriSulBrowserToolStripMenuItem.Enabled = True
		Else
			ApriSulBrowserToolStripMenuItem.Enabled = False
		End If

	End Sub


End Class
