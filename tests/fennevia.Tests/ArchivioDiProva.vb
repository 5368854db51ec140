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
        ' Come li legge l'avvio (loading.passi_avvio.vb) dalle impostazioni predefinite.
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

    ''' <summary>Una risposta a una finestra modale: la riconosce e ci lavora (False = non ancora pronta, si riprova).</summary>
    Public Class Passo
        Public Riconosci As Func(Of Form, Boolean)
        Public Fai As Func(Of Form, Boolean)
    End Class

    ''' <summary>Il passo per la finestra modale di tipo T.</summary>
    Public Shared Function Risposta(Of T As Form)(ByVal fai As Func(Of T, Boolean)) As Passo
        Return New Passo With {.Riconosci = Function(f) TypeOf f Is T, .Fai = Function(f) fai(CType(f, T))}
    End Function

    ''' <summary>
    ''' Il passo della finestra Apri/Salva di Mono: la cartella del file, poi il percorso nel campo
    ''' "File name" e conferma. Mono rifiuta ogni nome (un avviso, e la finestra resta aperta) se non
    ''' esiste la cartella che la finestra mostra: l'ultima usata (~/.mono/mwf_config) o, se quella non
    ''' c'è più (la cartella di un test già finito), la Scrivania, che una macchina nuova non ha.
    ''' </summary>
    Public Shared Function SceltaFile(ByVal percorso As String) As Passo
        Return New Passo With {
            .Riconosci = Function(f) TypeOf f.AcceptButton Is Button AndAlso vista_dei_file(f) IsNot Nothing,
            .Fai = Function(f)
                       ' La cartella nella vista dei file della finestra, come la sceglie "Look in"
                       Dim vista As Object = vista_dei_file(f)
                       vista.GetType().GetMethod("ChangeDirectory", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public, Nothing, {GetType(Object), GetType(String)}, Nothing).Invoke(vista, {Nothing, Path.GetDirectoryName(percorso)})
                       f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = percorso
                       f.AcceptButton.PerformClick()
                       Return True
                   End Function}
    End Function

    ''' <summary>
    ''' Esegue un lavoro che può aprire finestre modali (avvisi, conferme, ShowDialog). La finestra
    ''' modale in primo piano (l'unica abilitata: ShowDialog di Mono disabilita le altre) che il passo
    ''' successivo riconosce riceve quel passo, in ordine; le altre si chiudono come farebbe Invio (il
    ''' pulsante predefinito, o la chiusura), e con la chiusura se restano aperte dopo Invio o dopo il
    ''' loro passo. Si agisce solo mentre il programma aspetta nella finestra, non durante un Load né
    ''' dentro un DoEvents del programma: una finestra chiusa lì lascia lo ShowDialog di Mono in attesa
    ''' per sempre. Passato il tempo massimo ogni finestra modale si chiude e il test fallisce, come se
    ''' un passo non si compie o dà errore. Restituisce i titoli e i testi delle finestre viste.
    ''' </summary>
    Public Shared Function ConDialoghiChiusi(ByVal lavoro As Action, ParamArray passi() As Passo) As List(Of String)
        Dim viste As New List(Of String)
        ' Le finestre aperte viste, e quante volte sono state chiuse (Invio, poi la chiusura) o hanno avuto il loro passo
        Dim tentativi As New Dictionary(Of Form, Integer)
        Dim in_lavoro As New HashSet(Of Form)
        Dim prossimo As Integer = 0
        Dim fatti As Integer = 0
        Dim errore As Exception = Nothing
        Dim scadute As New List(Of String)
        Dim scadenza As Date = Now.AddSeconds(90)
        ' La finestra a cui è stata inviata un'azione non ancora arrivata (se si chiude prima, l'azione si perde)
        Dim inviata As Form = Nothing
        Dim caricata As Reflection.FieldInfo = GetType(Form).GetField("shown_raised", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               If inviata IsNot Nothing AndAlso Not inviata.IsDisposed AndAlso inviata.Visible Then Exit Sub
                               inviata = Nothing
                               If Not in_attesa(scadenza) Then Exit Sub
                               For Each chiusa As Form In tentativi.Keys.Where(Function(x) x.IsDisposed OrElse Not x.Visible).ToList()
                                   tentativi.Remove(chiusa)
                               Next
                               Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso x.Enabled AndAlso CBool(caricata.GetValue(x)) AndAlso Not in_lavoro.Contains(x))
                               If f Is Nothing Then Exit Sub
                               If Not tentativi.ContainsKey(f) Then
                                   tentativi(f) = 0
                                   viste.Add(descrizione(f))
                               End If
                               ' Fuori dal Tick: il timer di Mono non riparte finché un suo Tick è fermo in una finestra modale
                               inviata = f
                               f.BeginInvoke(New MethodInvoker(
                                   Sub()
                                       inviata = Nothing
                                       ' Arrivata dentro un DoEvents, o finestra già chiusa: si riprova al prossimo Tick
                                       If f.IsDisposed OrElse Not f.Visible OrElse Not in_attesa(scadenza) Then Exit Sub
                                       ' La finestra dei file di Mono non si tocca mentre il thread delle miniature la aspetta: si riprova
                                       Dim miniature As Object = lucchetto_miniature(f)
                                       If miniature IsNot Nothing AndAlso Not Threading.Monitor.TryEnter(miniature) Then Exit Sub
                                       Try
                                           Dim n As Integer = prossimo
                                           If Now < scadenza AndAlso n < passi.Length AndAlso passi(n).Riconosci(f) Then
                                               prossimo = n + 1
                                               in_lavoro.Add(f)
                                               Dim fatto As Boolean = False
                                               Try
                                                   fatto = passi(n).Fai(f)
                                               Catch ex As Exception
                                                   ' Il passo non si compie: le finestre rimaste si chiudono e il test fallisce con il suo errore
                                                   If errore Is Nothing Then errore = ex
                                                   prossimo = passi.Length
                                               Finally
                                                   in_lavoro.Remove(f)
                                               End Try
                                               If fatto Then
                                                   fatti += 1
                                                   tentativi(f) = 1
                                               ElseIf errore Is Nothing Then
                                                   prossimo = n
                                               End If
                                               Exit Sub
                                           End If
                                           Dim volte As Integer = 0
                                           tentativi.TryGetValue(f, volte)
                                           tentativi(f) = volte + 1
                                           If Now >= scadenza Then scadute.Add(descrizione(f))
                                           If volte = 0 AndAlso Now < scadenza AndAlso f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick() Else f.Close()
                                       Finally
                                           If miniature IsNot Nothing Then Threading.Monitor.Exit(miniature)
                                       End Try
                                   End Sub))
                           End Sub
        t.Start()
        Try
            lavoro()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        If errore IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(errore).Throw()
        Assert.True(scadute.Count = 0, "Finestre modali ancora aperte allo scadere del tempo: " & String.Join(" | ", scadute))
        Assert.True(fatti = passi.Length, "Passi compiuti " & fatti & " su " & passi.Length & "; finestre viste: " & String.Join(" | ", viste))
        Return viste
    End Function

    ''' <summary>
    ''' Il lucchetto del thread che fa le miniature delle immagini nella finestra Apri/Salva di Mono, se
    ''' f è quella finestra e il thread c'è. Il thread lo tiene mentre aspetta la finestra (Invoke), e
    ''' chiudere la finestra (Stop) lo chiede: chiusa in quel momento, tutto resta fermo per sempre.
    ''' </summary>
    Private Shared Function lucchetto_miniature(ByVal f As Form) As Object
        Dim vista As Object = vista_dei_file(f)
        If vista Is Nothing Then Return Nothing
        Dim privato As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Dim miniature As Object = vista.GetType().GetField("thumbCreator", privato).GetValue(vista)
        Return If(miniature Is Nothing, Nothing, miniature.GetType().GetField("lockobject", privato).GetValue(miniature))
    End Function

    ''' <summary>La vista dei file della finestra Apri/Salva di Mono, se f è quella finestra.</summary>
    Private Shared Function vista_dei_file(ByVal f As Form) As Object
        If f.GetType().FullName <> "System.Windows.Forms.CommonDialog+DialogForm" Then Return Nothing
        Dim privato As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Dim finestra As FileDialog = TryCast(f.GetType().GetField("owner", privato).GetValue(f), FileDialog)
        If finestra Is Nothing Then Return Nothing
        Return GetType(FileDialog).GetField("mwfFileView", privato).GetValue(finestra)
    End Function

    ''' <summary>
    ''' Il programma aspetta in una finestra modale: il ciclo più interno è quello di uno ShowDialog,
    ''' non un DoEvents o il Load di un form. Passato il tempo massimo si agisce comunque.
    ''' </summary>
    Private Shared Function in_attesa(ByVal scadenza As Date) As Boolean
        If Now >= scadenza Then Return True
        For Each r As Diagnostics.StackFrame In New Diagnostics.StackTrace().GetFrames()
            Select Case r.GetMethod().Name
                Case "ShowDialog" : Return True
                Case "DoEvents", "OnLoad" : Return False
            End Select
        Next
        Return False
    End Function

    ''' <summary>Il titolo della finestra e i testi dei suoi controlli, anche di quelli interni.</summary>
    Private Shared Function descrizione(ByVal f As Form) As String
        Try
            Return f.Text & ": " & testi(f)
        Catch ex As Exception
            Return f.Text & ": " & ex.Message
        End Try
    End Function

    Private Shared Function testi(ByVal c As Control) As String
        Return String.Join(" ", c.Controls.Cast(Of Control)().Select(Function(figlio) figlio.Text & " " & testi(figlio)))
    End Function

    ''' <summary>Le voci della lista, ognuna con la sua prima riga (sotto il titolo di un documento c'è il protocollo).</summary>
    Public Shared Function Voci(ByVal lista As ListView) As List(Of String)
        Return lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text.Split(ControlChars.Lf)(0)).ToList()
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
