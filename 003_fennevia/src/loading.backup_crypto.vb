Imports System.Net.Mail
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Drawing
Imports ADODB
Imports System.Web
Imports Microsoft.Office.Interop

Partial Public Class loading
    Inherits System.Windows.Forms.Form

    'inserimento in avvio per lo startup del backup automatico
    'ritardo sovradimensionato per il primo avvio
    Private Sub lancia_backup_Tick(sender As Object, e As EventArgs) Handles lancia_backup.Tick
        ' Stopping the timer first makes this Tick run only once.
        lancia_backup.Stop()   'fondamentale lo stop
        Pausa(9000000000000000000L)
        Dim parametri As String = ""
        'ricostruisco la stringa degli argomenti passati sulla riga di comando
        Try
            ' The arguments are rebuilt, each wrapped in quotes and separated by spaces. For
            ' example, a and b c become "a" "b c", which keeps embedded spaces intact for
            ' autobackup.exe.
            If (My.Application.CommandLineArgs.Count > 0) Then
                For i As Integer = 0 To My.Application.CommandLineArgs.Count - 1
                    parametri &= If(i > 0, " ", "") & """" & My.Application.CommandLineArgs.Item(i) & """"
                Next

            End If


        Catch ex As Exception


        End Try

        ' Process.Start does not wait, so autobackup.exe keeps running after this process exits.
        Process.Start(IO.Path.Combine(Application.StartupPath, "autobackup.exe"), parametri)  'avvio il programma autobackup.exe   

        attendere.Close()
        'provvedo a chiudere il programma
        Try
            principale.controllochiusura = "saltacontrollo"
            Application.Exit()
        Catch ex As Exception
            attendere.Close()
        End Try

    End Sub

    Private Sub version_Click(sender As Object, e As EventArgs)

    End Sub

#Region "funzioni di encrypt e decrypt del database"
    'queste sono le funzioni che crittano e decrittano il database
    Public Class Crypto

        ''' <summary>
        ''' Both instances are shared by every call. Encrypt and Decrypt set the key and mode on
        ''' each call, so no call depends on an earlier one.
        ''' </summary>
        Private Shared DES As New System.Security.Cryptography.TripleDESCryptoServiceProvider
        Private Shared MD5 As New System.Security.Cryptography.MD5CryptoServiceProvider

        Public Shared Function MD5Hash(ByVal value As String) As Byte()
            Return MD5.ComputeHash(System.Text.Encoding.ASCII.GetBytes(value))
        End Function

        Public Shared Function Encrypt(ByVal stringToEncrypt As String, ByVal key As String) As String
            ' The key is the 16-byte MD5 of the ASCII key string, used in ECB mode with no IV.
            ' Equal plaintext blocks under the same key therefore encrypt the same way.
            DES.Key = MD5Hash(key)
            DES.Mode = System.Security.Cryptography.CipherMode.ECB
            Dim buffer As Byte() = System.Text.Encoding.ASCII.GetBytes(stringToEncrypt)
            Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(buffer, 0, buffer.Length))
        End Function

        ''' <summary>
        ''' Input must be Base64. On a bad key, bad data or bad Base64, a message box is shown and
        ''' Nothing is returned.
        ''' </summary>
        Public Shared Function Decrypt(ByVal encryptedString As String, ByVal key As String) As String
            Try
                DES.Key = MD5Hash(key)
                DES.Mode = System.Security.Cryptography.CipherMode.ECB
                Dim Buffer As Byte() = Convert.FromBase64String(encryptedString)
                Return System.Text.Encoding.ASCII.GetString(DES.CreateDecryptor().TransformFinalBlock(Buffer, 0, Buffer.Length))
            Catch ex As Exception
                MessageBox.Show("Invalid Key", "Decryption Failed", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
            Return Nothing
        End Function

    End Class

#End Region


End Class
