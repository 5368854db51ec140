' Sostituto di System.Data.OleDb (provider Jet), compilato come sorgente in ogni parte che lo usa:
' così vince sui tipi di System.Data di Mono, che lanciano eccezioni anche dal finalizzatore.
' Lavora sullo stesso file SQLite di ADODB, attraverso il motore ADODB.JetSqlite (riferimento ad ADODB).
' Nessun tipo ha un finalizzatore.
Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Private _percorso As String

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Property ConnectionString As String = ""

        Friend ReadOnly Property Percorso As String
            Get
                If _percorso Is Nothing Then Throw New InvalidOperationException("La connessione non è aperta.")
                Return _percorso
            End Get
        End Property

        ''' <summary>Un file mancante dà errore, come con Jet.</summary>
        Public Sub Open()
            If _percorso IsNot Nothing Then Throw New InvalidOperationException("La connessione è già aperta.")
            Dim file = Global.ADODB.JetSqlite.PercorsoDatabase(ConnectionString)
            Global.ADODB.JetSqlite.VerificaFile(file)
            _percorso = file
        End Sub

        ''' <summary>Chiudere una connessione chiusa non fa nulla.</summary>
        Public Sub Close()
            _percorso = Nothing
        End Sub

        ''' <summary>Tables: {catalogo, schema, tabella, tipo}; Columns: {catalogo, schema, tabella, colonna}.</summary>
        Public Function GetOleDbSchemaTable(schema As Guid, restrictions As Object()) As DataTable
            If schema = OleDbSchemaGuid.Tables Then Return Global.ADODB.JetSqlite.SchemaTabelle(Percorso, restrictions)
            If schema = OleDbSchemaGuid.Columns Then Return Global.ADODB.JetSqlite.SchemaColonne(Percorso, restrictions)
            Throw New ArgumentException("Schema OLE DB non gestito.", NameOf(schema))
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Property CommandText As String = ""
        Public Property Connection As OleDbConnection

        ''' <summary>DDL di Access (CREATE/ALTER/DROP) e altre istruzioni senza righe.</summary>
        Public Function ExecuteNonQuery() As Integer
            If Connection Is Nothing Then Throw New InvalidOperationException("ExecuteNonQuery: proprietà Connection non inizializzata.")
            Return Global.ADODB.JetSqlite.Esegui(Connection.Percorso, CommandText)
        End Function

        ''' <summary>Il comando resta utilizzabile (loading.passi_avvio.vb lo riusa dopo Dispose).</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public NotInheritable Class OleDbSchemaGuid
        Private Sub New()
        End Sub

        Public Shared ReadOnly Tables As New Guid("c8b52229-5cf3-11ce-ade5-00aa0044773d")
        Public Shared ReadOnly Columns As New Guid("c8b52214-5cf3-11ce-ade5-00aa0044773d")
    End Class

End Namespace
