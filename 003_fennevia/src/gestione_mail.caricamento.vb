' Loads the document picked for mailing and its attachment rows into the attachment list, showing
' for each an icon, the size and an MD5 hash. It also fills the recipient autocomplete from the
' address book table, sets up the search controls, and deletes temporary PDFs when the form
' closes. On load, icons are preloaded into mImageList keyed by lowercase extension, then
' caricadocumento adds the main document and calls caricaallegati when iddi is above zero. Every
' file path is built by joining loading.percorsodoc.Text and a relative name with a backslash. The
' fields icona and lista carry the main document's key and row between these steps.
Imports System.Drawing
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Imports System.Drawing.Imaging
Imports ADODB
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Math
Imports System.Management

Partial Public Class gestione_mail
    Inherits System.Windows.Forms.Form

    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Panel5 As System.Windows.Forms.Panel
    Private WithEvents Button2 As System.Windows.Forms.Button

    '---- CHIUDIAMO EVENTUALE PDF NELLA CARTELLA STAMPA DEVICE PER EVITARE CHE LA STAMPA RECHI IL PDF
    Private Sub gestione_mail_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any failure while deleting, such as a locked file, is swallowed so that closing the form
        ' is never blocked.
        Try
            If IO.File.Exists(loading.percorsodoc.Text & "\stampa.pdf") Then
                IO.File.Delete(loading.percorsodoc.Text & "\stampa.pdf")
            End If
            If IO.File.Exists(loading.percorsodoc.Text & "\temp\memo.pdf") Then
                IO.File.Delete(loading.percorsodoc.Text & "\temp\memo.pdf")
            End If
        Catch ex As Exception
        End Try
    End Sub
    '###########################
    Public Sub caricaallegati(ByVal id As Integer)
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Dim sql_allegati As String
        Dim item1 As ListViewItem
        Dim controllo As Integer = 0

        'vado a caricare eventuali allegati
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        ' The id is an Integer, so the concatenated filter is always a plain number.
        sql_allegati = "Select * From allegati where id_documento =" & id
        rs.Open(sql_allegati, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

        Do Until rs.EOF = True
            ' The key is the lowercased extension with its dot, so "Report.PDF" gives ".pdf" and
            ' shares one icon with every other PDF row.
            Dim estensione As String = IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs.Fields("percorso_allegato").Value.ToString).ToLower
            If Not mImageList.Images.ContainsKey(IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs.Fields("percorso_allegato").Value.ToString)) Then
                ' The icon file name is the extension without its dot plus ".png", so ".pdf" looks
                ' for "icon\icons\pdf.png".
                If (IO.File.Exists(Application.StartupPath & "\icon\icons\" & IO.Path.GetExtension((loading.percorsodoc.Text & "\" & rs.Fields("percorso_allegato").Value.ToString)).ToLower.Replace(".", "") & ".png")) Then
                    If Not mImageList.Images.ContainsKey(estensione) Then
                        mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & IO.Path.GetExtension((loading.percorsodoc.Text & "\" & rs.Fields("percorso_allegato").Value.ToString)).ToLower.Replace(".", "") & ".png"))
                    End If
                Else
                    If Not mImageList.Images.ContainsKey(estensione) Then
                        ' Unknown extensions get the generic icon, but it is still stored under
                        ' the real extension, so later rows of that type reuse it.
                        mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & "estensionenonpresente.png"))
                    End If
                End If
            End If
            ' The row text is the stored relative path, and its icon is chosen by the extension
            ' key added above.
            item1 = lista_allegati.Items.Add(rs.Fields("percorso_allegato").Value.ToString, estensione)
            ' Size and hash each have their own Try, so a missing file yields empty cells and
            ' keeps column 1 as size and column 2 as hash.
            Try
                item1.SubItems.Add(visualizza.restituiscidimensionefile(loading.percorsodoc.Text & "\" & rs.Fields("percorso_allegato").Value.ToString).ToString)
            Catch ex As Exception
                item1.SubItems.Add("")
            End Try
            Try
                item1.SubItems.Add(principale.CreateMD5StringFromFile(loading.percorsodoc.Text & "\" & rs.Fields("percorso_allegato").Value.ToString).ToString)
            Catch ex As Exception
                item1.SubItems.Add("")
            End Try
            controllo = controllo + 1
            rs.MoveNext()
        Loop


        ' These closes run only if the loop finishes, because an error while opening or reading
        ' goes straight to the caller.
        rs.Close()
        cn.Close()
    End Sub
    '---- CERCO IL DOCUMENTO IN INTESTAZIONE ALLE CARTELLE
    Public Sub caricadocumento()
        ' The name "vuota.pdf" means no document was chosen, so nothing is added and no
        ' attachments are loaded.
        If principale.nomeallegatomail <> "vuota.pdf" Then
            tabella.SelectedTabIndex = 0
            controllocaricaemail = 1
            If IO.File.Exists(loading.percorsodoc.Text & "\" & principale.nomeallegatomail) Then
                ' icona is a form-level field, and the same lowercase extension is reused as the
                ' image key for the row added below.
                icona = IO.Path.GetExtension(loading.percorsodoc.Text & "\" & principale.nomeallegatomail).ToLower
                Dim myFile As FileInfo
                ' If GetFileInfo throws, myFile stays Nothing and myFile.Length later throws
                ' inside its Try, so the size cell is left empty.
                Try
                    myFile = My.Computer.FileSystem.GetFileInfo(loading.percorsodoc.Text & "\" & principale.nomeallegatomail)
                Catch ex As Exception

                End Try
                If Not mImageList.Images.ContainsKey(loading.percorsodoc.Text & "\" & principale.nomeallegatomail) Then
                    If (IO.File.Exists(Application.StartupPath & "\icon\icons\" & IO.Path.GetExtension((loading.percorsodoc.Text & "\" & principale.nomeallegatomail)).ToLower.Replace(".", "") & ".png")) Then
                        If Not mImageList.Images.ContainsKey(icona) Then
                            mImageList.Images.Add(icona, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & IO.Path.GetExtension((loading.percorsodoc.Text & "\" & principale.nomeallegatomail)).ToLower.Replace(".", "") & ".png"))
                        End If
                    Else
                        If Not mImageList.Images.ContainsKey(icona) Then
                            mImageList.Images.Add(icona, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & "estensionenonpresente.png"))
                        End If
                    End If
                End If
                ' The main document becomes the first row, and any attachments are appended after
                ' it by caricaallegati.
                lista = lista_allegati.Items.Add(principale.nomeallegatomail, icona)
                Try
                    lista.SubItems.Add(loading.ritornadimensione(myFile.Length, 1))
                Catch ex As Exception
                    lista.SubItems.Add("")
                End Try
                Try
                    lista.SubItems.Add(principale.CreateMD5StringFromFile(loading.percorsodoc.Text & "\" & principale.nomeallegatomail))
                Catch ex As Exception
                    lista.SubItems.Add("")
                End Try
                'vado a caricare eventuali allegati
                If iddi > 0 Then
                    caricaallegati(iddi)
                End If

            End If
        End If
    End Sub
    '-----------------------
    'FUNZIONI DEL RICHTEXTBOX
    Private Sub btnCenter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCenter.Click
        testo.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub btnLeft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLeft.Click
        testo.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub btnRight_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRight.Click
        testo.SelectionAlignment = HorizontalAlignment.Right
    End Sub
    '-----------------------
    Private Sub gestione_mail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Switching TopMost on and then off brings the form to the front without keeping it above
        ' other windows.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon

        ' Each channel is lightened by 35, so a base of 100,120,140 becomes 135,155,175.
        ' Color.FromArgb throws if any base value is above 220.
        Panel1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        invio_bt.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        mittente.Text = loading.txt_email.Text
        txt_oggetto.Text = oggetto

        ' This order matters because index 0, "Destinatario", is the default category chosen
        ' further down.
        categoria.Items.Add("Destinatario")
        categoria.Items.Add("ID Documento")
        categoria.Items.Add("Mittente")
        categoria.Items.Add("Testo")
        categoria.Items.Add("Data")

        combo_anno.Items.Add("Tutti")
        combo_anno.SelectedIndex = 0

        Try
            ' For each PNG, ".png" is stripped and the extension left over becomes the key. It is
            ' added only if a matching "<ext>.png" exists, and the empty Catch covers a missing
            ' icons folder.
            For Each foundFile As String In Directory.GetFiles(Application.StartupPath & "\icon\icons")
                If File.Exists(foundFile) Then
                    icona = Path.GetExtension(foundFile.Replace(".png", "").ToLower)
                    If (File.Exists(Application.StartupPath & "\icon\icons\" & Path.GetExtension(foundFile.Replace(".png", "").ToLower).ToLower.Replace(".", "") & ".png")) Then
                        If Not mImageList.Images.ContainsKey(icona) Then
                            mImageList.Images.Add(icona, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(foundFile.Replace(".png", "").ToLower).ToLower.Replace(".", "") & ".png"))
                        End If
                    End If
                End If
            Next
        Catch
        End Try

        ' caricadocumento runs first because it may switch the tab to 0, which decides whether
        ' caricaemail runs below.
        caricadocumento()
        loading.Pausa(900)
        Dim col As New AutoCompleteStringCollection()
        ' The collection is filled completely before it is assigned, so autocomplete sees every
        ' address at once.
        caricarubrica(col)
        destinatario.AutoCompleteCustomSource = col

        bt_reset.Visible = False
        If tabella.SelectedTabIndex = 1 Then
            caricaemail()
        End If
        ' A nonzero id_visualizzadoc starts a search by document ID across all years. Otherwise
        ' the default category is selected and no search runs.
        If id_visualizzadoc = 0 Then
            categoria.SelectedIndex = 0
        Else
            categoria.Text = "ID Documento"
            testodaricercare.Text = id_visualizzadoc
            loading.Pausa(9000)
            combo_anno.Text = "Tutti"
            loading.Pausa(9000)
            cercafile(testodaricercare.Text)
        End If

        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title, so a 400-pixel parent and a 120-pixel label give a
        ' Left of 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

    End Sub

    Public Sub caricarubrica(ByVal col As AutoCompleteStringCollection)
        Try
            attendere.Show()
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            Dim sql_rubrica As String

            ' ListView1 is cleared here, while only the passed collection receives the email
            ' addresses from every row.
            Me.ListView1.Items.Clear()
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            sql_rubrica = "Select * From rubrica_email"
            rs.Open(sql_rubrica, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Do Until rs.EOF = True
                col.Add(rs.Fields("email").Value)
                rs.MoveNext()
            Loop
            rs.Close()
            cn.Close()
        Catch ex As Exception
            attendere.Close()
            ' The log writes a separator, the user and message, the stack trace with spaces
            ' removed, and a closing separator.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing the default instance first means the following lines set up and show a
            ' fresh error dialog.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' Finally closes the wait form on success as well. On error it is closed here a second
            ' time, after the Catch.
            attendere.Close()
        End Try
    End Sub

End Class
