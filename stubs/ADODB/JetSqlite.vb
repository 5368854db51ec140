' Motore dei sostituti di ADODB e di System.Data.OleDb (non è un tipo di ADO): apre il file
' SQLite indicato dalla stringa di connessione e traduce in SQLite l'SQL di Jet (Access)
' che il programma invia (TOP, CInt, Year, Len, IsNumeric, LIKE sulle date, #date#,
' INSERT INTO ... SELECT *, CREATE/ALTER/DROP di Access).
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports Mono.Data.Sqlite

Namespace ADODB

    <EditorBrowsable(EditorBrowsableState.Never)>
    Public NotInheritable Class JetSqlite

        Private Sub New()
        End Sub

        Private Const FormatoData As String = "yyyy-MM-dd HH:mm:ss"

#Region "Connessione"

        ''' <summary>Il file del database: Data Source di Jet, oppure &lt;Initial Catalog&gt;.dan nella cartella del database per sqloledb.</summary>
        Public Shared Function PercorsoDatabase(connectionString As String) As String
            Dim parti As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each coppia In (connectionString & "").Split(";"c)
                Dim p = coppia.IndexOf("="c)
                If p > 0 Then parti(coppia.Substring(0, p).Trim()) = coppia.Substring(p + 1).Trim()
            Next
            Dim provider As String = "", file As String = ""
            parti.TryGetValue("Provider", provider)
            If (provider & "").ToLowerInvariant().StartsWith("sqloledb") Then
                ' SQL Server non c'è: lo stesso motore su un file che porta il nome del database
                Dim catalogo As String = ""
                parti.TryGetValue("Initial Catalog", catalogo)
                file = Path.Combine(CartellaDatabase(), catalogo & ".dan")
            Else
                parti.TryGetValue("Data Source", file)
            End If
            If Path.DirectorySeparatorChar = "/"c Then file = (file & "").Replace("\"c, "/"c)
            Return file
        End Function

        ' [Percorsi] di impostazioni.ini accanto al programma, come in loading.passi_avvio.vb
        Private Shared Function CartellaDatabase() As String
            Dim base = AppDomain.CurrentDomain.BaseDirectory
            Dim ini = Path.Combine(base, "impostazioni.ini")
            Dim standard = "", cartella = "", sezione = ""
            If File.Exists(ini) Then
                For Each riga In File.ReadAllLines(ini)
                    Dim r = riga.Trim()
                    If r.StartsWith("[") Then sezione = r.Trim("["c, "]"c) : Continue For
                    Dim p = r.IndexOf("="c)
                    If p <= 0 OrElse Not sezione.Equals("Percorsi", StringComparison.OrdinalIgnoreCase) Then Continue For
                    Dim chiave = r.Substring(0, p).Trim()
                    If chiave.Equals("Percorso_Standard", StringComparison.OrdinalIgnoreCase) Then standard = r.Substring(p + 1).Trim()
                    If chiave.Equals("Percorso_Database", StringComparison.OrdinalIgnoreCase) Then cartella = r.Substring(p + 1).Trim()
                Next
            End If
            If standard = "1" OrElse cartella = "" Then Return base
            Return cartella
        End Function

        ''' <summary>Un file mancante, o che non è un database, dà errore come con Jet.</summary>
        Public Shared Sub VerificaFile(percorso As String)
            If String.IsNullOrEmpty(percorso) OrElse Not File.Exists(percorso) Then
                Throw ErroreAdo(&H4005, "Impossibile trovare il file '" & percorso & "'.")
            End If
            Using cn = Apri(percorso)
                Using cmd As New SqliteCommand("SELECT count(*) FROM sqlite_master", cn)
                    cmd.ExecuteScalar()
                End Using
            End Using
        End Sub

        Friend Shared Function Apri(percorso As String) As SqliteConnection
            RegistraFunzioni()
            Dim cn As New SqliteConnection("Data Source=" & percorso & ";Version=3;FailIfMissing=True;Default Timeout=30")
            cn.Open()
            Return cn
        End Function

        Friend Shared Function ErroreAdo(numero As Integer, messaggio As String) As COMException
            Return New COMException(messaggio, &H800A0000 Or numero)
        End Function

#End Region

