''' <summary>
''' Fills an information window on load with the loading form's icon, the file version of the
''' running executable and the stored installation id, blank when none is set, and writes any
''' failure to the error log as four lines framed by asterisks, holding the login user id, the
''' message and the stack trace with spaces removed.
''' </summary>
Public Class about
    Private Sub about_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = loading.Icon
            lbl_versione.Text = "Versione " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
            ' L'id calcolato da loading.idinstallazione() all'avvio (passo 27).
            If loading.id_installazione Is Nothing Then
                txt_idinstallazione.Text = ""
            Else
                txt_idinstallazione.Text = loading.id_installazione.ToString
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Me.Close()
    End Sub
End Class
