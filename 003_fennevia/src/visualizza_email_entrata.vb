Imports System.ComponentModel

Public Class visualizza_email_entrata
    ''' <summary>
    ''' Holds the raw "msg" field as read from the database; unlike the browser content, eleMess
    ''' never decodes or trims it.
    ''' </summary>
    Public testoprint


    Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape is character 27, so this compares the typed key against that code.
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Hides the form after it has closed, swallowing any error the hide raises.
    ''' </summary>
    Private Sub chiudi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Loads the record whose protocol number is the text of the first selected item in
    ''' principale.ListView1, fills the labels, renders the message, then styles the title bar.
    ''' </summary>
    Private Sub visualizza_email_entrata_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        Me.Icon = principale.Icon
        Dim Connection As New ADODB.Connection
        Dim Recordset_user As New ADODB.Recordset
        Try
            Connection.ConnectionString = loading.stringa_connect_db
            Connection.Open()
            ' With no selected item or non-numeric text, this line throws and control jumps to the
            ' log-and-dialog handler.
            Recordset_user.Open("Select * From protocollo_email_entrata where numero_protocollo = " & CInt(principale.ListView1.SelectedItems.Item(0).Text), Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            id.Text = Recordset_user.Fields("numero_protocollo").Value
            data_inserimento.Text = Recordset_user.Fields("datainserimento").Value
            Me.Text += "  - " & Recordset_user.Fields("anno").Value


            txtOg.Text = Recordset_user.Fields("oggetto").Value
            data.Text = Format(Recordset_user.Fields("data").Value, "dd/MM/yyyy HH:mm")


            txtDest.Text = Recordset_user.Fields("A").Value
            lblMItt.Text = Recordset_user.Fields("Mittente").Value

            ult_modifica.Text = Recordset_user.Fields("ultima_modifica").Value
            ' The decoded message is shown, while testoprint keeps the undecoded text.
            eleMess(Recordset_user.Fields("msg").Value)
            testoprint = Recordset_user.Fields("msg").Value
            Recordset_user.Close()
            Connection.Close()

        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            ' Disposing the default instance first makes the next access build a fresh error form,
            ' so no earlier text remains.
            gestione_errore.Dispose()

            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' State is a bit mask; closing only when the open bit is set avoids closing an object
            ' already closed above.
            If (Recordset_user.State And CInt(ADODB.ObjectStateEnum.adStateOpen)) <> 0 Then Recordset_user.Close()
            If (Connection.State And CInt(ADODB.ObjectStateEnum.adStateOpen)) <> 0 Then Connection.Close()
        End Try
        ' Topmost applies only while loading.
        Me.TopMost = False

        sopra.Height = 32
        sopra.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Decodes quoted-printable text and keeps only the HTML part before giving it to the browser
    ''' control.
    ''' </summary>
    Sub eleMess(ByVal messag As String)
        Dim inizio As Integer
        Dim fine As Integer
        inizio = -1
        fine = -1
        ' Removes soft line breaks ("=" at end of line) so split escapes join back together.
        messag = messag.Replace("=" & vbCrLf, "")
        ' Turns each "=" plus two uppercase hex digits into that character, for example "=E8" into
        ' Chr(232); "=00" is left as is.
        messag = System.Text.RegularExpressions.Regex.Replace(messag, "=(?!00)([0-9A-F]{2})", Function(m) Chr(Convert.ToInt32(m.Groups(1).Value, 16)))

        inizio = LCase(messag).IndexOf("<html")
        If inizio > -1 Then
            fine = LCase(messag).LastIndexOf("</html>")
            If fine = -1 Then fine = Len(messag) - 7
            ' For example, "<html" at 10 and "</html>" at 50 give length 47, ending just after the
            ' closing tag; with no closing tag the cut runs to the end.
            messag = messag.Substring(inizio, Math.Abs(fine - inizio + 7))
        End If
        wb1.DocumentText = messag
    End Sub
    Private Sub bt_stampa_Click(sender As Object, e As EventArgs) Handles bt_stampa.Click
        ' Prints whatever wb1 currently shows, which is the trimmed HTML.
        wb1.ShowPrintDialog()
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub visualizza_email_entrata_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing
        Me.Hide()
    End Sub
End Class
