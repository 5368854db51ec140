Imports ADODB

''' <summary>
''' Protocolla una e-mail in entrata nella tabella protocollo_email_entrata, o ne modifica una già
''' registrata (page = "modifica", idmodifica = numero di protocollo). Il numero è progressivo su
''' tutto l'archivio, come lo leggono visualizza_email_entrata e l'eliminazione dell'ultima e-mail.
''' </summary>
Public Class menu_mail
    ''' <summary>
    ''' Load and salvaemail compare this with "modifica" exactly and case-sensitively. Any other
    ''' value, including the default empty string, protocols a new e-mail. Set it, and idmodifica,
    ''' before the form loads.
    ''' </summary>
    Public page As String = ""
    ''' <summary>
    ''' Protocol number of the row to edit, read only when page is "modifica". comandoprotocollo
    ''' matches it against numero_protocollo.
    ''' </summary>
    Public idmodifica As Integer = 0

    Private Sub menu_mail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Setting TopMost on and then off raises the form above other windows without leaving it
        ' always on top.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon
        ' Invalid colour values make CInt or FromArgb throw. The error is ignored, and the header
        ' keeps its designer colour.
        Try
            sopra.BackColor = Color.FromArgb(CInt(loading.coloreuno), CInt(loading.coloredue), CInt(loading.coloretre))
        Catch ex As Exception
        End Try
        ' Default date for a new e-mail. In edit mode caricaemail overwrites it unless the stored
        ' date is null.
        data.Value = Now
        Try
            If page = "modifica" Then
                titolo_form.Text = "MODIFICA E-MAIL IN ENTRATA"
                caricaemail()
            Else
                ' This number is only a preview. salvaemail reads the next number again when
                ' saving, so the saved number can differ if another e-mail is protocolled in the
                ' meantime. If the highest number is 57, this shows 58 / current year.
                lb_protocollo.Text = "Protocollo N. " & prossimonumeroprotocollo() & " / " & Year(Now)
            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
        ' Centers the title inside its parent, using integer division for both axes.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
    End Sub

    ''' <summary>
    ''' Fills the fields from the row whose numero_protocollo equals idmodifica. If no row matches,
    ''' the fields stay empty and the label keeps its designer text.
    ''' </summary>
    Private Sub caricaemail()
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            ' The connection argument is left out because the command already carries cn as its
            ' ActiveConnection.
            rs.Open(comandoprotocollo(cn, idmodifica), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If Not rs.EOF Then
                ' Null fields show as empty text, because DBNull.ToString returns an empty string.
                lb_protocollo.Text = "Protocollo N. " & rs.Fields("numero_protocollo").Value.ToString & " / " & rs.Fields("anno").Value.ToString
                txt_mittente.Text = rs.Fields("Mittente").Value.ToString
                txt_email.Text = rs.Fields("da").Value.ToString
                txt_a.Text = rs.Fields("A").Value.ToString
                txt_oggetto.Text = rs.Fields("oggetto").Value.ToString
                If Not IsDBNull(rs.Fields("data").Value) Then data.Value = CDate(rs.Fields("data").Value)
                txt_msg.Text = rs.Fields("msg").Value.ToString
            End If
            rs.Close()
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>Numero che riceverà la prossima e-mail: l'ultimo dell'archivio più uno, 1 se vuoto.</summary>
    Public Function prossimonumeroprotocollo() As Integer
        ' Starting at 1 covers the empty table, where RecordCount is 0.
        Dim prossimo As Integer = 1
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            ' The keyset cursor makes RecordCount report the real row count instead of -1.
            rs.Open("Select TOP 1 * From protocollo_email_entrata ORDER BY numero_protocollo DESC", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If rs.RecordCount >= 1 Then
                prossimo = CInt(rs.Fields("numero_protocollo").Value.ToString) + 1
            End If
            rs.Close()
        Finally
            cn.Close()
        End Try
        Return prossimo
    End Function

    ''' <summary>
    ''' Registra la e-mail (nuova o in modifica) e restituisce il suo numero di protocollo.
    ''' </summary>
    Public Function salvaemail(ByVal mittente As String, ByVal emailmittente As String, ByVal destinatario As String, ByVal oggetto As String, ByVal dataemail As Date, ByVal testo As String) As Integer
        Dim numeroprotocollo As Integer
        Dim anno As Integer
        ' The number is computed before this method opens its own connection, because
        ' prossimonumeroprotocollo opens and closes a separate one.
        If page <> "modifica" Then numeroprotocollo = prossimonumeroprotocollo()
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            If page = "modifica" Then
                rs.Open(comandoprotocollo(cn, idmodifica), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                ' A missing row raises an error that bt_salva_Click catches, so nothing is written
                ' and the form stays open.
                If rs.EOF Then
                    rs.Close()
                    Throw New Exception("L'e-mail con protocollo " & idmodifica & " non è più presente nell'archivio.")
                End If
                ' In edit mode the number and year come from the stored row and are never changed.
                numeroprotocollo = CInt(rs.Fields("numero_protocollo").Value)
                anno = CInt(rs.Fields("anno").Value)
            Else
                anno = Year(Now)
                ' Opening the whole table gives a recordset that AddNew can append a row to.
                rs.Open("protocollo_email_entrata", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                rs.AddNew()
                rs.Fields("numero_protocollo").Value = numeroprotocollo
                rs.Fields("anno").Value = anno
                ' The insertion time is written only for new records, so edits keep the original
                ' value.
                rs.Fields("datainserimento").Value = Format(Now(), "dd/MM/yyyy HH:mm")
            End If
            rs.Fields("Mittente").Value = mittente
            rs.Fields("da").Value = emailmittente
            ' The sender address is written to both da and email.
            rs.Fields("email").Value = emailmittente
            rs.Fields("A").Value = destinatario
            rs.Fields("oggetto").Value = oggetto
            ' The date is stored as text in dd/MM/yyyy HH:mm form, so seconds are dropped.
            rs.Fields("data").Value = Format(dataemail, "dd/MM/yyyy HH:mm")
            rs.Fields("msg").Value = testo
            rs.Fields("ultima_modifica").Value = Format(Now(), "dd/MM/yyyy HH:mm") & " - " & principale.label_txt_user.Text
            ' One Update serves both paths: it inserts the AddNew row or saves the edited one.
            rs.Update()
            rs.Close()
        Finally
            cn.Close()
        End Try
        ' Logging happens only after Update has succeeded and the connection is closed.
        If page = "modifica" Then
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  E-mail in entrata " & numeroprotocollo & "/" & anno & " modificata '" & oggetto & "'", True)
        Else
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  E-mail in entrata protocollata " & numeroprotocollo & "/" & anno & " '" & oggetto & "'", True)
        End If
        Return numeroprotocollo
    End Function

    Private Sub bt_salva_Click(sender As Object, e As EventArgs) Handles bt_salva.Click
        ' Only sender and subject are required. Text made only of spaces counts as empty.
        If Len(Trim(txt_mittente.Text)) < 1 Or Len(Trim(txt_oggetto.Text)) < 1 Then
            ' Disposing first makes the next access build a fresh dialog.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Verificare la corretta compilazione di tutti i campi"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        Try
            Dim numeroprotocollo As Integer = salvaemail(txt_mittente.Text, txt_email.Text, txt_a.Text, txt_oggetto.Text, data.Value, txt_msg.Text)
            loading.Alert("E-mail protocollata.", "Protocollo numero " & numeroprotocollo, frmAlert.alertTypeEnum.Success)
            ' The document list is redrawn only when the e-mail archive is the current category.
            If principale.appoggiocategoria = "Archivio E-mail" Then
                principale.visualizzadocumenti()
            End If
            principale.aggiorna_recenti.Start()
            principale.operazioneconclusa()
            ' The form closes only on success, so the typed data stays on screen after an error.
            Me.Close()
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the parameterized query shared by caricaemail and salvaemail. The ? is bound by
    ''' position to a 4-byte integer, so the number is never pasted into the SQL text. The caller
    ''' opens the recordset from the returned command.
    ''' </summary>
    Private Function comandoprotocollo(cn As ADODB.Connection, numeroprotocollo As Integer) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        cmd.CommandText = "Select * From protocollo_email_entrata where numero_protocollo = ?"
        cmd.Parameters.Append(cmd.CreateParameter("numero_protocollo", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, numeroprotocollo))
        Return cmd
    End Function


    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub
End Class
