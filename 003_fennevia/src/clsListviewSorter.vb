''' <summary>
''' Ordina le righe di una ListView sulla colonna cliccata (loading.ordina_listview).
''' Se entrambi i valori sono numeri li confronta come numeri, se sono date come date,
''' altrimenti come testo senza distinguere maiuscole e minuscole.
''' </summary>
Public Class clsListviewSorter
    Implements System.Collections.IComparer

    Private ReadOnly m_ColumnNumber As Integer
    Private ReadOnly m_SortOrder As SortOrder

    Public Sub New(ByVal column_number As Integer, ByVal sort_order As SortOrder)
        m_ColumnNumber = column_number
        m_SortOrder = sort_order
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Dim testo_x As String = testo_colonna(TryCast(x, ListViewItem))
        Dim testo_y As String = testo_colonna(TryCast(y, ListViewItem))
        Dim risultato As Integer

        Dim numero_x As Double, numero_y As Double
        Dim data_x As Date, data_y As Date
        If Double.TryParse(testo_x, numero_x) AndAlso Double.TryParse(testo_y, numero_y) Then
            risultato = numero_x.CompareTo(numero_y)
        ElseIf Date.TryParse(testo_x, data_x) AndAlso Date.TryParse(testo_y, data_y) Then
            risultato = data_x.CompareTo(data_y)
        Else
            risultato = String.Compare(testo_x, testo_y, StringComparison.CurrentCultureIgnoreCase)
        End If

        If m_SortOrder = SortOrder.Descending Then risultato = -risultato
        Return risultato
    End Function

    Private Function testo_colonna(ByVal item As ListViewItem) As String
        If item Is Nothing Then Return ""
        If m_ColumnNumber < item.SubItems.Count Then Return item.SubItems(m_ColumnNumber).Text
        Return ""
    End Function
End Class
