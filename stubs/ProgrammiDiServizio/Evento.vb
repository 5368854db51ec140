' Sostituto semplice di evento.exe, l'agenda dei promemoria che gira accanto al programma principale:
' la avviano il passo 30 dell'avvio (con [Generale] avvioagenda=0), inseriscidocumenti.attivaevento e
' la chiave Run "Agenda"; la chiudono l'aggiornamento, autobackup e la manutenzione. Legge l'archivio
' indicato da impostazioni.ini accanto a sé e mostra i promemoria attivi (doc.ricorda) arrivati a
' scadenza secondo datascadenza e giorni_promemoria, con la regola di "Documenti In scadenza" di
' lista_promemoria; li ricontrolla ogni minuto e torna in primo piano quando ne scade uno nuovo. Se le
' impostazioni del programma permettono di modificare gli eventi dall'applicativo esterno (riga id=2
' di impostazioni), apre il promemoria scelto nel programma principale (fennevia.exe
' -lanciavisualizzapromemoria <id>) o uno nuovo (fennevia.exe -lanciainseriscipromemoria), gli
' argomenti che legge loading.

Module Evento
    Sub Main()
        Application.EnableVisualStyles()
        Application.Run(New Agenda())
    End Sub
End Module

Public Class Agenda
    Inherits Form

    Private WithEvents lista As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False}
    Private WithEvents bt_apri As New Button With {.Text = "&Apri nel programma", .AutoSize = True}
    Private WithEvents bt_nuovo As New Button With {.Text = "&Nuovo promemoria", .AutoSize = True}
    Private WithEvents controllo As New Timer With {.Interval = 60000}
    ' Gli id già mostrati: la finestra torna in primo piano solo per un promemoria appena scaduto.
    Private ReadOnly mostrati As New HashSet(Of Integer)

    Public Sub New()
        Text = "Agenda promemoria"
        Size = New Size(700, 360)
        WindowState = FormWindowState.Minimized
        lista.Columns.Add("Scadenza", 120)
        lista.Columns.Add("Promemoria", 220)
        lista.Columns.Add("Testo", 330)
        Dim pulsanti As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True}
        pulsanti.Controls.AddRange({bt_apri, bt_nuovo})
        Controls.Add(lista)
        Controls.Add(pulsanti)
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        carica()
        controllo.Start()
    End Sub

    Private Sub controllo_Tick(sender As Object, e As EventArgs) Handles controllo.Tick
        carica()
    End Sub

    ''' <summary>Rilegge i promemoria attivi e mostra quelli scaduti; un archivio che non si apre lascia la lista com'è.</summary>
    Private Sub carica()
        Try
            Dim cn As New ADODB.Connection
            cn.ConnectionString = connessione()
            cn.Open()
            Dim permessa As Boolean = modifica_permessa(cn)
            bt_apri.Visible = permessa
            bt_nuovo.Visible = permessa
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = cn
            cmd.CommandText = "Select * From doc where ricorda=? ORDER BY datascadenza"
            cmd.Parameters.Append(cmd.CreateParameter("ricorda", ADODB.DataTypeEnum.adBoolean, ADODB.ParameterDirectionEnum.adParamInput, 1, True))
            Dim rs As New ADODB.Recordset
            rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            Dim nuovi As Boolean = False
            lista.Items.Clear()
            Do While Not rs.EOF
                ' Una riga senza data o giorni di preavviso non scade.
                Try
                    Dim scadenza As Date = CDate(rs.Fields("datascadenza").Value)
                    If scaduto(scadenza, CInt(rs.Fields("giorni_promemoria").Value), Now) Then
                        Dim riga As ListViewItem = lista.Items.Add(Format(scadenza, "dd/MM/yyyy HH:mm"))
                        riga.SubItems.Add(rs.Fields("descrizione").Value.ToString)
                        riga.SubItems.Add(rs.Fields("testo").Value.ToString)
                        riga.Tag = CInt(rs.Fields("id").Value)
                        If mostrati.Add(CInt(riga.Tag)) Then nuovi = True
                    End If
                Catch ex As Exception
                End Try
                rs.MoveNext()
            Loop
            rs.Close()
            cn.Close()
            If nuovi Then
                WindowState = FormWindowState.Normal
                Activate()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' La regola di "Documenti In scadenza" di lista_promemoria: i giorni che mancano (DateDiff da
    ''' adesso alla data di scadenza) non superano giorni_promemoria - 1; quando sono zero deve anche
    ''' esserne arrivata l'ora.
    ''' </summary>
    Private Shared Function scaduto(ByVal scadenza As Date, ByVal giorni As Integer, ByVal adesso As Date) As Boolean
        Dim mancano As Long = DateDiff(DateInterval.Day, adesso, scadenza.Date)
        If mancano - (giorni - 1) > 0 Then Return False
        Return mancano <> 0 OrElse Format(adesso, "HH:mm") >= Format(scadenza, "HH:mm")
    End Function

    ''' <summary>La stringa di connessione che loading.passi_avvio.vb costruisce dalle impostazioni (la password di SQL Server resta cifrata: il sostituto di ADODB non la usa).</summary>
    Private Shared Function connessione() As String
        If LeggiIni("Percorsi", "db_sql") = "1" Then
            Return "Provider=sqloledb; Data Source=" & LeggiIni("DatabaseSql", "NomeIstanza") & "; Initial Catalog=" & LeggiIni("DatabaseSql", "NomeDb") & "; User Id=" & LeggiIni("DatabaseSql", "username") & ";"
        End If
        Return "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & FileArchivio() & ";Jet OLEDB:Database Password="
    End Function

    ''' <summary>
    ''' Come la legge impostazioni_Load: la modifica dall'applicativo esterno è spenta se la riga id=2
    ''' di impostazioni vale SHA1(MD5("disablededitevento")) o non si legge, accesa altrimenti.
    ''' </summary>
    Private Shared Function modifica_permessa(ByVal cn As ADODB.Connection) As Boolean
        Dim rs As New ADODB.Recordset
        Try
            rs.Open("impostazioni where id=2", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            Dim accesa As Boolean = Not rs.EOF AndAlso rs.Fields("loginattiva").Value.ToString <> impronta(SHA1.Create(), impronta(MD5.Create(), "disablededitevento", 4, 11), 5, 8)
            rs.Close()
            Return accesa
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>L'impronta come la scrivono MD5 (pezzi di 4 byte) e SHA1 (di 5) di attiva.vb: i pezzi dell'hash da ogni posizione, in esadecimale minuscolo.</summary>
    Private Shared Function impronta(ByVal algoritmo As HashAlgorithm, ByVal testo As String, ByVal pezzo As Integer, ByVal esclusi As Integer) As String
        Dim hash() As Byte = algoritmo.ComputeHash(System.Text.Encoding.ASCII.GetBytes(testo))
        Dim risultato As New System.Text.StringBuilder
        For j As Integer = 0 To hash.Length - esclusi
            risultato.Append(BitConverter.ToString(hash, j, pezzo))
        Next
        Return risultato.ToString().ToLower()
    End Function

    Private Sub bt_apri_Click(sender As Object, e As EventArgs) Handles bt_apri.Click, lista.ItemActivate
        If Not bt_apri.Visible OrElse lista.SelectedItems.Count = 0 Then Exit Sub
        Process.Start(Path.Combine(Application.StartupPath, "fennevia.exe"), "-lanciavisualizzapromemoria " & lista.SelectedItems(0).Tag.ToString)
    End Sub

    Private Sub bt_nuovo_Click(sender As Object, e As EventArgs) Handles bt_nuovo.Click
        Process.Start(Path.Combine(Application.StartupPath, "fennevia.exe"), "-lanciainseriscipromemoria")
    End Sub

End Class
