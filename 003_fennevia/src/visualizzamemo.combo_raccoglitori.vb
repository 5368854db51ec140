' Fills a chain of four combo boxes, combo_carpetta, combo_sottocarpetta, combo_fascicoli and
' combo_sottofascicoli, from ADODB queries, with each level filtered by the id held in the item
' selected one level above. The chosen ids are written into principale's
' flag_aggiungicarpetta_idassociato, flag_aggiungifascicolo_idassociato and
' flag_aggiungisottofascicolo_idassociato fields. Control runs through SelectedIndexChanged: a
' carpetta choice calls caricasottocarpette, a sottocarpetta choice records its id and calls
' caricafascicoli, and a fascicolo choice records its id and calls caricasottofascicoli. Each of
' those three loaders puts a blank " " item with value 0 first, which the handlers read as no
' choice, resetting lower levels and flags to "0". All loaders share the controlloerrore retry
' counter, and the rest of the form deletes the shown item, resizes notes, opens the mail dialog
' and highlights hovered buttons.
Imports ADODB
Imports System.Web
Imports Bunifu.UI.WinForms
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography
Imports PdfSharp.Drawing
Imports System.Drawing.Imaging
Imports Bunifu.UI.WinForms.BunifuAnimatorNS
Imports iTextSharp.text.pdf
Imports System.Drawing.Drawing2D
Imports iTextSharp.text
Imports System.Drawing.Printing
Imports ComponentFactory.Krypton.Toolkit.KryptonTaskDialog
Imports ComponentFactory.Krypton.Toolkit.KryptonMessageBox
Imports iTextSharp
Imports iTextSharp.text.pdf.PdfPKCS7
Imports DevComponents.DotNetBar.Balloon
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports System.Net.Mail
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D.GraphicsPath
Imports System.Drawing.Drawing2D.LinearGradientBrush
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar
Imports System.Windows
Imports DevComponents.DotNetBar.PageNavigationControl

