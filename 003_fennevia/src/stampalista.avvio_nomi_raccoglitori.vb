' Sizes, colors and titles the form when it loads, and fills four in-memory dictionaries from four
' database tables. Each dictionary maps a row's id to one name column. The four loaders share one
' pattern: open an ADODB connection with loading.stringa_connect_db, walk the whole table, add ids
' not yet present, and log a failing row before moving on. Load calls them in a fixed order while
' the attendere form is shown, and only then starts Timer2 and closes attendere.
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports System.Threading
Imports System.Web

Partial Public Class stampalista
    Inherits System.Windows.Forms.Form

    Private Sub stampalista_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Screens wider than 1600 pixels get the larger window. For example, 1920 gives 1050x834,
        ' while exactly 1600 gives 950x730.
        If Val(My.Computer.Screen.Bounds.Width) > 1600 Then
            Me.Size = New System.Drawing.Size(1050, 834)
        Else
            Me.Size = New System.Drawing.Size(950, 730)
        End If

        Me.DoubleBuffered = True
        ' The form is held on top only while loading runs, and is reset to False once attendere
        ' closes.
        TopMost = True
        Icon = principale.Icon

        attendere.Show()

        attiva_sottofascicoli.Value = True

        KryptonPanel6.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel6.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        SidePanel_button.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        loading.Pausa(0)

        ' Adding 35 to each channel gives a lighter shade of the theme color, so (20,40,60)
        ' becomes (55,75,95). Color.FromArgb throws if a channel exceeds 255, so each base channel
        ' must be 220 or less.
        Panel5.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_cerca.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        ListView1.LargeImageList = principale.mImageList
        ListView1.SmallImageList = principale.mImageList


        ' The four loads run one after another on the UI thread, so all four dictionaries are
        ' filled before Timer2 starts.
        ricavacarpette()
        ricavasottocarpette()
        ricavafascicolo()
        ricavasottofascicolo()

        Timer2.Start()
        attendere.Close()
        TopMost = False

        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)


        titolo_form.Font = New Drawing.Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centers the label in its parent. A 400-wide parent and a 120-wide label
        ' give Left = 200 - 60 = 140.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
        titolo_form.Top = titolo_form.Parent.Height \ 2 - titolo_form.Height \ 2
        titolo_form.ForeColor = Color.White

    End Sub

    ''' <summary>
    ''' Maps categorie.id to the categorie text in listacarpette. A failure to open or query goes to
    ''' segnala_errore, and Finally closes whatever was opened.
    ''' </summary>
    Public Sub ricavacarpette()
        Dim conn As New ADODB.Connection
        Dim rs As New ADODB.Recordset

        conn.ConnectionString = loading.stringa_connect_db
        Try
        conn.Open()
        Dim query = "Select * From categorie"
        rs.Open(query, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        Do Until rs.EOF
            Try
                ' Checking first skips duplicate ids instead of letting Add throw. The first row
                ' seen wins, and calling the loader again keeps existing names.
                If listacarpette.ContainsKey(rs.Fields("id").Value) = False Then
                    listacarpette.Add(rs.Fields("id").Value, rs.Fields("categorie").Value.ToString)

                End If
            Catch ex As Exception
                ' A bad row is logged with the current user, its message and a space-stripped
                ' stack trace, and the loop continues.
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            ' MoveNext sits outside the inner Try, so the cursor still advances after a failing
            ' row; otherwise the loop would repeat that row forever.
            rs.MoveNext()
        Loop
        Catch ex As Exception
            segnala_errore(ex)
        Finally
            ' Each object is closed only if it is open, because Finally also runs when Open itself
            ' failed.
            If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            If conn.State <> ADODB.ObjectStateEnum.adStateClosed Then conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Maps carpette.id to nomecarpetta in listasottocarpette. There is no outer handler, so a
    ''' failing Open or query propagates to the caller.
    ''' </summary>
    Public Sub ricavasottocarpette()
        Dim conn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()
        Dim query = "Select * From carpette"
        rs.Open(query, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        Do Until rs.EOF
            Try
                If listasottocarpette.ContainsKey(rs.Fields("id").Value) = False Then
                    listasottocarpette.Add(rs.Fields("id").Value, rs.Fields("nomecarpetta").Value.ToString)

                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            rs.MoveNext()
        Loop
        rs.Close()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Maps fascicolo.id to nomefascicolo in listafascicolo, with the same row handling as above.
    ''' </summary>
    Public Sub ricavafascicolo()
        Dim conn As New ADODB.Connection
        Dim rs As New ADODB.Recordset

        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()
        Dim query = "Select * From fascicolo"
        rs.Open(query, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)


        Do Until rs.EOF
            Try
                If listafascicolo.ContainsKey(rs.Fields("id").Value) = False Then
                    listafascicolo.Add(rs.Fields("id").Value, rs.Fields("nomefascicolo").Value.ToString)

                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            rs.MoveNext()
        Loop
        rs.Close()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Maps sottofascicolo.id to nomesottofascicolo in listasottofascicolo. The recordset is closed
    ''' before its connection, once every row has been read.
    ''' </summary>
    Public Sub ricavasottofascicolo()
        Dim conn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()
        Dim query = "Select * From sottofascicolo"
        rs.Open(query, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        Do Until rs.EOF
            Try
                If listasottofascicolo.ContainsKey(rs.Fields("id").Value) = False Then
                    listasottofascicolo.Add(rs.Fields("id").Value, rs.Fields("nomesottofascicolo").Value.ToString)

                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
            rs.MoveNext()
        Loop
        rs.Close()
        conn.Close()
    End Sub
End Class