#Region "Esecuzione"

        ''' <summary>Esegue un'istruzione senza righe (DDL di Access compreso) sul file. Usata da OleDbCommand.</summary>
        Public Shared Function Esegui(percorso As String, sql As String) As Integer
            Using cn = Apri(percorso)
                Return Esegui(cn, Traduci(cn, sql, False), Nothing)
            End Using
        End Function

        Friend Shared Function Esegui(cn As SqliteConnection, tr As Traduzione, parametri As List(Of Parameter)) As Integer
            If tr.Istruzioni.Count = 0 Then Return 0
            If tr.Istruzioni.Count = 1 Then
                Using cmd = Comando(cn, tr.Istruzioni(0), parametri)
                    Return cmd.ExecuteNonQuery()
                End Using
            End If
            Using t = cn.BeginTransaction()
                For Each s In tr.Istruzioni
                    Using cmd = Comando(cn, s, Nothing)
                        cmd.ExecuteNonQuery()
                    End Using
                Next
                t.Commit()
            End Using
            Return 0
        End Function

        Friend Shared Function Comando(cn As SqliteConnection, sql As String, parametri As List(Of Parameter)) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, cn)
            If parametri IsNot Nothing Then
                For Each p In parametri
                    cmd.Parameters.Add(New SqliteParameter With {.Value = p.ValoreSqlite()})
                Next
            End If
            Return cmd
        End Function

#End Region

#Region "Valori"

        ' Un valore letto da SQLite, con i tipi che dava Jet (Long di Jet = Integer)
        Friend Shared Function LeggiValore(rd As SqliteDataReader, i As Integer) As Object
            Dim v As Object
            Try
                v = rd.GetValue(i)
            Catch ex As FormatException
                ' data salvata in un formato diverso da quello ISO: la si legge come testo
                Dim testo = Convert.ToString(rd.GetValue(i))
                Dim d As Date
                If Date.TryParse(testo, d) Then Return d
                Return testo
            End Try
            If TypeOf v Is Long AndAlso CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue Then Return CInt(v)
            Return v
        End Function

        ' Un valore come lo riceve SQLite: date in ISO, Sì/No come 1/0
        Friend Shared Function ValorePerSqlite(v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If TypeOf v Is Date Then Return CDate(v).ToString(FormatoData, CultureInfo.InvariantCulture)
            ' True is stored as 1 here, whereas Jet stores a true Yes/No value as -1, so SQL text
            ' that compares such a field with -1 matches no row on this engine.
            If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
            Return v
        End Function

        ' Il valore assegnato a un campo, convertito al tipo della colonna come faceva Jet
        Friend Shared Function ConvertiPerColonna(v As Object, tipo As String) As Object
            Dim fam = Famiglia(tipo)
            If v Is Nothing Then v = If(fam = "TEXT", CObj(""), DBNull.Value)
            If IsDBNull(v) Then Return If(fam = "YESNO", CObj(False), DBNull.Value)
            Select Case fam
                Case "INT" : Return CInt(v)
                Case "YESNO" : Return CBool(v)
                Case "DOUBLE" : Return CDbl(v)
                Case "DATETIME"
                    Dim d As Date = If(TypeOf v Is Date, CDate(v), If(TypeOf v Is String, CDate(v), Date.FromOADate(CDbl(v))))
                    Return New Date(d.Year, d.Month, d.Day, d.Hour, d.Minute, d.Second)
                Case "TEXT" : Return CStr(v)
            End Select
            Return v
        End Function

        ' Il tipo SQLite per un tipo di Jet (DDL di Access); Memo e Text diventano TEXT
        Friend Shared Function TipoSqlite(tipoJet As String) As String
            Select Case tipoJet.ToUpperInvariant()
                Case "MEMO", "TEXT", "LONGTEXT", "LONGCHAR", "NOTE", "NTEXT", "CHAR", "NCHAR", "VARCHAR", "NVARCHAR", "STRING", "CHARACTER", "ALPHANUMERIC"
                    ' NOCASE folds only ASCII letters, so here 'È' and 'è' compare as different,
                    ' while Jet text comparisons ignore the case of accented letters as well.
                    Return "TEXT COLLATE NOCASE"
                Case "INT", "INTEGER", "LONG", "INTEGER4", "SMALLINT", "SHORT", "INTEGER2", "BYTE", "TINYINT", "INTEGER1"
                    Return "INT"
                Case "BIT", "YESNO", "LOGICAL", "LOGICAL1", "BOOLEAN", "BOOL"
                    Return "YESNO NOT NULL DEFAULT 0"
                Case "DATE", "DATETIME", "TIME", "TIMESTAMP", "SMALLDATETIME"
                    Return "DATETIME"
                Case "DOUBLE", "FLOAT", "FLOAT8", "REAL", "SINGLE", "FLOAT4", "IEEEDOUBLE", "IEEESINGLE", "NUMERIC", "NUMBER", "DECIMAL", "CURRENCY", "MONEY"
                    Return "DOUBLE"
            End Select
            Return tipoJet
        End Function

        ' INT, YESNO, DATETIME, DOUBLE o TEXT per un tipo dichiarato
        Friend Shared Function Famiglia(tipo As String) As String
            Dim primo = (tipo & "").Trim().Split(" "c, "("c)(0)
            If primo = "" Then Return "TEXT"
            Return TipoSqlite(primo).Split(" "c)(0)
        End Function

        ' #data# di Jet (formato americano) in testo ISO
        Private Shared Function DataJet(testo As String) As String
            Return Date.Parse(testo, CultureInfo.InvariantCulture).ToString(FormatoData, CultureInfo.InvariantCulture)
        End Function

#End Region

#Region "Funzioni SQL di Jet"

        Private Shared _registrate As Boolean

        Private Shared Sub RegistraFunzioni()
            If _registrate Then Return
            SqliteFunction.RegisterFunction(GetType(FunzioneIsNumeric))
            SqliteFunction.RegisterFunction(GetType(FunzioneDataTesto))
            _registrate = True
        End Sub

        ' IsNumeric(x) di Jet
        <SqliteFunction(Name:="isnumeric", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FunzioneIsNumeric
            Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                Dim v = args(0)
                If TypeOf v Is Long OrElse TypeOf v Is Double Then Return 1
                If TypeOf v Is String AndAlso IsNumeric(v) Then Return 1
                Return 0
            End Function
        End Class

        ' Una data come testo del computer (CStr), come la confronta Jet in un LIKE
        <SqliteFunction(Name:="jetdatatesto", Arguments:=1, FuncType:=FunctionType.Scalar)>
        Friend Class FunzioneDataTesto
            Inherits SqliteFunction
            Public Overrides Function Invoke(args() As Object) As Object
                Dim d As Date
                If TypeOf args(0) Is String AndAlso Date.TryParse(CStr(args(0)), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return CStr(d)
                Return args(0)
            End Function
        End Class

#End Region

#Region "Traduzione da Jet SQL"

        Friend Class Traduzione
            Public Istruzioni As New List(Of String)
            Public Selezione As Boolean          ' restituisce righe
            Public Tabelle As New List(Of String) ' tabelle di FROM/JOIN
            Public ConRowid As Boolean           ' in testa le colonne rowid di ogni tabella
        End Class

        Friend Class Tk
            Public Tipo As Char      ' w parola, s stringa, n numero, p simbolo, " " spazio, d data #...#
            Public Testo As String
            Public Sub New(tipo As Char, testo As String)
                Me.Tipo = tipo : Me.Testo = testo
            End Sub
            Public ReadOnly Property Nome As String
                Get
                    Return Testo.Trim("["c, "]"c)
                End Get
            End Property
            Public Function E(parola As String) As Boolean
                Return Tipo = "w"c AndAlso String.Equals(Testo, parola, StringComparison.OrdinalIgnoreCase)
            End Function
        End Class

        Private Shared ReadOnly ParoleChiave As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase) From {
            "INNER", "LEFT", "RIGHT", "OUTER", "CROSS", "JOIN", "ON", "WHERE", "ORDER", "GROUP", "HAVING", "UNION", "LIMIT", "AS"}

        Friend Shared Function Tokenizza(sql As String) As List(Of Tk)
            Dim l As New List(Of Tk)
            Dim i = 0
            While i < sql.Length
                Dim c = sql(i)
                Dim j = i + 1
                If Char.IsWhiteSpace(c) Then
                    While j < sql.Length AndAlso Char.IsWhiteSpace(sql(j)) : j += 1 : End While
                    l.Add(New Tk(" "c, sql.Substring(i, j - i)))
                ElseIf c = "'"c OrElse c = """"c Then
                    ' stringa; in Jet anche tra virgolette doppie
                    Dim sb As New StringBuilder
                    While j < sql.Length
                        If sql(j) = c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = c Then
                                sb.Append(c) : j += 2 : Continue While
                            End If
                            j += 1 : Exit While
                        End If
                        sb.Append(sql(j)) : j += 1
                    End While
                    l.Add(New Tk("s"c, "'" & sb.ToString().Replace("'", "''") & "'"))
                ElseIf c = "#"c OrElse c = "["c Then
                    Dim k = sql.IndexOf(If(c = "#"c, "#"c, "]"c), j)
                    If k < 0 Then k = sql.Length - 1
                    If c = "#"c Then l.Add(New Tk("d"c, sql.Substring(j, k - j))) Else l.Add(New Tk("w"c, sql.Substring(i, k - i + 1)))
                    j = k + 1
                ElseIf Char.IsLetter(c) OrElse c = "_"c Then
                    While j < sql.Length AndAlso (Char.IsLetterOrDigit(sql(j)) OrElse sql(j) = "_"c OrElse sql(j) = "$"c) : j += 1 : End While
                    l.Add(New Tk("w"c, sql.Substring(i, j - i)))
                ElseIf Char.IsDigit(c) Then
                    While j < sql.Length AndAlso (Char.IsDigit(sql(j)) OrElse sql(j) = "."c) : j += 1 : End While
                    l.Add(New Tk("n"c, sql.Substring(i, j - i)))
                Else
                    If (c = "<"c OrElse c = ">"c OrElse c = "!"c) AndAlso j < sql.Length AndAlso (sql(j) = "="c OrElse sql(j) = ">"c) Then j += 1
                    l.Add(New Tk("p"c, sql.Substring(i, j - i)))
                End If
                i = j
            End While
            Return l
        End Function

        ' indice del primo segno non spazio da i in avanti (l.Count se non c'è)
        Private Shared Function Sig(l As List(Of Tk), i As Integer) As Integer
            While i < l.Count AndAlso l(i).Tipo = " "c : i += 1 : End While
            Return i
        End Function

        Private Shared Function PrecSig(l As List(Of Tk), i As Integer) As Integer
            While i >= 0 AndAlso l(i).Tipo = " "c : i -= 1 : End While
            Return i
        End Function

        Private Shared Function Di(l As List(Of Tk), i As Integer) As Tk
            Return If(i >= 0 AndAlso i < l.Count, l(i), New Tk(" "c, ""))
        End Function

        ' la parentesi che chiude quella in posizione i
        Private Shared Function ChiudiParentesi(l As List(Of Tk), i As Integer) As Integer
            Dim livello = 0
            For k = i To l.Count - 1
                If l(k).Testo = "(" Then livello += 1
                If l(k).Testo = ")" Then livello -= 1 : If livello = 0 Then Return k
            Next
            Return l.Count - 1
        End Function

        ' spezza da a a b alle virgole fuori dalle parentesi
        Private Shared Function Spezza(l As List(Of Tk), a As Integer, b As Integer) As List(Of Integer())
            Dim parti As New List(Of Integer())
            Dim inizio = a, livello = 0
            For k = a To b
                If l(k).Testo = "(" Then livello += 1
                If l(k).Testo = ")" Then livello -= 1
                If l(k).Testo = "," AndAlso livello = 0 Then parti.Add({inizio, k - 1}) : inizio = k + 1
            Next
            parti.Add({inizio, b})
            Return parti
        End Function

        Friend Shared Function Traduci(cn As SqliteConnection, sql As String, perRecordset As Boolean) As Traduzione
            Dim testo = sql.Trim()
            While testo.EndsWith(";") : testo = testo.Substring(0, testo.Length - 1).TrimEnd() : End While
            Dim l = Tokenizza(testo)
            Dim primo = Di(l, Sig(l, 0))
            Dim verbo = If(primo.Tipo = "w"c, primo.Testo.ToUpperInvariant(), "")
            If Not {"SELECT", "INSERT", "UPDATE", "DELETE", "CREATE", "ALTER", "DROP", "WITH", "PRAGMA"}.Contains(verbo) Then
                ' nome di tabella, o "tabella WHERE ...": come adCmdTable di ADO
                l = Tokenizza("SELECT * FROM " & testo)
                verbo = "SELECT"
            End If
            Dim tr As New Traduzione
            Dim pre(l.Count) As String, suf(l.Count) As String
            Select Case verbo
                Case "SELECT"
                    tr.Selezione = True
                    tr.Istruzioni.Add(TraduciSelect(cn, l, perRecordset, tr, pre, suf))
                Case "INSERT"
                    TraduciInsertSelect(cn, l, pre)
                    tr.Istruzioni.Add(Rendi(l, 0, l.Count - 1, pre, suf))
                Case "CREATE"
                    tr.Istruzioni.Add(TraduciCreate(l))
                Case "ALTER"
                    tr.Istruzioni.AddRange(TraduciAlter(cn, l))
                Case "DROP"
                    Dim t = Sig(l, Sig(l, 0) + 1)
                    Dim nome = Di(l, Sig(l, t + 1)).Nome
                    ' Unlike Jet, where DROP TABLE removes the table, a table whose name ends in
                    ' _logmodifiche keeps its structure here and only loses its rows.
                    If Di(l, t).E("TABLE") AndAlso nome.EndsWith("_logmodifiche", StringComparison.OrdinalIgnoreCase) Then
                        ' le tabelle dei log le ricreava manipoladb.exe, che qui non c'è: se ne tolgono le righe
                        tr.Istruzioni.Add("DELETE FROM """ & nome & """")
                    Else
                        tr.Istruzioni.Add(Rendi(l, 0, l.Count - 1, pre, suf))
                    End If
                Case Else
                    tr.Istruzioni.Add(Rendi(l, 0, l.Count - 1, pre, suf))
            End Select
            Return tr
        End Function

        Private Shared Function TraduciSelect(cn As SqliteConnection, l As List(Of Tk), perRecordset As Boolean, tr As Traduzione, pre As String(), suf As String()) As String
            Dim iSel = Sig(l, 0)
            Dim k = Sig(l, iSel + 1)
            Dim limite = ""
            If Di(l, k).E("TOP") Then
                Dim n = Sig(l, k + 1)
                ' LIMIT keeps exactly n rows, while Jet's TOP n with ORDER BY also returns the
                ' rows tied with the last one, so the two can return different row counts.
                limite = " LIMIT " & l(n).Testo
                l(k).Testo = "" : l(n).Testo = ""
                k = Sig(l, n + 1)
            End If
            Dim unico = Di(l, k).E("DISTINCT") OrElse Di(l, k).E("DISTINCTROW")
            If Di(l, k).E("DISTINCTROW") Then l(k).Testo = "DISTINCT"
            If unico Then k = Sig(l, k + 1)
            Dim iniezione = k

            ' FROM al primo livello, e aggregati nell'elenco delle colonne
            Dim iFrom = -1, livello = 0, aggregato = unico
            For i = iSel + 1 To l.Count - 1
                If l(i).Testo = "(" Then livello += 1
                If l(i).Testo = ")" Then livello -= 1
                If livello = 0 AndAlso l(i).E("FROM") Then iFrom = i : Exit For
                If l(i).Tipo = "w"c AndAlso {"COUNT", "SUM", "MIN", "MAX", "AVG", "FIRST", "LAST"}.Contains(l(i).Testo.ToUpperInvariant()) AndAlso Di(l, Sig(l, i + 1)).Testo = "(" Then aggregato = True
            Next
            Dim nomiAlias As New List(Of String)
            If iFrom >= 0 Then LeggiTabelle(l, iFrom, tr.Tabelle, nomiAlias)
            For i = iFrom + 1 To l.Count - 1
                If iFrom >= 0 AndAlso (l(i).E("GROUP") OrElse l(i).E("UNION")) Then aggregato = True
            Next

            If perRecordset AndAlso Not aggregato AndAlso tr.Tabelle.Count > 0 Then
                ' le colonne nascoste con il rowid di ogni tabella servono a Update e Delete
                Dim sb As New StringBuilder
                For t = 0 To tr.Tabelle.Count - 1
                    sb.Append(nomiAlias(t) & ".rowid AS __rid" & t & ", ")
                Next
                pre(iniezione) &= sb.ToString()
                tr.ConRowid = True
            End If

            ' LIKE su una colonna data: Jet confronta la data scritta come testo del computer
            If l.Exists(Function(t) t.E("LIKE")) Then
                Dim colonneData As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
                For Each t In tr.Tabelle
                    For Each c In Colonne(cn, t)
                        If Famiglia(c(1)) = "DATETIME" Then colonneData.Add(c(0))
                    Next
                Next
                For i = 0 To l.Count - 1
                    If Not l(i).E("LIKE") Then Continue For
                    Dim p = PrecSig(l, i - 1)
                    If Di(l, p).E("NOT") Then p = PrecSig(l, p - 1)
                    If p < 0 OrElse l(p).Tipo <> "w"c OrElse Not colonneData.Contains(l(p).Nome) Then Continue For
                    Dim inizio = p
                    Dim q = PrecSig(l, p - 1)
                    If Di(l, q).Testo = "." Then inizio = PrecSig(l, q - 1)
                    pre(inizio) &= "jetdatatesto("
                    suf(p) = ")" & suf(p)
                Next
            End If
            Return Rendi(l, 0, l.Count - 1, pre, suf) & limite
        End Function

        ' le tabelle di FROM ... [INNER|LEFT|RIGHT JOIN ... ON ...], con il loro alias
        Private Shared Sub LeggiTabelle(l As List(Of Tk), iFrom As Integer, tabelle As List(Of String), nomiAlias As List(Of String))
            Dim i = Sig(l, iFrom + 1), livello = 0
            Do
                While i < l.Count AndAlso l(i).Testo = "(" : livello += 1 : i = Sig(l, i + 1) : End While
                If i >= l.Count OrElse l(i).Tipo <> "w"c Then Return
                Dim nome = l(i).Nome, al = l(i).Testo
                i = Sig(l, i + 1)
                If Di(l, i).E("AS") Then i = Sig(l, i + 1)
                If Di(l, i).Tipo = "w"c AndAlso Not ParoleChiave.Contains(l(i).Testo) Then al = l(i).Testo : i = Sig(l, i + 1)
                tabelle.Add(nome) : nomiAlias.Add(al)
                ' fino al prossimo JOIN o alla virgola, o alla fine di FROM
                Do
                    If i >= l.Count Then Return
                    If l(i).Testo = "(" Then livello += 1
                    If l(i).Testo = ")" Then livello -= 1
                    If l(i).E("JOIN") OrElse (livello = 0 AndAlso l(i).Testo = ",") Then i = Sig(l, i + 1) : Exit Do
                    If livello <= 0 AndAlso (l(i).E("WHERE") OrElse l(i).E("ORDER") OrElse l(i).E("GROUP") OrElse l(i).E("HAVING") OrElse l(i).E("UNION") OrElse l(i).E("LIMIT")) Then Return
                    i += 1
                Loop
            Loop
        End Sub

        ' INSERT INTO t SELECT * FROM s: Jet accoppia le colonne per nome, SQLite per posizione
        Private Shared Sub TraduciInsertSelect(cn As SqliteConnection, l As List(Of Tk), pre As String())
            Dim iInto = Sig(l, Sig(l, 0) + 1)
            Dim iTab = Sig(l, iInto + 1)
            Dim iSel = Sig(l, iTab + 1)
            If Not Di(l, iSel).E("SELECT") Then Return
            Dim iStella = Sig(l, iSel + 1)
            If Di(l, iStella).Testo <> "*" Then Return
            Dim iFrom = Sig(l, iStella + 1)
            Dim sorgente = Di(l, Sig(l, iFrom + 1)).Nome
            Dim nomi = String.Join(", ", Colonne(cn, sorgente).Select(Function(c) """" & c(0) & """"))
            l(iStella).Testo = nomi
            pre(iSel) &= "(" & nomi & ") "
        End Sub

        ' CREATE TABLE di Access: AutoIncrement/COUNTER, Memo, Int, bit, Date... in tipi SQLite
        Private Shared Function TraduciCreate(l As List(Of Tk)) As String
            Dim iTable = Sig(l, Sig(l, 0) + 1)
            If Not Di(l, iTable).E("TABLE") Then Return Rendi(l, 0, l.Count - 1, Nothing, Nothing)
            Dim iNome = Sig(l, iTable + 1)
            Dim aperta = Sig(l, iNome + 1)
            Dim chiusa = ChiudiParentesi(l, aperta)
            Dim definizioni As New List(Of String), vincoli As New List(Of String)
            Dim automatico = False
            For Each parte In Spezza(l, aperta + 1, chiusa - 1)
                Dim i = Sig(l, parte(0))
                If Di(l, i).E("PRIMARY") OrElse Di(l, i).E("CONSTRAINT") OrElse Di(l, i).E("UNIQUE") Then
                    vincoli.Add(Rendi(l, parte(0), parte(1), Nothing, Nothing).Trim())
                Else
                    Dim d = Definizione(l, parte(0), parte(1))
                    If d.Contains("AUTOINCREMENT") Then automatico = True
                    definizioni.Add(d)
                End If
            Next
            ' When a column became INTEGER PRIMARY KEY AUTOINCREMENT, every table-level PRIMARY
            ' KEY, CONSTRAINT or UNIQUE clause is left out. Unlike Jet, which keeps them, such a
            ' table gets no other unique index from its CREATE TABLE.
            If Not automatico Then definizioni.AddRange(vincoli)
            Return "CREATE TABLE " & l(iNome).Testo & " (" & String.Join(", ", definizioni) & ")"
        End Function

        ' "nome tipo[(n)] [resto]" di Access in SQLite
        Private Shared Function Definizione(l As List(Of Tk), a As Integer, b As Integer) As String
            Dim i = Sig(l, a)
            Dim nome = l(i).Testo
            Dim t = Sig(l, i + 1)
            If t > b Then Return nome
            Dim tipo = l(t).Nome.ToUpperInvariant()
            Dim k = Sig(l, t + 1)
            ' The size in parentheses is dropped and SQLite never enforces a text length. Unlike
            ' Jet, where a Text(50) field rejects a longer value, it is stored whole here.
            If k <= b AndAlso l(k).Testo = "(" Then k = Sig(l, ChiudiParentesi(l, k) + 1)
            Dim resto = If(k <= b, Rendi(l, k, b, Nothing, Nothing).Trim(), "")
            ' Here every AutoIncrement, Counter or IDENTITY column becomes the primary key, which
            ' Jet does not do by itself. SQLite accepts AUTOINCREMENT only on an INTEGER PRIMARY
            ' KEY column.
            If tipo = "AUTOINCREMENT" OrElse tipo = "COUNTER" OrElse resto.ToUpperInvariant().Contains("IDENTITY") Then
                Return nome & " INTEGER PRIMARY KEY AUTOINCREMENT"
            End If
            Dim tipoSq = TipoSqlite(tipo)
            If tipoSq.StartsWith("YESNO") OrElse resto = "" Then Return nome & " " & tipoSq
            Return nome & " " & tipoSq & " " & resto
        End Function

        ' ALTER TABLE t ALTER COLUMN / ADD [COLUMN] / DROP [COLUMN] di Access
        Private Shared Function TraduciAlter(cn As SqliteConnection, l As List(Of Tk)) As List(Of String)
            Dim istruzioni As New List(Of String)
            Dim iTable = Sig(l, Sig(l, 0) + 1)
            Dim iNome = Sig(l, iTable + 1)
            Dim tabella = l(iNome).Nome
            Dim iOp = Sig(l, iNome + 1)
            Dim op = Di(l, iOp).Testo.ToUpperInvariant()
            Dim k = Sig(l, iOp + 1)
            If Di(l, k).E("COLUMN") Then k = Sig(l, k + 1)
            Dim testa = "ALTER TABLE """ & tabella & """ "
            Select Case op
                Case "ALTER"
                    Dim colonna = l(k).Nome
                    Dim nuovo = TipoSqlite(Di(l, Sig(l, k + 1)).Nome)
                    Dim attuale = Colonne(cn, tabella).FirstOrDefault(Function(c) String.Equals(c(0), colonna, StringComparison.OrdinalIgnoreCase))
                    If attuale Is Nothing Then Throw ErroreAdo(&HE10, "Campo '" & colonna & "' non trovato nella tabella '" & tabella & "'.")
                    ' stesso tipo in SQLite (Text e Memo sono entrambi TEXT): nulla da fare
                    If Famiglia(attuale(1)) <> Famiglia(nuovo) Then istruzioni.AddRange(Ricostruisci(cn, tabella, colonna, nuovo))
                Case "ADD"
                    For Each parte In Spezza(l, k, l.Count - 1)
                        istruzioni.Add(testa & "ADD COLUMN " & Definizione(l, parte(0), parte(1)))
                    Next
                Case "DROP"
                    For Each parte In Spezza(l, k, l.Count - 1)
                        istruzioni.Add(testa & "DROP COLUMN " & Rendi(l, parte(0), parte(1), Nothing, Nothing).Trim())
                    Next
                Case Else
                    istruzioni.Add(Rendi(l, 0, l.Count - 1, Nothing, Nothing))
            End Select
            Return istruzioni
        End Function

        ' SQLite non cambia il tipo di una colonna: si ricrea la tabella e si copiano i dati,
        ' che prendono il nuovo tipo come in Jet
        Private Shared Function Ricostruisci(cn As SqliteConnection, tabella As String, colonna As String, tipo As String) As List(Of String)
            Dim creazione As String
            Using cmd As New SqliteCommand("SELECT sql FROM sqlite_master WHERE type='table' AND name=? COLLATE NOCASE", cn)
                cmd.Parameters.Add(New SqliteParameter With {.Value = tabella})
                creazione = CStr(cmd.ExecuteScalar())
            End Using
            Dim l = Tokenizza(creazione)
            Dim aperta = l.FindIndex(Function(t) t.Testo = "(")
            Dim chiusa = ChiudiParentesi(l, aperta)
            Dim definizioni As New List(Of String)
            For Each parte In Spezza(l, aperta + 1, chiusa - 1)
                Dim i = Sig(l, parte(0))
                If String.Equals(l(i).Nome, colonna, StringComparison.OrdinalIgnoreCase) Then
                    definizioni.Add(l(i).Testo & " " & tipo)
                Else
                    definizioni.Add(Rendi(l, parte(0), parte(1), Nothing, Nothing).Trim())
                End If
            Next
            Dim nuova = tabella & "__nuova"
            Return New List(Of String) From {
                "CREATE TABLE """ & nuova & """ (" & String.Join(", ", definizioni) & ")",
                "INSERT INTO """ & nuova & """ SELECT * FROM """ & tabella & """",
                "DROP TABLE """ & tabella & """",
                "ALTER TABLE """ & nuova & """ RENAME TO """ & tabella & """"}
        End Function

        ' il testo SQLite dei segni da a a b, con le funzioni di Jet tradotte
        Private Shared Function Rendi(l As List(Of Tk), a As Integer, b As Integer, pre As String(), suf As String()) As String
            Dim sb As New StringBuilder
            Dim i = a
            While i <= b
                Dim t = l(i)
                If pre IsNot Nothing Then sb.Append(pre(i))
                Dim funzione = If(t.Tipo = "w"c, t.Testo.ToLowerInvariant(), "")
                Dim k = Sig(l, i + 1)
                If {"cint", "clng", "year", "len"}.Contains(funzione) AndAlso k <= b AndAlso l(k).Testo = "(" Then
                    Dim j = ChiudiParentesi(l, k)
                    Dim interno = Rendi(l, k + 1, j - 1, pre, suf)
                    Select Case funzione
                        ' CAST truncates toward zero, while Jet's CInt and CLng round half to
                        ' even. CInt(2.7) gives 2 here and 3 in Jet, and CInt(2.5) gives 2 in
                        ' both. A value past the Integer or Long range also raises no overflow
                        ' here.
                        Case "cint", "clng" : sb.Append("CAST(" & interno & " AS INTEGER)")
                        ' strftime reads only ISO-style text or Julian day numbers. A date kept in
                        ' another text format gives NULL here, while Jet would still return its
                        ' year.
                        Case "year" : sb.Append("CAST(strftime('%Y', " & interno & ") AS INTEGER)")
                        Case "len" : sb.Append("length(" & interno & ")")
                    End Select
                    If suf IsNot Nothing Then sb.Append(suf(j))
                    i = j + 1
                    Continue While
                End If
                If t.Tipo = "d"c Then sb.Append("'" & DataJet(t.Testo) & "'") Else sb.Append(t.Testo)
                If suf IsNot Nothing Then sb.Append(suf(i))
                ' Jet legge un numero attaccato alla parola che segue ("id=3or ..."), SQLite no
                If t.Tipo = "n"c AndAlso i < b AndAlso l(i + 1).Tipo = "w"c Then sb.Append(" ")
                i += 1
            End While
            Return sb.ToString()
        End Function

#End Region

#Region "Schema"

        ' nome e tipo dichiarato delle colonne di una tabella
        Friend Shared Function Colonne(cn As SqliteConnection, tabella As String) As List(Of String())
            Dim elenco As New List(Of String())
            Using cmd As New SqliteCommand("PRAGMA table_info(""" & tabella.Replace("""", """""") & """)", cn)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        elenco.Add({Convert.ToString(rd("name")), Convert.ToString(rd("type")), Convert.ToString(rd("notnull")), Convert.ToString(rd("cid"))})
                    End While
                End Using
            End Using
            Return elenco
        End Function

        Private Shared Function NomiTabelle(cn As SqliteConnection) As List(Of String())
            Dim elenco As New List(Of String())
            Using cmd As New SqliteCommand("SELECT name, type FROM sqlite_master WHERE type IN ('table','view') AND name NOT LIKE 'sqlite\_%' ESCAPE '\' ORDER BY name", cn)
                Using rd = cmd.ExecuteReader()
                    While rd.Read()
                        elenco.Add({rd.GetString(0), If(rd.GetString(1) = "table", "TABLE", "VIEW")})
                    End While
                End Using
            End Using
            Return elenco
        End Function

        Private Shared Function Restrizione(restrizioni As Object(), i As Integer) As String
            If restrizioni Is Nothing OrElse restrizioni.Length <= i OrElse restrizioni(i) Is Nothing OrElse IsDBNull(restrizioni(i)) Then Return Nothing
            Return CStr(restrizioni(i))
        End Function

        Private Shared Function Soddisfa(valore As String, filtro As String) As Boolean
            Return filtro Is Nothing OrElse String.Equals(valore, filtro, StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>OleDbSchemaGuid.Tables: restrizioni {catalogo, schema, tabella, tipo}.</summary>
        Public Shared Function SchemaTabelle(percorso As String, restrizioni As Object()) As DataTable
            ' Only these four columns are built, and the type is only TABLE or VIEW. Jet's Tables
            ' schema rowset also has TABLE_GUID, DESCRIPTION, DATE_CREATED and DATE_MODIFIED, and
            ' it lists its own system tables as ACCESS TABLE or SYSTEM TABLE.
            Dim dt As New DataTable("Tables")
            For Each nome In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                dt.Columns.Add(nome, GetType(String))
            Next
            Using cn = Apri(percorso)
                For Each t In NomiTabelle(cn)
                    If Soddisfa(t(0), Restrizione(restrizioni, 2)) AndAlso Soddisfa(t(1), Restrizione(restrizioni, 3)) Then
                        dt.Rows.Add(DBNull.Value, DBNull.Value, t(0), t(1))
                    End If
                Next
            End Using
            Return dt
        End Function

        ''' <summary>OleDbSchemaGuid.Columns: restrizioni {catalogo, schema, tabella, colonna}.</summary>
        Public Shared Function SchemaColonne(percorso As String, restrizioni As Object()) As DataTable
            Dim dt As New DataTable("Columns")
            For Each nome In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "COLUMN_NAME"}
                dt.Columns.Add(nome, GetType(String))
            Next
            dt.Columns.Add("ORDINAL_POSITION", GetType(Long))
            dt.Columns.Add("IS_NULLABLE", GetType(Boolean))
            dt.Columns.Add("DATA_TYPE", GetType(Integer))
            Using cn = Apri(percorso)
                For Each t In NomiTabelle(cn)
                    If Not Soddisfa(t(0), Restrizione(restrizioni, 2)) Then Continue For
                    For Each c In Colonne(cn, t(0))
                        If Not Soddisfa(c(0), Restrizione(restrizioni, 3)) Then Continue For
                        ' codici OLE DB: adInteger 3, adDouble 5, adDate 7, adBoolean 11, adWChar 130
                        Dim tipo = Famiglia(c(1))
                        ' Every integer family reports 3 here and every floating or money family
                        ' reports 5. Jet reports 2 for Integer, 17 for Byte and 6 for Currency, so
                        ' callers that branch on DATA_TYPE see fewer distinct codes.
                        Dim codice = If(tipo = "INT", 3, If(tipo = "DOUBLE", 5, If(tipo = "DATETIME", 7, If(tipo = "YESNO", 11, 130))))
                        dt.Rows.Add(DBNull.Value, DBNull.Value, t(0), c(0), CLng(c(3)) + 1, c(2) = "0", codice)
                    Next
                Next
            End Using
            Return dt
        End Function

#End Region

    End Class

End Namespace