Partial Public Class visualizzamemo
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Converts cerca with CInt before building the query, so a cerca of "7" gives "Select * From
    ''' fascicolo where id= 7". The nomefascicolo of the current row is then written straight into
    ''' combo_fascicoli.Text rather than added as an item.
    ''' </summary>
    Public Sub cercafascicolo(cerca)
        Dim connesioni_query As New ADODB.Connection
        Dim db_query As New ADODB.Recordset

        connesioni_query.ConnectionString = loading.stringa_connect_db
        connesioni_query.Open()

        Dim query_cerca As String

        query_cerca = "Select * From fascicolo where id= " & CInt(cerca)
        db_query.Open(query_cerca, connesioni_query, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        combo_fascicoli.Text = db_query.Fields("nomefascicolo").Value
        db_query.Close()
        connesioni_query.Close()
    End Sub
    ''' <summary>
    ''' Same lookup as cercafascicolo, against sottofascicolo, writing nomesottofascicolo into
    ''' combo_sottofascicoli.Text.
    ''' </summary>
    Public Sub cercasottofascicolo(cerca)
        Dim connesioni_query As New ADODB.Connection
        Dim db_query As New ADODB.Recordset

        connesioni_query.ConnectionString = loading.stringa_connect_db
        connesioni_query.Open()

        Dim query_cerca As String

        query_cerca = "Select * From sottofascicolo where id= " & CInt(cerca)
        db_query.Open(query_cerca, connesioni_query, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

        combo_sottofascicoli.Text = db_query.Fields("nomesottofascicolo").Value
        db_query.Close()
        connesioni_query.Close()
    End Sub

    ''' <summary>
    ''' Loads every category except 'Eventi da ricordare' and 'Memo', sorted by name, into
    ''' combo_carpetta, then picks the starting category from principale.appoggiocategoria. Any
    ''' failure after the connection opens reaches the outer Catch, which logs it and shows
    ''' gestione_errore.
    ''' </summary>
    Public Sub caricacat()

        Try


            Dim connesioni_query As New ADODB.Connection
            Dim db_query As New ADODB.Recordset


            Try
                connesioni_query.ConnectionString = loading.stringa_connect_db
                connesioni_query.Open()
            Catch ex As Exception
                ' On a failed open this waits, counts the failure and calls itself again, so
                ' loading keeps retrying until a connection opens or the count reaches exactly 30,
                ' when the log entries and error dialog appear and the retries stop.
                loading.Pausa(900000000000000000)
                controlloerrore += 1
                If controlloerrore = 30 Then
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)

                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()

                End If

                attendere.Close()
                If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
                caricacat()
                Exit Sub
            End Try
            ' controlloerrore is shared by all loaders on this form, so a successful open here
            ' also clears failures counted by any of them.
            controlloerrore = 0
            Dim query_carica As String

            query_carica = "Select * From categorie where (Not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"
            db_query.Open(query_carica, connesioni_query, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            While (Not db_query.EOF)
                ' Each item pairs the row id with the category name; caricasottocarpette later
                ' reads that id back through the selected item's Value.
                combo_carpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(db_query.Fields("id").Value), CStr(db_query.Fields("categorie").Value)))
                db_query.MoveNext()
            End While
            db_query.Close()
            connesioni_query.Close()

            'verifica se c'è una cartella creata 
            Try
                ' An empty appoggiocategoria or 'Eventi da ricordare' falls back to index 0, the
                ' first name in ascending order; setting the index raises
                ' combo_carpetta.SelectedIndexChanged, which loads the sottocarpette straight
                ' away.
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
                ' A failure while choosing the category is only logged; no dialog is shown and the
                ' loaded items stay in the list.
                attendere.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)


            End Try

        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            ' Disposing the default instance first gives a fresh error dialog before the message
            ' and the stack trace, with spaces removed, are filled in.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Empties combo_sottocarpetta and empties and disables both lower combos before querying, so
    ''' entries from the previous carpetta do not remain in any lower level. A retry after a failed
    ''' open runs the whole method again, clearing them again.
    ''' </summary>
    Public Sub caricasottocarpette()
        combo_sottocarpetta.Text = ""
        combo_sottocarpetta.Items.Clear()

        combo_fascicoli.Text = ""
        combo_fascicoli.Items.Clear()
        combo_fascicoli.Enabled = False


        combo_sottofascicoli.Text = ""
        combo_sottofascicoli.Items.Clear()
        combo_sottofascicoli.Enabled = False


        Dim connesioni_query As New ADODB.Connection
        Dim db_query As New ADODB.Recordset


        Try
            connesioni_query.ConnectionString = loading.stringa_connect_db
            connesioni_query.Open()
        Catch ex As Exception
            ' Retries in the same way as caricacat, counting on the same shared controlloerrore.
            loading.Pausa(900000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()

            End If

            attendere.Close()
            If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
            caricasottocarpette()
            Exit Sub
        End Try
        controlloerrore = 0
        Dim query_carica As String

        Dim categoria As inseriscidocumenti.ExtendComboBox

        ' The id behind the selected category goes into the query text directly as id_categoria.
        categoria = combo_carpetta.SelectedItem


        query_carica = "Select * From carpette where id_categoria=" & categoria.Value
        db_query.Open(query_carica, connesioni_query, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' The blank item with value 0 is what sottocarpetta_SelectedIndexChanged treats as no
        ' choice; it is added even when no carpette exist for the category.
        combo_sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        While (Not db_query.EOF)
            combo_sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(db_query.Fields("id").Value), CStr(db_query.Fields("nomecarpetta").Value)))
            db_query.MoveNext()
        End While

        ' The combo is enabled only when RecordCount reports at least one row; otherwise it holds
        ' just the blank item and stays disabled.
        If db_query.RecordCount >= 1 Then
            combo_sottocarpetta.Enabled = True
        Else
            combo_sottocarpetta.Enabled = False
        End If

        db_query.Close()
        connesioni_query.Close()
    End Sub
    ''' <summary>
    ''' Lists the fascicoli belonging to the selected sottocarpetta, with the same blank first item
    ''' and enable rule as caricasottocarpette.
    ''' </summary>
    Public Sub caricafascicoli()
        combo_fascicoli.Items.Clear()

        Dim connesioni_query As New ADODB.Connection
        Dim db_query As New ADODB.Recordset


        Try
            connesioni_query.ConnectionString = loading.stringa_connect_db
            connesioni_query.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()

            End If

            attendere.Close()
            If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
            caricafascicoli()
            Exit Sub
        End Try
        controlloerrore = 0
        Dim query_carica As String


        ' Any error in reading the selection, running the query or filling the list is swallowed
        ' by the empty Catch, leaving combo_fascicoli with whatever items were added before it;
        ' the connection is still closed below.
        Try
            Dim carpette As inseriscidocumenti.ExtendComboBox

            carpette = combo_sottocarpetta.SelectedItem


            ' With a sottocarpetta Value of 5 the text becomes "... where cint(id_associato)=5
            ' ORDER BY id Desc", so id_associato is passed through cint in the SQL and the highest
            ' ids are listed first.
            query_carica = "Select * From fascicolo where cint(id_associato)=" & carpette.Value & " ORDER BY id Desc"
            db_query.Open(query_carica, connesioni_query, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            combo_fascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
            While (Not db_query.EOF)
                combo_fascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(db_query.Fields("id").Value), CStr(db_query.Fields("nomefascicolo").Value)))
                db_query.MoveNext()
            End While
            If db_query.RecordCount >= 1 Then
                combo_fascicoli.Enabled = True
            Else
                combo_fascicoli.Enabled = False
            End If

            db_query.Close()
        Catch ex As Exception

        End Try


        connesioni_query.Close()
    End Sub
    ''' <summary>
    ''' Lists the sottofascicoli of the fascicolo selected in combo_fascicoli, highest id first,
    ''' with the same blank first item and enable rule as the other loaders.
    ''' </summary>
    Public Sub caricasottofascicoli()
        combo_sottofascicoli.Items.Clear()

        Dim connesioni_query As New ADODB.Connection
        Dim db_query As New ADODB.Recordset

        Try
            connesioni_query.ConnectionString = loading.stringa_connect_db
            connesioni_query.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()

            End If

            attendere.Close()
            If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
            caricasottofascicoli()
            Exit Sub
        End Try
        controlloerrore = 0
        Dim query_carica As String


        Dim fascicolo As inseriscidocumenti.ExtendComboBox

        ' This filters by the selected fascicolo item's own Value, whereas
        ' combo_fascicoli_SelectedIndexChanged finds the fascicolo by its displayed name.
        fascicolo = combo_fascicoli.SelectedItem


        query_carica = "Select * From sottofascicolo where id_fascicolo=" & fascicolo.Value & " ORDER BY id Desc"
        db_query.Open(query_carica, connesioni_query, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        combo_sottofascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))

        While (Not db_query.EOF)
            combo_sottofascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(db_query.Fields("id").Value), CStr(db_query.Fields("nomesottofascicolo").Value)))
            db_query.MoveNext()
        End While
        If db_query.RecordCount >= 1 Then
            combo_sottofascicoli.Enabled = True
        Else
            combo_sottofascicoli.Enabled = False
        End If

        db_query.Close()

        connesioni_query.Close()
    End Sub

    ''' <summary>
    ''' Keeps the lower levels in step with the chosen sottocarpetta, records its id in
    ''' principale.flag_aggiungicarpetta_idassociato and then loads its fascicoli.
    ''' </summary>
    Private Sub sottocarpetta_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged
        'carica i fascicoli 
        If combo_sottocarpetta.Text = " " Then
            ' Choosing the blank item resets all three flags to "0" and empties and disables both
            ' lower combos without running any query.
            principale.flag_aggiungifascicolo_idassociato = "0"
            combo_fascicoli.Text = ""
            combo_fascicoli.Enabled = False
            combo_fascicoli.Items.Clear()

            principale.flag_aggiungicarpetta_idassociato = "0"
            combo_sottofascicoli.Text = ""
            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()
            principale.flag_aggiungisottofascicolo_idassociato = "0"
            Exit Sub
        End If


        ' A lower combo is cleared only when its text is longer than two characters: a blank " "
        ' or empty text is left as is, while a name such as "Atti" (4 characters) is wiped
        ' together with its flag.
        If Len(combo_sottofascicoli.Text) > 2 Then
            combo_sottofascicoli.Text = ""
            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()
            principale.flag_aggiungisottofascicolo_idassociato = "0"
        End If

        If Len(combo_fascicoli.Text) > 2 Then
            principale.flag_aggiungifascicolo_idassociato = "0"
            combo_fascicoli.Text = ""
            combo_fascicoli.Enabled = False
            combo_fascicoli.Items.Clear()
            ' flag_aggiungicarpetta_idassociato is cleared here, but the query below sets it again
            ' when the carpetta row is found.
            principale.flag_aggiungicarpetta_idassociato = "0"

        End If


        Dim appoggio As inseriscidocumenti.ExtendComboBox
        appoggio = combo_sottocarpetta.SelectedItem
        principale.flag_aggiungifascicolo_idassociato = "0"
        Dim connesioni_query As New ADODB.Connection
        Dim db_query As New ADODB.Recordset
        connesioni_query.ConnectionString = loading.stringa_connect_db
        connesioni_query.Open()

        Dim query_carica As String

        query_carica = "Select * From carpette where id=" & appoggio.Value
        db_query.Open(query_carica, connesioni_query, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' The flag keeps the id of the last row read; if no row matches, it keeps whatever value
        ' it held before.
        While (Not db_query.EOF)
            principale.flag_aggiungicarpetta_idassociato = db_query.Fields("id").Value
            db_query.MoveNext()
        End While
        db_query.Close()
        connesioni_query.Close()


        ' caricafascicoli runs only after the flag is set and reads the same selected
        ' sottocarpetta item.
        caricafascicoli()
    End Sub

    ''' <summary>
    ''' Any change of category rebuilds the three lower levels through caricasottocarpette.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_carpetta.SelectedIndexChanged
        caricasottocarpette()

    End Sub


    Private Sub note_file_KeyPress(sender As Object, e As KeyPressEventArgs) Handles note_file.KeyPress
        ' Every key typed into the notes is passed, with its KeyPressEventArgs, to
        ' loading.controllo_inserimento.
        loading.controllo_inserimento(e)
    End Sub

    Private Sub combo_fascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_fascicoli.SelectedIndexChanged
        'carica i sottofascicoli
        If combo_fascicoli.Text = " " Then
            ' The blank item resets the fascicolo and sottofascicolo flags and empties the
            ' sottofascicoli combo; no query runs.
            principale.flag_aggiungifascicolo_idassociato = "0"
            combo_sottofascicoli.Text = ""
            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()
            principale.flag_aggiungisottofascicolo_idassociato = "0"
            Exit Sub
        End If


        ' Same two-character rule as in the sottocarpetta handler: only a real name in the
        ' sottofascicoli combo is cleared.
        If Len(combo_sottofascicoli.Text) > 2 Then
            combo_sottofascicoli.Text = ""
            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()
            principale.flag_aggiungisottofascicolo_idassociato = "0"

        End If


        Dim connesioni_query As New ADODB.Connection
        Dim db_query As New ADODB.Recordset
        connesioni_query.ConnectionString = loading.stringa_connect_db
        connesioni_query.Open()

        Dim fascicoli As inseriscidocumenti.ExtendComboBox

        ' The lookup pairs the sottocarpetta's id, used as id_associato, with the fascicolo's
        ' displayed name, not with the id held by the selected fascicolo item.
        fascicoli = combo_sottocarpetta.SelectedItem

        Dim query_carica As String

        query_carica = "Select * From fascicolo where id_associato=" & fascicoli.Value & " and nomefascicolo= ?"
        Dim comando_query As New ADODB.Command
        comando_query.ActiveConnection = connesioni_query
        comando_query.CommandText = query_carica
        ' The name is bound to the ? placeholder as an input parameter whose size is at least 1,
        ' so an empty text still declares one character while "Atti" declares 4.
        comando_query.Parameters.Append(comando_query.CreateParameter("nomefascicolo", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(combo_fascicoli.Text)), combo_fascicoli.Text))
        db_query.Open(comando_query, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' When several fascicoli under the same sottocarpetta share the name, the flag ends up
        ' with the id of the last row returned.
        While (Not db_query.EOF)
            principale.flag_aggiungifascicolo_idassociato = db_query.Fields("id").Value
            db_query.MoveNext()
        End While
        db_query.Close()
        connesioni_query.Close()


        ' caricasottofascicoli then filters by combo_fascicoli.SelectedItem.Value.
        caricasottofascicoli()
    End Sub

    ''' <summary>
    ''' Records the id of the chosen sottofascicolo, found by name among those of the selected
    ''' fascicolo; the blank item just sets the flag to "0".
    ''' </summary>
    Private Sub combo_sottofascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottofascicoli.SelectedIndexChanged
        If combo_sottofascicoli.Text = " " Then
            principale.flag_aggiungisottofascicolo_idassociato = "0"
            Exit Sub
        End If

        Dim appoggio As inseriscidocumenti.ExtendComboBox
        appoggio = combo_fascicoli.SelectedItem
        Dim connesioni_query As New ADODB.Connection
        Dim db_query As New ADODB.Recordset
        connesioni_query.ConnectionString = loading.stringa_connect_db
        connesioni_query.Open()

        Dim query_carica As String

        query_carica = "Select * From sottofascicolo where id_fascicolo=" & appoggio.Value & " and nomesottofascicolo= ? "
        Dim comando_query As New ADODB.Command
        comando_query.ActiveConnection = connesioni_query
        comando_query.CommandText = query_carica
        comando_query.Parameters.Append(comando_query.CreateParameter("nomesottofascicolo", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(combo_sottofascicoli.Text)), combo_sottofascicoli.Text))
        db_query.Open(comando_query, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' Only the current row is read here, unlike the loop in the fascicolo handler.
        principale.flag_aggiungisottofascicolo_idassociato = db_query.Fields("id").Value
        db_query.Close()
        connesioni_query.Close()
    End Sub
    ''' <summary>
    ''' Deletes the shown item through principale.eliminadocumento with id_allegato and the title.
    ''' Only when principale.flagdocumentoeliminato reports success does it refresh the lists, start
    ''' principale.aggiorna_recenti, call operazioneconclusa and close the form; otherwise the form
    ''' stays open.
    ''' </summary>
    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        principale.eliminadocumento(CInt(id_allegato), titolo.Text)
        If principale.flagdocumentoeliminato Then
            loading.Pausa(90)
            aggiornaliste()
            principale.aggiorna_recenti.Start()
            principale.operazioneconclusa()
            Me.Close()
        End If
    End Sub


    Private Sub GunaShadowPanel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    ''' <summary>
    ''' flagridimensionamento toggles between 0 and 1: from 0 the notes grow to 458x520 and the form
    ''' to 512x737, from 1 they go back to 458x142 and the form to 512x776.
    ''' </summary>
    Private Sub GunaCircleButton1_Click(sender As Object, e As EventArgs)
        If flagridimensionamento = 0 Then
            note_file.Size = New System.Drawing.Size(458, 520)
            Me.Size = New System.Drawing.Size(512, 737)
            flagridimensionamento = 1
        Else
            note_file.Size = New System.Drawing.Size(458, 142)
            Me.Size = New System.Drawing.Size(512, 776)
            flagridimensionamento = 0
        End If

    End Sub
    Private Sub bt_abbassa_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Shares flagridimensionamento with GunaCircleButton1_Click, so the two toggles stay in step,
    ''' but this one resizes only the notes box.
    ''' </summary>
    Private Sub bt_espandi_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If flagridimensionamento = 0 Then
            note_file.Size = New System.Drawing.Size(458, 520)
            flagridimensionamento = 1
        Else
            note_file.Size = New System.Drawing.Size(458, 142)
            flagridimensionamento = 0
        End If

    End Sub
    ''' <summary>
    ''' Sizes SidePanel_button to the hovered button's height and places it 8 pixels left of that
    ''' button; the same pattern repeats for ButtonX1, Button3 and ButtonX2, and each MouseLeave
    ''' hides the panel again.
    ''' </summary>
    Private Sub ButtonX3_MouseHover(sender As Object, e As EventArgs) Handles ButtonX3.MouseHover
        SidePanel_button.Height = ButtonX3.Height
        SidePanel_button.Left = ButtonX3.Left - 8
        SidePanel_button.Visible = True
    End Sub

    Private Sub ButtonX3_MouseLeave(sender As Object, e As EventArgs) Handles ButtonX3.MouseLeave
        SidePanel_button.Visible = False
    End Sub

    Private Sub ButtonX1_MouseHover(sender As Object, e As EventArgs) Handles ButtonX1.MouseHover
        SidePanel_button.Height = ButtonX1.Height
        SidePanel_button.Left = ButtonX1.Left - 8
        SidePanel_button.Visible = True
    End Sub

    Private Sub ButtonX1_MouseLeave(sender As Object, e As EventArgs) Handles ButtonX1.MouseLeave
        SidePanel_button.Visible = False
    End Sub

    Private Sub Button3_MouseHover(sender As Object, e As EventArgs) Handles Button3.MouseHover
        SidePanel_button.Height = Button3.Height
        SidePanel_button.Left = Button3.Left - 8
        SidePanel_button.Visible = True
    End Sub

    Private Sub Button3_MouseLeave(sender As Object, e As EventArgs) Handles Button3.MouseLeave
        SidePanel_button.Visible = False
    End Sub

    Private Sub ButtonX2_MouseHover(sender As Object, e As EventArgs) Handles ButtonX2.MouseHover
        SidePanel_button.Height = ButtonX2.Height
        SidePanel_button.Left = ButtonX2.Left - 8
        SidePanel_button.Visible = True
    End Sub

    Private Sub ButtonX2_MouseLeave(sender As Object, e As EventArgs) Handles ButtonX2.MouseLeave
        SidePanel_button.Visible = False
    End Sub

    Private Sub bt_ingrandisciform_Click(ByVal sender As Object, ByVal e As System.EventArgs)


        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized

        End If
    End Sub

    ''' <summary>
    ''' Disposing visualizza_espandi first makes the next use of the default instance build a fresh
    ''' form, so nothing from an earlier opening carries over.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        visualizza_espandi.Dispose()

        visualizza_espandi.titolo.Text = titolo.Text
        visualizza_espandi.note_file.Text = note_file.Text
        visualizza_espandi.page = "visualizzamemo"
        visualizza_espandi.ShowDialog()
        ' The notes are copied back once the dialog returns, however it was closed, so text edited
        ' in the larger view replaces the text here.
        note_file.Text = visualizza_espandi.note_file.Text
    End Sub

    ''' <summary>
    ''' gestione_mail is recreated the same way before its fields are set, so values from an earlier
    ''' mail session do not persist into this one.
    ''' </summary>
    Private Sub bt_email_inviate_Click(sender As Object, e As EventArgs) Handles bt_email_inviate.Click
        gestione_mail.Dispose()
        principale.nomeallegatomail = "vuota.pdf"
        gestione_mail.tabella.SelectedTabIndex = 1
        gestione_mail.SuperTabItem5.Enabled = False
        gestione_mail.id_visualizzadoc = id_item
        gestione_mail.ShowDialog()


    End Sub

End Class
