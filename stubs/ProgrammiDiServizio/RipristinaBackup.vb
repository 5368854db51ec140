' Sostituto di ripristinabackup.exe, che il programma principale avvia accanto a sé con l'id
' dell'installazione ("Ripristina o Cancella Backup"; l'id qui non serve): elenca i backup, cioè le
' righe della tabella backup dell'archivio e i file .bak (archivio) e .bk (documenti) della cartella
' dei backup che nessuna riga nomina; ripristina quello scelto (chiuso il programma principale, l'archivio
' dal .bak e i documenti dal .bk, aperto con la password con cui autobackup lo scrive, poi il programma
' principale riparte) oppure lo cancella, file e riga.
Public Class RipristinaBackup
    Inherits Form

    ' La password con cui autobackup (Form1, passo 45) scrive il file .bk dei documenti
    Private Const PasswordBackup As String = "CHANGE-ME-ZIP-PASSWORD"

    Friend ReadOnly lista As New ListView With {.View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False, .Location = New Point(12, 12), .Size = New Size(680, 260)}
    Friend WithEvents bt_ripristina As New Button With {.Text = "&Ripristina", .Location = New Point(436, 284), .Size = New Size(80, 26)}
    Friend WithEvents bt_cancella As New Button With {.Text = "&Cancella", .Location = New Point(524, 284), .Size = New Size(80, 26)}
    Friend WithEvents bt_chiudi As New Button With {.Text = "C&hiudi", .Location = New Point(612, 284), .Size = New Size(80, 26)}

    Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New RipristinaBackup())
    End Sub

    Public Sub New()
        Text = "Ripristina o cancella backup"
        ClientSize = New Size(704, 322)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        lista.Columns.Add("Data", 140)
        lista.Columns.Add("Archivio (.bak)", 265)
        lista.Columns.Add("Documenti (.bk)", 265)
        Controls.AddRange(New Control() {lista, bt_ripristina, bt_cancella, bt_chiudi})
        CancelButton = bt_chiudi
        Carica()
    End Sub

    ''' <summary>Le righe della tabella backup, dalla più recente, poi i file della cartella che nessuna riga nomina, accoppiati per data.</summary>
    Private Sub Carica()
        lista.Items.Clear()
        Try
            Dim cn As New ADODB.Connection
            cn.Open("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & FileArchivio())
            Dim rs As New ADODB.Recordset
            rs.Open("Select * From backup ORDER BY id DESC", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not rs.EOF
                Aggiungi(rs.Fields("id").Value, rs.Fields("data").Value & "", PercorsoReale(rs.Fields("db").Value & ""), PercorsoReale(rs.Fields("doc").Value & ""))
                rs.MoveNext()
            Loop
            rs.Close()
            cn.Close()
        Catch ex As Exception
            ' senza archivio restano i file della cartella
        End Try
        If Not Directory.Exists(Percorso("Backup")) Then Exit Sub
        For Each file_backup As String In Directory.GetFiles(Percorso("Backup")).OrderByDescending(Function(f) File.GetLastWriteTime(f))
            Dim estensione As String = Path.GetExtension(file_backup).ToLower()
            If estensione <> ".bak" AndAlso estensione <> ".bk" Then Continue For
            If lista.Items.Cast(Of ListViewItem)().Any(Function(v) String.Equals(Path.GetFileName(v.Tag(1)), Path.GetFileName(file_backup), StringComparison.OrdinalIgnoreCase) OrElse String.Equals(Path.GetFileName(v.Tag(2)), Path.GetFileName(file_backup), StringComparison.OrdinalIgnoreCase)) Then Continue For
            ' "<data>-Backup-database-...bak" e "<data>-Backup-documenti-...bk" sono lo stesso backup
            Dim nome As String = Path.GetFileNameWithoutExtension(file_backup)
            Dim data As String = If(nome.Contains("-Backup-"), nome.Substring(0, nome.IndexOf("-Backup-")), nome)
            Dim voce As ListViewItem = lista.Items.Cast(Of ListViewItem)().FirstOrDefault(Function(v) CInt(v.Tag(0)) = 0 AndAlso v.Text = data)
            If voce Is Nothing Then voce = Aggiungi(0, data, "", "")
            voce.Tag(If(estensione = ".bak", 1, 2)) = file_backup
            voce.SubItems(If(estensione = ".bak", 1, 2)).Text = Path.GetFileName(file_backup)
        Next
    End Sub

    Private Function Aggiungi(ByVal id As Integer, ByVal data As String, ByVal db As String, ByVal doc As String) As ListViewItem
        Dim voce As ListViewItem = lista.Items.Add(data)
        voce.SubItems.Add(If(File.Exists(db), Path.GetFileName(db), ""))
        voce.SubItems.Add(If(File.Exists(doc), Path.GetFileName(doc), ""))
        voce.Tag = New Object() {id, db, doc}
        Return voce
    End Function

    Private Sub bt_ripristina_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_ripristina.Click
        If lista.SelectedItems.Count = 0 Then Exit Sub
        Dim voce As ListViewItem = lista.SelectedItems(0)
        If MessageBox.Show("Ripristinare il backup del " & voce.Text & "?" & vbLf & vbLf & "Il programma verrà chiuso: l'archivio e i documenti torneranno quelli del backup.", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Dim era_aperto As Boolean = ChiudiProgramma()
        Try
            If File.Exists(voce.Tag(1)) Then File.Copy(voce.Tag(1), FileArchivio(), True)
            If File.Exists(voce.Tag(2)) Then
                Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(voce.Tag(2))
                    zip.Password = PasswordBackup
                    zip.ExtractAll(Percorso("Documenti"), Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                End Using
            End If
            Fatto(Me, "  - Ripristinato il backup del " & voce.Text, "Backup ripristinato.")
        Catch ex As Exception
            Errore(ex)
        End Try
        If Not Riavvia(Me, era_aperto) Then Carica()
    End Sub

    Private Sub bt_cancella_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_cancella.Click
        If lista.SelectedItems.Count = 0 Then Exit Sub
        Dim voce As ListViewItem = lista.SelectedItems(0)
        If MessageBox.Show("Cancellare il backup del " & voce.Text & "?", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        Try
            If File.Exists(voce.Tag(1)) Then File.Delete(voce.Tag(1))
            If File.Exists(voce.Tag(2)) Then File.Delete(voce.Tag(2))
            If CInt(voce.Tag(0)) > 0 Then
                Dim cn As New ADODB.Connection
                cn.Open("Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & FileArchivio())
                Dim rs As New ADODB.Recordset
                rs.Open("Select * From backup ORDER BY id DESC", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                Do While Not rs.EOF
                    If rs.Fields("id").Value = CInt(voce.Tag(0)) Then rs.Delete()
                    rs.MoveNext()
                Loop
                rs.Close()
                cn.Close()
            End If
            ScriviLog("  - Cancellato il backup del " & voce.Text)
        Catch ex As Exception
            Errore(ex)
        End Try
        Carica()
    End Sub

    Private Sub bt_chiudi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_chiudi.Click
        Close()
    End Sub

End Class
