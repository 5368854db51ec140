' Sostituto di ADODB.Connection / ConnectionClass (COM): la connessione è il file SQLite
' indicato dalla stringa di connessione (Data Source di Jet, o Initial Catalog di sqloledb).
Namespace ADODB

    Public Class Connection

        Public Property ConnectionString As String = ""

        ' Percorso del file del database, impostato da Open
        Friend Percorso As String

        ''' <summary>Come ADO: un primo argomento vuoto usa ConnectionString. Un file mancante dà errore, come con Jet.</summary>
        Public Sub Open(Optional ConnectionString As String = "", Optional UserID As String = "", Optional Password As String = "", Optional Options As Integer = -1)
            If Percorso IsNot Nothing Then Throw JetSqlite.ErroreAdo(3705, "Operazione non consentita se l'oggetto è aperto.")
            If Not String.IsNullOrEmpty(ConnectionString) Then Me.ConnectionString = ConnectionString
            Dim file As String = JetSqlite.PercorsoDatabase(Me.ConnectionString)
            JetSqlite.VerificaFile(file)
            Percorso = file
        End Sub

        ''' <summary>Chiudere una connessione già chiusa non fa nulla.</summary>
        Public Sub Close()
            Percorso = Nothing
        End Sub

        Public ReadOnly Property State As ObjectStateEnum
            Get
                Return If(Percorso Is Nothing, ObjectStateEnum.adStateClosed, ObjectStateEnum.adStateOpen)
            End Get
        End Property

        ' Transazione sul file, come Jet con un solo utente: BeginTrans ne fa una copia,
        ' RollbackTrans la rimette al suo posto, CommitTrans la cancella.
        Private _copia As String

        Public Function BeginTrans() As Integer
            If Percorso Is Nothing Then Throw JetSqlite.ErroreAdo(3704, "Operazione non consentita se l'oggetto è chiuso.")
            _copia = Percorso & ".trans"
            IO.File.Copy(Percorso, _copia, True)
            Return 1
        End Function

        Public Sub CommitTrans()
            If _copia Is Nothing Then Throw JetSqlite.ErroreAdo(3251, "Nessuna transazione attiva.")
            IO.File.Delete(_copia)
            _copia = Nothing
        End Sub

        Public Sub RollbackTrans()
            If _copia Is Nothing Then Throw JetSqlite.ErroreAdo(3251, "Nessuna transazione attiva.")
            IO.File.Copy(_copia, Percorso, True)
            IO.File.Delete(_copia)
            _copia = Nothing
        End Sub

    End Class

    Public Class ConnectionClass
        Inherits Connection
    End Class

End Namespace
