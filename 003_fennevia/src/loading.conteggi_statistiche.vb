' Gathers archive statistics for the loading form by counting rows in database tables and tallying
' file extensions, then hands off to inviomail. It also holds smaller helpers for holiday ribbon
' images, byte-size text, window dragging, email text files and process owners. The counting runs
' as a chain: calcola ends in its Finally block by calling caricacategorie, which ends by calling
' caricaestensioni, which ends by calling inviomail. So a failure in one stage is logged and the
' next stage still runs. Each stage opens its own ADODB connection from stringa_connect_db, reuses
' one Recordset, and leaves its results in shared fields such as tot_doc, total_fascicoli and
' listaestensioni.
Imports System.IO
Imports Bunifu
Imports Bunifu.Framework.UI
Imports Bunifu.Framework.Lib
Imports System.Windows.Forms.ListView
Imports System.Management
Partial Public Class loading
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' First stage of the statistics chain: counts the rows of doc, allegati and qrcode, plus some
    ''' filtered subsets of doc, into the shared tot_* fields. It also reads codiceidentificativo,
    ''' and then always moves on to caricacategorie.
    ''' </summary>
    Private Sub calcola()
        ' Declared outside the Try so the Catch block can still close it if a query fails partway.
        Dim Connection As New ADODB.Connection
        Try
            Dim Recordset As New ADODB.Recordset


            Connection.ConnectionString = stringa_connect_db
            Connection.Open()


            Dim sql As String = "Select * From doc"
            ' A keyset cursor with optimistic locking makes RecordCount give the real
            ' row count. A forward-only cursor would report -1.
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)


            ' Every query below reuses this one Recordset, so it must be closed before the next
            ' Open, or ADO refuses to open it again.
            tot_doc = Recordset.RecordCount
            Recordset.Close()
            ' Kept in its own Try so that a missing table or a missing row with id=1 doesn't skip
            ' the remaining counts. On failure codiceidentificativo keeps whatever value it had
            ' before.
            Try
                sql = "Select * From codiceidentificativo where id=1"
                Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                codiceidentificativo = Recordset.Fields("codice").Value
                Recordset.Close()
            Catch ex As Exception
                ' Closes the Recordset only if the failure happened after Open, so the next query
                ' can reopen it.
                If Recordset.State <> ADODB.ObjectStateEnum.adStateClosed Then Recordset.Close()

            End Try


            ' Counts doc rows whose ricorda flag is set, which is a different number from tot_prom
            ' below, which counts by category.
            sql = "Select * From doc where ricorda=True"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            prom_attivi = Recordset.RecordCount
            Recordset.Close()


            sql = "Select * From doc where categorie='Eventi da ricordare'"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_prom = Recordset.RecordCount
            Recordset.Close()


            sql = "Select * From doc where categorie='Memo'"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_memo = Recordset.RecordCount
            Recordset.Close()


            sql = "Select * From allegati"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_allegati = Recordset.RecordCount
            Recordset.Close()


            sql = "Select * From qrcode"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_qrcode = Recordset.RecordCount
            Recordset.Close()



            Connection.Close()
        Catch ex As Exception
            ' Writes the failure as a block framed by marker lines. The stack trace has its spaces
            ' stripped to make it compact.
            ScriviLogErroreData("  ***  ", False)
            ScriviLogErroreData("  - Errore : " + ex.Message, True)
            ScriviLogErroreData("  - Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            ScriviLogErroreData("  ***  ", False)
            ' Checked first because the error may have come from Connection.Open itself, leaving
            ' nothing to close.
            If Connection.State <> ADODB.ObjectStateEnum.adStateClosed Then Connection.Close()
        Finally
            ' In a Finally block, so the next stage runs whether or not the counts above
            ' succeeded.
            caricacategorie()
        End Try
    End Sub
    ''' <summary>
    ''' Removes list items whose Text repeats an earlier item, keeping the first occurrence. Walking
    ''' backwards, the items after index i are already unique when i is reached, so at most one
    ''' match can exist and Exit For is enough. Removing at j &gt; i never shifts index i or below,
    ''' so the outer loop stays valid. Example: A, B, A, A becomes A, B, A at i=2, then A, B at i=0.
    ''' </summary>
    Public Sub RemoveDuplicates(lstView As System.Windows.Forms.ListView)
        Dim lstViewItem1 As ListViewItem
        Dim lstViewItem2 As ListViewItem
        Dim iCount1 As Integer, iCount2 As Integer
        For i As Integer = lstView.Items.Count - 1 To 0 Step -1
            lstViewItem1 = lstView.Items(i)
            iCount1 += 1
            For j As Integer = (i + 1) To lstView.Items.Count - 1
                lstViewItem2 = lstView.Items(j)
                If lstViewItem1.Text = lstViewItem2.Text Then
                    lstView.Items.Remove(lstViewItem2)
                    iCount2 += 1
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Third stage: rebuilds listaestensioni as a map from lowercase file extension to the number
    ''' of files with it. Document paths and attachment paths are counted into the same dictionary,
    ''' so their totals add together. It always ends by calling inviomail.
    ''' </summary>
    Public Sub caricaestensioni()
        Try
            ' Cleared first so that running the chain again doesn't add onto the previous counts.
            listaestensioni.Clear()
            Dim Connection As New ADODB.Connection
            Dim Recordset As New ADODB.Recordset

            Connection.ConnectionString = stringa_connect_db
            Connection.Open()

            ' Leaves out the two categories that are counted separately as reminders and memos in
            ' calcola.
            Dim sql As String = "Select * From doc Where (Not (categorie ='Eventi da ricordare') and not(categorie='Memo'))"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            While Recordset.EOF = False
                ' Pausa is called once per row, so the time this takes grows with the number of
                ' rows.
                Pausa(20)
                Try
                    ' The extension is lowercased, so "Report.PDF" and "note.pdf" both count under
                    ' ".pdf". The first sighting adds the key with 1, and later sightings
                    ' increment it.
                    If listaestensioni.ContainsKey(System.IO.Path.GetExtension(Recordset.Fields("documento").Value.ToString.ToLower).ToLower) = False Then
                        listaestensioni.Add(System.IO.Path.GetExtension(Recordset.Fields("documento").Value.ToString.ToLower).ToLower, 1)
                    Else
                        listaestensioni(System.IO.Path.GetExtension(Recordset.Fields("documento").Value.ToString.ToLower).ToLower) += 1
                    End If


                Catch ex As Exception

                End Try
                Recordset.MoveNext()
            End While

            Recordset.Close()

            ' Attachments go into the same dictionary, so an extension that appears in both tables
            ' gets one combined count.
            sql = "Select * From allegati"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            While Recordset.EOF = False
                Pausa(20)
                Try
                    If listaestensioni.ContainsKey(System.IO.Path.GetExtension(Recordset.Fields("percorso_allegato").Value.ToString.ToLower).ToLower) = False Then
                        listaestensioni.Add(System.IO.Path.GetExtension(Recordset.Fields("percorso_allegato").Value.ToString.ToLower).ToLower, 1)
                    Else
                        listaestensioni(System.IO.Path.GetExtension(Recordset.Fields("percorso_allegato").Value.ToString.ToLower).ToLower) += 1
                    End If
                Catch ex As Exception

                End Try
                Recordset.MoveNext()
            End While

            Recordset.Close()

            Connection.Close()
        Catch ex As Exception
            ScriviLogErroreData("  ***  ", False)
            ScriviLogErroreData("  - Errore : " + ex.Message, True)
            ScriviLogErroreData("  - Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            ScriviLogErroreData("  ***  ", False)
        Finally
            ' Runs even when the counting fails, so inviomail may see an empty or partial
            ' listaestensioni.
            inviomail()
        End Try
    End Sub
    ''' <summary>
    ''' Second stage: counts rows in categories (minus the two special ones), folders, files,
    ''' sub-files, incoming and outgoing email logs, the address book, stored passwords, imported
    ''' emails and container groups. It then always continues with caricaestensioni.
    ''' </summary>
    Private Sub caricacategorie()
        Dim Connection As New ADODB.Connection
        Try
            Dim Recordset As New ADODB.Recordset

            Connection.ConnectionString = stringa_connect_db
            Connection.Open()

            Dim sql As String = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            ' Stored in total_doc, a separate field from tot_doc set in calcola, and it holds the
            ' number of categories, not documents.
            total_doc = Recordset.RecordCount
            Recordset.Close()

            sql = "Select * From carpette"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            total_sottocarpette = Recordset.RecordCount
            Recordset.Close()

            sql = "Select * From fascicolo"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            total_fascicoli = Recordset.RecordCount
            Recordset.Close()

            sql = "Select * From sottofascicolo"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            total_sottofascicoli = Recordset.RecordCount
            Recordset.Close()

            sql = "Select * From protocollo_email_entrata"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            total_email_entrata = Recordset.RecordCount
            Recordset.Close()

            sql = "Select * From protocollo_email_uscita"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            total_total_email_uscita = Recordset.RecordCount
            Recordset.Close()
            sql = "Select * From rubrica_email"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_rubrica = Recordset.RecordCount
            Recordset.Close()
            sql = "Select * From gestione_password"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_password = Recordset.RecordCount
            Recordset.Close()
            ' Counts only documents whose email link text is longer than one character, so empty
            ' and single-character values are left out.
            sql = "Select * From doc where len(legame_di_riferimento_con_email)>1"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            tot_import_email = Recordset.RecordCount
            Recordset.Close()
            sql = "Select * From gruppo_contenitori"
            Recordset.Open(sql, Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            tot_gruppi_contenitori = Recordset.RecordCount
            Recordset.Close()

            Connection.Close()
        Catch ex As Exception
            ScriviLogErroreData("  ***  ", False)
            ScriviLogErroreData("  - Errore : " + ex.Message, True)
            ScriviLogErroreData("  - Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            ScriviLogErroreData("  ***  ", False)
            ' Same guarded close as in calcola, in case Open or an earlier step failed.
            If Connection.State <> ADODB.ObjectStateEnum.adStateClosed Then Connection.Close()
        Finally
            ' Runs whether or not the counts succeeded, continuing the chain.
            caricaestensioni()
        End Try
    End Sub
    ''' <summary>
    ''' Sets a seasonal background image on the main form's ribbon based on today's month and day.
    ''' Month and Day are integers compared against string literals, which VB converts implicitly.
    ''' The date ranges don't overlap, so at most one image is set per day. On any other day the
    ''' background is left untouched. Errors, such as a missing image file, are swallowed.
    ''' </summary>
    Private Sub festa()
        Try
            ' Example: on 23 December the month matches 12 and 20 <= 23 <= 31, so the Christmas
            ' image is shown. The same image continues from 1 to 5 January below.
            If Date.Now.Month = "12" Then
                ' 25 Dicembre -  Natale
                If Date.Now.Day >= "20" And Date.Now.Day <= "31" Then
                    DirectCast(My.Forms.principale.ribbonControl1, Control).BackgroundImage = ImmagineDaFile(Application.StartupPath + "\icon\icone_grandi\merry_christmas.png")
                End If
            End If
            If Date.Now.Month = "1" Then
                ' Fine Natale
                If Date.Now.Day >= "1" And Date.Now.Day < "6" Then
                    DirectCast(My.Forms.principale.ribbonControl1, Control).BackgroundImage = ImmagineDaFile(Application.StartupPath + "\icon\icone_grandi\merry_christmas.png")
                End If
            End If
            If Date.Now.Month = "1" Then
                '6 Gennaio - Epifania
                If Date.Now.Day = "6" Then
                    DirectCast(My.Forms.principale.ribbonControl1, Control).BackgroundImage = ImmagineDaFile(Application.StartupPath + "\icon\icone_grandi\befanA.png")
                End If
            End If
            If Date.Now.Month = "8" Then
                ' 15 Agosto - Ferragosto
                If Date.Now.Day = "15" Then
                    DirectCast(My.Forms.principale.ribbonControl1, Control).BackgroundImage = ImmagineDaFile(Application.StartupPath + "\icon\icone_grandi\festa.png")
                End If
            End If
            If Date.Now.Month = "5" Then
                ' 1 Maggio - Lavoro
                If Date.Now.Day = "1" Then
                    DirectCast(My.Forms.principale.ribbonControl1, Control).BackgroundImage = ImmagineDaFile(Application.StartupPath + "\icon\icone_grandi\festa.png")
                End If
            End If
            If Date.Now.Month = "4" Then
                ' 25 Aprile - Liberazione
                If Date.Now.Day = "25" Then
                    DirectCast(My.Forms.principale.ribbonControl1, Control).BackgroundImage = ImmagineDaFile(Application.StartupPath + "\icon\icone_grandi\festa.png")
                End If
            End If
            If Date.Now.Month = "2" Then
                ' Festa 14 febbraio - San Valentino
                If Date.Now.Day = "14" Then
                    DirectCast(My.Forms.principale.ribbonControl1, Control).BackgroundImage = ImmagineDaFile(Application.StartupPath + "\icon\icone_grandi\festa.png")
                End If
            End If
            If Date.Now.Month = "6" Then
                ' Festa 2 Giugno - Fondazione Repubblica
                If Date.Now.Day = "2" Then
                    DirectCast(My.Forms.principale.ribbonControl1, Control).BackgroundImage = ImmagineDaFile(Application.StartupPath + "\icon\icone_grandi\festa.png")
                End If
            End If
            If Date.Now.Month = "11" Then
                ' Covers 1 and 2 November with the generic holiday image.
                If Date.Now.Day >= "1" And Date.Now.Day <= "2" Then
                    DirectCast(My.Forms.principale.ribbonControl1, Control).BackgroundImage = ImmagineDaFile(Application.StartupPath + "\icon\icone_grandi\festa.png")
                End If
            End If
            If Date.Now.Month = "12" Then
                ' Festa 8 Dicembre - Immacolata Concezione
                If Date.Now.Day = "8" Then
                    DirectCast(My.Forms.principale.ribbonControl1, Control).BackgroundImage = ImmagineDaFile(Application.StartupPath + "\icon\icone_grandi\festa.png")
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub AlertClicked(alertId As Long)

    End Sub
    ''' <summary>
    ''' Turns a byte count into text with two decimals and a unit. The loop divides at least once,
    ''' so the result is never in " B": 500 gives "0.49 KB", 1536 gives "1.50 KB", and 5,000,000
    ''' gives 4882.8 then 4.77, so "4.77 MB". The sign is dropped through Math.Abs, so -2048 gives
    ''' "2.00 KB". If an exception is thrown, the function returns Nothing.
    ''' </summary>
    Function ritornadimensione(Bytes As Double, Optional Style As Integer = 1) As String
        Try
            Dim Suffix As String() = New String() {" B", " KB", " MB", " GB", " TB", " PB", " EB", " ZB", " YB", " XX"}
            Dim i As Double = Math.Abs(Bytes)
            Dim j As Integer = 0
            ' A Do...Loop While checks after the body, which is why even values under 1024 get
            ' divided once.
            Do
                i /= 1024
                j += 1
            Loop While i >= 1024

            ' The format "###,###,##0.00" always keeps at least one integer digit and exactly two
            ' decimals, with group separators for large values.
            ritornadimensione = Format(i, "###,###,##0.00") & Suffix(j)
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Starts a manual window drag on left click by storing the cursor's offset from the form's
    ''' top-left corner in X and Y.
    ''' </summary>
    Private Sub GunaPanel1_MouseDown(sender As Object, e As MouseEventArgs)
        If e.Button = MouseButtons.Left Then
            trascinamento = True
            X = Cursor.Position.X - Left
            Y = Cursor.Position.Y - Top
        End If
    End Sub

    ''' <summary>
    ''' While dragging, places the form so the stored offset from the cursor stays the same, making
    ''' the window follow the mouse.
    ''' </summary>
    Private Sub GunaPanel1_MouseMove(sender As Object, e As MouseEventArgs)
        If trascinamento Then
            Top = Cursor.Position.Y - Y
            Left = Cursor.Position.X - X
        End If
    End Sub

    ''' <summary>
    ''' Ends the drag for any mouse button release.
    ''' </summary>
    Private Sub GunaPanel1_MouseUp(sender As Object, e As MouseEventArgs)
        trascinamento = False
    End Sub
    ''' <summary>
    ''' Returns True at the first open form whose Name exactly matches (case-sensitive). Otherwise
    ''' returns False, including when no forms are open.
    ''' </summary>
    Function VerificaFormAperto(ByVal nomeForm As String) As Boolean
        For Each appForm As Form In Application.OpenForms
            If appForm.Name = nomeForm Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Returns the whole text of Privacyemail.dll in the startup folder, or an empty string if the
    ''' file is missing or can't be read.
    ''' </summary>
    Public Function privacyemail() As String
        Dim testo As String = ""
        Try
            If System.IO.File.Exists(Application.StartupPath + "\Privacyemail.dll") Then
                Dim vecchiotesto As String
                Using reader As StreamReader = New StreamReader(Application.StartupPath + "\Privacyemail.dll")

                    vecchiotesto = reader.ReadToEnd()

                End Using
                Dim file As IO.StreamWriter
                ' Opened in append mode and closed at once without writing, so the file's content
                ' stays as it was read.
                file = IO.File.AppendText(System.Windows.Forms.Application.StartupPath + "\Privacyemail.dll")
                file.Close()

                testo = vecchiotesto

            End If
        Catch ex As Exception

        End Try
        Return testo
    End Function
    ''' <summary>
    ''' Returns the email header text stored in System.invio_testosuperiore.dll, creating the file
    ''' with a single blank line when it doesn't exist. The creation step is outside the Try, so an
    ''' error while writing reaches the caller instead of returning an empty string.
    ''' </summary>
    Public Function emailtestosopra() As String
        Dim testo As String = ""
        ' File.Exists returns a Boolean, which VB compares with the string "False" by implicit
        ' conversion, so this branch runs only when the file is missing.
        If System.IO.File.Exists(Application.StartupPath + "\System.invio_testosuperiore.dll") = "False" Then
            Dim file1 As System.IO.StreamWriter
            file1 = My.Computer.FileSystem.OpenTextFileWriter(System.Windows.Forms.Application.StartupPath + "\System.invio_testosuperiore.dll", True)
            file1.WriteLine("")
            file1.Close()
            ' Pausa(9000) is called only on the first-run path that has just created the file.
            Pausa(9000)
        End If
        Try
            If System.IO.File.Exists(Application.StartupPath + "\System.invio_testosuperiore.dll") Then
                Dim vecchiotesto As String
                Using reader As StreamReader = New StreamReader(Application.StartupPath + "\System.invio_testosuperiore.dll")

                    vecchiotesto = reader.ReadToEnd()

                End Using
                Dim file As IO.StreamWriter
                file = IO.File.AppendText(System.Windows.Forms.Application.StartupPath + "\System.invio_testosuperiore.dll")
                file.Close()

                testo = vecchiotesto

            End If
        Catch ex As Exception

        End Try
        Return testo
    End Function
    ''' <summary>
    ''' Same pattern as emailtestosopra, but for the footer file System.invio_testoinferiore.dll.
    ''' When missing, it is seeded with a default HTML closing greeting and links, and that text is
    ''' then read back and returned.
    ''' </summary>
    Public Function emailtestosotto() As String
        Dim testo As String = ""
        If System.IO.File.Exists(Application.StartupPath + "\System.invio_testoinferiore.dll") = "False" Then
            Dim file1 As System.IO.StreamWriter
            file1 = My.Computer.FileSystem.OpenTextFileWriter(System.Windows.Forms.Application.StartupPath + "\System.invio_testoinferiore.dll", True)
            file1.WriteLine("Cordiali saluti.<br><br>Download : <a target='_blank' href='https://www.sample-vendor.example/download.asp'>https://www.sample-vendor.example/download.asp</a><br>Sito Web : <a target='_blank' href='https://www.sample-vendor.example'>https://www.sample-vendor.example</a>")
            file1.Close()
            Pausa(9000)
        End If

        Try
            If System.IO.File.Exists(Application.StartupPath + "\System.invio_testoinferiore.dll") Then
                Dim vecchiotesto As String
                Using reader As StreamReader = New StreamReader(Application.StartupPath + "\System.invio_testoinferiore.dll")

                    vecchiotesto = reader.ReadToEnd()

                End Using
                Dim file As IO.StreamWriter
                file = IO.File.AppendText(System.Windows.Forms.Application.StartupPath + "\System.invio_testoinferiore.dll")
                file.Close()

                testo = vecchiotesto

            End If
        Catch ex As Exception

        End Try
        Return testo
    End Function

    ''' <summary>
    ''' Looks up the process with this pid through WMI and returns the user name from
    ''' Win32_Process.GetOwner. Returns an empty string if no process matches, if GetOwner reports
    ''' failure, or if the query throws.
    ''' </summary>
    Public Function GetProcessOwner(ByVal pid As Integer) As String
        Try
            Dim query As String = "Select * From Win32_Process Where ProcessId = " & pid
            Using searcher As New ManagementObjectSearcher(query)
                For Each oReturn As ManagementObject In searcher.Get()
                    ' A two-element array, because GetOwner fills the user in slot 0 and the
                    ' domain in slot 1.
                    Dim retVal(1) As String
                    ' GetOwner returns 0 on success. Any other code skips this process and moves
                    ' on to the next match.
                    If CInt(oReturn.InvokeMethod("GetOwner", retVal)) = 0 Then
                        Return retVal(0)
                    End If
                Next
            End Using
        Catch ex As Exception

        End Try
        Return ""
    End Function
End Class
