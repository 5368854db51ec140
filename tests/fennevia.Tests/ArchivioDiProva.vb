Imports System.IO
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Un archivio di prova per i test del programma principale: una copia fresca del database
''' spedito (fennevia.dan, creato dalla compilazione) e una cartella documenti temporanea, su cui
''' puntano loading.stringa_connect_db e loading.percorsodoc come dopo l'avvio. Il programma scrive
''' e legge le date come dd/MM/yyyy, quindi i test girano con la cultura italiana.
''' </summary>
Public Class ArchivioDiProva
    Implements IDisposable

    Public ReadOnly cartella As String
    Public ReadOnly cartella_documenti As String
    Public ReadOnly connessione As String
    Private ReadOnly cultura_precedente As Globalization.CultureInfo

    Public Sub New()
        cultura_precedente = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        cartella = Path.Combine(Path.GetTempPath(), "fennevia_prova_" & Guid.NewGuid().ToString("N"))
        cartella_documenti = Path.Combine(cartella, "documenti")
        Directory.CreateDirectory(Path.Combine(cartella_documenti, "temp"))
        Dim copia_db As String = Path.Combine(cartella, "fennevia.dan")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "fennevia.dan"), copia_db)
        connessione = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & copia_db & ";Jet OLEDB:Database Password="
        Caricamento.stringa_connect_db = connessione
        Caricamento.percorsodatabase.Text = copia_db
        Caricamento.percorsodoc.Text = cartella_documenti
        ' Come li legge l'avvio (loading.4.vb) dalle impostazioni predefinite.
        Caricamento.vis_categorie.Text = "0"
        Caricamento.vis_categorie_carpette.Text = "0"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Le istanze predefinite dei form (My.Forms) usate dal test si chiudono: il prossimo test le
        ' ritrova nuove, come dopo un riavvio, e non eredita carpette aperte o scelte fatte qui.
        Dim forms As Object = Global.fennevia.My.MyProject.Forms
        For Each p As Reflection.PropertyInfo In forms.GetType().GetProperties()
            Dim campo As Reflection.FieldInfo = forms.GetType().GetField("m_" & p.Name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public)
            If campo IsNot Nothing AndAlso campo.GetValue(forms) IsNot Nothing Then
                Try
                    p.SetValue(forms, Nothing, Nothing)
                Catch
                End Try
            End If
        Next
        Threading.Thread.CurrentThread.CurrentCulture = cultura_precedente
        Try
            Directory.Delete(cartella, True)
        Catch
        End Try
    End Sub

    ''' <summary>L'istanza predefinita di loading, da cui i form leggono connessione e percorsi.</summary>
    Public Shared ReadOnly Property Caricamento As Global.fennevia.loading
        Get
            Return Global.fennevia.My.MyProject.Forms.loading
        End Get
    End Property

    ''' <summary>Apre un recordset aggiornabile sull'archivio di prova.</summary>
    Public Function Apri(ByVal sql As String) As ADODB.Recordset
        Dim cn As New ADODB.Connection
        cn.ConnectionString = connessione
        cn.Open()
        Dim rs As New ADODB.Recordset
        rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Return rs
    End Function

    ''' <summary>Esegue un gestore d'evento privato di un form, come farebbe l'evento del suo controllo (con i suoi argomenti, se servono).</summary>
    Public Shared Sub Esegui(ByVal form As Object, ByVal metodo As String, ByVal sender As Object, Optional ByVal e As EventArgs = Nothing)
        form.GetType().GetMethod(metodo, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(form, New Object() {sender, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Esegue un lavoro che può aprire finestre modali (avvisi, conferme, ShowDialog): ogni finestra
    ''' modale che si apre nel frattempo viene chiusa come se l'utente premesse Invio (il pulsante
    ''' predefinito, o la chiusura), ma non mentre il suo Load è ancora in corso (un Load che chiama
    ''' DoEvents fa scattare il timer dentro di sé). Restituisce i titoli e i testi delle finestre chiuse.
    ''' </summary>
    Public Shared Function ConDialoghiChiusi(ByVal lavoro As Action) As List(Of String)
        Dim chiusi As New List(Of String)
        Dim t As New Windows.Forms.Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               Dim chiamate As List(Of String) = New Diagnostics.StackTrace().GetFrames().Select(Function(r) r.GetMethod().Name).ToList()
                               Dim nel_load As Integer = chiamate.IndexOf("OnLoad")
                               If nel_load >= 0 AndAlso (chiamate.IndexOf("ShowDialog") < 0 OrElse nel_load < chiamate.IndexOf("ShowDialog")) Then Exit Sub
                               For Each f As Windows.Forms.Form In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form)().ToList()
                                   If f.Modal Then
                                       chiusi.Add(f.Text & ": " & String.Join(" ", f.Controls.Cast(Of Windows.Forms.Control)().Select(Function(c) c.Text)))
                                       If f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick() Else f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            lavoro()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return chiusi
    End Function

    ''' <summary>Quante righe dà la query.</summary>
    Public Function Conta(ByVal sql As String) As Integer
        Dim rs As ADODB.Recordset = Apri(sql)
        Dim n As Integer = 0
        Do While Not rs.EOF
            n += 1
            rs.MoveNext()
        Loop
        rs.Close()
        Return n
    End Function
End Class
