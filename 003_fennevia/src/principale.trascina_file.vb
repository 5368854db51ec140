' Loads files dropped onto the main form into the document insertion dialog, and checks whether a
' document id is in the favourites table. On a drop, the dialog's default instance is renewed, its
' options are checked, and each file fills its title and path fields. Then the dialog is shown
' modally. The favourites check opens its own ADODB connection for each call and reports the
' result as a string.
Imports System.IO
Imports ADODB
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports fennevia.myDataGridView
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Ribbon
Imports System.Net.Mail
Imports Microsoft.Office.Interop
Imports Bunifu
Imports fennevia.Utilities
Imports iTextSharp.text.pdf
Imports System.Security.Permissions
Imports BunifuAnimatorNS
Imports DevComponents.DotNetBar
Imports System.Drawing.Text
Imports ComponentFactory.Krypton.Docking


Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    Sub Form1_ElevatedDragDrop(sender As Object, e As ElevatedDragDropArgs)

        ' Disposing the default form instance makes the next reference create a fresh dialog, so
        ' no field values from an earlier drop carry over.
        inseriscidocumenti.Dispose()

        If e.Files.Count > 0 Then

            If e.Files.Count > 1 Then
                ' Several files are accepted only when both title-from-name and auto-pass to saved
                ' documents are ticked; otherwise an error dialog is shown and nothing is loaded.
                If Not inseriscidocumenti.ck_inserisci_salvati_auto.Checked Or Not inseriscidocumenti.ck_titolo.Checked Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sull'inserimento multiplo dei file."
                    msg_show.testo.Text = "Per poter sfruttare l'inserimento multiplo dei file, devi attivare la funzione:" & vbLf & vbLf & "- Leggi il titolo dal nome del file." & vbLf & "- Passa i documenti automaticamente nei documenti da salvare."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    Exit Sub
                End If
            End If


            For Each scheda As String In e.Files
                inseriscidocumenti.attivaconversioneinpdfperalcunifile = "no"
                If inseriscidocumenti.ck_titolo.Checked = True Then
                    ' The title is the file name without its extension, minus the listed
                    ' characters: for example, "Report #3 & note.pdf" gives "Report 3  note".
                    inseriscidocumenti.titolo_documento.Text = System.IO.Path.GetFileNameWithoutExtension(scheda).Replace("""", "").Replace("~", "").Replace("?", "").Replace("^", "").Replace("{", "").Replace("=", "").Replace("!", "").Replace("$", "").Replace("%", "").Replace("£", "").Replace("#", "").Replace("&", "")
                End If
                ' A non-empty path box means a file was already set, so the user is told it is
                ' being replaced.
                If Len(inseriscidocumenti.FileName.Text) > 0 Then
                    loading.Alert("File sostituito correttamente.", "File Aggiornato", frmAlert.alertTypeEnum.Success)
                End If
                inseriscidocumenti.FileName.Text = scheda
                inseriscidocumenti.disabilatasti()
            Next
            attendere.Close()
            e.Files.Clear()
            inseriscidocumenti.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Returns "True" if preferiti has at least one row for the id, "False" if it has none, and ""
    ''' if the connection or query fails.
    ''' </summary>
    Function ckpreferiti(iddi As Int32)
        Dim risu As String = ""
        Dim cn As Connection = Nothing
        Try
            Dim rspreferiti As Recordset
            cn = New Connection
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            rspreferiti = New Recordset
            ' A keyset cursor is used so that RecordCount returns the real row count, which the
            ' check below relies on.
            rspreferiti.Open("Select * From preferiti where id_documento =" & iddi, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Try

                If rspreferiti.RecordCount >= 1 Then

                    risu = "True"
                Else
                    risu = "False"
                End If

            Catch ex As Exception

            End Try


            rspreferiti.Close()
            cn.Close()
        Catch ex As Exception
            ' The connection is closed only if it reached the open state, so a failure during Open
            ' does not raise a second error.
            If cn IsNot Nothing AndAlso cn.State = ObjectStateEnum.adStateOpen Then cn.Close()
        End Try
        Return risu
    End Function

End Class
