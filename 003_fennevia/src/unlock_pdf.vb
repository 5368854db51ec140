Imports System.IO
Imports iTextSharp.text.pdf

''' <summary>
''' Toglie le restrizioni (stampa, copia, modifica) da un PDF protetto solo dalla password del
''' proprietario, scrivendone una copia senza protezione.
''' </summary>
Public Class unlock_pdf

    ''' <summary>
    ''' Scrive in filedestinazione la copia senza restrizioni di fileorigine. Solleva un'eccezione se
    ''' il PDF è firmato digitalmente (la firma non va invalidata: i chiamanti allegano allora il PDF
    ''' originale) o se non si può aprire; in quel caso filedestinazione non viene lasciato.
    ''' </summary>
    Public Shared Sub sblocca_pdf(ByVal fileorigine As String, ByVal filedestinazione As String)
        Dim permessiprecedenti As Boolean = PdfReader.AllowOpenWithFullPermissions
        Dim lettore As PdfReader = Nothing
        Dim creato As Boolean = False
        Dim scritto As Boolean = False
        Try
            PdfReader.AllowOpenWithFullPermissions = True
            lettore = New PdfReader(fileorigine)
            If lettore.AcroFields.GetSignatureNames().Count > 0 Then
                Throw New InvalidOperationException("Il documento '" & Path.GetFileName(fileorigine) & "' è firmato digitalmente e non può essere sbloccato.")
            End If
            Using uscita As New FileStream(filedestinazione, FileMode.Create)
                creato = True
                Dim stamper As New PdfStamper(lettore, uscita)
                stamper.Close()
            End Using
            scritto = True
        Finally
            PdfReader.AllowOpenWithFullPermissions = permessiprecedenti
            If lettore IsNot Nothing Then lettore.Close()
            If creato AndAlso Not scritto Then
                Try
                    If File.Exists(filedestinazione) Then File.Delete(filedestinazione)
                Catch ex As Exception
                End Try
            End If
        End Try
    End Sub

End Class
