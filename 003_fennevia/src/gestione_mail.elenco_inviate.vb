' Loads rows of the send_mail table into ListView1, either every sent email for the year chosen in
' combo_anno or only those matching a search value in one column. Both methods open an ADODB
' connection from loading.stringa_connect_db and pass user values through positional ? parameters.
' Rows are grouped by the year of their data field, and their background colours alternate through
' the shared flagcolore field, which both methods read and flip. The attendere form is shown while
' loading and closed at the end. Errors are logged through loading.ScriviLogErroreData, and
' cercafile also shows them in gestione_errore.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Math
Imports System.Management
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html

Partial Public Class gestione_mail
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in two passes over send_mail: the first reads every row only to fill combo_anno with
    ''' distinct years, and the second reloads ListView1 with the rows for the selected year;
    ''' controllocaricaemail is set to 1 only when that second pass ends without error.
    ''' </summary>
    Private Sub caricaemail()
        attendere.Show()
        Me.ListView1.Enabled = False
        Dim oDbc1 As New ADODB.ConnectionClass
        Dim oRS As New ADODB.RecordsetClass
        Try
            oDbc1.ConnectionString = loading.stringa_connect_db
            oDbc1.Open()

            Dim SQL As String = "Select * From send_mail ORDER BY Data Desc"

            oRS.Open(SQL, oDbc1, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Do Until oRS.EOF = True
                ' Items.Contains compares the boxed Integer years, so each year is added once. For
                ' rows ordered newest first and dated 2023-05-01, 2023-01-10 and 2022-12-31, the
                ' items added are 2023 then 2022. A null or non-date data value makes CDate throw,
                ' which ends this pass in the Catch.
                If combo_anno.Items.Contains(Year(CDate(oRS.Fields("data").Value.ToString))) = False Then
                    combo_anno.Items.Add(Year(CDate(oRS.Fields("data").Value.ToString)))
                End If

                oRS.MoveNext()
            Loop
            loading.Pausa(9000)
            oRS.Close()
            oDbc1.Close()

            ' Picks the second item when nothing is selected, so the combo must already hold at
            ' least two items; otherwise the out-of-range error goes to the Catch below.
            If combo_anno.SelectedItem Is Nothing Then
                combo_anno.SelectedIndex = 1
            End If

        Catch ex As Exception
            ' After logging, execution still falls through to the second pass, which then loads
            ' whatever year text the combo currently holds.
            If oRS.State <> ObjectStateEnum.adStateClosed Then oRS.Close()
            If oDbc1.State <> ObjectStateEnum.adStateClosed Then oDbc1.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente:  " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            ' The stack trace is logged with all spaces removed.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & (ex.StackTrace.Replace(" ", "").Trim()), True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
        End Try

        ' This placeholder text means no year is chosen, so the list is left as it was and only
        ' re-enabled.
        If Me.combo_anno.Text = "Seleziona un Anno" Then
            Me.ListView1.Enabled = True
            attendere.Close()
            Exit Sub
        End If

        Dim oDbc As ADODB.ConnectionClass = New ADODB.ConnectionClass
        Dim oRSMail As ADODB.Recordset = New ADODB.Recordset
        Try
            Dim stringaanno As String = ""
            ' "Tutti" drops the filter entirely; any other text reaches CInt below, and text that
            ' is not an integer raises an error that is logged in the Catch.
            If Me.combo_anno.Text = "Tutti" Then
                stringaanno = ""
            Else
                stringaanno = " where Year(data)=? "
            End If

            oDbc.ConnectionString = loading.stringa_connect_db
            oDbc.Open()
            Me.ListView1.Items.Clear()

            Dim stringa As String = "Select * From send_mail " & stringaanno & " ORDER BY data DESC"
            Dim comando As New ADODB.Command
            comando.ActiveConnection = oDbc
            comando.CommandText = stringa
            If Me.combo_anno.Text <> "Tutti" Then
                ' Fills the single ? in the WHERE clause; with combo text "2023" the query returns
                ' only rows where Year(data)=2023.
                comando.Parameters.Append(comando.CreateParameter("anno", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, CInt(Me.combo_anno.Text)))
            End If
            oRSMail.Open(comando, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

            Do Until oRSMail.EOF = True
                Dim row As ListViewItem = Me.ListView1.Items.Add(oRSMail.Fields("email_mittente").Value, 0)
                row.SubItems.Add(oRSMail.Fields("email_destinatario").Value)
                row.SubItems.Add(oRSMail.Fields("data").Value)
                ' DBNull.ToString gives "", so a null, empty or one-character attachment is shown
                ' as an empty cell.
                If Len(oRSMail.Fields("allegato").Value.ToString) > 1 Then
                    row.SubItems.Add(oRSMail.Fields("allegato").Value)
                Else
                    row.SubItems.Add("")
                End If
                ' Each row holds seven cells in this order: sender (item text), recipient, date,
                ' attachment, id, subject, document id.
                row.SubItems.Add(oRSMail.Fields("id").Value)
                row.SubItems.Add(oRSMail.Fields("oggetto").Value.ToString)
                row.SubItems.Add(oRSMail.Fields("id_documento").Value.ToString)
                loading.Pausa(9000)
                loading.Pausa(90)

                ' flagcolore is a field not reset here, so the colour of the first row depends on
                ' how the previous load ended. The loop indexes one cell per column, so it works
                ' only while ListView1 has no more than the seven cells added above.
                If flagcolore = 1 Then
                    For i As Integer = 0 To ListView1.Columns.Count - 1
                        row.SubItems(i).BackColor = System.Drawing.Color.White
                    Next
                    flagcolore = 0
                Else
                    For i As Integer = 0 To ListView1.Columns.Count - 1
                        row.SubItems(i).BackColor = System.Drawing.Color.Beige
                    Next
                    flagcolore = 1
                End If

                ' Groups looks a group up by key and returns Nothing when none exists, so one
                ' group is created per year, with the year as both key and header. The first 2023
                ' row creates group "2023", and later 2023 rows reuse it.
                Dim group As ListViewGroup = Me.ListView1.Groups(Year(CDate(oRSMail.Fields("data").Value.ToString)).ToString)
                If group Is Nothing Then
                    group = New ListViewGroup(Year(CDate(oRSMail.Fields("data").Value.ToString)).ToString, Year(CDate(oRSMail.Fields("data").Value.ToString)).ToString)
                    Me.ListView1.Groups.Add(group)
                End If
                row.Group = group
                oRSMail.MoveNext()
            Loop
            loading.Pausa(9000)

            oRSMail.Close()
            oDbc.Close()

            ' For example, 12 loaded rows give the heading "Trovate 12 email.".
            KryptonHeaderGroup1.ValuesSecondary.Heading = "Trovate " & ListView1.Items.Count.ToString & " email."
            controllocaricaemail = 1
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & (ex.StackTrace.Replace(" ", "").Trim()), True)
            loading.ScriviLogErroreData("  ***  ", False)
        Finally
            ' Runs on success and on error alike, so the recordset and connection are closed and
            ' the list and wait form are restored in every case.
            If oRSMail.State <> ObjectStateEnum.adStateClosed Then oRSMail.Close()
            If oDbc.State <> ObjectStateEnum.adStateClosed Then oDbc.Close()
            Me.ListView1.Enabled = True
            attendere.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Character 27 is Esc. A form-level KeyPress only sees keys that a focused control does not
    ''' take unless KeyPreview is enabled.
    ''' </summary>
    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then Me.Close()
    End Sub
    ''' <summary>
    ''' Hides and disposes the form once it has closed; any error during this is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
            Me.Dispose()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Searches send_mail for nomedelfile in the column chosen by categoria, limited by the year in
    ''' combo_anno, and refills ListView1 with the matches. If categoria matches none of the labels
    ''' below, the column "descrizione" is searched.
    ''' </summary>
    Public Sub cercafile(ByVal nomedelfile As Object)
        Dim oDbc As ADODB.Connection = New ADODB.ConnectionClass
        Dim oRSMail As ADODB.Recordset = New ADODB.Recordset
        Try

            If Me.combo_anno.Text = "Seleziona un Anno" Then
                Exit Sub
            End If
            loading.Pausa(1000)
            attendere.Show()

            Dim copycampi As Integer = 0

            Dim item As ListViewItem
            Dim tipocercafile As String
            tipocercafile = "descrizione"

            Me.ListView1.Items.Clear()
            Me.ListView1.Refresh()

            If categoria.Text = "Mittente" Then
                tipocercafile = "email_mittente"
            End If
            If categoria.Text = "Destinatario" Then
                tipocercafile = "email_destinatario"
            End If

            If categoria.Text = "Data" Then
                tipocercafile = "data"
            End If

            If categoria.Text = "ID Documento" Then
                tipocercafile = "id_documento"
            End If

            If categoria.Text = "Testo" Then
                tipocercafile = "messaggio"
            End If


            oDbc.ConnectionString = loading.stringa_connect_db
            oDbc.Open()

            Me.ListView1.Enabled = True
            Dim ricerca As String

            Dim stringaanno As String = ""
            If Me.combo_anno.Text = "Tutti" Then
                stringaanno = ""
            Else
                ' Starts with "and" because it is appended inside a WHERE clause that already
                ' holds the search condition.
                stringaanno = " and Year(data)=? "
            End If

            Dim comando As New ADODB.Command
            comando.ActiveConnection = oDbc
            ' ID Documento matches exactly as a Double, so non-numeric input fails in CDbl and
            ' reaches the outer Catch and its error dialog. Every other column uses LIKE with the
            ' value wrapped in %: "rossi" becomes "%rossi%" and matches it anywhere in the text.
            If categoria.Text = "ID Documento" Then
                ricerca = "Select * From send_mail where (" & tipocercafile & "=?" & stringaanno & ") ORDER BY data DESC"
                comando.Parameters.Append(comando.CreateParameter("valore", DataTypeEnum.adDouble, ParameterDirectionEnum.adParamInput, 8, CDbl(nomedelfile)))
            Else
                Dim valore As String = "%" & CStr(nomedelfile) & "%"
                ricerca = "Select * From send_mail where (" & tipocercafile & " like ? " & stringaanno & ") ORDER BY data DESC"
                comando.Parameters.Append(comando.CreateParameter("valore", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Len(valore), valore))
            End If
            ' ADODB binds parameters by position, so the search value must be appended before the
            ' year to match the order of the ? marks in the query.
            If Me.combo_anno.Text <> "Tutti" Then
                comando.Parameters.Append(comando.CreateParameter("anno", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, CInt(Me.combo_anno.Text)))
            End If
            comando.CommandText = ricerca

            oRSMail.Open(comando, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Do Until oRSMail.EOF = True
                ' Errors for a single row are swallowed so the loop continues; a row that fails
                ' part-way stays in the list with the cells already added and no group.
                Try
                    item = Me.ListView1.Items.Add(oRSMail.Fields("email_mittente").Value, 0)
                    item.SubItems.Add(oRSMail.Fields("email_destinatario").Value)
                    item.SubItems.Add(oRSMail.Fields("data").Value)
                    ' Unlike caricaemail, the attachment is added as stored, without the length
                    ' check.
                    item.SubItems.Add(oRSMail.Fields("allegato").Value)
                    item.SubItems.Add(oRSMail.Fields("id").Value)
                    item.SubItems.Add(oRSMail.Fields("oggetto").Value.ToString)
                    item.SubItems.Add(oRSMail.Fields("id_documento").Value.ToString)

                    If flagcolore = 1 Then
                        For copycampi = 0 To Me.ListView1.Columns.Count - 1
                            item.SubItems.Item(copycampi).BackColor = System.Drawing.Color.White
                        Next
                        flagcolore = 0
                    Else
                        Try
                            For copycampi = 0 To Me.ListView1.Columns.Count - 1
                                item.SubItems.Item(copycampi).BackColor = System.Drawing.Color.Beige
                            Next
                        Catch ex As Exception

                        End Try

                        flagcolore = 1
                    End If
                    loading.Pausa(9000)

                    Dim group As ListViewGroup = Me.ListView1.Groups(Year(CDate(oRSMail.Fields("data").Value.ToString)).ToString)
                    If group Is Nothing Then
                        group = New ListViewGroup(Year(CDate(oRSMail.Fields("data").Value.ToString)).ToString, Year(CDate(oRSMail.Fields("data").Value.ToString)).ToString)
                        Me.ListView1.Groups.Add(group)
                    End If
                    item.Group = group
                Catch ex As Exception
                End Try
                oRSMail.MoveNext()
            Loop
            loading.Pausa(9000)
            oRSMail.Close()
            oDbc.Close()
            attendere.Close()
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & (ex.StackTrace.Replace(" ", "").Trim()), True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            If oRSMail.State <> ObjectStateEnum.adStateClosed Then oRSMail.Close()
            If oDbc.State <> ObjectStateEnum.adStateClosed Then oDbc.Close()
            ' The form is disposed before its text boxes are filled, then shown modally with the
            ' message and the stack trace stripped of spaces.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
End Class
