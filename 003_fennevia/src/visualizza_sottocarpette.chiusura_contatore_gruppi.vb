' Fills the form's three counter labels and loads its group dictionary from the database through
' ADODB, and handles window behaviour: double-click toggles maximized, Escape closes. contatore
' and restituiscilistagruppi each open their own connection and close it before returning. Both
' read the id_sottocarpetta, listagruppi and principale values, so those must be set first.
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Management
Imports Bunifu.UI.WinForms
Imports Bunifu.UI.WinForms.BunifuAnimatorNS
Imports Bunifu.Framework.UI
Imports Krypton
Imports ComponentFactory.Krypton.Toolkit
Imports Bunifu.Framework.Lib
Imports ADODB
Imports Bunifu
Imports System.Data.SqlClient

Imports Bunifu.UI.WinForms.BunifuToolTip
Imports DevComponents.DotNetBar

Partial Public Class visualizza_sottocarpette
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A double-click on the form switches between maximized and normal size.
    ''' </summary>
    Private Sub visualizza_sottocarpette_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    ''' <summary>
    ''' Any exception raised while hiding or disposing is caught and ignored, so closing never
    ''' surfaces an error from here.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
            MyBase.Dispose()
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form, which then raises FormClosed and runs the handler above.
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Runs three queries in turn on one connection, reusing RS1 and closing it before each reopen.
    ''' Each RecordCount is padded to five digits, so 42 rows show as "00042".
    ''' </summary>
    Public Sub contatore()

        Dim connessione2 As New ADODB.Connection
        Dim RS1 As New ADODB.Recordset
        connessione2.ConnectionString = loading.stringa_connect_db
        connessione2.Open()
        Dim sSQL1 As String
        ' Counts only documents outside the 'Memo' category that have both id_fascicolo and
        ' id_sottofascicolo at 0. The ORDER BY does not change the count.
        sSQL1 = "Select * From doc where not(categorie = 'Memo') and cint(id_associato)= '" & CInt(id_sottocarpetta) & "' and cint(id_fascicolo)=0 and cint(id_sottofascicolo)=0 ORDER BY " & principale.ordinaper & " " & principale.ordinaper1 & ""
        ' The keyset cursor is what makes RecordCount return the real row count; a
        ' forward-only cursor would report -1. CInt throws if id_sottocarpetta is empty or not
        ' numeric, so it must be set first.
        RS1.Open(sSQL1, connessione2, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        txt_Doc.Text = "Documenti ( " & RS1.RecordCount.ToString("D5") & " )"
        RS1.Close()

        ' Memos are matched through id_legame_memo against principale.appoggio_idcarpetta, which
        ' CInt also requires to be numeric.
        sSQL1 = "Select * From doc WHERE (id_legame_memo=" & CInt(principale.appoggio_idcarpetta) & " and cint(id_associato)= '" & CInt(id_sottocarpetta) & "' and cint(id_fascicolo)=0 and cint(id_sottofascicolo)=0  and cint(id_sottofascicolo)=0)"
        RS1.Open(sSQL1, connessione2, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        txt_memo.Text = "Memo ( " & RS1.RecordCount.ToString("D5") & " )"
        RS1.Close()

        sSQL1 = "Select * From fascicolo where cint(id_associato)= '" & CInt(id_sottocarpetta) & "'"
        RS1.Open(sSQL1, connessione2, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        txt_fasc.Text = "Fascicoli ( " & RS1.RecordCount.ToString("D5") & " )"
        RS1.Close()
        connessione2.Close()
    End Sub
    ''' <summary>
    ''' Loads the 'SottoCarpette' groups in name order into listagruppi, keyed by id.
    ''' </summary>
    Public Sub restituiscilistagruppi()
        Dim connessione2 As New ADODB.Connection
        Dim RS1 As New ADODB.Recordset
        connessione2.ConnectionString = loading.stringa_connect_db
        connessione2.Open()
        Dim sSQL1 As String
        sSQL1 = "Select * From gruppo_contenitori where legame_gruppo ='SottoCarpette' ORDER BY nomegruppo Asc"
        RS1.Open(sSQL1, connessione2, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        While RS1.EOF <> True
            ' Ids already in the dictionary are skipped, so repeated calls never throw on a
            ' duplicate key and keep the name stored first.
            If listagruppi.ContainsKey(CInt(RS1.Fields("id").Value)) = False Then
                listagruppi.Add(CInt(RS1.Fields("id").Value), CStr(RS1.Fields("nomegruppo").Value))
            End If


            RS1.MoveNext()
        End While

        RS1.Close()
        connessione2.Close()
    End Sub

End Class
