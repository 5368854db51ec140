' Sostituto di esporta.exe, che il programma principale avvia accanto a sé ("Esporta e Importa
' archivi") con la password delle esportazioni: esporta l'archivio (fennevia.dan) e i documenti in un
' solo file zip scelto dall'utente, cifrato con quella password, e importa un file così fatto
' (chiuso il programma principale, l'archivio e i documenti del file prendono il posto di quelli
' attuali, poi il programma principale riparte).
Public Class Esporta
    Inherits Form

    Private ReadOnly password As String
    Friend WithEvents bt_esporta As New Button With {.Text = "&Esporta archivio e documenti...", .Location = New Point(12, 12), .Size = New Size(260, 30)}
    Friend WithEvents bt_importa As New Button With {.Text = "&Importa archivio e documenti...", .Location = New Point(12, 50), .Size = New Size(260, 30)}
    Friend WithEvents bt_chiudi As New Button With {.Text = "C&hiudi", .Location = New Point(192, 96), .Size = New Size(80, 26)}

    Shared Sub Main(ByVal args() As String)
        Application.EnableVisualStyles()
        Application.Run(New Esporta(If(args.Length > 0, args(0), "")))
    End Sub

    Public Sub New(ByVal password As String)
        Me.password = password
        Text = "Esporta e importa archivi"
        ClientSize = New Size(284, 134)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange(New Control() {bt_esporta, bt_importa, bt_chiudi})
        CancelButton = bt_chiudi
    End Sub

    Private Sub bt_esporta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_esporta.Click
        Using scelta As New SaveFileDialog With {.Filter = "Esportazione archivi (*.zip)|*.zip", .FileName = "fennevia-" & Now.ToString("dd-MM-yyyy") & ".zip"}
            If scelta.ShowDialog(Me) = DialogResult.OK Then Esportazione(scelta.FileName)
        End Using
    End Sub

    Private Sub bt_importa_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_importa.Click
        Using scelta As New OpenFileDialog With {.Filter = "Esportazione archivi (*.zip)|*.zip"}
            If scelta.ShowDialog(Me) = DialogResult.OK Then Importazione(scelta.FileName)
        End Using
    End Sub

    ''' <summary>L'archivio alla radice del file, i documenti (i file della cartella, come nel backup) in documenti/.</summary>
    Friend Sub Esportazione(ByVal file_esportato As String)
        Try
            Using zip As New Ionic.Zip.ZipFile()
                zip.Encryption = Ionic.Zip.EncryptionAlgorithm.WinZipAes256
                zip.Password = password
                zip.AddFile(FileArchivio(), "")
                For Each documento As String In Directory.GetFiles(Percorso("Documenti"))
                    zip.AddFile(documento, "documenti")
                Next
                zip.Save(file_esportato)
            End Using
            Fatto(Me, "  - Esportati archivio e documenti in '" & file_esportato & "'", "Archivio e documenti esportati.")
        Catch ex As Exception
            Errore(ex)
        End Try
    End Sub

    Friend Sub Importazione(ByVal file_esportato As String)
        Dim era_aperto As Boolean = False
        Try
            Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(file_esportato)
                If Not zip.ContainsEntry("fennevia.dan") Then
                    MessageBox.Show("Il file scelto non è un'esportazione di archivio e documenti.", Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If MessageBox.Show("Importare archivio e documenti da '" & Path.GetFileName(file_esportato) & "'?" & vbLf & vbLf & "Il programma verrà chiuso: l'archivio e i documenti attuali saranno sostituiti.", Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
                era_aperto = ChiudiProgramma()
                zip.Password = password
                For Each voce As Ionic.Zip.ZipEntry In zip.Entries.ToList()
                    If voce.FileName = "fennevia.dan" Then
                        voce.Extract(Percorso("Database"), Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                    ElseIf Not voce.IsDirectory Then
                        ' i documenti tornano nella cartella dei documenti, senza la cartella documenti/ del file
                        voce.FileName = Path.GetFileName(voce.FileName)
                        voce.Extract(Percorso("Documenti"), Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                    End If
                Next
            End Using
            Fatto(Me, "  - Importati archivio e documenti da '" & file_esportato & "'", "Archivio e documenti importati.")
        Catch ex As Exception
            Errore(ex)
        End Try
        Riavvia(Me, era_aperto)
    End Sub

    Private Sub bt_chiudi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bt_chiudi.Click
        Close()
    End Sub

End Class
