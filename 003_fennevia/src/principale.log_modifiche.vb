' Reads single fields of a document row from the doc table and records changes by copying a
' document's doc and allegati rows into the doc_logmodifiche and allegati_logmodifiche tables.
' Each copied row is then stamped with a shared log number, a timestamp, the author and an
' optional deletion flag. Every database method opens its own ADODB connection from
' loading.stringa_connect_db and writes failures to the error log through
' loading.ScriviLogErroreData. Smaller helpers hash a file, end "attendere" processes, fill the
' search-field list and check whether a form is open.
Imports Microsoft.Win32
Imports System.Web
Imports Microsoft.Office.Interop
Imports System.Security.Cryptography
Imports Saraff.Twain
Imports System.Text
Imports System.IO
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.pdf.parser
Imports System.Threading
Imports System.Security.AccessControl
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.IO.Compression
Imports Bunifu.UI.WinForms.BunifuAnimatorNS
Imports iTextSharp.text.pdf.security
Imports PdfiumViewer
Imports Bunifu.Framework.UI
Imports Bunifu.Framework.Lib

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    ''' <summary>
    ''' Returns the nota_file column of the doc row with the given id as text. The result stays an
    ''' empty string when the row is missing or the field read fails, because the inner Try swallows
    ''' that error. Connection errors are logged instead of being thrown.
    ''' </summary>
    Function ritornanotefile(id As Integer) As String
        ritornanotefile = ""
        Dim cn As New ADODB.Connection
        Try
            'apro la connessione
            Dim strsql As String
            Dim rs As New ADODB.Recordset
            'apro la connessione e il recordset
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()


            'ricavo le note del documento
            strsql = "Select  * From doc where id =" & id
            rs.Open(strsql, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Try
                ' An empty recordset makes this read throw, and the inner Catch keeps the empty
                ' default; a Null field yields an empty string through DBNull.ToString.
                ritornanotefile = rs.Fields("nota_file").Value.ToString
            Catch ex As Exception
            End Try
            rs.Close()
            cn.Close()
        Catch ex As Exception

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

        Finally
            ' Closes the connection even when Open or the query threw partway through.
            If cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' No return type is declared, so the result is an Object holding an Integer, and it is 0
    ''' whenever the row or the value cannot be read.
    ''' </summary>
    Function ritornanumeroprotocollo(id As Integer)
        Dim numero As Integer = 0
        Try
            'apro la connessione
            Dim strsql As String
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            'apro la connessione e il recordset
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()


            'ricavo il numero di protocollo del documento
            strsql = "Select  * From doc where id =" & id
            rs.Open(strsql, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Try
                ' The text is implicitly converted back to Integer, so a Null or non-numeric value
                ' throws here and leaves numero at 0.
                numero = rs.Fields("numeroprotocollo").Value.ToString
            Catch ex As Exception
            End Try
            rs.Close()
            cn.Close()
        Catch ex As Exception

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

        End Try
        Return numero
    End Function

    ''' <summary>
    ''' Scrive nel log modifiche documento, però solo per gli allegati.
    ''' </summary>
    ''' <param name="id_app"></param>
    ''' <param name="elimina"></param>
    Sub salvalogmodificaallegati(id_app As Integer, elimina As String)
        ' The connection is declared outside the Try so that the Finally block can close it
        ' whatever step failed.
        Dim cn As New ADODB.Connection
        Try
            Dim rec As Integer
            Dim rs As New ADODB.Recordset

            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()

            'mi serve un nuovo id da dare al log
            Try
                ' The new log number is the highest id_doc already in allegati_logmodifiche plus
                ' one, or 1 on an empty table; with 41 as the highest, rec becomes 42. If this
                ' query fails, rec stays 0.
                rs.Open("Select TOP 1 * From allegati_logmodifiche ORDER BY id_doc DESC", cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If Not rs.EOF Then
                    rec = rs.Fields("id_doc").Value + 1
                Else
                    rec = 1
                End If
                rs.Close()
            Catch ex As Exception
            End Try


            'nuovo record
            rs.Open("INSERT INTO allegati_logmodifiche SELECT * FROM allegati WHERE id_documento =" & id_app, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            ' The copied rows are read back only after this call returns.
            loading.Pausa(9000)
            'lo DEVO CERCARE E PER RECORD
            rs.Open("Select * From allegati_logmodifiche where id_documento =" & id_app, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)


            ' Only rows whose id_doc is still empty are stamped, so earlier log entries for the
            ' same document keep their own number, date and author.
            While rs.EOF = False
                If Len(rs.Fields("id_doc").Value.ToString) <= 0 Then
                    ' The date is stored as text in dd/MM/yyyy HH:mm:ss form, while
                    ' salvalogmodifica stores a Date value.
                    rs.Fields("data_modifica").Value = Format(Now(), "dd/MM/yyyy HH:mm:ss")
                    rs.Fields("autore_modifica").Value = label_txt_user.Text
                    rs.Fields("id_doc").Value = rec
                    ' Only the exact lowercase string "si" sets the flag; any other value leaves
                    ' elemento_eliminato as it was copied.
                    If elimina = "si" Then rs.Fields("elemento_eliminato").Value = True
                    rs.Update()
                End If
                rs.MoveNext()
            End While
            rs.Close()
            cn.Close()
        Catch ex As Exception


            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

        Finally
            If cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Logs the doc row and then its attachments over one connection. Both sets of rows receive the
    ''' same rec, taken from doc_logmodifiche alone, so a document entry and its attachment entries
    ''' share one id_doc.
    ''' </summary>
    Sub salvalogmodifica(id_app As Integer, elimina As String)
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            ' The time is taken once so that the document row and all its attachment rows carry an
            ' identical timestamp.
            Dim data_corrente As Date
            Dim rec As Integer

            'mi serve la data corrente
            data_corrente = Now()

            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()

            'mi serve un nuovo id da dare al log
            Try
                rs.Open("Select TOP 1 * From doc_logmodifiche ORDER BY id_doc DESC", cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                If Not rs.EOF Then
                    rec = rs.Fields("id_doc").Value + 1
                Else
                    rec = 1
                End If
                rs.Close()
            Catch ex As Exception
            End Try

            'nuovo record - LOG DOC
            Try
                ' Insert errors are swallowed, so the stamping loop below still runs and stamps
                ' whatever rows with an empty id_doc it finds for this id.
                rs.Open("INSERT INTO doc_logmodifiche SELECT * FROM doc WHERE id =" & id_app, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Catch ex As Exception
            End Try

            loading.Pausa(0)

            ' The document log is matched on its copied id column, while the attachment log below
            ' is matched on id_documento.
            rs.Open("Select * From doc_logmodifiche where id =" & id_app, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            While rs.EOF = False
                If Len(rs.Fields("id_doc").Value.ToString) <= 0 Then
                    rs.Fields("data_modifica").Value = data_corrente
                    ' The author is recorded as the user label followed by the machine name, for
                    ' example "mario / PC01".
                    rs.Fields("autore_modifica").Value = label_txt_user.Text & " / " & My.Computer.Name
                    rs.Fields("id_doc").Value = rec
                    If elimina = "si" Then rs.Fields("elemento_eliminato").Value = True
                    rs.Update()
                End If
                rs.MoveNext()
            End While
            rs.Close()

            'nuovo record - LOG ALLEGATI
            Try
                rs.Open("INSERT INTO allegati_logmodifiche select * FROM allegati WHERE id_documento =" & id_app, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Catch ex As Exception
            End Try

            loading.Pausa(9000)

            'lo DEVO CERCARE E PER RECORD
            rs.Open("Select * From allegati_logmodifiche where id_documento =" & id_app, cn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            While rs.EOF = False
                If Len(rs.Fields("id_doc").Value.ToString) <= 0 Then
                    rs.Fields("data_modifica").Value = data_corrente
                    rs.Fields("autore_modifica").Value = label_txt_user.Text & " / " & My.Computer.Name
                    rs.Fields("id_doc").Value = rec
                    If elimina = "si" Then rs.Fields("elemento_eliminato").Value = True
                    rs.Update()
                End If
                rs.MoveNext()
            End While
            rs.Close()
            cn.Close()

        Catch ex As Exception


            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

        Finally
            ' The recordset is closed here as well, because an exception inside a loop would
            ' otherwise leave it open.
            If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            If cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Shows an info alert with the file name, then hashes the whole file with SHA-512 and returns
    ''' it as uppercase hex of 128 characters, typed as Object. OpenRead sits before the Try, so a
    ''' missing file throws to the caller; once the file is opened, the Finally always closes it.
    ''' </summary>
    Shared Function CreateMD5StringFromFile(ByVal file_name As String)
        loading.Alert(System.IO.Path.GetFileName(file_name), "Leggo HASH MD5 del file", frmAlert.alertTypeEnum.Info)
        loading.Pausa(0)

        Dim sha512_obj As System.Security.Cryptography.SHA512 = System.Security.Cryptography.SHA512.Create()
        Dim rd_stream As System.IO.FileStream
        rd_stream = System.IO.File.OpenRead(file_name)
        Dim result As String
        Try
            rd_stream.Position = 0

            result = GetStringFromHash(sha512_obj.ComputeHash(rd_stream))
        Finally
            rd_stream.Close()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Each byte becomes two uppercase hex digits, so byte 10 gives "0A" and the string is twice as
    ''' long as the array.
    ''' </summary>
    Private Shared Function GetStringFromHash(ByVal hash() As Byte) As String
        Dim result As New System.Text.StringBuilder
        For i As Integer = 0 To hash.Length - 1
            result.Append(hash(i).ToString("X2"))
        Next
        Return result.ToString
    End Function

    ''' <summary>
    ''' Kills the first process that ProcessiPerNome returns for "attendere" on this machine. It
    ''' waits 300 ms after each kill and repeats until the array comes back empty, and any exception
    ''' ends the loop silently.
    ''' </summary>
    Sub chiudiattendere()
        Try
            Dim arrProcessi As Process()
            Do
                arrProcessi = ProcessiPerNome("attendere", My.Computer.Name)
                If arrProcessi.Length > 0 Then
                    arrProcessi(0).Kill()
                    Threading.Thread.Sleep(300)
                End If
            Loop While (arrProcessi.Length > 0)
            loading.Pausa(9000)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the search-field list with a fixed set of entries, where "***CATEGORIE***" is an
    ''' ordinary selectable item, and selects "Nome / Memo" as the default.
    ''' </summary>
    Private Sub caricacercaper()
        cercaper.Items.Clear()
        cercaper.Items.Add(("Nome / Memo"))
        cercaper.Items.Add(("Numero Protocollo"))
        cercaper.Items.Add(("Nota documento"))
        cercaper.Items.Add(("Data inserimento"))
        cercaper.Items.Add(("Data scadenza"))
        cercaper.Items.Add(("***CATEGORIE***"))
        cercaper.Items.Add(("Ricerca Categoria"))

        cercaper.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Returns True at the first open form whose Name equals nomeForm, and False when none matches,
    ''' including when no forms are open.
    ''' </summary>
    Public Function VerificaFormAperto(nomeForm As String) As Boolean
        Dim openForm As Form
        For Each openForm In Application.OpenForms
            If openForm.Name = nomeForm Then
                Return True
            End If
        Next
        Return False
    End Function

End Class
