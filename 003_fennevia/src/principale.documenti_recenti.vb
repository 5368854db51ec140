' Fills the ribbon form's recent-documents submenu from the document database, runs a periodic
' update check, and opens two creation dialogs. recenti reads two settings from impostazioni.ini
' and clears recente_contenitore. It then walks doc rows from the highest id down, building one
' ButtonItem per row with a title, icon and pipe-separated Tag, each wired to buttonrecenti_Click.
' The timer resets its own interval, kills every verifica_aggiornamento process found for this
' machine, then starts a fresh one. Both paths log exceptions through loading.ScriviLogErroreData
' instead of raising them.
Imports System.IO

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm


    ''' <summary>
    ''' Rebuilds the recent menu on each call, so calling it again replaces the old items rather
    ''' than adding to them.
    ''' </summary>
    Public Sub recenti()
        Try

            ' A nonzero "menurecente" value turns the recent menu off. The exit comes before the
            ' clear, so the current items stay as they are.
            ' Nessuno scrive la chiave: assente vale 0 (menu attivo), come dice il commento sopra.
            If Val(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "menurecente")) <> 0 Then
                Exit Sub
            End If
            ' The clear runs before the count check, so a count of 0 leaves the menu empty rather
            ' than stale.
            recente_contenitore.SubItems.Clear()
            dimensioni()
            calcolatotale()
            Try
                ' If reading the setting throws, the catch writes a default of 15 and reads it
                ' back.
                numerorecentidacaricare = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "numerorecentidacaricare").ToString


            Catch q As Exception
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "numerorecentidacaricare", 15)
                numerorecentidacaricare = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "numerorecentidacaricare").ToString
            End Try

            ' A count of 0 loads nothing.
            If CDbl(numerorecentidacaricare) = 0 Then
                Exit Sub
            End If

            Dim titolorecent As String
            titolorecent = ""
            Dim adoConnpro_ As New ADODB.Connection
            Dim adoRs_ As New ADODB.Recordset
            Dim contatore_verifica_temp As Integer = 0
            Dim id_carpetta As Integer

            adoConnpro_.ConnectionString = loading.stringa_connect_db
            adoConnpro_.Open()
            Try

            ' The inner join drops doc rows whose id_carpetta has no categorie row. Descending
            ' doc.id puts the highest ids first.
            adoRs_.Open("Select doc.categorie as cat, doc.id As iddi, id_legame_memo, descrizione, id_carpetta, crypt, id_associato," &
                       " id_fascicolo, id_sottofascicolo, numeroprotocollo, annoprotocollo, documento, legame_memo From doc INNER Join categorie On doc.id_carpetta=categorie.id Order By doc.id Desc", adoConnpro_, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)


            Do While Not adoRs_.EOF
                contatore_verifica_temp += 1


                titolorecent = ""
                ' A non-empty id_legame_memo takes the folder name and folder id from the linked
                ' memo. Otherwise the category name from the join and id_carpetta are used.
                If Len(adoRs_.Fields("id_legame_memo").Value.ToString) > 0 Then
                    id_carpetta = adoRs_.Fields("id_legame_memo").Value
                    titolorecent = adoRs_.Fields("descrizione").Value & vbLf & restituiscinomecarpetta(adoRs_.Fields("id_legame_memo").Value)
                Else
                    titolorecent = adoRs_.Fields("descrizione").Value & vbLf & adoRs_.Fields("cat").Value.ToString
                    id_carpetta = adoRs_.Fields("id_carpetta").Value
                End If
                ' Each positive id among id_associato, id_fascicolo and id_sottofascicolo appends
                ' " \ name". For example, "Bill" + LF + "Home \ Gas \ 2" has two levels added.
                If adoRs_.Fields("id_associato").Value > 0 Then

                    titolorecent = titolorecent + " \ " & restituiscinomesottocarpetta(adoRs_.Fields("id_associato").Value)

                End If
                If adoRs_.Fields("id_fascicolo").Value > 0 Then

                    titolorecent = titolorecent + " \ " & restituiscinomefascicolo(adoRs_.Fields("id_fascicolo").Value)
                End If
                If adoRs_.Fields("id_sottofascicolo").Value > 0 Then

                    titolorecent = titolorecent + " \ " & restituiscinomesottofascicolo(adoRs_.Fields("id_sottofascicolo").Value)
                End If


                Dim i As New DevComponents.DotNetBar.ButtonItem
                ' The icon is chosen from the extension, so "Report.PDF" becomes "pdf" and loads
                ' icon\icons\pdf.png. A missing png falls back to estensionenonpresente.png.
                If File.Exists(Application.StartupPath & "\icon\icons\" & Path.GetExtension(adoRs_.Fields("documento").Value.ToString.ToLower).ToLower.Replace(".", "") & ".png") Then
                    i.Image = ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & adoRs_.Fields("documento").Value.ToString).ToLower.Replace(".", "") & ".png")
                Else
                    i.Image = ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png")
                End If


                ' Later checks overwrite earlier images, so crypt = True always ends with the lock
                ' icon. A Memo with legame_memo text gets memo1.png instead of memo.png.
                If adoRs_.Fields("cat").Value = "Eventi da ricordare" Then
                    i.Image = ImmagineDaFile(Application.StartupPath & "\icon\evento.png")
                End If
                If adoRs_.Fields("cat").Value = "Memo" Then
                    i.Image = ImmagineDaFile(Application.StartupPath & "\icon\memo.png")
                End If
                If adoRs_.Fields("cat").Value = "Memo" AndAlso Len(adoRs_.Fields("legame_memo").Value) >= 1 Then
                    i.Image = ImmagineDaFile(Application.StartupPath & "\icon\memo1.png")
                End If
                If adoRs_.Fields("crypt").Value = True Then
                    i.Image = ImmagineDaFile(Application.StartupPath & "\icon\pdflock.png")
                End If

                i.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
                ' Names run recent1, recent2 and so on, following the counter.
                i.Name = "recent" & contatore_verifica_temp
                i.Text = titolorecent & vbLf & adoRs_.Fields("iddi").Value & " - " & "Prot. " & adoRs_.Fields("numeroprotocollo").Value.ToString & "/" & adoRs_.Fields("annoprotocollo").Value.ToString
                ' The Tag is "id|category|folder id|document", where the folder id is
                ' id_legame_memo when set.
                i.Tag = adoRs_.Fields("iddi").Value & "|" & adoRs_.Fields("cat").Value & "|" & id_carpetta & "|" & adoRs_.Fields("documento").Value

                i.Cursor = Cursors.Hand
                i.ImagePaddingVertical = 10
                AddHandler i.Click, AddressOf buttonrecenti_Click
                recente_contenitore.SubItems.Add(i)

                loading.Pausa(0)
                ' With a count of 15, the loop exits after adding the 15th item and before
                ' MoveNext. A count that never equals the counter, such as a negative one, loads
                ' every row.
                If CDbl(numerorecentidacaricare) = contatore_verifica_temp Then
                    Exit Do
                End If

                adoRs_.MoveNext()


            Loop
            Finally
                ' The connection was opened before this Try, so it is always closed. The recordset
                ' is closed only if Open succeeded.
                If adoRs_.State = ADODB.ObjectStateEnum.adStateOpen Then adoRs_.Close()
                adoConnpro_.Close()
            End Try
        Catch ex As Exception
            ' Any failure, including one partway through the rows, is logged with the user label,
            ' and the items added so far stay in the menu.
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
        End Try
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer_Aggiornamenti.Tick


        Try

            ' The first tick follows the designer interval. Each tick then sets 4 hours
            ' (14,400,000 ms) for the next one.
            Timer_Aggiornamenti.Interval = TimeSpan.FromHours(4.0F).TotalMilliseconds
            Dim VarProcess2() As Process
            VarProcess2 = ProcessiPerNome("verifica_aggiornamento", My.Computer.Name)
            ' This runs when any checker is still running. Those are all killed before a
            ' fresh one starts.
            If VarProcess2.Length > 0 Then
                ' Only element 0 is killed and awaited, then the list is fetched again, until no
                ' process remains.
                Do
                    If VarProcess2.Length > 0 Then
                        VarProcess2(0).Kill()
                        VarProcess2(0).WaitForExit()
                    End If
                    Call loading.Pausa(0)
                    VarProcess2 = ProcessiPerNome("verifica_aggiornamento", My.Computer.Name)
                Loop Until VarProcess2.Length = 0
            End If

            loading.ScriviLogErroreData("  - Utente:  " & label_txt_user.Text & "  Verifica aggiornamenti avviata ", True)

            ' Starts the checker from the application folder after the log entry is written.
            Process.Start(IO.Path.Combine(Application.StartupPath, "verifica_aggiornamento.exe"))

        Catch ex As Exception

            ' Star lines frame the message and the trace in the log.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)

            ' All spaces are stripped from the stack trace before it is logged.
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try

    End Sub

    Private Sub aggiungi_carpette_Click(sender As Object, e As EventArgs)
        ' Dispose runs before ShowDialog, and the same order is used for inseriscidocumenti.
        crea_carpette.Dispose()
        crea_carpette.ShowDialog()
    End Sub

    Private Sub aggiungi_documenti_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_aggiungi_documenti.Click
        inseriscidocumenti.Dispose()
        inseriscidocumenti.ShowDialog()
    End Sub

End Class
