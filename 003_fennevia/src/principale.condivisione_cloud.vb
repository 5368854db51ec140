' Copies stored documents and their attachments into a local cloud-sync folder, and handles
' several other context-menu actions of the main form. A single document is copied by
' condivididocumentosucloud, which places it in a subfolder tree built from the document's
' carpetta, sottocarpetta, fascicolo and sottofascicolo names. Sharing a whole container goes
' through condividicarpettesucloud, which asks once and then calls the single-document routine for
' each matching doc row in silent mode. Both routines read the user's answer from the shared
' msg_show flags si and no. They keep the attendere form open across the whole run, and take file
' locations from loading.percorsodoc. The remaining handlers open the split, mail and PDF-password
' forms, export a file through a save dialog, and delete favourites rows.
Imports System.IO
Imports System.IO.Path
Imports System.Drawing.Imaging
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Web
Imports ADODB
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports IWshRuntimeLibrary
Imports Microsoft.Office.Interop.Excel.XlBorderWeight
Imports Microsoft.Office.Interop.Excel.XlColorIndex
Imports Microsoft.Office.Interop.Excel.XlDirection
Imports Microsoft.Office.Interop.Excel.XlLineStyle
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports ComponentFactory.Krypton.Toolkit
Imports DevComponents.DotNetBar
Imports Bunifu.UI.WinForms
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.ServiceProcess
Imports System.Management
Imports System.Data.OleDb
Imports System.Threading
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports ComponentFactory.Krypton.Toolkit.MobileMethods
Imports DevComponents
Imports Saraff.Twain
Imports Bunifu.UI.WinForm
Imports Bunifu.UI.WinForms.BunifuDropdown
Imports DevComponents.DotNetBar.Metro
Imports EO
Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    ' condivide su cloud documento completo
    Sub condivididocumentosucloud(id_documento As Integer, percorso As String, chiediconferma As String)

        ' Declared outside the Try so that the Finally block can close it on every exit path,
        ' including the early Exit Sub statements.
        Dim apriforzato As New ADODB.Connection
        Try

            ' The base path is checked before any database work, so a bad cloud setting stops the
            ' run before anything is read or copied.
            If Not Directory.Exists(percorso) Then
                ' Disposing the default instance first means the fields set below go onto a fresh
                ' msg_show form, with no leftover state from an earlier use.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore nel percorso."
                msg_show.testo.Text = "Percorso del cloud non valido per il salvataggio. Verifica il percorso dalle impostazioni del programma e riprova."
                msg_show.icona = "interrogativo"
                msg_show.bt_Si.Visible = False
                msg_show.bt_no.Visible = False
                msg_show.bt_annulla.Visible = False
                msg_show.bt_annulla.Enabled = False
                msg_show.bt_ok.Visible = True
                msg_show.ShowDialog()
                Exit Sub
            End If

            Dim ricercaforzata As New ADODB.Recordset
            Dim sql As String
            Dim nomecarpetta, nomesottocarpetta, nomefascicolo, nomesottofascicolo As String

            Dim descrizionedocumento As String
            Dim documento As String
            Dim percorso_carpette As String
            nomecarpetta = ""
            nomesottocarpetta = ""
            nomefascicolo = ""
            nomesottofascicolo = ""

            descrizionedocumento = ""

            documento = ""
            percorso_carpette = ""
            apriforzato.ConnectionString = loading.stringa_connect_db
            apriforzato.Open()
            sql = "Select * From doc where id= " & id_documento
            ' If no doc row has this id, reading the fields below fails, and the outer handler
            ' logs the error and shows it.
            ricercaforzata.Open(sql, apriforzato, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            descrizionedocumento = ricercaforzata.Fields("descrizione").Value
            documento = ricercaforzata.Fields("documento").Value

            Try
                ' A null id_carpetta or a failing lookup is swallowed, so nomecarpetta stays empty
                ' and that level is left out of the path.
                nomecarpetta = restituiscinomecarpetta(ricercaforzata.Fields("id_carpetta").Value)
                Dim prova As Integer = ricercaforzata.Fields("id_carpetta").Value
            Catch ex As Exception

            End Try

            Try
                ' The other three levels are used only for ids above zero. A missing value or a
                ' failing lookup also leaves that name empty.
                If ricercaforzata.Fields("id_associato").Value > 0 Then
                    nomesottocarpetta = restituiscinomesottocarpetta(ricercaforzata.Fields("id_associato").Value)
                    Dim prova As Integer = ricercaforzata.Fields("id_associato").Value
                End If
            Catch ex As Exception

            End Try
            Try
                If ricercaforzata.Fields("id_fascicolo").Value > 0 Then
                    nomefascicolo = restituiscinomefascicolo(ricercaforzata.Fields("id_fascicolo").Value)
                    Dim prova As Integer = ricercaforzata.Fields("id_fascicolo").Value
                End If
            Catch ex As Exception

            End Try
            Try
                If ricercaforzata.Fields("id_sottofascicolo").Value > 0 Then
                    nomesottofascicolo = restituiscinomesottofascicolo(ricercaforzata.Fields("id_sottofascicolo").Value)
                    Dim prova As Integer = ricercaforzata.Fields("id_sottofascicolo").Value
                End If
            Catch ex As Exception

            End Try

            ' The same recordset object is opened again later for the attachments, so it has to be
            ' closed here.
            ricercaforzata.Close()

            ' Only the exact string "si" shows the question. It decides whether the user's answer
            ' or the preset flag drives the copy.
            If chiediconferma = "si" Then

                msg_show.Dispose()
                msg_show.titolo.Text = "Condividi su Cloud."
                msg_show.testo.Text = "Sicuro di voler condividere il file <b> " & descrizionedocumento & System.IO.Path.GetExtension(documento) & " </b> sul Cloud ?!?" & vbCrLf & "Desideri farlo ora?"
                msg_show.icona = "interrogativo"
                msg_show.bt_Si.Visible = True
                msg_show.bt_no.Visible = True
                msg_show.bt_annulla.Visible = True
                msg_show.bt_annulla.Enabled = True
                msg_show.bt_ok.Visible = False
                msg_show.ShowDialog()

            Else
                ' Any value other than "si" skips the question and counts as a yes. The folder
                ' loop passes "no" so it asks only once for the whole carpetta.
                msg_show.si = 1

            End If
            ' If neither flag is 1, as happens after the cancel button, nothing is copied. The
            ' Finally block still closes the connection.
            If msg_show.no = 1 Then Exit Sub

            If msg_show.si = 1 Then
                attendere.Show()
                Thread.Sleep(1)
                loading.Alert("Salvo sul Cloud i documento.", descrizionedocumento, frmAlert.alertTypeEnum.Success)
                Dim percorso_carpette_pelnorix As String

                percorso_carpette_pelnorix = ""

                ' The levels are joined first and the base path is put in front afterwards. With
                ' no names at all the target is the base folder itself.
                If Len(nomecarpetta) > 0 Then

                    percorso_carpette_pelnorix = percorso_carpette_pelnorix & "\" & nomecarpetta


                End If
                If Len(nomesottocarpetta) > 0 Then

                    percorso_carpette_pelnorix = percorso_carpette_pelnorix & "\" & nomesottocarpetta


                End If

                If Len(nomefascicolo) > 0 Then
                    percorso_carpette_pelnorix = percorso_carpette_pelnorix & "\" & nomefascicolo

                End If
                If Len(nomesottofascicolo) > 0 Then
                    percorso_carpette_pelnorix = percorso_carpette_pelnorix & "\" & nomesottofascicolo
                End If

                ' The replace runs only on the joined levels, so the base folder checked at the
                ' start is kept as it is.
                percorso_carpette_pelnorix = percorso & percorso_carpette_pelnorix.Replace(" ", "_")

                ' CreateDirectory builds every missing level at once. The log entry is written
                ' only when the folder did not exist before.
                If Not Directory.Exists(percorso_carpette_pelnorix) Then
                    Directory.CreateDirectory(percorso_carpette_pelnorix)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Creato percorso per il Cloud '" & percorso_carpette_pelnorix & "' ", True)
                End If

                Dim nomefiledocumento As String

                ' Example: id 42 with descrizione "Contratto affitto" gives
                ' "ID42-Contratto_affitto". The id prefix keeps documents that share a description
                ' from getting the same name. Invalid characters are stripped both before and
                ' after the space replacement.
                nomefiledocumento = "ID" & id_documento & "-" & loading.rimuovicaratterinonvalidi(descrizionedocumento)

                nomefiledocumento = loading.rimuovicaratterinonvalidi(nomefiledocumento.Replace(" ", "_"))


                ' The extension always comes from the stored file name, not from the description.
                ' When the target name is free, the file is copied under its plain name.
                If System.IO.File.Exists(percorso_carpette_pelnorix & "\" & nomefiledocumento & System.IO.Path.GetExtension(documento)) = False Then


                    ' UIOption.AllDialogs makes the copy show the Windows progress and error
                    ' dialogs while the file is transferred.
                    Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(loading.percorsodoc.Text & "\" & documento, percorso_carpette_pelnorix & "\" & nomefiledocumento & System.IO.Path.GetExtension(documento), UIOption.AllDialogs)

                    Dim nomefinale As String
                    nomefinale = nomefiledocumento & System.IO.Path.GetExtension(documento)

                Else
                    ' On a name clash, a random suffix in brackets is added instead of
                    ' overwriting, e.g. "ID42-Contratto_affitto(k3Fq9a).pdf".
                    Dim b() As Char
                    Dim r As New Random
                    b = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLOMNOPQRSTUVWXYZ0123456789".ToCharArray()

                    Dim str As String

                    str = String.Empty

                    ' The loop builds eight characters. r.Next(b.Length - 2) picks indexes from 0
                    ' to b.Length - 3.
                    For i As Integer = 0 To 7

                        str = str + b(r.Next(b.Length - 2))
                    Next
                    ' Mid from position 3 with length 7 keeps what remains of the eight
                    ' characters, which is positions 3 to 8, so six characters.
                    str = Microsoft.VisualBasic.Mid(str, 3, 7)
                    Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(loading.percorsodoc.Text & "\" & documento, percorso_carpette_pelnorix & "\" & nomefiledocumento & "(" & str & ")" & System.IO.Path.GetExtension(documento), UIOption.AllDialogs)
                    Dim nomefinale As String
                    nomefinale = nomefiledocumento & "(" & str & ")" & System.IO.Path.GetExtension(documento)

                End If


                'ALLEGATI
                Try

                    Dim iiii As Integer
                    iiii = 0
                    ' Attachments go into the same target folder as the document, right after it,
                    ' reusing the still-open connection.
                    sql = "Select * From allegati where id_documento =" & id_documento

                    ricercaforzata.Open(sql, apriforzato, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

                    Do While Not ricercaforzata.EOF

                        ' Example: id 42 with titoloallegato "fattura marzo" and percorso_allegato
                        ' "a17.pdf" gives "ID42-Alleg-fattura_marzo.pdf". Unlike the main
                        ' document, there is no existence check and no random suffix here.
                        nomefiledocumento = "ID" & id_documento & "-Alleg-" & ricercaforzata.Fields("titoloallegato").Value.ToString
                        nomefiledocumento = loading.rimuovicaratterinonvalidi(nomefiledocumento.Replace(" ", "_")) & System.IO.Path.GetExtension(ricercaforzata.Fields("percorso_allegato").Value.ToString)

                        loading.Pausa(9000)
                        ' A keyset cursor gives RecordCount, so the alert shows progress as "( 1 /
                        ' 3 )", "( 2 / 3 )" and so on.
                        loading.Alert("Salvo sul Cloud gli allegati.", nomefiledocumento & "</b> ( " & iiii + 1 & " / " & ricercaforzata.RecordCount & " )", frmAlert.alertTypeEnum.Success)
                        Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(loading.percorsodoc.Text & "\" & ricercaforzata.Fields("percorso_allegato").Value.ToString, percorso_carpette_pelnorix & "\" & nomefiledocumento, UIOption.AllDialogs)

                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Salvo sul Cloud l'allegato '" & nomefiledocumento & "' ", True)


                        loading.Pausa(90) 'attendere che sta operazione venga eseguita senò s'imbarazza e va in crach
                        iiii = iiii + 1

                        ricercaforzata.MoveNext()

                    Loop
                    ricercaforzata.Close()


                    ' The connection is closed only on the success path. If an attachment fails,
                    ' the Finally block closes it instead.
                    apriforzato.Close()


                Catch ex As Exception
                    ' Attachment errors stop only the attachment loop and are shown in a plain
                    ' MsgBox. The main document copied above stays in place, and the outer error
                    ' form is not used.
                    MsgBox(ex.Message)
                End Try
                ' Any value other than "no", including "si", ends the run here by closing
                ' attendere and reporting completion.
                If chiediconferma <> "no" Then
                    attendere.Close()
                    Call operazioneconclusa()
                End If
            End If
        Catch ex As Exception
            ' Unexpected errors are written to the log between two marker lines, with the stack
            ' trace stripped of spaces. They are then shown in gestione_errore.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
            ' attendere is closed here even in folder mode. The folder loop may already have
            ' stopped its own run in that case.
            attendere.Close()

        Finally
            ' Runs on every exit, both the early Exit Sub statements and the exceptions. It closes
            ' the connection only if it is not already closed.
            If apriforzato.State <> ADODB.ObjectStateEnum.adStateClosed Then apriforzato.Close()
        End Try

    End Sub

    ' condivide su cloud carpette
    Sub condividicarpettesucloud(id_contenitore As Integer, tipodicontenitore As String, percorso As String)

        'controllo che non sia una carpetta protetta 

        If tipodicontenitore = "carpette" Then
            ' Only for carpette. If column 2 holds more than one character and controllopassword
            ' differs from the item's column 1, the password form opens with page "condividi" and
            ' sharing stops here.
            If Len(ListView1.SelectedItems(0).SubItems(2).Text) > 1 And Not controllopassword = ListView1.SelectedItems(0).SubItems(1).Text Then
                password_carpetta.Dispose()
                password_carpetta.page = "condividi"
                password_carpetta.ShowDialog()
                Exit Sub
            End If

        End If

        Try

            MessageBoxEx.EnableGlass = False

            ' The question comes before the path check. A missing path then replaces it with the
            ' error message and exits before the si and no flags are read.
            msg_show.Dispose()
            msg_show.titolo.Text = "Condividi su Cloud."
            msg_show.testo.Text = "Sicuro di voler condividere l'intera carpetta ' " & ListView1.SelectedItems(0).SubItems(0).Text & " ' sul Clourd ?!?" & vbCrLf & "Desideri farlo ora?"
            msg_show.icona = "interrogativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()


            If Not Directory.Exists(percorso) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore nel percorso."
                msg_show.testo.Text = "Percorso del cloud non valido per il salvataggio. Verifica il percorso dalle impostazioni del programma e riprova."
                msg_show.icona = "interrogativo"
                msg_show.bt_Si.Visible = False
                msg_show.bt_no.Visible = False
                msg_show.bt_annulla.Visible = False
                msg_show.bt_annulla.Enabled = False
                msg_show.bt_ok.Visible = True
                msg_show.ShowDialog()
                Exit Sub
            End If

            ' If the path exists, msg_show has not been disposed since the question, so its flags
            ' still hold the user's answer.
            If msg_show.no = 1 Then Exit Sub

            If msg_show.si = 1 Then
                attendere.Show()
                Thread.Sleep(20)


                Dim db As New ADODB.Connection
                Dim rs As New ADODB.Recordset
                Dim sql As String

                Dim b() As Char
                Dim r As New Random
                b = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLOMNOPQRSTUVWXYZ0123456789".ToCharArray()

                db.ConnectionString = loading.stringa_connect_db
                db.Open()
                ' Each container type filters doc on its own id column, and at most one branch
                ' matches. Any other value leaves rs unopened, and reading EOF below fails into
                ' the handler.
                If tipodicontenitore = "carpette" Then
                    sql = "Select * From doc where id_carpetta=" & id_contenitore
                    rs.Open(sql, db, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                End If
                If tipodicontenitore = "sottocarpette" Then
                    sql = "Select * From doc where id_associato=" & id_contenitore
                    rs.Open(sql, db, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                End If

                If tipodicontenitore = "fascicoli" Then
                    sql = "Select * From doc where id_fascicolo=" & id_contenitore

                    rs.Open(sql, db, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                End If

                If tipodicontenitore = "sottofascicoli" Then

                    sql = "Select * From doc where id_sottofascicolo=" & id_contenitore
                    rs.Open(sql, db, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                End If


                ' The connection stays open for the whole loop, while each document opens and
                ' closes its own.
                Do While Not rs.EOF

                    loading.Pausa(9)
                    ' Each call opens its own connection. "no" leaves attendere open and
                    ' operazioneconclusa to the end of the loop, so both happen once.
                    condivididocumentosucloud(rs.Fields("id").Value, percorso, "no")

                    rs.MoveNext()
                    Thread.Sleep(1)
                Loop

                ' Because every inner call passes "no", attendere is closed and completion is
                ' reported only once, after all documents.
                rs.Close()
                db.Close()
                attendere.Close()
                Call operazioneconclusa()
            End If


        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
            attendere.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The four cloud handlers differ only in the base path they pass. Column 1 of the selected
    ''' item is converted to the Integer container id.
    ''' </summary>
    Private Sub DropBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DropBoxToolStripMenuItem.Click
        condividicarpettesucloud(ListView1.SelectedItems(0).SubItems(1).Text, "carpette", loading.percorsodropbox.Text)
    End Sub

    Private Sub OneDriveToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles OneDriveToolStripMenuItem1.Click
        condividicarpettesucloud(ListView1.SelectedItems(0).SubItems(1).Text, "carpette", loading.percorso_onedrive.Text)
    End Sub

    Private Sub GoogleDriveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GoogleDriveToolStripMenuItem.Click
        condividicarpettesucloud(ListView1.SelectedItems(0).SubItems(1).Text, "carpette", loading.percorso_googledrive.Text)

    End Sub

    Private Sub CloudPersonalizzatoToolStripMenuItem1MenuItem_Click(sender As Object, e As EventArgs) Handles CloudPersonalizzatoToolStripMenuItem1.Click
        condividicarpettesucloud(ListView1.SelectedItems(0).SubItems(1).Text, "carpette", loading.percorso_personalizzato.Text)

    End Sub

    Private Sub DividiUnDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DividiUnDocumentoToolStripMenuItem.Click
        ' Image index 5 marks a password-protected document. Such items get the error message
        ' instead of the split form.
        If ListView1.SelectedItems(0).ImageIndex <> "5" Then

            split_pdf.Dispose()
            split_pdf.page = "principale."
            ' Column 3 of the selected item is the document id given to the split form.
            split_pdf.id_doc = ListView1.SelectedItems(0).SubItems(3).Text
            split_pdf.ShowDialog()
        Else
            msg_show.Dispose()
            msg_show.titolo.Text = "Impossibile dividere questo documento."
            msg_show.testo.Text = "Prima di dividere il documento devi togliere la password."
            msg_show.icona = "errore"
            msg_show.ShowDialog()

        End If

    End Sub

    Private Sub InviaFilePerEmailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InviaFilePerEmailToolStripMenuItem.Click
        ' nomeallegatomail is set before the mail form opens. The form gets the subject from
        ' column 5 and the id from column 3.
        nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text

        gestione_mail.Dispose()
        gestione_mail.oggetto = ListView1.SelectedItems(0).SubItems(5).Text
        gestione_mail.iddi = ListView1.SelectedItems(0).SubItems(3).Text
        gestione_mail.ShowDialog()



    End Sub

    Private Sub EsportaDocumentoToolStripMenu_Click(sender As Object, e As EventArgs) Handles EsportaDocumentoToolStripMenu.Click
        Try
            ' The filter is built from the stored file's extension. For a .pdf file it becomes
            ' "Salva File (*.pdf)|*.pdf".
            SaveFileDialog1.Filter = "Salva File (*" & System.IO.Path.GetExtension(ListView1.SelectedItems(0).SubItems(1).Text) & ")|*" & System.IO.Path.GetExtension(ListView1.SelectedItems(0).SubItems(1).Text) & ""
            ' The suggested name is the description in column 5. The source file below is the
            ' stored name in column 1 inside loading.percorsodoc.
            SaveFileDialog1.FileName = ListView1.SelectedItems(0).SubItems(5).Text

            If SaveFileDialog1.ShowDialog = DialogResult.OK Then

                ' The file is copied only when the dialog returns OK. Cancelling ends the handler
                ' with no message.
                Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(loading.percorsodoc.Text & "\" & ListView1.SelectedItems(0).SubItems(1).Text, SaveFileDialog1.FileName, UIOption.AllDialogs)
                Call operazioneconclusa()
            End If
        Catch ex As Exception
            ' Every exception from the dialog or the copy lands here. The full error goes only to
            ' the log, while the user sees the rename message with contatorechiusura set to 10.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul file."
            msg_show.testo.Text = "Il file " & System.IO.Path.GetFileName(SaveFileDialog1.FileName) & " non puo' essere sovrascritto, cambiare nome."
            msg_show.icona = "autoclose"
            msg_show.contatorechiusura = 10
            msg_show.ShowDialog()

        End Try
    End Sub

    Private Sub SsssToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SsssToolStripMenuItem.Click
        ' visualizza is disposed before each password form opens. Inserting and removing share
        ' proteggipdf and differ only in flag, while modifying uses proteggipdf_edit.
        visualizza.Dispose()
        proteggipdf.Dispose()
        proteggipdf.page = "principale."
        proteggipdf.flag = "inserisci"
        proteggipdf.ShowDialog()
    End Sub

    Private Sub ModificaPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificaPasswordToolStripMenuItem.Click
        visualizza.Dispose()
        proteggipdf_edit.Dispose()
        proteggipdf_edit.flag = "modifica"
        proteggipdf_edit.page = "principale."
        proteggipdf_edit.ShowDialog()
    End Sub

    Private Sub EliminaPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaPasswordToolStripMenuItem.Click
        visualizza.Dispose()
        proteggipdf.Dispose()
        proteggipdf.flag = "eliminapsw"
        proteggipdf.page = "principale."
        proteggipdf.ShowDialog()
    End Sub

    ''' <summary>
    ''' Removes every preferiti row for the given document id. All errors are swallowed, so a caller
    ''' cannot tell whether anything was deleted.
    ''' </summary>
    Sub verificapreferitiedelimina(idddi As Integer)
        Try
            Dim db As New ADODB.Connection
            db.ConnectionString = loading.stringa_connect_db
            db.Open()
            Dim rs As New ADODB.Recordset


            ' Keyset cursor with optimistic locking, so RecordCount is known and rs.Delete can
            ' remove rows through the recordset.
            rs.Open("Select * From preferiti where id_documento =" & idddi, db, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            ' The inner Try keeps a failing delete from skipping the Close calls below.
            Try
                If rs.RecordCount >= 1 Then
                    ' Every preferiti row for the same document is removed.
                    Do While Not rs.EOF
                        rs.Delete()
                        rs.MoveNext()
                    Loop
                End If
            Catch ex As Exception

            End Try

            rs.Close()
            db.Close()
        Catch ex As Exception

        End Try

    End Sub


End Class
