' Sostituto di ADODB.Recordset / RecordsetClass, Fields e Field (COM) sopra SQLite.
' Open legge subito tutte le righe (cursore keyset); AddNew, Update e Delete scrivono subito
' nel file, riga per riga, attraverso il rowid delle tabelle di base.
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Class Recordset

        Private Class Colonna
            Public Nome As String
            Public NomeTabella As String = ""
            Public Tabella As Integer = -1      ' indice in _tabelle; -1 = colonna calcolata
            Public ColonnaBase As String = ""
            Public Tipo As String = ""          ' tipo dichiarato della colonna di base
        End Class

        Private Class Riga
            Public Valori As Object()
            Public Rowid As Object()
            Public Nuova As Boolean
            Public Eliminata As Boolean
            Public ReadOnly Modificate As New HashSet(Of Integer)
            Public ReadOnly Precedenti As New Dictionary(Of Integer, Object)
        End Class

        Private _aperto As Boolean
        Private _percorso As String
        Private _tabelle As New List(Of String)
        Private _aggiornabile As Boolean
        Private ReadOnly _colonne As New List(Of Colonna)
        Private ReadOnly _nomi As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _righe As New List(Of Riga)
        Private _pos As Integer
        Private _campi As Fields

        ''' <summary>Source: SQL di Jet, nome di tabella, "tabella WHERE ..." o un Command. Un'istruzione senza righe viene eseguita e il recordset resta chiuso.</summary>
        Public Sub Open(Optional Source As Object = Nothing, Optional ActiveConnection As Object = Nothing, Optional CursorType As CursorTypeEnum = CursorTypeEnum.adOpenUnspecified, Optional LockType As LockTypeEnum = LockTypeEnum.adLockUnspecified, Optional Options As Integer = -1)
            ' CursorType, LockType and Options are ignored here, unlike ADO, where the defaults
            ' are a forward-only, read-only cursor. Updates are allowed only when the translated
            ' query returns rowids for its base tables.
            If _aperto Then Throw JetSqlite.ErroreAdo(3705, "Operazione non consentita se l'oggetto è aperto.")
            Dim sql As String
            Dim parametri As List(Of Parameter) = Nothing
            Dim cn = TryCast(ActiveConnection, Connection)
            Dim comando = TryCast(Source, Command)
            If comando IsNot Nothing Then
                sql = comando.CommandText
                parametri = comando.Parameters.Elenco
                If cn Is Nothing Then cn = comando.ActiveConnection
            Else
                sql = CStr(Source)
            End If
            Dim percorso As String
            If TypeOf ActiveConnection Is String Then
                percorso = JetSqlite.PercorsoDatabase(CStr(ActiveConnection))
                JetSqlite.VerificaFile(percorso)
            ElseIf cn IsNot Nothing AndAlso cn.Percorso IsNot Nothing Then
                percorso = cn.Percorso
            Else
                Throw JetSqlite.ErroreAdo(3709, "Impossibile utilizzare la connessione per eseguire l'operazione. La connessione è chiusa o non è valida in questo contesto.")
            End If
            Using db = JetSqlite.Apri(percorso)
                Dim tr = JetSqlite.Traduci(db, sql, True)
                If Not tr.Selezione Then
                    JetSqlite.Esegui(db, tr, parametri)
                    Return
                End If
                Leggi(db, tr, parametri)
            End Using
            _percorso = percorso
            _aperto = True
            _pos = 0
        End Sub

        Private Sub Leggi(db As SqliteConnection, tr As JetSqlite.Traduzione, parametri As List(Of Parameter))
            _colonne.Clear() : _nomi.Clear() : _righe.Clear()
            _tabelle = tr.Tabelle
            _aggiornabile = tr.ConRowid
            Dim nRid = If(tr.ConRowid, _tabelle.Count, 0)
            Using cmd = JetSqlite.Comando(db, tr.Istruzioni(0), parametri)
                Using rd = cmd.ExecuteReader()
                    Dim schema = rd.GetSchemaTable()
                    For i = nRid To rd.FieldCount - 1
                        Dim r = schema.Rows(i)
                        Dim c As New Colonna With {.Nome = rd.GetName(i), .NomeTabella = r("BaseTableName").ToString(),
                            .ColonnaBase = r("BaseColumnName").ToString(), .Tipo = r("DataTypeName").ToString()}
                        If tr.ConRowid AndAlso c.NomeTabella <> "" AndAlso c.ColonnaBase <> "" Then
                            c.Tabella = _tabelle.FindIndex(Function(t) String.Equals(t, c.NomeTabella, StringComparison.OrdinalIgnoreCase))
                        End If
                        _colonne.Add(c)
                    Next
                    While rd.Read()
                        Dim riga As New Riga With {.Valori = New Object(_colonne.Count - 1) {}, .Rowid = New Object(_tabelle.Count - 1) {}}
                        For k = 0 To nRid - 1
                            riga.Rowid(k) = rd.GetValue(k)
                        Next
                        For i = 0 To _colonne.Count - 1
                            riga.Valori(i) = JetSqlite.LeggiValore(rd, nRid + i)
                        Next
                        _righe.Add(riga)
                    End While
                End Using
            End Using
            ' con SELECT * su una JOIN Jet chiama tabella.colonna le colonne con lo stesso nome
            Dim doppi = _colonne.GroupBy(Function(c) c.Nome, StringComparer.OrdinalIgnoreCase).Where(Function(g) g.Count() > 1).Select(Function(g) g.Key).ToList()
            For Each c In _colonne
                If c.NomeTabella <> "" AndAlso doppi.Contains(c.Nome, StringComparer.OrdinalIgnoreCase) Then c.Nome = c.NomeTabella & "." & c.Nome
            Next
            For i = 0 To _colonne.Count - 1
                If Not _nomi.ContainsKey(_colonne(i).Nome) Then _nomi.Add(_colonne(i).Nome, i)
            Next
        End Sub

        Public Sub Close()
            VerificaAperto()
            _aperto = False
            _colonne.Clear() : _nomi.Clear() : _righe.Clear()
            _campi = Nothing
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(_aperto, ObjectStateEnum.adStateOpen, ObjectStateEnum.adStateClosed)
            End Get
        End Property

        ''' <summary>adEditAdd per una riga di AddNew non ancora scritta, adEditInProgress per campi cambiati e non scritti.</summary>
        Public ReadOnly Property EditMode As EditModeEnum
            Get
                If _pos < 0 OrElse _pos >= _righe.Count Then Return EditModeEnum.adEditNone
                Dim riga = _righe(_pos)
                If riga.Nuova Then Return EditModeEnum.adEditAdd
                Return If(riga.Modificate.Count > 0, EditModeEnum.adEditInProgress, EditModeEnum.adEditNone)
            End Get
        End Property

        ''' <summary>Scarta una riga di AddNew non scritta o i campi cambiati e non scritti.</summary>
        Public Sub CancelUpdate()
            Dim riga = RigaCorrente()
            If riga.Nuova Then
                _righe.RemoveAt(_pos)
                ' After CancelUpdate on an AddNew row, this stub makes the last row current,
                ' unlike ADO, which goes back to the record that was current before AddNew.
                _pos = _righe.Count - 1
            Else
                For Each campo In riga.Precedenti
                    riga.Valori(campo.Key) = campo.Value
                Next
                riga.Precedenti.Clear() : riga.Modificate.Clear()
            End If
        End Sub

        Public ReadOnly Property Fields As Fields
            Get
                VerificaAperto()
                If _campi Is Nothing Then _campi = New Fields(Me)
                Return _campi
            End Get
        End Property

        ''' <summary>rs("x") dà il Field; rs!x = v e rs("x") = v assegnano Field.Value.</summary>
        Default Public Property Item(index As Object) As Object
            Get
                Return Fields(index)
            End Get
            Set(value As Object)
                Fields(index).Value = value
            End Set
        End Property

        Public ReadOnly Property EOF As Boolean
            Get
                VerificaAperto()
                Return _pos >= _righe.Count
            End Get
        End Property

        Public ReadOnly Property BOF As Boolean
            Get
                VerificaAperto()
                Return _pos < 0 OrElse _righe.Count = 0
            End Get
        End Property

        Public ReadOnly Property RecordCount As Integer
            Get
                VerificaAperto()
                Return _righe.Count
            End Get
        End Property

        Public Sub MoveNext()
            VerificaAperto()
            If _pos >= _righe.Count Then Throw ErroreNessunRecord()
            _pos += 1
        End Sub

        Public Sub MovePrevious()
            VerificaAperto()
            If _pos < 0 Then Throw ErroreNessunRecord()
            _pos -= 1
        End Sub

        Public Sub MoveFirst()
            VerificaAperto()
            _pos = 0
        End Sub

        Public Sub MoveLast()
            VerificaAperto()
            _pos = _righe.Count - 1
        End Sub

        Public Sub AddNew()
            VerificaAperto()
            ' AddNew does not first save a pending edit on the current row, unlike ADO, which
            ' calls Update before it adds a new record. Moving off an unsaved row also leaves its
            ' changes unwritten.
            If Not _aggiornabile Then Throw ErroreNonSupportato()
            Dim riga As New Riga With {.Valori = New Object(_colonne.Count - 1) {}, .Rowid = New Object(_tabelle.Count - 1) {}, .Nuova = True}
            For i = 0 To _colonne.Count - 1
                riga.Valori(i) = DBNull.Value
            Next
            _righe.Add(riga)
            _pos = _righe.Count - 1
        End Sub

        ''' <summary>Scrive nel file la riga nuova (INSERT, poi la rilegge: il nuovo id è leggibile) o i campi cambiati (UPDATE per rowid).</summary>
        Public Sub Update(Optional Fields As Object = Nothing, Optional Values As Object = Nothing)
            ' Only a single field name or index works here, unlike ADO, which also takes arrays of
            ' fields and values. An array reaches Indice and fails with error 3265.
            If Fields IsNot Nothing Then Me.Fields(Fields).Value = Values
            Dim riga = RigaCorrente()
            Using db = JetSqlite.Apri(_percorso)
                If riga.Nuova Then
                    Inserisci(db, riga)
                Else
                    For t = 0 To _tabelle.Count - 1
                        Dim tab = t
                        Dim cambiate = riga.Modificate.Where(Function(i) _colonne(i).Tabella = tab).ToList()
                        If cambiate.Count = 0 Then Continue For
                        Dim sql = "UPDATE """ & _tabelle(t) & """ SET " & String.Join(", ", cambiate.Select(Function(i) """" & _colonne(i).ColonnaBase & """=?")) & " WHERE rowid=?"
                        Using cmd As New SqliteCommand(sql, db)
                            For Each i In cambiate
                                cmd.Parameters.Add(New SqliteParameter With {.Value = JetSqlite.ValorePerSqlite(riga.Valori(i))})
                            Next
                            cmd.Parameters.Add(New SqliteParameter With {.Value = riga.Rowid(t)})
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                End If
            End Using
            riga.Modificate.Clear() : riga.Precedenti.Clear()
        End Sub

        Private Sub Inserisci(db As SqliteConnection, riga As Riga)
            Dim tabella = _tabelle(0)
            Dim cambiate = riga.Modificate.Where(Function(i) _colonne(i).Tabella = 0).ToList()
            Dim sql = "INSERT INTO """ & tabella & """ " & If(cambiate.Count = 0, "DEFAULT VALUES",
                "(" & String.Join(", ", cambiate.Select(Function(i) """" & _colonne(i).ColonnaBase & """")) & ") VALUES (" & String.Join(", ", cambiate.Select(Function(i) "?")) & ")")
            Using cmd As New SqliteCommand(sql, db)
                For Each i In cambiate
                    cmd.Parameters.Add(New SqliteParameter With {.Value = JetSqlite.ValorePerSqlite(riga.Valori(i))})
                Next
                cmd.ExecuteNonQuery()
            End Using
            ' la riga resta la corrente, con i valori salvati (id compreso)
            Using cmd As New SqliteCommand("SELECT rowid, * FROM """ & tabella & """ WHERE rowid=last_insert_rowid()", db)
                Using rd = cmd.ExecuteReader()
                    rd.Read()
                    riga.Rowid(0) = rd.GetValue(0)
                    For i = 0 To _colonne.Count - 1
                        If _colonne(i).Tabella = 0 Then riga.Valori(i) = JetSqlite.LeggiValore(rd, rd.GetOrdinal(_colonne(i).ColonnaBase))
                    Next
                End Using
            End Using
            riga.Nuova = False
        End Sub

        ''' <summary>Cancella subito la riga corrente, che resta corrente: MoveNext va avanti.</summary>
        Public Sub Delete(Optional AffectRecords As AffectEnum = AffectEnum.adAffectCurrent)
            ' AffectRecords is ignored, so only the current row is ever deleted. For a row not yet
            ' written by Update, only the Eliminata flag is set.
            Dim riga = RigaCorrente()
            If Not riga.Nuova Then
                Using db = JetSqlite.Apri(_percorso)
                    Using cmd As New SqliteCommand("DELETE FROM """ & _tabelle(0) & """ WHERE rowid=?", db)
                        cmd.Parameters.Add(New SqliteParameter With {.Value = riga.Rowid(0)})
                        cmd.ExecuteNonQuery()
                    End Using
                End Using
            End If
            riga.Eliminata = True
        End Sub

        Friend Function Indice(index As Object) As Integer
            VerificaAperto()
            Dim i As Integer
            If TypeOf index Is String Then
                If _nomi.TryGetValue(CStr(index), i) Then Return i
            ElseIf index IsNot Nothing AndAlso IsNumeric(index) Then
                i = CInt(index)
                If i >= 0 AndAlso i < _colonne.Count Then Return i
            End If
            Throw JetSqlite.ErroreAdo(3265, "Impossibile trovare l'elemento nell'insieme corrispondente al nome o al numero richiesto.")
        End Function

        Friend Function LeggiCampo(i As Integer) As Object
            Return RigaCorrente().Valori(i)
        End Function

        Friend Sub ScriviCampo(i As Integer, valore As Object)
            Dim riga = RigaCorrente()
            If _colonne(i).Tabella < 0 Then Throw ErroreNonSupportato()
            If Not riga.Nuova AndAlso Not riga.Precedenti.ContainsKey(i) Then riga.Precedenti(i) = riga.Valori(i)
            riga.Valori(i) = JetSqlite.ConvertiPerColonna(valore, _colonne(i).Tipo)
            riga.Modificate.Add(i)
        End Sub

        ' in EOF, in BOF o su una riga cancellata non c'è record corrente: errore, come in ADO
        Private Function RigaCorrente() As Riga
            VerificaAperto()
            If _pos < 0 OrElse _pos >= _righe.Count OrElse _righe(_pos).Eliminata Then Throw ErroreNessunRecord()
            Return _righe(_pos)
        End Function

        Private Sub VerificaAperto()
            If Not _aperto Then Throw JetSqlite.ErroreAdo(3704, "Operazione non consentita se l'oggetto è chiuso.")
        End Sub

        Private Shared Function ErroreNessunRecord() As Exception
            Return JetSqlite.ErroreAdo(3021, "BOF o EOF è True oppure il record corrente è stato eliminato. L'operazione richiesta richiede un record corrente.")
        End Function

        Private Shared Function ErroreNonSupportato() As Exception
            Return JetSqlite.ErroreAdo(3251, "L'operazione richiesta non è supportata dal provider.")
        End Function

    End Class

    Public Class RecordsetClass
        Inherits Recordset
    End Class

    Public Class Fields
        Private ReadOnly _rs As Recordset
        Private ReadOnly _campi As New Dictionary(Of Integer, Field)

        Friend Sub New(rs As Recordset)
            _rs = rs
        End Sub

        ''' <summary>Per nome (maiuscole e minuscole indifferenti) o per indice.</summary>
        Default Public ReadOnly Property Item(index As Object) As Field
            Get
                Dim i = _rs.Indice(index)
                If Not _campi.ContainsKey(i) Then _campi(i) = New Field(_rs, i)
                Return _campi(i)
            End Get
        End Property
    End Class

    Public Class Field
        Private ReadOnly _rs As Recordset
        Private ReadOnly _indice As Integer

        Friend Sub New(rs As Recordset, indice As Integer)
            _rs = rs : _indice = indice
        End Sub

        ''' <summary>Null è DBNull.Value; leggere in EOF dà errore.</summary>
        Public Property Value As Object
            Get
                Return _rs.LeggiCampo(_indice)
            End Get
            Set(value As Object)
                _rs.ScriviCampo(_indice, value)
            End Set
        End Property
    End Class

End Namespace
