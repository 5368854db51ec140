' Changes or resets the user's profile picture when the picture is clicked, and refreshes the
' document list from the search box and a checkbox. A click first reads the settings row; when
' login at startup is off, it only shows a notice. A right click puts back the shared default
' image, and any other button lets the user pick a file, which is scaled to 100×100 and saved as a
' PNG. Either way the new file name goes into the user's row in utenti. The same Connect_db and rs
' objects are opened and closed several times in turn, so each Close must run before the next
' Open.
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm


#Region "funzioni utente"


    ''' <summary>
    ''' The click is refused unless the login module is on, because the chosen icon is stored
    ''' against the user name held in login.txt_idutente.
    ''' </summary>
    Private Sub user_logo_MouseClick(sender As Object, e As MouseEventArgs) Handles user_logo.MouseClick
        Dim Connect_db As New ADODB.Connection
        Connect_db.ConnectionString = loading.stringa_connect_db
        Connect_db.Open()
        loading.Pausa(9000)
        Dim rs As New ADODB.Recordset
        ' Only the settings row with id 1 is read.
        rs.Open("impostazioni WHERE id=1", Connect_db, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        ' The flag is compared with what loading.SHA1(loading.MD5(...)) returns for a fixed text;
        ' on a match the connection is closed before the notice, since the method returns here.
        If rs.Fields("loginattiva").Value = loading.SHA1(loading.MD5("disabledlogin")) Then
            rs.Close()
            Connect_db.Close()
            msg_show.Dispose()
            msg_show.titolo.Text = "Cambia Icona."
            msg_show.testo.Text = "Non puoi cambiare l'immagine di profilo per l'utente '" + label_txt_user.Text + "'." & vbLf & vbLf & "Devi abilitare il modulo di login all'avvio per poter variare la propria immagine di profilo."
            msg_show.icona = "esclamativo"
            ' Only the OK button is shown, because the notice asks for no choice.
            msg_show.bt_Si.Visible = False
            msg_show.bt_no.Visible = False
            msg_show.bt_annulla.Visible = False
            msg_show.bt_annulla.Enabled = False
            msg_show.bt_ok.Visible = True
            msg_show.ShowDialog()
            Exit Sub
        End If
        rs.Close()
        Connect_db.Close()

        ' The right button resets the picture; every other mouse button goes to the file-picking
        ' branch.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            msg_show.Dispose()
            msg_show.titolo.Text = "Reset Immagine."
            msg_show.testo.Text = "Vuoi sostituire la tua immagine di profilo per l'utente <b>" & label_txt_user.Text & "</b> impostando quella di default di Fennevia ?!?"
            msg_show.icona = "interrogativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = False
            msg_show.bt_annulla.Enabled = False
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()

            ' The dialog's si and no flags are read once it closes; if neither is 1, nothing
            ' happens.
            If msg_show.no = 1 Then Exit Sub
            If msg_show.si = 1 Then
                ' user.png is the shared default, and the replace branch never deletes it.
                login.icona = "user.png"
                user_logo.Image = ImmagineDaFile(Application.StartupPath & "\icon\user_icone\" & login.icona)

                Connect_db.ConnectionString = loading.stringa_connect_db
                Connect_db.Open()

                Dim query As New ADODB.Command
                query.ActiveConnection = Connect_db
                query.CommandText = "Select * From utenti Where nomeutente=?"
                ' The user name is bound as a parameter of up to 255 characters instead of being
                ' joined into the SQL text.
                query.Parameters.Append(query.CreateParameter("nomeutente", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, login.txt_idutente.Text))
                rs.Open(query, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                ' Only the current row of the result is updated, which is the first user whose
                ' nomeutente matches.
                rs.Fields("icona").Value = login.icona
                rs.Update()
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  icona aggiornata per l'utente " & login.txt_idutente.Text, True)
                ' richiudo
                rs.Close()
                Connect_db.Close()

                operazioneconclusa()
                Exit Sub
            End If

        Else

            msg_show.Dispose()
            msg_show.titolo.Text = "Cambio Immagine."
            msg_show.testo.Text = "Vuoi sostituire la tua immagine di profilo per l'utente <b>" & label_txt_user.Text & "</b> ?!?"
            msg_show.icona = "interrogativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = False
            msg_show.bt_annulla.Enabled = False
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()

            If msg_show.no = 1 Then Exit Sub
            If msg_show.si = 1 Then

                ' Nothing happens if the file dialog is cancelled.
                If dlgapri.ShowDialog() = DialogResult.OK Then

                    Try

                        Dim strNome As String = dlgapri.FileName
                        Dim sourceImage As New Bitmap(dlgapri.FileName())
                        Dim Width As Integer = 100
                        Dim Height As Integer = 100

                        ' The whole source rectangle is drawn into 100×100, so the image is
                        ' scaled, not cut. For example, a 400×200 picture is shrunk 4 times across
                        ' and 2 times down, which changes its proportions.
                        Dim croppedImage As New Bitmap(Width, Height)
                        Dim g As Graphics = Graphics.FromImage(croppedImage)

                        g.InterpolationMode = InterpolationMode.HighQualityBicubic
                        g.DrawImage(sourceImage, New Rectangle(0, 0, Width, Height), New Rectangle(0, 0, sourceImage.Width, sourceImage.Height), GraphicsUnit.Pixel)

                        Dim numero_random As New System.Random()
                        ' Next(1000, 5020) gives 1000 to 5019, so a file name looks like
                        ' user01_3471.png; a name that already exists is overwritten by Save.
                        Dim percorso_file_completo As String = login.txt_idutente.Text & "_" & numero_random.Next(1000, 5020) & ".png"

                        croppedImage.Save(Path.Combine(Application.StartupPath, "icon", "user_icone", percorso_file_completo), ImageFormat.Png)
                        g.Dispose()
                        sourceImage.Dispose()
                        croppedImage.Dispose()

                        g.Dispose()
                        sourceImage.Dispose()
                        croppedImage.Dispose()

                        ' The switch to the new icon and the database write happen only if the
                        ' saved file can be found on disk.
                        If System.IO.File.Exists(Application.StartupPath + "\icon\user_icone\" & percorso_file_completo) = True Then

                            Dim vecchia_icona As String
                            ' The old name is kept so that file can be removed once the new one is
                            ' in use.
                            vecchia_icona = login.icona
                            login.icona = percorso_file_completo
                            user_logo.Image = ImmagineDaFile(Application.StartupPath & "\icon\user_icone\" & percorso_file_completo)

                            ' This inner Try means a failed delete is only logged, and the
                            ' database update below still runs.
                            Try


                                If System.IO.File.Exists(Application.StartupPath + "\icon\user_icone\" & vecchia_icona) = True Then
                                    If vecchia_icona <> "user.png" Then
                                        File.Delete(Application.StartupPath + "\icon\user_icone\" & vecchia_icona)
                                    End If

                                End If

                            Catch ex As Exception

                                loading.ScriviLogErroreData("  ***  ", False)
                                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                                loading.ScriviLogErroreData("  ***  ", False)

                            End Try


                            ' Only the bare file name is stored, not the full path, since the
                            ' folder is added again each time the file is loaded.
                            Connect_db.ConnectionString = loading.stringa_connect_db
                            Connect_db.Open()
                            Dim query As New ADODB.Command
                            query.ActiveConnection = Connect_db
                            query.CommandText = "Select * From utenti Where nomeutente=?"
                            query.Parameters.Append(query.CreateParameter("nomeutente", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, login.txt_idutente.Text))
                            rs.Open(query, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                            rs.Fields("icona").Value = percorso_file_completo
                            rs.Update()
                            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  icona aggiornata per l'utente " & login.txt_idutente.Text, True)
                            ' richiudo
                            rs.Close()
                            Connect_db.Close()

                            ' operazioneconclusa runs only after the database row has been
                            ' updated.
                            operazioneconclusa()

                        End If

                    Catch ex As Exception

                        ' A failure in loading, scaling, saving or the database write is logged as
                        ' a block between asterisk lines and then shown in the gestione_errore
                        ' dialog.
                        loading.ScriviLogErroreData("  ***  ", False)
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                        loading.ScriviLogErroreData("  ***  ", False)

                        gestione_errore.Dispose()
                        gestione_errore.testo.Text = ex.Message
                        ' Spaces are removed from the stack trace before it is shown, the same way
                        ' it is written to the log.
                        gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                        gestione_errore.ShowDialog()

                    End Try

                End If

            End If

        End If


    End Sub

#End Region


#Region "CERCA DOCUMENTI RICHIESTI"

    ''' <summary>
    ''' Only the Enter key triggers a search; every other key is ignored here.
    ''' </summary>
    Private Sub BunifuTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles BunifuTextBox1.KeyPress
        ' richiamato con invio, va cercato il testo digitato nel campo ricerca

        If e.KeyChar = ControlChars.Cr Then

            ' Button3 is shown while either text_cerca or BunifuTextBox1 has text.
            If Len(text_cerca.Text) > 0 Or Len(BunifuTextBox1.Text) > 0 Then Button3.Visible = True Else Button3.Visible = False

            ' A nonzero flag means the document list is rebuilt, and any exception from
            ' visualizzadocumenti is swallowed without a message; a zero flag reloads the
            ' categories instead.
            If Not (flag = 0) Then

                Try

                    visualizzadocumenti()

                Catch ex As Exception

                End Try

            Else
                ' ripristino i documenti figli delle categorie visualizzate nel lvwcat
                caricacat()
            End If
        End If


    End Sub
#End Region


    Private Sub ck_rilievo_Click(sender As Object, e As EventArgs) Handles ck_rilievo.Click

        ' Toggling ck_rilievo rebuilds the document list right away, and here an exception is not
        ' caught.
        visualizzadocumenti()


    End Sub

    Private Sub ListView1_MouseCaptureChanged(sender As Object, e As EventArgs) Handles ListView1.MouseCaptureChanged

    End Sub
End Class
