' Drives part of a document search form by cascading three combo boxes from the database with
' ADODB: the category in combo_carpette selects the subfolders in combo_sottocarpetta, a subfolder
' selects the dossiers in combo_fascicoli, and a dossier selects the sub-dossiers in
' combo_sottofascicoli. Each loader reads the current selection of the combo above it, so the
' loaders must run top-down after each selection. They share the controlloerrore counter to bound
' their connection retries. The three attiva_ toggles are kept consistent so a lower level is
' never on while a level above it is off.
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.Threading.Thread
Imports System.Net.Mail
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Web.Mail
Imports System.Web
Imports System.Deployment
Imports System.Deployment.Application
Imports System.Math
Imports ComponentFactory.Krypton
Imports ComponentFactory.Krypton.Toolkit

Imports System.Resources
Imports ADODB
Imports System.Data.SqlClient
Imports System.Object
Imports System.Drawing.Imaging
Imports System.Security.Permissions
Imports System.Data.Sql
Imports zxing
Imports zxing.common
Imports zxing.qrcode
Imports zxing.qrcode.decoder
Imports System.Management
Imports System.Xml.XPath
Imports DevComponents
Partial Public Class cercadoc
    Inherits System.Windows.Forms.Form

    Private WithEvents Panel3 As Panel
    Private WithEvents Label6 As Label

