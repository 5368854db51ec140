' Loads the figures shown on the statistics form. Each counting routine opens its own ADODB
' connection from loading.stringa_connect_db, runs one query, writes an eight-digit zero-padded
' total into a label and closes the connection, so no connection is shared between calls.
' caricaestensioni instead tallies file extensions from document and attachment paths into the
' shared dictionary listaestensioni. On failure the counting routines close attendere and write a
' four-line block through loading.ScriviLogErroreData, while caricaestensioni discards its errors
' without logging.
Imports Microsoft.Office.Interop
Partial Public Class statistiche
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears listaestensioni first so repeated calls do not stack counts, then adds one per row
    ''' under the lowercased extension, so "Report.PDF" and "scan.pdf" both land on ".pdf" with a
    ''' count of 2.
    ''' </summary>
    Public Sub caricaestensioni()
        Try
            listaestensioni.Clear()
            Dim oadoCn As New ADODB.Connection
            Dim oadoRs As New ADODB.Recordset
            oadoCn.ConnectionString = loading.stringa_connect_db
            oadoCn.Open()
            Dim cSQL As String
            ' Under SQL null logic a row whose categorie is Null makes both tests unknown, so it
            ' is left out along with the two named categories.
            cSQL = "Select * From doc Where (Not (categorie ='Eventi da ricordare') and not(categorie='Memo'))"
            oadoRs.Open(cSQL, oadoCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While oadoRs.EOF = False
                loading.Pausa(20)
                Try
                    ' The inner Try covers a single row, so a value that Path.GetExtension or
                    ' ToString rejects drops only that row from the tally.
                    If listaestensioni.ContainsKey(IO.Path.GetExtension(oadoRs.Fields("documento").Value.ToString.ToLower).ToLower) = False Then

                        listaestensioni.Add(IO.Path.GetExtension(oadoRs.Fields("documento").Value.ToString.ToLower).ToLower, 1)
                    Else
                        listaestensioni(IO.Path.GetExtension(oadoRs.Fields("documento").Value.ToString.ToLower).ToLower) += 1
                    End If
                Catch ex As Exception

                End Try


                ' MoveNext sits outside the inner Try, so a failing row is still passed over
                ' instead of being read again forever.
                oadoRs.MoveNext()
            End While

            oadoRs.Close()

            ' The recordset is reopened on the same connection and feeds the same dictionary, so
            ' each extension's total combines documents and attachments.
            cSQL = "Select * From allegati"
            oadoRs.Open(cSQL, oadoCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While oadoRs.EOF = False
                loading.Pausa(20)
                Try
                    If listaestensioni.ContainsKey(IO.Path.GetExtension(oadoRs.Fields("percorso_allegato").Value.ToString.ToLower).ToLower) = False Then

                        listaestensioni.Add(IO.Path.GetExtension(oadoRs.Fields("percorso_allegato").Value.ToString.ToLower).ToLower, 1)
                    Else
                        listaestensioni(IO.Path.GetExtension(oadoRs.Fields("percorso_allegato").Value.ToString.ToLower).ToLower) += 1
                    End If
                Catch ex As Exception

                End Try


                oadoRs.MoveNext()
            End While

            oadoRs.Close()

            ' An error anywhere above jumps to the silent outer Catch, leaving listaestensioni
            ' with whatever counts were gathered up to that point.
            oadoCn.Close()


        Catch ex As Exception

        End Try
    End Sub
    Private Sub statistiche_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Setting TopMost on and then off brings the form to the front without keeping it above
        ' other windows.
        TopMost = True
        TopMost = False
        Me.Icon = principale.Icon
        ' These calls run one after another on the UI thread during Load, each opening and closing
        ' its own connection.
        calcola()

        dimensionitotali()
        dimensioniback()
        dimensionidocumenti()
        totale_carpette_sottocarpette_fascicoli()
        calcolaemail()
        totale_rubrica()
        totale_password()
        totale_doc_imp_da_email()
        totale_preferiti()
        ' A width of -2 tells the ListView to size the column to its header text, or to fill the
        ' remaining width if it is the last column.
        lista_estensioni.Columns(1).Width = -2

        ' Each colour channel is the theme value plus 35, so (30, 60, 90) gives (65, 95, 125).
        ' Color.FromArgb throws if any channel goes over 255, so theme values above 220 would stop
        ' Load here.
        Panel_button.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_crea_report.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        sopra1a.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ' Centres the title in its parent using integer division: with a parent 400 wide and a
        ' title 120 wide, Left becomes 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' COUNT(*) returns a single row, and D8 pads the total to eight digits, so 42 shows as
    ''' "00000042". A total with more than eight digits is shown in full.
    ''' </summary>
    Private Sub calcolaemail()
        Try
            Dim oadoCn As New ADODB.Connection
            Dim oadoRs As New ADODB.Recordset
            oadoCn.ConnectionString = loading.stringa_connect_db
            oadoCn.Open()
            Dim cSQL As String = "Select COUNT(*) as TotalRecords From protocollo_email_entrata"
            oadoRs.Open(cSQL, oadoCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            email_entrata.Text = CType(oadoRs.Fields("TotalRecords").Value, Integer).ToString("D8")

            oadoRs.Close()
            oadoCn.Close()

        Catch ex As Exception
            ' Closing attendere on error stops the wait form from staying open after a failed
            ' query.
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub
    ''' <summary>
    ''' The connection is declared outside the Try so the Catch can close it when the failure
    ''' happens after Open.
    ''' </summary>
    Private Sub totale_rubrica()
        Dim oadoCn As New ADODB.Connection
        Try
            Dim oadoRs As New ADODB.Recordset
            oadoCn.ConnectionString = loading.stringa_connect_db
            oadoCn.Open()
            Dim cSQL As String = "Select COUNT(*) as TotalRecords From rubrica_email"
            oadoRs.Open(cSQL, oadoCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_num_rubrica.Text = CType(oadoRs.Fields("TotalRecords").Value, Integer).ToString("D8")
            oadoRs.Close()
            oadoCn.Close()
        Catch ex As Exception
            If oadoCn.State <> ADODB.ObjectStateEnum.adStateClosed Then oadoCn.Close()
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub
    ''' <summary>
    ''' Counts rows by RecordCount instead of COUNT(*), so every matching doc row is fetched. Rows
    ''' where the link column is Null have a Null length, which fails the test, so they are not
    ''' counted.
    ''' </summary>
    Private Sub totale_doc_imp_da_email()
        Try
            Dim oadoCn As New ADODB.Connection
            Dim oadoRs As New ADODB.Recordset
            oadoCn.ConnectionString = loading.stringa_connect_db
            oadoCn.Open()
            Dim cSQL As String = "Select * From doc where len(legame_di_riferimento_con_email)>0"
            ' A keyset cursor lets RecordCount report the real row count.
            ' A forward-only cursor would give -1 here.
            oadoRs.Open(cSQL, oadoCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_doc_da_email.Text = oadoRs.RecordCount.ToString("D8")
            oadoRs.Close()
            oadoCn.Close()
        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the other counters, applied to gestione_password. If Open succeeds but a
    ''' later step fails, the connection is left for the runtime to release.
    ''' </summary>
    Private Sub totale_password()
        Try
            Dim oadoCn As New ADODB.Connection
            Dim oadoRs As New ADODB.Recordset
            oadoCn.ConnectionString = loading.stringa_connect_db
            oadoCn.Open()
            Dim cSQL As String = "Select COUNT(*) as TotalRecords From gestione_password"
            oadoRs.Open(cSQL, oadoCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_password.Text = CType(oadoRs.Fields("TotalRecords").Value, Integer).ToString("D8")
            oadoRs.Close()
            oadoCn.Close()

        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub

    ''' <summary>
    ''' Counts the rows in preferiti for tot_preferiti. An error here is logged and the label keeps
    ''' its previous text.
    ''' </summary>
    Private Sub totale_preferiti()
        Try
            Dim oadoCn As New ADODB.Connection
            Dim oadoRs As New ADODB.Recordset
            oadoCn.ConnectionString = loading.stringa_connect_db
            oadoCn.Open()
            Dim cSQL As String = "Select COUNT(*) as TotalRecords From preferiti"
            oadoRs.Open(cSQL, oadoCn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_preferiti.Text = CType(oadoRs.Fields("TotalRecords").Value, Integer).ToString("D8")
            oadoRs.Close()
            oadoCn.Close()

        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub
End Class
