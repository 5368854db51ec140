' Adds or edits one entry of the e-mail address book stored in the rubrica_email table, writing
' through an ADODB recordset. The form opens with its save button disabled, and disattivatasto
' re-enables it whenever any field changes. The button's caption picks the mode: "Aggiungi" adds a
' new row, and "Salva" reopens the row whose id is in the selected item of
' rubrica_telefonica.ListView1. After saving, the fields are cleared, the caption goes back to
' "Aggiungi", the address book list is reloaded and the form closes. Errors are logged through
' loading.ScriviLogErroreData and shown in gestione_errore.
Imports System.Data.OleDb
Imports ADODB

Public Class rubrina_nuovo_contatto


    Private Sub salva_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles salva.Click
        ' A name of three characters or fewer stops the save before any connection is opened.
        If Len(nome_cognome.Text) <= 3 Then
            ' Disposing the default form instance makes the next access create a fresh msg_show,
            ' so no text or icon is left over from a previous message.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Verifica di aver inserito correttamente il 'Nome' "
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If

        Dim conn As New ADODB.Connection
        Try

            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            Dim objR As New ADODB.Recordset
            ' In add mode the whole table is opened with a keyset cursor and optimistic locking so
            ' that AddNew can append a row. In edit mode only the row whose id comes from the
            ' third column (index 2) of the selected list item is opened.
            If salva.Text = "Aggiungi" Then
                objR.Open("rubrica_email", conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  RUBRICA E-MAIL :  Nominativo aggiunto ' " + nome_cognome.Text + " - " + email.Text + " - " + tel.Text + "'", True)

                objR.AddNew()
            Else
                If salva.Text = "Salva" Then
                    ' CInt followed by CStr means only a number reaches the SQL text; a
                    ' non-numeric cell throws and ends in the Catch block.
                    objR.Open("Select * From rubrica_email where id =" + CStr(CInt(rubrica_telefonica.ListView1.SelectedItems(0).SubItems(2).Text)), conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                    loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  RUBRICA E-MAIL :  Nominativo modificato ' " + nome_cognome.Text + " - " + email.Text + " - " + tel.Text + "'", True)
                End If
            End If


            ' Empty optional fields are stored as database nulls, except cap, which gets 0 when
            ' empty.
            objR.Fields("nome_cognome").Value = nome_cognome.Text
            objR.Fields("email").Value = email.Text
            If Len(tel.Text) > 0 Then
                objR.Fields("tel").Value = tel.Text
            Else
                objR.Fields("tel").Value = DBNull.Value
            End If
            If Len(cel.Text) > 0 Then
                objR.Fields("cel").Value = cel.Text
            Else
                objR.Fields("cel").Value = DBNull.Value
            End If
            If Len(fax.Text) > 0 Then
                objR.Fields("fax").Value = fax.Text
            Else
                objR.Fields("fax").Value = DBNull.Value
            End If
            If Len(via.Text) > 0 Then
                objR.Fields("via").Value = via.Text
            Else
                objR.Fields("via").Value = DBNull.Value
            End If
            If Len(cap.Text) = 0 Then
                objR.Fields("cap").Value = 0
            Else
                objR.Fields("cap").Value = cap.Text
            End If

            If Len(localita.Text) > 0 Then
                objR.Fields("localita").Value = localita.Text
            Else
                objR.Fields("localita").Value = DBNull.Value
            End If
            If Len(nota.Text) > 0 Then
                objR.Fields("nota").Value = nota.Text
            Else
                objR.Fields("nota").Value = DBNull.Value
            End If
            ' Update writes the new or edited row, and only then is the connection closed and the
            ' form reset.
            objR.Update()
            objR.Close()
            conn.Close()
            loading.Pausa(900000)
            email.Text = ""
            nome_cognome.Text = ""
            tel.Text = ""
            cel.Text = ""
            fax.Text = ""
            via.Text = ""
            cap.Text = ""
            localita.Text = ""
            nota.Text = ""
            salva.Text = "Aggiungi"
            ' Clearing the search box before caricarubrica makes the reloaded list show every
            ' entry.
            rubrica_telefonica.cerca_nominativo.Text = ""
            principale.operazioneconclusa()
            rubrica_telefonica.caricarubrica()
            Me.Close()
        Catch ex As Exception
            If conn.State <> ObjectStateEnum.adStateClosed Then
                conn.Close()
            End If
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            ' Spaces are removed from the stack trace before it is logged and shown, which keeps
            ' it compact.
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()

            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fields used by verifica_email: controllomail holds the result, pos the position of '@', and
    ''' dotpos the position of the first '.' after it.
    ''' </summary>
    Dim controllomail
    Dim pos, dotpos As Byte
    Function verifica_email(ByVal strMail)
        If Len(strMail) <= 6 Then
            controllomail = False
        Else
            pos = InStr(1, strMail, "@")
            If pos >= Len(strMail) - 3 Or pos < 2 Then
                Exit Function
            End If
            dotpos = InStr(pos + 1, strMail, ".")
            If dotpos > Len(strMail) - 2 Or Len(Mid(strMail, pos + 1)) < 5 Or dotpos = 0 Then
                Exit Function
            Else
                controllomail = True
            End If
        End If
        verifica_email = controllomail
    End Function

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Hiding the form once it has closed is wrapped in Try so that any exception this
            ' raises is ignored.
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub rubrina_nuovo_contatto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        salva.Enabled = False
        ' Each colour channel is the shared theme colour plus 35, a lighter shade used for the
        ' button panel, the hover colour and the header.
        Panel_button.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        salva.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        disattivatasto()
        sopra1a.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title in its parent with integer division; for example, a parent 400 wide
        ' and a title 120 wide give Left = 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
    End Sub
    ''' <summary>
    ''' Enables saving only when the name has at least three characters and either tel or cel has at
    ''' least three. Every TextChanged handler calls this so the button follows the current input.
    ''' </summary>
    Private Sub disattivatasto()
        If Len(nome_cognome.Text) >= 3 Then
            If Len(tel.Text) >= 3 Or (Len(cel.Text) >= 3) Then
                salva.Enabled = True
            Else
                salva.Enabled = False
            End If
        Else
            salva.Enabled = False
        End If
    End Sub

    Private Sub nome_cognome_TextChanged_1(sender As Object, e As EventArgs) Handles nome_cognome.TextChanged
        disattivatasto()
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Keeps only the characters for which IsNumeric is true, in order, so "12a3" gives "123".
    ''' </summary>
    Public Function EstraiNumeri(str As String) As String
        Dim i As UInt16
        For i = 1 To str.Length
            If IsNumeric(str.Substring(i - 1, 1)) Then
                EstraiNumeri += str.Substring(i - 1, 1)
            End If
        Next
    End Function
    Private Sub solo_cifre(casella As Guna.UI.WinForms.GunaTextBox, e As KeyPressEventArgs)
        ' Dropping every key that is neither a digit nor a control key keeps typed letters out,
        ' while Backspace still works.
        e.Handled = Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar)
        ' KeyPress runs before the key is added, so this cleans text that is already in the box,
        ' such as pasted text, and then moves the caret to the end.
        Dim cifre As String = EstraiNumeri(casella.Text)
        If casella.Text <> cifre Then casella.Text = cifre : casella.SelectionStart = casella.Text.Length
    End Sub

    Private Sub cap_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cap.KeyPress
        solo_cifre(cap, e)
    End Sub

    Private Sub fax_KeyPress(sender As Object, e As KeyPressEventArgs) Handles fax.KeyPress
        solo_cifre(fax, e)
    End Sub

    Private Sub fax_TextChanged(sender As Object, e As EventArgs) Handles fax.TextChanged
        disattivatasto()
    End Sub

    Private Sub cel_TextChanged(sender As Object, e As EventArgs) Handles cel.TextChanged
        disattivatasto()
    End Sub

    Private Sub Email_TextChanged(sender As Object, e As EventArgs) Handles email.TextChanged
        disattivatasto()
    End Sub

    Private Sub Tel_TextChanged(sender As Object, e As EventArgs) Handles tel.TextChanged
        disattivatasto()
    End Sub

    Private Sub Via_TextChanged(sender As Object, e As EventArgs) Handles via.TextChanged
        disattivatasto()
    End Sub

    Private Sub Cap_TextChanged(sender As Object, e As EventArgs) Handles cap.TextChanged
        disattivatasto()
    End Sub

    Private Sub Localita_TextChanged(sender As Object, e As EventArgs) Handles localita.TextChanged
        disattivatasto()
    End Sub

    Private Sub Nota_TextChanged(sender As Object, e As EventArgs) Handles nota.TextChanged
        disattivatasto()
    End Sub

    Private Sub tel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tel.KeyPress
        solo_cifre(tel, e)
    End Sub

    Private Sub cel_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cel.KeyPress
        solo_cifre(cel, e)
    End Sub

End Class