#Region "Variabile"
#End Region

    ''' <summary>
    ''' Changing the view order re-runs the search only when the search box holds at least one
    ''' character, so an empty box never triggers a search.
    ''' </summary>
    Private Sub ordinedivisualizzazione_DropDownClosed(sender As Object, e As EventArgs) Handles ordinedivisualizzazione.DropDownClosed
        If Len(textcerca.Text) >= 1 Then
            cercafile(textcerca.Text)
        End If
    End Sub

    ''' <summary>
    ''' Same guard as the view-order handler, so a new sort key is applied straight to the current
    ''' search text.
    ''' </summary>
    Private Sub ordinaper_DropDownClosed(sender As Object, e As EventArgs) Handles ordinaper.DropDownClosed
        If Len(textcerca.Text) >= 1 Then
            cercafile(textcerca.Text)
        End If
    End Sub
    ''' <summary>
    ''' Character 27 is the Escape key, so pressing it closes the form.
    ''' </summary>
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' The inner Try keeps a failure in closing attendere from stopping the hide and dispose that
    ''' follow, and the outer Try swallows anything those raise.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Try
            Try
                attendere.Close()
            Catch ex As Exception

            End Try
            Me.Hide()
            Me.Dispose()
            Me.Close()

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills combo_sottocarpetta with the subfolders of the category chosen in combo_carpette, and
    ''' always clears and disables combo_fascicoli because its old contents belong to the previous
    ''' subfolder.
    ''' </summary>
    Public Sub caricasottocarpette()
        combo_sottocarpetta.Items.Clear()
        Me.combo_fascicoli.Items.Clear()
        Me.combo_fascicoli.Enabled = False
        Dim conn As New Connection
        Dim rs As New Recordset
        Dim stringaricerca As String
        Dim carpette As inseriscidocumenti.ExtendComboBox
        Try
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore += 1
            ' Logging and the error dialog fire only when the count reaches exactly 30, after
            ' which the retries stop and the count starts again.
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End If
            ' attendere is closed on every failed attempt, not only the last one.
            attendere.Close()

            If controlloerrore >= 30 Then
                controlloerrore = 0
                Exit Sub
            End If
            Call caricasottocarpette()
            Exit Sub
        End Try

        ' A successful open resets the shared counter, so a later failure starts a fresh run of up
        ' to 30 attempts.
        controlloerrore = 0
        Try
        Dim carpette_id As inseriscidocumenti.ExtendComboBox

        'carico combo documento
        carpette_id = Me.combo_carpette.SelectedItem
        ' The id comes from the Value of the selected ExtendComboBox and is concatenated straight
        ' into the SQL.
        stringaricerca = "Select * From carpette where id_categoria=" & carpette_id.Value

        rs.Open(stringaricerca, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

        ' A blank entry with value 0 always comes first, so the combo has a no-choice option even
        ' when the query returns no rows.
        combo_sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))

        While (rs.EOF = False)

            carpette = New inseriscidocumenti.ExtendComboBox(rs("id").Value, rs("nomecarpetta").Value)
            combo_sottocarpetta.Items.Add(carpette)

            rs.MoveNext()
        End While

        ' The keyset cursor lets RecordCount give the real row count, and only the rows count, not
        ' the blank entry. For example, zero rows leave just the blank item and a disabled combo,
        ' while two rows give three items and an enabled combo.
        If rs.RecordCount >= 1 Then

            combo_sottocarpetta.Enabled = True

        Else

            combo_sottocarpetta.Enabled = False

        End If
        Finally
            ' The Finally closes the recordset and connection only if they are open, so it also
            ' runs cleanly when the query or the selection read throws.
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            If conn.State = ObjectStateEnum.adStateOpen Then conn.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Second level of the cascade: it loads the dossiers of the subfolder chosen in
    ''' combo_sottocarpetta, using the same retry, blank-first and enable rules as
    ''' caricasottocarpette.
    ''' </summary>
    Public Sub caricafascicoli()

        Me.combo_fascicoli.Items.Clear()
        Dim conn As New Connection
        Dim rs As New Recordset
        Dim stringaricerca As String
        Dim carpette As inseriscidocumenti.ExtendComboBox
        Try
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End If
            attendere.Close()

            If controlloerrore >= 30 Then
                controlloerrore = 0
                Exit Sub
            End If
            Call caricafascicoli()
            Exit Sub
        End Try

        controlloerrore = 0
        Try
        Dim carpette_id As inseriscidocumenti.ExtendComboBox

        'carico combo documento
        carpette_id = Me.combo_sottocarpetta.SelectedItem
        ' cint converts the stored id_associato to an integer before comparing it. Descending id
        ' order puts the highest id at the top, under the blank entry.
        stringaricerca = "Select * From fascicolo where cint(id_associato)=" & carpette_id.Value & " ORDER BY id Desc"

        rs.Open(stringaricerca, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

        combo_fascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))

        While (rs.EOF = False)

            carpette = New inseriscidocumenti.ExtendComboBox(rs("id").Value, rs("nomefascicolo").Value)
            combo_fascicoli.Items.Add(carpette)

            rs.MoveNext()
        End While

        If rs.RecordCount >= 1 Then

            combo_fascicoli.Enabled = True

        Else

            combo_fascicoli.Enabled = False

        End If
        Finally
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            If conn.State = ObjectStateEnum.adStateOpen Then conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Third level: it loads the sub-dossiers of the dossier chosen in combo_fascicoli, following
    ''' the same pattern.
    ''' </summary>
    Public Sub caricasottofascicoli()

        combo_sottofascicoli.Items.Clear()
        Dim conn As New Connection
        Dim rs As New Recordset
        Dim stringaricerca As String
        Dim carpette As inseriscidocumenti.ExtendComboBox
        Try
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End If
            attendere.Close()

            If controlloerrore >= 30 Then
                controlloerrore = 0
                Exit Sub
            End If
            Call caricasottofascicoli()
            Exit Sub
        End Try

        controlloerrore = 0
        Try
        Dim carpette_id As inseriscidocumenti.ExtendComboBox

        'carico combo documento
        carpette_id = Me.combo_fascicoli.SelectedItem
        ' The sub-dossiers are matched on id_fascicolo and listed by descending id.
        stringaricerca = "Select * From sottofascicolo where id_fascicolo=" & carpette_id.Value & " ORDER BY id Desc"

        rs.Open(stringaricerca, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

        combo_sottofascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))

        While (rs.EOF = False)

            carpette = New inseriscidocumenti.ExtendComboBox(rs("id").Value, rs("nomesottofascicolo").Value)
            combo_sottofascicoli.Items.Add(carpette)

            rs.MoveNext()
        End While

        ' Unlike the other two combos, this one also shows its state by colour: light cyan when it
        ' has sub-dossiers and light yellow when it is empty.
        If rs.RecordCount >= 1 Then

            combo_sottofascicoli.Enabled = True
            combo_sottofascicoli.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.LightCyan

        Else

            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.LightYellow

        End If
        Finally
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            If conn.State = ObjectStateEnum.adStateOpen Then conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Turning the subfolder level off also switches off both levels below it.
    ''' </summary>
    Private Sub attiva_sottocarpetta_ValueChanged(sender As Object, e As EventArgs) Handles attiva_sottocarpetta.ValueChanged

        If attiva_sottocarpetta.Value = False Then
            attiva_fascicoli.Value = False
            attiva_sottofascicoli.Value = False
        End If
    End Sub
    ''' <summary>
    ''' Turning the sub-dossier level on forces the dossier and subfolder levels on. Setting
    ''' attiva_fascicoli to True also runs its own handler, which sets the subfolder level again.
    ''' </summary>
    Private Sub attiva_sottofascicoli_ValueChanged(sender As Object, e As EventArgs) Handles attiva_sottofascicoli.ValueChanged

        If attiva_sottofascicoli.Value = True Then
            attiva_fascicoli.Value = True
            attiva_sottofascicoli.Value = True
            attiva_sottocarpetta.Value = True
        End If
    End Sub
    ''' <summary>
    ''' The dossier level pulls the subfolder level on when enabled and the sub-dossier level off
    ''' when disabled, so a lower level is never on while a level above it is off.
    ''' </summary>
    Private Sub attiva_fascicoli_ValueChanged(sender As Object, e As EventArgs) Handles attiva_fascicoli.ValueChanged

        If attiva_fascicoli.Value = True Then
            attiva_sottocarpetta.Value = True
        ElseIf attiva_fascicoli.Value = False Then
            attiva_sottofascicoli.Value = False
        End If

    End Sub
    ''' <summary>
    ''' The entries are added in a fixed order, and SelectedIndex 0 makes "Nome / Memo" the default
    ''' search field each time the list is rebuilt.
    ''' </summary>
    Private Sub caricacercaper()
        Me.cercaper.Items.Clear()
        Me.cercaper.Items.Add("Nome / Memo")
        Me.cercaper.Items.Add("Numero Protocollo")
        Me.cercaper.Items.Add("Nota documento")
        Me.cercaper.Items.Add("Data inserimento")
        Me.cercaper.Items.Add("Data scadenza")
        Me.cercaper.SelectedIndex = 0
    End Sub

End Class
