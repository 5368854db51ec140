' Shows a form that inserts one row into the sottofascicolo table, linked to a chosen category
' (combo_carpetta), sottocarpetta, fascicolo and group, with a chosen icon. Loading checks
' permissions, may run the activation check, then fills the group and category lists. Setting the
' category selection triggers the sottocarpetta load, and choosing a sottocarpetta loads its
' fascicoli, so each list depends on the one before it. Standard icons are added during Load, and
' a one-shot timer then adds the PNG icons from disk. The create button re-checks the name and
' icon, writes the row, publishes the chosen ids to principale, refreshes other forms and closes.
Imports System.IO

Public Class crea_sottofascicolo
	''' <summary>
	''' Counts failed connection attempts in caricacat and caricasottocarpette, which share it. It
	''' returns to 0 after any successful open and after the 30th failure.
	''' </summary>
	Public controlloerrore = 0
	''' <summary>
	''' Compared with "aggiungisottofascicolo" to preselect entries taken from other forms' list
	''' selections, and with "form_inseriscidocumenti" to skip refreshing visualizza_fascicoli after
	''' a create.
	''' </summary>
	Public page As Object

	''' <summary>
	''' Closing only hides the form, and any exception from Hide is ignored.
	''' </summary>
	Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
		Try
			Me.Hide()
		Catch ex As Exception
		End Try
	End Sub
	''' <summary>
	''' Rebuilds combo_gruppo from the groups whose legame_gruppo is 'Fascicoli', sorted by name.
	''' Each entry pairs the row id with the group name.
	''' </summary>
	Public Sub caricagruppi()
		Try
			combo_gruppo.Items.Clear()
			Dim Conn As New ADODB.Connection
			Dim RS As New ADODB.Recordset
			Dim Query As String
			Conn.ConnectionString = loading.stringa_connect_db
			Conn.Open()
			Query = "Select * From gruppo_contenitori where legame_gruppo ='Fascicoli' ORDER BY nomegruppo Asc"
			RS.Open(Query, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			While RS.EOF <> True
				combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(RS.Fields("id").Value, RS.Fields("nomegruppo").Value))
				RS.MoveNext()
			End While
			RS.Close()
			Conn.Close()
		Catch ex As Exception
			loading.ScriviLogErroreData("  ***  ", False)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
			loading.ScriviLogErroreData("  ***  ", False)
			' Disposing the default form instance first means the following property accesses and
			' ShowDialog work on a fresh instance of the dialog.
			gestione_errore.Dispose()
			gestione_errore.testo.Text = ex.Message
			gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
			gestione_errore.ShowDialog()
		End Try
		' The blank entry with id 0 goes in after the query, even when the query failed, so it
		' lands last. Index 0 is therefore the first group alphabetically, or the blank entry when
		' no group was read. bt_ok then stores that entry's id as id_gruppo.
		combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
		combo_gruppo.SelectedIndex = 0

	End Sub

	Private Sub crea_fascicolo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' Access is refused only when raccoglitori_inserisci is False and the user id is not
		' "Programmatore". Exit Sub stops the rest of the setup after Close.
		If login.raccoglitori_inserisci = False Then
			If login.txt_idutente.Text <> "Programmatore" Then
				msg_show.Dispose()
				msg_show.titolo.Text = "Errore."
				msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
				msg_show.icona = "errore"
				msg_show.ShowDialog()
				Me.Close()
				Exit Sub
			End If
		End If

		Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
		Me.DoubleBuffered = True
		Icon = loading.Icon
		TopMost = True

		' The row-count check in controlloattivazione runs only while
		' principale.verificaattivazione is "no".
		If principale.verificaattivazione = "no" Then
			Call controlloattivazione()
		End If
		' combo_fascicoli stays disabled until a sottocarpetta that has fascicoli is chosen.
		combo_fascicoli.Enabled = False
		' Groups load before categories. caricacat sets the category selection, which fires
		' combo_carpetta.SelectedIndexChanged and loads the sottocarpette.
		caricagruppi()
		caricacat()
		bt_crea.Enabled = False
		Dim mLvwGroup As New ListViewGroup("ICONE STANDARD")
		list_icone.Groups.Add(mLvwGroup)


		list_icone.LargeImageList = principale.mImageList
		list_icone.SmallImageList = principale.mImageList

		' For each standard icon, the text is a colour label, the image key comes from
		' principale.mImageList, and SubItems(1) holds the value bt_ok saves as "icona". Choosing
		' the second "Rossa" item, for example, stores "27".
		Dim lstItem1 As ListViewItem = list_icone.Items.Add("Gialla", "sottofascicoli0")
		lstItem1.SubItems.Add("0")
		mLvwGroup.Items.Add(lstItem1)

		lstItem1 = list_icone.Items.Add("Viola", "sottofascicoli14")
		lstItem1.SubItems.Add("14")
		mLvwGroup.Items.Add(lstItem1)
		lstItem1 = list_icone.Items.Add("Viola", "sottofascicoli31")
		lstItem1.SubItems.Add("31")
		mLvwGroup.Items.Add(lstItem1)

		lstItem1 = list_icone.Items.Add("Grigia", "sottofascicoli2")
		lstItem1.SubItems.Add("2")
		mLvwGroup.Items.Add(lstItem1)

		lstItem1 = list_icone.Items.Add("Grigia", "sottofascicoli26")
		lstItem1.SubItems.Add("26")
		mLvwGroup.Items.Add(lstItem1)

		lstItem1 = list_icone.Items.Add("Rossa", "sottofascicoli10")
		lstItem1.SubItems.Add("10")
		mLvwGroup.Items.Add(lstItem1)
		lstItem1 = list_icone.Items.Add("Rossa", "sottofascicoli27")
		lstItem1.SubItems.Add("27")
		mLvwGroup.Items.Add(lstItem1)

		lstItem1 = list_icone.Items.Add("Verde", "sottofascicoli11")
		lstItem1.SubItems.Add("11")
		mLvwGroup.Items.Add(lstItem1)
		lstItem1 = list_icone.Items.Add("Verde", "sottofascicoli28")
		lstItem1.SubItems.Add("28")
		mLvwGroup.Items.Add(lstItem1)

		lstItem1 = list_icone.Items.Add("Azzurra", "sottofascicoli12")
		lstItem1.SubItems.Add("12")
		mLvwGroup.Items.Add(lstItem1)
		lstItem1 = list_icone.Items.Add("Azzurra", "sottofascicoli29")
		lstItem1.SubItems.Add("29")
		mLvwGroup.Items.Add(lstItem1)

		lstItem1 = list_icone.Items.Add("Rosa", "sottofascicoli13")
		lstItem1.SubItems.Add("13")
		mLvwGroup.Items.Add(lstItem1)
		lstItem1 = list_icone.Items.Add("Rosa", "sottofascicoli30")
		lstItem1.SubItems.Add("30")
		mLvwGroup.Items.Add(lstItem1)

		lstItem1 = list_icone.Items.Add("Nera", "sottofascicoli17")
		lstItem1.SubItems.Add("17")
		mLvwGroup.Items.Add(lstItem1)
		lstItem1 = list_icone.Items.Add("Nera", "sottofascicoli32")
		' Adding the subitem after putting the item in the group gives the same result as the
		' other items, because the group holds the same ListViewItem object.
		mLvwGroup.Items.Add(lstItem1)
		lstItem1.SubItems.Add("32")

		lstItem1 = list_icone.Items.Add("Blu", "sottofascicoli18")
		lstItem1.SubItems.Add("18")
		mLvwGroup.Items.Add(lstItem1)
		lstItem1 = list_icone.Items.Add("Blu", "sottofascicoli33")
		lstItem1.SubItems.Add("33")
		mLvwGroup.Items.Add(lstItem1)

		lstItem1 = list_icone.Items.Add("Marrone", "sottofascicoli19")
		lstItem1.SubItems.Add("19")
		mLvwGroup.Items.Add(lstItem1)
		lstItem1 = list_icone.Items.Add("Marrone", "sottofascicoli34")
		lstItem1.SubItems.Add("34")
		mLvwGroup.Items.Add(lstItem1)

		' The file-based icons are added from the timer tick, not here. The tick stops the timer
		' first, so it runs once.
		carico_icone.Start()
		TopMost = False

		' Each base colour component is raised by 35, so a base of (100, 50, 200) gives (135, 85,
		' 235). Color.FromArgb throws if any result passes 255, so every base component must be at
		' most 220.
		sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

		titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
		' Centres the title in its parent with integer division: a parent 400 wide and a label 120
		' wide give Left = 200 - 60 = 140.
		titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
		titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
		titolo_form.ForeColor = Color.White

		Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
		bt_crea.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
	End Sub
	Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress

		If e.KeyChar = ChrW(Keys.Escape) Then
			Me.Close()
		End If
	End Sub
	''' <summary>
	''' Appends every category except 'Eventi da ricordare' and 'Memo', sorted by name. It then
	''' picks a selection from principale.appoggiocategoria.
	''' </summary>
	Public Sub caricacat()

		Try

			Dim Conn As New ADODB.Connection
			Dim RS As New ADODB.Recordset
			Dim Query As String
			Try
				Conn.ConnectionString = loading.stringa_connect_db
				Conn.Open()
			Catch ex As Exception

				' On a failed open the method calls itself again; every failure is counted, it is
				' logged and shown on the 30th, and then the count restarts and retrying stops.
				loading.Pausa(900000000000000000)
				controlloerrore = controlloerrore + 1
				If controlloerrore = 30 Then
					loading.ScriviLogErroreData("  ***  ", False)
					loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
					loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
					loading.ScriviLogErroreData("  ***  ", False)
					gestione_errore.Dispose()
					gestione_errore.testo.Text = ex.Message
					gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
					gestione_errore.ShowDialog()
				End If
				' The wait form attendere is closed on every failed attempt, not only the last
				' one.
				attendere.Close()
				If controlloerrore >= 30 Then
					controlloerrore = 0
					Exit Sub
				End If
				caricacat()
				Exit Sub

			End Try
			' Resetting after a successful open means a later failure starts counting again from
			' zero.
			controlloerrore = 0

			Query = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"
			RS.Open(Query, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			While RS.EOF <> True
				combo_carpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(RS.Fields("id").Value, RS.Fields("categorie").Value))
				RS.MoveNext()
			End While
			RS.Close()
			Conn.Close()
			Try
				' With no appoggiocategoria, or with 'Eventi da ricordare', the first category is
				' selected. Otherwise the remembered text is assigned. Any change of selection
				' triggers caricasottocarpette.
				If combo_carpetta.Items.Count > 0 Then
					If principale.appoggiocategoria = "" Or principale.appoggiocategoria = "Eventi da ricordare" Then
						combo_carpetta.SelectedIndex = 0
					Else
						combo_carpetta.Text = principale.appoggiocategoria
					End If
					If principale.appoggiocategoria = "Memo" Then
						combo_carpetta.Text = "Memo"
					End If

				End If

			Catch ex As Exception
				' Errors from the preselection are only logged and no dialog is shown, unlike
				' errors from the query.
				attendere.Close()
				loading.ScriviLogErroreData("  ***  ", False)
				loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
				loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
				loading.ScriviLogErroreData("  ***  ", False)

			End Try
		Catch ex As Exception
			attendere.Close()
			loading.ScriviLogErroreData("  ***  ", False)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
			loading.ScriviLogErroreData("  ***  ", False)
			gestione_errore.Dispose()
			gestione_errore.testo.Text = ex.Message
			gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
			gestione_errore.ShowDialog()
		End Try
	End Sub
	''' <summary>
	''' Rebuilds combo_sottocarpetta for the selected category. It uses the same connection retry as
	''' caricacat and shares the controlloerrore counter.
	''' </summary>
	Public Sub caricasottocarpette()
		combo_sottocarpetta.Items.Clear()
		Dim Conn As New ADODB.Connection
		Dim RS As New ADODB.Recordset
		Dim Query As String
		Try
			Conn.ConnectionString = loading.stringa_connect_db
			Conn.Open()
		Catch ex As Exception

			loading.Pausa(900000000000000000)
			controlloerrore = controlloerrore + 1
			If controlloerrore = 30 Then
				loading.ScriviLogErroreData("  ***  ", False)
				loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
				loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
				loading.ScriviLogErroreData("  ***  ", False)
				gestione_errore.Dispose()
				gestione_errore.testo.Text = ex.Message
				gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
				gestione_errore.ShowDialog()
			End If
			attendere.Close()
			If controlloerrore >= 30 Then
				controlloerrore = 0
				Exit Sub
			End If
			caricasottocarpette()
			Exit Sub

		End Try
		controlloerrore = 0
		Try
			' The selected category's id filters carpette by id_categoria. With no ExtendComboBox
			' selected, reading Value throws, and segnala_errore reports it.
			Dim extended As inseriscidocumenti.ExtendComboBox = combo_carpetta.SelectedItem
			Query = "Select * From carpette where id_categoria=" & extended.Value
			RS.Open(Query, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

			' The leading blank entry is a plain string, not an ExtendComboBox. The TypeOf checks
			' in the selection handlers treat it as "nothing chosen".
			combo_sottocarpetta.Items.Add(" ")
			While RS.EOF <> True
				combo_sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(RS.Fields("id").Value, RS.Fields("nomecarpetta").Value))
				RS.MoveNext()
			End While
			' The combo is enabled only when the category has at least one carpetta row.
			If RS.RecordCount >= 1 Then
				combo_sottocarpetta.Enabled = True
			Else
				combo_sottocarpetta.Enabled = False
			End If
			RS.Close()
			Conn.Close()
		Catch ex As Exception
			If Conn.State = ADODB.ObjectStateEnum.adStateOpen Then Conn.Close()
			segnala_errore(ex)
		End Try
		loading.Pausa(9000)

		Try
			' In "aggiungisottofascicolo" mode, the entry whose text matches
			' principale.ListView1's selected item is preselected. With nothing selected there,
			' the index error is swallowed and no preselection happens.
			If page = "aggiungisottofascicolo" Then
				combo_sottocarpetta.Text = principale.ListView1.SelectedItems(0).SubItems(0).Text
			End If
		Catch ex As Exception

		End Try

	End Sub
	''' <summary>
	''' Every key typed in the name field goes through loading.controllo_inserimento before it is
	''' accepted.
	''' </summary>
	Private Sub cat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nomesottofascicolo.KeyPress
		loading.controllo_inserimento(e)
	End Sub
	''' <summary>
	''' Counts the existing sottofascicolo rows. Once the count reaches
	''' principale.maxinserisottofascicoligratis, it shows splashdonazione with conta set to twice
	''' the count: 50 rows give conta = 100.
	''' </summary>
	Public Sub controlloattivazione()

		Try
			Dim Conn As New ADODB.Connection
			Dim RS As New ADODB.Recordset
			Dim Query As String

			Conn.ConnectionString = loading.stringa_connect_db
			Conn.Open()
			Query = "Select COUNT(*) as TotalRecords From sottofascicolo"
			RS.Open(Query, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

			If RS.Fields("TotalRecords").Value >= principale.maxinserisottofascicoligratis Then
				splashdonazione.Dispose()
				splashdonazione.conta = RS.Fields("TotalRecords").Value * 2
				splashdonazione.ShowDialog()
			End If
			RS.Close()
			Conn.Close()

		Catch ex As Exception
			attendere.Close()
			loading.ScriviLogErroreData("  ***  ", False)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
			loading.ScriviLogErroreData("  ***  ", False)
		End Try

	End Sub

	''' <summary>
	''' The create button is enabled only when both the sottocarpetta and fascicolo texts are longer
	''' than one character and the sottocarpetta is not the blank entry. A one-letter sottocarpetta
	''' such as "A" therefore keeps it disabled.
	''' </summary>
	Private Sub sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged
		combo_fascicoli.Items.Clear()
		If (Len(combo_sottocarpetta.Text) <= 1 Or Len(combo_fascicoli.Text) <= 1) Or combo_sottocarpetta.Text = " " Then
			bt_crea.Enabled = False
		Else
			bt_crea.Enabled = True
		End If
		' Choosing the blank entry clears and disables the fascicolo list and skips the query.
		If Not TypeOf combo_sottocarpetta.SelectedItem Is inseriscidocumenti.ExtendComboBox Then
			combo_fascicoli.Enabled = False
			Exit Sub
		End If
		Dim Conn As New ADODB.Connection
		Dim RS As New ADODB.Recordset
		Dim Query As String
		Try
			Conn.ConnectionString = loading.stringa_connect_db
			Conn.Open()

			Dim extended As inseriscidocumenti.ExtendComboBox = combo_sottocarpetta.SelectedItem
			' Loads the fascicolo rows whose id_associato equals the selected sottocarpetta's id.
			Query = "Select * From fascicolo where id_associato=" & extended.Value
			RS.Open(Query, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			While RS.EOF <> True
				combo_fascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(RS.Fields("id").Value, RS.Fields("nomefascicolo").Value))
				RS.MoveNext()
			End While
			Try
				' In "aggiungisottofascicolo" mode, preselects the fascicolo named by
				' visualizza_sottocarpette's selected list item. A missing selection is ignored.
				If page = "aggiungisottofascicolo" Then

					combo_fascicoli.Text = visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(0).Text
				End If
			Catch ex As Exception

			End Try

			' combo_fascicoli is enabled only if the sottocarpetta has at least one fascicolo.
			If RS.RecordCount >= 1 Then
				combo_fascicoli.Enabled = True
			Else
				combo_fascicoli.Enabled = False
			End If
			RS.Close()
			Conn.Close()
		Catch ex As Exception
			If Conn.State = ADODB.ObjectStateEnum.adStateOpen Then Conn.Close()
			segnala_errore(ex)
		End Try
	End Sub

	Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_carpetta.SelectedIndexChanged
		caricasottocarpette()
	End Sub

	Private Sub bt_ok_Click(sender As Object, e As EventArgs) Handles bt_crea.Click

		Dim Conn As New ADODB.Connection
		Try
			' Names shorter than 3 characters are rejected here. The enabling rule on the button
			' does not look at the name.
			If Len(nomesottofascicolo.Text) < 3 Then
				msg_show.Dispose()
				msg_show.titolo.Text = "Errore."
				msg_show.testo.Text = "Campo <b>Nome del sottofascicolo</b> non compilato correttamente<p></p>Minimo 3 caratteri"
				msg_show.icona = "esclamativo"
				msg_show.ShowDialog()
				Exit Sub
			End If

			' The icon check can only fail if the user deselects. carico_icone_Tick selects the
			' first item.
			If list_icone.SelectedItems.Count < 1 Then
				msg_show.Dispose()
				msg_show.titolo.Text = "Errore sulla selezione dell'icona."
				msg_show.testo.Text = "Devi selezionare un'icona per poter proseguire." & vbLf & "Si prega di selezionare l'icona."
				msg_show.icona = "errore"
				msg_show.ShowDialog()
				Exit Sub
			End If

			Conn.ConnectionString = loading.stringa_connect_db
			Conn.Open()

			Dim RS As New ADODB.Recordset, ultimoid As Object
			ultimoid = 1
			' The table is opened by name as an updatable keyset recordset, so AddNew and Update
			' append one row.
			RS.Open("sottofascicolo", Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
			Dim extended As inseriscidocumenti.ExtendComboBox = combo_carpetta.SelectedItem
			Dim extended_car As inseriscidocumenti.ExtendComboBox = combo_sottocarpetta.SelectedItem
			Dim extended_fas As inseriscidocumenti.ExtendComboBox = combo_fascicoli.SelectedItem
			Dim extended_gru As inseriscidocumenti.ExtendComboBox = combo_gruppo.SelectedItem
			' If any of the four combos has no ExtendComboBox selected, reading Value below throws
			' before Update is reached. The catch then closes the connection and shows the error
			' dialog.
			RS.AddNew()
			RS.Fields("nomesottofascicolo").Value = nomesottofascicolo.Text
			' For standard icons SubItems(1) holds a number such as "28". For icons loaded from
			' disk it holds the PNG file name.
			RS.Fields("icona").Value = list_icone.SelectedItems(0).SubItems(1).Text
			RS.Fields("id_carpetta").Value = extended.Value
			RS.Fields("id_sottocarpetta").Value = extended_car.Value
			RS.Fields("id_fascicolo").Value = extended_fas.Value
			RS.Fields("id_gruppo").Value = extended_gru.Value
			RS.Update()
			RS.Close()
			Conn.Close()
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  SottoFascicolo creato correttamente '" & combo_carpetta.Text & " / " & combo_sottocarpetta.Text & " / " & combo_fascicoli.Text & " con titolo " & nomesottofascicolo.Text & " ' ", True)
			' Publishes the chosen category text, category id and fascicolo id on principale so
			' other forms can use them after this one closes.
			principale.appoggiocategoria = combo_carpetta.Text

			principale.appoggio_idcarpetta = extended.Value
			principale.flag_aggiungifascicolo_idassociato = extended_fas.Value
			' visualizza_fascicoli is reloaded unless this form was opened from
			' form_inseriscidocumenti.
			If Not page = "form_inseriscidocumenti" Then
				visualizza_fascicoli.caricadocumenti()

			End If
			' Category counters are refreshed and completion is signalled before the short pause
			' and the close.
			principale.aggiornatotalecontatorecategorie()

			principale.operazioneconclusa()
			loading.Pausa(1000)
			Me.Close()

		Catch ex As Exception
			If Conn.State = ADODB.ObjectStateEnum.adStateOpen Then Conn.Close()
			loading.ScriviLogErroreData("  ***  ", False)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
			loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
			loading.ScriviLogErroreData("  ***  ", False)
			gestione_errore.Dispose()
			gestione_errore.testo.Text = ex.Message
			gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
			gestione_errore.ShowDialog()
		End Try

	End Sub

	Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
		Me.Close()
	End Sub

	Private Sub fascicolo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_fascicoli.SelectedIndexChanged
		' Same enabling rule as in the sottocarpetta and name handlers. All three must stay
		' identical for the button state to be consistent.
		If (Len(combo_sottocarpetta.Text) <= 1 Or Len(combo_fascicoli.Text) <= 1) Or combo_sottocarpetta.Text = " " Then
			bt_crea.Enabled = False
		Else
			bt_crea.Enabled = True
		End If
		If Not TypeOf combo_sottocarpetta.SelectedItem Is inseriscidocumenti.ExtendComboBox Then
			Exit Sub
		End If


		Dim Conn As New ADODB.Connection
		Dim RS As New ADODB.Recordset
		Dim Query As String
		Conn.ConnectionString = loading.stringa_connect_db
		Conn.Open()
		Dim extended As inseriscidocumenti.ExtendComboBox = combo_sottocarpetta.SelectedItem
		' The selected sottocarpetta's id is used as id_categoria on carpette. After the loop,
		' flag_aggiungisottofascicolo_idassociato holds the id of the last row read, and with no
		' rows it keeps its previous value.
		Query = "Select * From carpette where id_categoria=" & extended.Value
		RS.Open(Query, Conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
		While RS.EOF <> True
			principale.flag_aggiungisottofascicolo_idassociato = RS.Fields("id").Value
			RS.MoveNext()
		End While
		RS.Close()
		Conn.Close()

	End Sub

	''' <summary>
	''' Editing the name re-applies only the combo-based rule. The 3-character minimum is enforced
	''' when the button is clicked.
	''' </summary>
	Private Sub nomesottofascicolo_TextChanged(sender As Object, e As EventArgs) Handles nomesottofascicolo.TextChanged
		If (Len(combo_sottocarpetta.Text) <= 1 Or Len(combo_fascicoli.Text) <= 1) Or combo_sottocarpetta.Text = " " Then
			bt_crea.Enabled = False
		Else
			bt_crea.Enabled = True
		End If
	End Sub


	''' <summary>
	''' Stopping the timer first makes this a one-time load. The eight letter groups are added after
	''' the standard icon group from Load.
	''' </summary>
	Private Sub carico_icone_Tick(sender As Object, e As EventArgs) Handles carico_icone.Tick
		carico_icone.Stop()

		loading.Pausa(0)
		Dim mLvwGroup1 As New ListViewGroup("A/B/C")
		Dim mLvwGroup2 As New ListViewGroup("D/E/F/G")
		Dim mLvwGroup3 As New ListViewGroup("H/I/J/K/L")
		Dim mLvwGroup4 As New ListViewGroup("M/N/O/P/Q")
		Dim mLvwGroup5 As New ListViewGroup("R/S/T")
		Dim mLvwGroup6 As New ListViewGroup("U/V/W/X/Y/Z")
		Dim mLvwGroup7 As New ListViewGroup("0 a 9")
		Dim mLvwGroup8 As New ListViewGroup("VARI")


		list_icone.Groups.Add(mLvwGroup1)
		list_icone.Groups.Add(mLvwGroup2)
		list_icone.Groups.Add(mLvwGroup3)
		list_icone.Groups.Add(mLvwGroup4)
		list_icone.Groups.Add(mLvwGroup5)
		list_icone.Groups.Add(mLvwGroup6)
		list_icone.Groups.Add(mLvwGroup7)
		list_icone.Groups.Add(mLvwGroup8)


		Dim lstItem1 As ListViewItem
		Dim mDirInfo As IO.DirectoryInfo

		' Each PNG in the icon\categorie folder under the startup path becomes one item. Its file
		' name serves as the display text, the image key looked up in principale.mImageList, and
		' SubItems(1), which is saved as "icona".
		mDirInfo = New IO.DirectoryInfo(Application.StartupPath & "\icon\categorie")
		Dim mAuxString As String
		Dim mFilesInfo As IO.FileInfo()

		mFilesInfo = mDirInfo.GetFiles("*.png")
		For Each mK As IO.FileInfo In mFilesInfo

			mAuxString = mK.Name
			lstItem1 = list_icone.Items.Add(mK.Name, mK.Name)
			lstItem1.SubItems.Add(mK.Name)
			' Icons are grouped by the first letter of the file name. Letters not listed and
			' non-digit characters go to "VARI"; a leading digit goes to "0 a 9".
			Select Case mAuxString.Chars(0).ToString.ToUpper
				' For example, "alfa.png" upper-cases to "A" and lands in "A/B/C", while a file
				' starting with "_" goes to "VARI".
				Case "A", "B", "C"
					mLvwGroup1.Items.Add(lstItem1)
				Case "D", "E", "F", "G"
					mLvwGroup2.Items.Add(lstItem1)
				Case "H", "I", "J", "K", "L"
					mLvwGroup3.Items.Add(lstItem1)
				Case "M", "N", "O", "P", "Q"
					mLvwGroup4.Items.Add(lstItem1)
				Case "R", "S", "T"
					mLvwGroup5.Items.Add(lstItem1)
				Case "U", "V", "W", "X", "Y", "Z"
					mLvwGroup6.Items.Add(lstItem1)
				Case Else
					If (IsNumeric(mAuxString.Chars(0).ToString) = True) Then
						mLvwGroup7.Items.Add(lstItem1)
					Else
						mLvwGroup8.Items.Add(lstItem1)
					End If
			End Select

		Next

		' Item 0 is the first standard icon added in Load, so a default icon is always selected.
		' Focus then moves to the name field.
		list_icone.Items.Item(0).Selected = True
		list_icone.Items.Item(0).EnsureVisible()
		list_icone.Select()
		nomesottofascicolo.Focus()

	End Sub

	Private Sub bt_opzioni_scanner_Click(sender As Object, e As EventArgs)

	End Sub

	''' <summary>
	''' Opens the group manager restricted to the "Fascicoli" containers. After the dialog closes,
	''' the groups are reloaded, so new groups appear and the selection returns to index 0.
	''' </summary>
	Private Sub bt_opzioni_scanner_Click_1(sender As Object, e As EventArgs) Handles bt_opzioni_scanner.Click
		gestione_gruppi.Dispose()
		gestione_gruppi.flag = "contenitori"
		gestione_gruppi.categoria = "Fascicoli"
		gestione_gruppi.combo_categoria.Enabled = False
		gestione_gruppi.ShowDialog()
		caricagruppi()

	End Sub
End Class
