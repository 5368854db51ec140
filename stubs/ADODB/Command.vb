' Sostituto di ADODB.Command, Parameters e Parameter (COM): un testo SQL con parametri ?
' legati nell'ordine di Append.
Namespace ADODB

    Public Class Command

        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""
        Public ReadOnly Property Parameters As New Parameters

        Public Function CreateParameter(Optional Name As String = "", Optional Type As DataTypeEnum = DataTypeEnum.adEmpty, Optional Direction As ParameterDirectionEnum = ParameterDirectionEnum.adParamInput, Optional Size As Integer = 0, Optional Value As Object = Nothing) As Parameter
            Return New Parameter With {.Name = Name, .Type = Type, .Direction = Direction, .Size = Size, .Value = Value}
        End Function

    End Class

    ''' <summary>
    ''' Only Append exists here, and a non-Parameter argument fails the DirectCast; ADO's Parameters
    ''' collection also has Count, Item, Delete and Refresh.
    ''' </summary>
    Public Class Parameters
        Friend ReadOnly Elenco As New List(Of Parameter)

        Public Sub Append(Oggetto As Object)
            Elenco.Add(DirectCast(Oggetto, Parameter))
        End Sub
    End Class

    Public Class Parameter
        Public Property Name As String
        Public Property Type As DataTypeEnum
        Public Property Direction As ParameterDirectionEnum
        Public Property Size As Integer
        Public Property Value As Object

        ' Il valore come lo riceve SQLite, convertito secondo il tipo ADO del parametro
        Friend Function ValoreSqlite() As Object
            If Value Is Nothing OrElse IsDBNull(Value) Then Return DBNull.Value
            Select Case Type
                Case DataTypeEnum.adVarWChar : Return CStr(Value)
                Case DataTypeEnum.adInteger : Return CInt(Value)
                Case DataTypeEnum.adDouble : Return CDbl(Value)
            End Select
            Return JetSqlite.ValorePerSqlite(Value)
        End Function
    End Class

End Namespace
