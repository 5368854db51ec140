' A Windows Forms window that lists document reminders from the doc table and can export that list
' to PDF, save it or print it. The combo box chooses the view. lancialista sets page and calls
' lista, which stacks one UserControl1 card per row in pn_list and mirrors each card as a row of
' lista_per_la_stampa. For the full views lista runs twice: a first pass with an empty argument
' adds rows outside the reminder window, then a nested "scadenza" pass adds the rows inside it.
' creahtml rebuilds stampa.pdf from lista_per_la_stampa, and the two buttons wait on pdf_creato
' before copying or printing that file.
Imports System.Drawing.Size
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports Bunifu
Imports ADODB
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Drawing.Printing
Imports System.Security.Policy
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Web

Public Class lista_promemoria
    Public Sub New()
        InitializeComponent()
    End Sub
    Public lista_avvio_alert As New Dictionary(Of String, String)
    ''' <summary>
    ''' Keyed by document id. Rows due today whose time has already been reached are added here with
    ''' their deadline. Adds are guarded by ContainsKey, so both passes and repeated reloads add
    ''' each id only once.
    ''' </summary>
    Public lista_controllo_alert As New Dictionary(Of String, String)
    ''' <summary>
    ''' Maps document id to its categorie value for each row inside the date range. The first value
    ''' seen for an id is kept.
    ''' </summary>
    Public tipologiacat As New Dictionary(Of Integer, String)
    Public idrichiedente As Integer
    ''' <summary>
    ''' "nonattivi" makes lista query inactive reminders and hide the disattiva button. Any other
    ''' value queries active ones.
    ''' </summary>
    Public page As String
    ''' <summary>
    ''' Set to False when creahtml starts and to True only after doc.Close succeeds. The wait loops
    ''' end as soon as it is False, so a failed build never waits for a file that will not appear.
    ''' </summary>
    Private pdf_creato As Boolean
    Private Sub lista_scadenziario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        Me.Icon = principale.Icon


        ' The default range starts far back, so the date filter in lista at first limits only the
        ' upper end, which is today.
        ordina_data_da.Value = CDate("01/01/2001")
        ordina_data_a.Value = Now.Date


        loading.Pausa(0)
        ' Entries 0 and 3 are section labels. Only 1, 2 and 4 are views that lancialista acts on.
        combo_selezione.Items.Add("**** Documenti Attivi ****")
        combo_selezione.Items.Add("Documenti In scadenza")
        combo_selezione.Items.Add("Visualizza Tutti")
        combo_selezione.Items.Add("**** Documenti Non Attivi ****")
        combo_selezione.Items.Add("Visualizza Tutti")
        ' Setting the index raises SelectedIndexChanged, which runs lancialista, so the window
        ' opens already showing the reminders that are due.
        combo_selezione.SelectedIndex = 1

        sopra.Height = 32

        sopra.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        ' Centres the title inside the header panel, both across and down.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
        Me.TopMost = False
    End Sub
    ''' <summary>
    ''' Wraps text by inserting Chr(10) after the last space found within each run of Maxcaratteri
    ''' characters. Each search moves forward from the previous break and scans back to a space.
    ''' Example with max 5: "aaa bbb ccc" becomes "aaa \nbbb \nccc". If a run holds no new space,
    ''' the scan lands on the previous break (or on -1), and the text is returned as wrapped so far.
    ''' </summary>
    Public Function SistemaRiga(ByVal Testo As String, ByVal Maxcaratteri As Integer) As String
        Dim start As Integer = 0
        Dim ultimo_spazio As Integer = -1

        If Maxcaratteri < Testo.Length Then
            While (start + Maxcaratteri < Testo.Length)
                start = start + Maxcaratteri
                While start > -1
                    If Testo.Substring(start, 1) = " " Then
                        Exit While
                    End If
                    start = start - 1
                End While

                ' Without this check, a run with no space would find the same space again and
                ' insert line breaks forever.
                If start = -1 Or start = ultimo_spazio Then
                    Return Testo
                End If
                ultimo_spazio = start

                Testo = Testo.Insert(start + 1, Chr(10))
            End While
            SistemaRiga = Testo
        Else
            SistemaRiga = Testo
        End If
    End Function
    ''' <summary>
    ''' Fills the panel and the print list for the current page. An empty scadenza argument clears
    ''' both, adds every row outside the reminder window, and then calls itself with "scadenza". The
    ''' "scadenza" pass only adds rows inside the window. Each call opens and closes its own
    ''' connection and calls principale.chiudiattendere at its end.
    ''' </summary>
    Public Sub lista(ByVal scadenza As String)
        Dim conn As ADODB.Connection = Nothing
        Dim rs As ADODB.Recordset = Nothing
        Try
            Try
                loading.Pausa(9000)
                ' Starts attendere.exe from the startup folder only when no process by that name
                ' is found. Any error here is ignored, so the list still loads.
                If ProcessiPerNome("attendere", My.Computer.Name).Length > 0 Then
                Else
                    System.Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "attendere.exe"))
                End If
                loading.Pausa(9000)
            Catch ex As Exception
            End Try

            conn = New ADODB.Connection
            rs = New ADODB.Recordset
            ' Only the first pass clears the panel and the print list, so the "scadenza" pass
            ' appends to them.
            If scadenza = "" Then
                pn_list.Controls.Clear()
                lista_per_la_stampa.Items.Clear()
            End If

            Try
                conn.ConnectionString = loading.stringa_connect_db
                conn.Open()
            Catch ex As Exception
                ' Rethrowing sends a failed open to the outer handler, which reports it through
                ' segnala_errore and skips both passes.
                Throw
            End Try

            Dim resultq As String = ""
            ' Inactive rows are limited to the 'Eventi da ricordare' category, while active rows
            ' come from every category. loading.database_sql = "si" selects 0/1 literals instead
            ' of False/True for the boolean column.
            If page = "nonattivi" Then
                If loading.database_sql = "si" Then
                    resultq = "where ( ricorda =0 And categorie='Eventi da ricordare') "
                Else
                    resultq = "where ( ricorda =False And categorie='Eventi da ricordare') "
                End If
            Else
                If loading.database_sql = "si" Then
                    resultq = "where ( ricorda =1 ) "
                Else
                    resultq = "where ( ricorda =True ) "
                End If

            End If
            ' Rows come newest deadline first. The keyset cursor lets RecordCount report a real
            ' count.
            rs.Open("Select * From doc " & resultq & " ORDER BY datascadenza Desc", conn, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Dim Result As Integer
            Result = rs.RecordCount

            While Not rs.EOF
                ' Filters on the data column, not on the deadline, with both ends inclusive.
                ' Formatting to dd/MM/yyyy and parsing back removes the time of day, so only
                ' calendar days are compared.
                If CDate(Format(ordina_data_da.Value, "dd/MM/yyyy")) <= CDate(Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy")) And CDate(Format(ordina_data_a.Value, "dd/MM/yyyy")) >= CDate(Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy")) Then

                    Dim Cassetto As New UserControl1

                    Cassetto.Dock = DockStyle.Top
                    Cassetto.pict_scadenza.Visible = False


                    ' Filled for every in-range row, whether or not a card is finally added.
                    If Not tipologiacat.ContainsKey(rs.Fields("id").Value) Then
                        tipologiacat.Add(rs.Fields("id").Value, rs.Fields("categorie").Value)
                    End If

                    ' Rows with an empty descrizione still get a card, but without text, tooltip
                    ' or protocol number.
                    If Not rs.Fields("descrizione").Value.ToString = "" Then
                        Dim categoriad As String = ""
                        Try
                            ' Builds the tooltip path: the base name comes from the categorie
                            ' table through id_legame_memo when one is set, otherwise from the
                            ' row's own categorie column. Folder, file and subfile names are then
                            ' added for ids above zero, giving "A \ B \ C". An error in any lookup
                            ' keeps the path built so far.
                            If Len(rs.Fields("id_legame_memo").Value.ToString) > 0 Then
                                categoriad = restituiscinomecarpetta(rs.Fields("id_legame_memo").Value)
                            Else
                                categoriad = rs.Fields("categorie").Value.ToString
                            End If
                            If rs.Fields("id_associato").Value > 0 Then
                                categoriad = categoriad & " \ " & restituiscinomesottocarpetta(rs.Fields("id_associato").Value)
                            End If
                            If rs.Fields("id_fascicolo").Value > 0 Then
                                categoriad = categoriad & " \ " & restituiscinomefascicolo(rs.Fields("id_fascicolo").Value)
                            End If
                            If rs.Fields("id_sottofascicolo").Value > 0 Then
                                categoriad = categoriad & " \ " & restituiscinomesottofascicolo(rs.Fields("id_sottofascicolo").Value)
                            End If
                        Catch ex As Exception
                        End Try
                        Cassetto.ToolTip1.SetToolTip(Cassetto.txt_descrizione, "Categorie d'appartenenza" & Chr(10) & Chr(10) & "( " & categoriad & " )" & Chr(10))
                        Cassetto.ToolTip1.SetToolTip(Cassetto.bt_disattiva, Chr(10) & "Disattiva il promemoria" & Chr(10) & Chr(10))
                        ' The description and the body text are each wrapped at 95 characters and
                        ' separated by a dashed line.
                        Cassetto.txt_descrizione.Text = SistemaRiga(rs.Fields("descrizione").Value.ToString, 95)
                        Cassetto.txt_descrizione.Text += vbLf & "-----------------------------------------" & vbLf

                        Cassetto.txt_descrizione.Text += SistemaRiga(rs.Fields("testo").Value.ToString, 95)
                        Cassetto.txt_proto.Text = rs.Fields("numeroprotocollo").Value.ToString & "/" & rs.Fields("annoprotocollo").Value.ToString
                    End If

                    Try


                        Dim g As Graphics = Me.CreateGraphics
                        ' Estimates the card height from the font. Example: size 9 at 96 dpi gives
                        ' 11.52, stored as 12. A box 600 wide and 100 high then gives 50 per line
                        ' and 2 lines, so the box becomes 24 high and the card 64. Any exception
                        ' leaves the card at its designer size.
                        Dim ADJUST As Integer = Cassetto.txt_descrizione.Font.Size / 75 * g.DpiX
                        g.Dispose()
                        Dim c_wid_t As Integer = Cassetto.txt_descrizione.Width / ADJUST
                        Dim c_len_t As Long = Cassetto.txt_descrizione.Height / c_wid_t
                        Cassetto.txt_descrizione.Height = c_len_t * ADJUST
                        Dim img_ht = 0
                        img_ht = Cassetto.txt_descrizione.Height + 40
                        Cassetto.Size = New System.Drawing.Size(950, img_ht)
                    Catch ex As Exception

                    End Try

                    ' Size here is the form's own size, so the text box follows the window width
                    ' at load time, less 100.
                    Cassetto.txt_descrizione.Width = Size.Width - 100

                    loading.Pausa(0)
                    ' Centres the text box vertically within the card after its height has
                    ' changed.
                    Cassetto.txt_descrizione.Top = (Cassetto.txt_descrizione.Parent.Height \ 2) - (Cassetto.txt_descrizione.Height \ 2)

                    ' A null deadline leaves the date box empty.
                    If Not IsDBNull(rs.Fields("datascadenza").Value) Then
                        Cassetto.txt_scadenza.Text = Format(CDate(rs.Fields("datascadenza").Value), "dd/MM/yyyy HH:mm")
                    End If
                    Cassetto.txt_id.Text = rs.Fields("id").Value
                    Cassetto.txt_giorni_prima.Text = rs.Fields("giorni_promemoria").Value
                    Cassetto.bt_visualizza.Tag = rs.Fields("id").Value
                    Cassetto.bt_disattiva.Tag = rs.Fields("id").Value
                    Cassetto.bt_invia.Tag = rs.Fields("id").Value
                    If page = "nonattivi" Then
                        Cassetto.bt_disattiva.Visible = False
                    End If
                    Cassetto.txt_descrizione.Top = (Cassetto.txt_descrizione.Parent.Height \ 2) - (Cassetto.txt_descrizione.Height \ 2)

                    Dim divisione As Integer = 0



                    ' Both times are parsed as HH:mm on the same day, so the dates cancel out and
                    ' only the time-of-day difference, now minus deadline, is left. Example: at
                    ' 10:00 with a deadline at 11:30 the result is "-01:30:00". With no deadline
                    ' the text is empty.
                    Dim orario_att As String = If(IsDBNull(rs.Fields("datascadenza").Value), "", DateTime.Parse(Format(Now, "HH:mm")).Subtract(DateTime.Parse(Format(CDate(rs.Fields("datascadenza").Value), "HH:mm"))).ToString)
                    ' With a null deadline the CDate below throws. The catch then leaves divisione
                    ' at 0, so the row counts as outside the window.
                    Try
                        ' The reminder window opens when the whole days left are at most
                        ' giorni_promemoria - 1. Example: with 3 days of notice, a deadline in 2
                        ' days gives 2 - 2 = 0 (inside) and one in 3 days gives 1 (outside). Past
                        ' deadlines are negative and always fall inside.
                        ' With zero days of notice the deadline day itself is also inside.
                        If DateDiff("d", Now, Format(CDate(rs.Fields("datascadenza").Value), "dd/MM/yyyy")) - CInt(rs.Fields("giorni_promemoria").Value - 1) <= 0 Or (CInt(rs.Fields("giorni_promemoria").Value) = 0 And Format(CDate(rs.Fields("datascadenza").Value), "dd/MM/yyyy") = Format(Now, "dd/MM/yyyy")) Then
                            ' A difference of zero means the deadline is today, and then the time
                            ' must also have been reached. On any other day inside the window the
                            ' row is marked as due right away.
                            If DateDiff("d", Now, Format(CDate(rs.Fields("datascadenza").Value), "dd/MM/yyyy")) = 0 Then
                                Try
                                    ' Only the sign counts. "02:15:00" and "00:00:00" pass and
                                    ' "-01:30:00" fails, so a row due today is flagged only
                                    ' once its time has been reached.
                                    If Not orario_att.StartsWith("-") Then

                                        If Not lista_controllo_alert.ContainsKey(rs.Fields("id").Value) Then
                                            lista_controllo_alert.Add(rs.Fields("id").Value, rs.Fields("datascadenza").Value)
                                        End If
                                        divisione = 1


                                    End If

                                Catch ex As Exception

                                End Try
                            Else

                                divisione = 1

                            End If

                            Try
                                ' Zero-notice rows due today get the same time check again. The
                                ' ContainsKey guard keeps their alert entry single.
                                If CInt(rs.Fields("giorni_promemoria").Value) = 0 Then
                                    If Format(CDate(rs.Fields("datascadenza").Value), "dd/MM/yyyy") = Format(Now, "dd/MM/yyyy") Then
                                        Try
                                            If Not orario_att.StartsWith("-") Then

                                                If Not lista_controllo_alert.ContainsKey(rs.Fields("id").Value) Then
                                                    lista_controllo_alert.Add(rs.Fields("id").Value, rs.Fields("datascadenza").Value)
                                                End If
                                                divisione = 1


                                            End If
                                        Catch ex As Exception
                                        End Try
                                    End If
                                End If
                            Catch ex As Exception

                            End Try

                            ' Due cards are always restyled, but they are added only during the
                            ' "scadenza" pass. In the first pass they are skipped so that the
                            ' nested pass adds them instead.
                            If divisione = 1 Then
                                Try


                                    Cassetto.txt_descrizione.ForeColor = Color.Black
                                    Cassetto.GunaLinePanel1.BackColor = Color.FloralWhite

                                    If scadenza = "scadenza" Then
                                        ' Index 4 is the inactive view, where due rows are added
                                        ' without the warning icon.
                                        If combo_selezione.SelectedIndex <> 4 Then
                                            Cassetto.pict_scadenza.Visible = True
                                        Else
                                            Cassetto.pict_scadenza.Visible = False
                                        End If

                                        pn_list.Controls.Add(Cassetto)
                                        ' Columns are deadline, full description text, notice
                                        ' days, id and protocol number/year, in the same order as
                                        ' the PDF header in creahtml.
                                        Dim itm As ListViewItem = lista_per_la_stampa.Items.Add(Cassetto.txt_scadenza.Text)
                                        itm.SubItems.Add(Cassetto.txt_descrizione.Text)
                                        itm.SubItems.Add(Cassetto.txt_giorni_prima.Text)
                                        itm.SubItems.Add(rs.Fields("id").Value.ToString)
                                        itm.SubItems.Add(rs.Fields("numeroprotocollo").Value.ToString & "/" & rs.Fields("annoprotocollo").Value.ToString)

                                    End If

                                Catch ex As Exception
                                End Try

                            End If
                        End If
                    Catch ex As Exception
                    End Try

                    ' Only the first pass adds rows outside the window. Rows whose checks threw
                    ' also stay at 0 and land here.
                    If scadenza = "" And divisione = 0 Then
                        pn_list.Controls.Add(Cassetto)
                        Dim itm As ListViewItem = lista_per_la_stampa.Items.Add(Cassetto.txt_scadenza.Text)
                        itm.SubItems.Add(Cassetto.txt_descrizione.Text)
                        itm.SubItems.Add(Cassetto.txt_giorni_prima.Text)
                        itm.SubItems.Add(rs.Fields("id").Value.ToString)
                        itm.SubItems.Add(rs.Fields("numeroprotocollo").Value.ToString & "/" & rs.Fields("annoprotocollo").Value.ToString)

                    End If
                End If
                ' Advances for every record, including those the date filter skipped, so the loop
                ' always reaches EOF.
                rs.MoveNext()
            End While

            rs.Close()
            conn.Close()
            ' The nested pass runs after this connection is closed and opens its own. It appends
            ' to what this pass added.
            If scadenza = "" Then
                lista("scadenza")
            End If
        Catch ex As Exception
            ' Only objects that are still open are closed, because the error may have occurred
            ' before or after either one was opened.
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            If conn IsNot Nothing AndAlso conn.State <> ObjectStateEnum.adStateClosed Then conn.Close()
            segnala_errore(ex)
        End Try
        principale.chiudiattendere()
    End Sub
    ''' <summary>
    ''' Returns nomesottofascicolo from the first sottofascicolo row with this id. When no row
    ''' matches, reading the field throws to the caller. The connection is closed in Finally even
    ''' when Return runs inside the Try.
    ''' </summary>
    Function restituiscinomesottofascicolo(id As Integer) As String
        Dim conn As ADODB.Connection
        Dim rs As ADODB.Recordset
        conn = New ADODB.Connection
        rs = New ADODB.Recordset


        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()
        Try
            Dim query As String = "Select * From sottofascicolo where id=" & id
            rs.Open(query, conn, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Dim nome As String = rs.Fields("nomesottofascicolo").Value
            rs.Close()
            Return nome
        Finally
            conn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Same lookup pattern, reading nomefascicolo from fascicolo by id.
    ''' </summary>
    Function restituiscinomefascicolo(id As Integer) As String
        Dim conn As ADODB.Connection
        Dim rs As ADODB.Recordset
        conn = New ADODB.Connection
        rs = New ADODB.Recordset
        Dim query As String
        Dim nome As String = ""

        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()
        Try
            query = "Select * From fascicolo where id=" & id
            rs.Open(query, conn, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            nome = rs.Fields("nomefascicolo").Value

            rs.Close()
        Finally
            conn.Close()
        End Try
        Return nome
    End Function
    ''' <summary>
    ''' Same lookup pattern, reading nomecarpetta from carpette by id.
    ''' </summary>
    Function restituiscinomesottocarpetta(id As Integer) As String
        Dim conn As ADODB.Connection
        Dim rs As ADODB.Recordset
        conn = New ADODB.Connection
        rs = New ADODB.Recordset
        Dim query As String
        Dim nome As String = ""

        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()
        Try
            query = "Select * From carpette where id=" & id
            rs.Open(query, conn, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            nome = rs.Fields("nomecarpetta").Value
            rs.Close()
        Finally
            conn.Close()
        End Try
        Return nome


    End Function

    ''' <summary>
    ''' Same lookup pattern, reading the categorie column from the categorie table by id.
    ''' </summary>
    Function restituiscinomecarpetta(id As Integer) As String
        Dim conn As ADODB.Connection
        Dim rs As ADODB.Recordset
        conn = New ADODB.Connection
        rs = New ADODB.Recordset
        Dim query As String
        Dim nome As String = ""

        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()
        Try
            query = "Select * From categorie where id=" & id
            rs.Open(query, conn, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            nome = rs.Fields("categorie").Value
            rs.Close()
        Finally
            conn.Close()
        End Try

        loading.Pausa(9000)
        Return nome
    End Function
    ''' <summary>
    ''' Only the horizontal centring is redone, because the header panel height is fixed at 32.
    ''' </summary>
    Private Sub lista_promemoria_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)

    End Sub
    Private Sub pn_list_Paint(sender As Object, e As PaintEventArgs) Handles pn_list.Paint

    End Sub

    Private Sub sopra_Paint(sender As Object, e As PaintEventArgs) Handles sopra.Paint

    End Sub


    Private Sub GunaAdvenceButton1_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Clears both lists, then maps the selection: 1 shows active due rows only (one "scadenza"
    ''' pass), 2 shows all active rows (both passes), and 4 shows inactive rows (both passes). The
    ''' label entries 0 and 3 leave the list empty. titolo_form.Text is later used as the PDF title.
    ''' </summary>
    Public Sub lancialista()
        pn_list.Controls.Clear()
        lista_per_la_stampa.Items.Clear()

        If combo_selezione.SelectedIndex = 1 Then ' SCADENZE IN ATTO
            page = "attivi"
            loading.Pausa(9)
            lista("scadenza")
            titolo_form.Text = "LISTA DEI DOCUMENTI CON PROMEMORIA IN SCADENZA"
        End If

        If combo_selezione.SelectedIndex = 2 Then
            page = "attivi"
            loading.Pausa(9)
            lista("")
            titolo_form.Text = "LISTA DEI DOCUMENTI CON PROMEMORIA ATTIVI"

        End If
        If combo_selezione.SelectedIndex = 4 Then
            page = "nonattivi"
            loading.Pausa(9)
            titolo_form.Text = "LISTA DEI DOCUMENTI CON PROMEMORIA NON ATTIVI"
            lista("")
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change, including the index set while the form loads.
    ''' </summary>
    Private Sub combo_selezione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_selezione.SelectedIndexChanged
        lancialista()
    End Sub

    ''' <summary>
    ''' Moves the highlight bar 8 pixels to the left of the hovered button and gives it the button's
    ''' height.
    ''' </summary>
    Private Sub Button3_MouseHover(sender As Object, e As EventArgs) Handles Button3.MouseHover
        SidePanel_button.Height = Button3.Height
        SidePanel_button.Left = Button3.Left - 8
        SidePanel_button.Visible = True

    End Sub

    Private Sub Button3_MouseLeave(sender As Object, e As EventArgs) Handles Button3.MouseLeave
        SidePanel_button.Visible = False
    End Sub

    Private Sub Button4_MouseHover(sender As Object, e As EventArgs) Handles Button4.MouseHover
        SidePanel_button.Height = Button4.Height
        SidePanel_button.Left = Button4.Left - 8
        SidePanel_button.Visible = True
    End Sub

    Private Sub Button4_MouseLeave(sender As Object, e As EventArgs) Handles Button4.MouseLeave
        SidePanel_button.Visible = False
    End Sub
    ''' <summary>
    ''' Rebuilds stampa.pdf in the loading.percorsodoc folder from lista_per_la_stampa. The old file
    ''' is deleted first, and any error in doing so is ignored. Rows become five cells each under a
    ''' bold header row. The file is written through a FileStream with FileMode.Create, and the
    ''' attendere window is shown during the build and closed in Finally.
    ''' </summary>
    Public Sub creahtml()

        attendere.Show()

        loading.Pausa(9000)
        Try

            If System.IO.File.Exists(loading.percorsodoc.Text & "\stampa.pdf") Then
                System.IO.File.Delete(loading.percorsodoc.Text & "\stampa.pdf")
            End If
        Catch ex As Exception
        End Try
        loading.Pausa(9000)
        Dim fs As System.IO.FileStream = Nothing
        pdf_creato = False
        Try

            '/// CREAZIONE ENDEVELOP
            Dim table As New PdfPTable(5)
            ' The table is drawn at 130% of the text width between the 100-point side margins. The
            ' relative widths 500:1600:400:400:400 give the description about 48% of that width.
            table.WidthPercentage = 130
            Dim widths() As Single = {500, 1600, 400, 400, 400}
            table.SetWidths(widths)


            table.HorizontalAlignment = Element.ALIGN_CENTER
            Dim headerfont As Font
            headerfont = FontFactory.GetFont("Arial", 8, iTextSharp.text.Font.BOLD)
            table.AddCell(New Phrase("Scadenza", headerfont))
            table.AddCell(New Phrase("Descrizione", headerfont))
            table.AddCell(New Phrase("Giorni...Prima", headerfont))
            table.AddCell(New Phrase("ID", headerfont))
            table.AddCell(New Phrase("Protocollo", headerfont))
            ' Add rows to the table
            Dim fonts As Font
            fonts = FontFactory.GetFont("Arial", 7, iTextSharp.text.Font.NORMAL)


            ' Cells are read by sub-item index 0 to 4, so each print-list row must carry all five
            ' sub-items that lista adds.
            For t = 0 To lista_per_la_stampa.Items.Count - 1
                table.AddCell(New Phrase(lista_per_la_stampa.Items(t).SubItems(0).Text, fonts))
                table.AddCell(New Phrase(lista_per_la_stampa.Items(t).SubItems(1).Text, fonts))
                table.AddCell(New Phrase(lista_per_la_stampa.Items(t).SubItems(2).Text, fonts))
                table.AddCell(New Phrase(lista_per_la_stampa.Items(t).SubItems(3).Text, fonts))
                table.AddCell(New Phrase(lista_per_la_stampa.Items(t).SubItems(4).Text, fonts))
            Next


            'Step 3:  Create a Document object 
            Dim doc As Document = New Document(PageSize.A4, 100, 100, 25, 25)


            ''// BLOCCO CHE CREA IL PDF SUL DISCO 
            fs = New System.IO.FileStream(loading.percorsodoc.Text & "\stampa.pdf", System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.None)

            ' Step 2:  We Define a writer class by. extending PdfWriter
            Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fs)

            ' Step 3: Open the document
            doc.Open()


            'Add an image to the dcument 
            Dim jpeg As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(Application.StartupPath & "\icon\icone_grandi\icon_fennevia.png")
            jpeg.Alignment = iTextSharp.text.Image.ALIGN_CENTER

            doc.Add(jpeg)


            Dim titolo1 As Paragraph = New Paragraph(titolo_form.Text)
            titolo1.Alignment = Element.ALIGN_CENTER
            doc.Add(titolo1)

            Dim titolo2 As Paragraph = New Paragraph("Fennevia Software Documentale")
            titolo2.Alignment = Element.ALIGN_CENTER
            titolo2.Font.Size = 7
            doc.Add(titolo2)

            ' The version is read from the running executable's file version information.
            Dim titolo4 As Paragraph = New Paragraph("Versione " & Diagnostics.FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion)
            titolo4.Alignment = Element.ALIGN_CENTER
            titolo4.Font.Size = 7
            doc.Add(titolo4)

            Dim titolo3 As Paragraph = New Paragraph(FormatDateTime(Now, DateFormat.ShortDate))
            titolo3.Alignment = Element.ALIGN_CENTER
            titolo3.Font.Size = 5
            doc.Add(titolo3)

            ' Write a line of text
            doc.Add(Chunk.NEWLINE)

            ' Write the table
            doc.Add(table)

            doc.Close()
            pdf_creato = True
            ' The iTextSharp in use leaves the file open after Close; the copy needs it closed.
            fs.Close()
            ' Waits until the file can be seen on disk before the step that follows.
            Do
            Loop Until System.IO.File.Exists(loading.percorsodoc.Text & "\stampa.pdf") = True

            loading.Pausa(9000)

        Catch ex As Exception

            ' On failure pdf_creato stays False, so the wait loops here and in the button handlers
            ' stop instead of spinning.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing the default instance makes the next reference create a fresh form, so no
            ' text from an earlier error carries over.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        Finally
            ' Closes the stream again on the error path, where the Close above was never reached.
            If fs IsNot Nothing Then fs.Close()
            attendere.Close()
        End Try
        Do
        Loop Until System.IO.File.Exists(loading.percorsodoc.Text & "\stampa.pdf") = True Or Not pdf_creato

    End Sub


    ''' <summary>
    ''' Builds the PDF and then copies it to the chosen path. File.Copy does not overwrite, so an
    ''' existing target ends in the catch, whose message asks for another name and closes itself
    ''' after 10.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        creahtml()
        Do
        Loop Until System.IO.File.Exists(loading.percorsodoc.Text & "\stampa.pdf") = True Or Not pdf_creato
        Try

            SaveFileDialog1.Filter = "Salva File (*.Pdf)|*.pdf"
            SaveFileDialog1.FileName = ""
            ' Cancelling the dialog leaves the generated file in place and copies nothing.
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                System.IO.File.Copy(loading.percorsodoc.Text & "\stampa.pdf", SaveFileDialog1.FileName)
                principale.operazioneconclusa()
            End If

        Catch ex As Exception


            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul file."
            msg_show.testo.Text = "Il file " & Path.GetFileName(SaveFileDialog1.FileName) & " non puo' essere sovrascritto, cambiare nome."
            msg_show.icona = "autoclose"
            msg_show.contatorechiusura = 10
            msg_show.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the PDF and sends it to the printer chosen in the dialog through the shell PrintTo
    ''' verb, with the printer name in quotes. The process is then handed to StampaFile.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        creahtml()
        Do
        Loop Until System.IO.File.Exists(loading.percorsodoc.Text & "\stampa.pdf") = True Or Not pdf_creato
        Try


            Dim printDLG As New PrintDialog
            Dim rslt As DialogResult = printDLG.ShowDialog()
            ' The name is read even when the dialog is cancelled, but it is only used after OK.
            Dim name As String = printDLG.PrinterSettings.PrinterName

            If rslt = DialogResult.OK Then
                Dim pProcess As New System.Diagnostics.Process
                With pProcess
                    .StartInfo.FileName = loading.percorsodoc.Text & "\stampa.pdf"
                    .StartInfo.Verb = "PrintTo"
                    .StartInfo.Arguments = """" & name & """"
                    .StartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden
                    .StartInfo.UseShellExecute = True
                    .StartInfo.CreateNoWindow = True
                    StampaFile(pProcess)
                End With
                principale.operazioneconclusa()
            End If

            ' This log line is written after both OK and cancel.
            loading.ScriviLogErroreData("  - Utente " & principale.label_txt_user.Text & "  Stampanto file con la lista di stampa ", True)
        Catch ex As Exception


            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Reloads with the current selection, for example after the date range has changed.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        lancialista()
    End Sub

    Private Sub SidePanel_button_Paint(sender As Object, e As PaintEventArgs) Handles SidePanel_button.Paint

    End Sub

    Private Sub GunaLinePanel2_Paint(sender As Object, e As PaintEventArgs) Handles GunaLinePanel2.Paint

    End Sub
End Class
