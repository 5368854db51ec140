' Settings form that paints its panels, buttons and combo boxes from the shared base colour held
' in loading, and fills the partner fields from the database. colorepannelliform applies the base
' colour and a lighter shade, then calls colorecombo for the combo boxes, so both rely on
' loading.coloreuno, coloredue and coloretre being set first. loadpartner reads a single partner
' record through ADODB, decrypts each text column with loading.Decrypt and copies it into a text
' box. Closing the form hides and disposes it in the FormClosed handler.
Imports System.Data.SqlClient
Imports ADODB
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Imports ComponentFactory.Krypton.Toolkit
Partial Public Class impostazioni
    Inherits System.Windows.Forms.Form

    Private WithEvents Label67 As Label
    Private WithEvents Panel18 As Panel
    Private WithEvents Label69 As Label

    ''' <summary>
    ''' Close raises FormClosed, so the cleanup in chiudi_FormClosed runs after this.
    ''' </summary>
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Any exception from hiding, disposing or the second Close is caught and discarded, so
        ' closing never fails outward from this handler.
        Try
            Me.Hide()
            MyBase.Dispose()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Each colour is either the base RGB from loading or that value plus 35 per channel, and
    ''' Color.FromArgb throws ArgumentException for a channel above 255, so every base channel must
    ''' be at most 220; for example, base (30, 60, 90) gives the lighter shade (65, 95, 125).
    ''' </summary>
    Private Sub colorepannelliform()
        sopra.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        pannello_1.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        pannello_2.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        Panel2.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ButtonX2.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Panel3.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_email.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_salva_cloud.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_salva_cloud.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Panel13.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        colorecombo()
    End Sub

    Private Sub colorecombo()
        ' Indicators use a +65 shade, so here each base channel must be at most 190; base (30, 60,
        ' 90) gives (95, 125, 155), while highlights reuse the +35 shade from colorepannelliform.
        selezionacolore.IndicatorColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        selezionacolore.ItemHighLightColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        selezionacolore.ItemHighLightForeColor = Color.White
        combo_dim_file.IndicatorColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        combo_dim_file.ItemHighLightColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        combo_dim_file.ItemHighLightForeColor = Color.White
        combo_dim_scanner.IndicatorColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        combo_dim_scanner.ItemHighLightColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        combo_dim_scanner.ItemHighLightForeColor = Color.White
        ck_compattazione.IndicatorColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        ck_compattazione.ItemHighLightColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ck_compattazione.ItemHighLightForeColor = Color.White
        combo_recenti.IndicatorColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        combo_recenti.ItemHighLightColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        combo_recenti.ItemHighLightForeColor = Color.White
        combo_dim_file.IndicatorColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        combo_dim_file.ItemHighLightColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        combo_dim_file.ItemHighLightForeColor = Color.White
    End Sub
    Public Sub loadpartner()

        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        ' The connection opens before the Try, so a failed Open leaves nothing for the Finally to
        ' close.
        cn.Open()
        Try
        ' Reads the partner row with id 1 through a keyset cursor with optimistic locking; each
        ' text column passes through loading.Decrypt before it reaches its box.
        rs.Open("partner where id=1", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        txt_intestazione_partner.Text = loading.Decrypt(rs.Fields("intestazione").Value.ToString)
        txt_email_partner.Text = loading.Decrypt(rs.Fields("emailpartner").Value.ToString)
        txt_email_partnerassistenza.Text = loading.Decrypt(rs.Fields("emailassistenza").Value.ToString)
        txt_num_tel_partner.Text = loading.Decrypt(rs.Fields("numtel").Value.ToString)
        txt_num_cel_partner.Text = loading.Decrypt(rs.Fields("numcel").Value.ToString)
        txt_piva_partner.Text = loading.Decrypt(rs.Fields("piva").Value.ToString)
        txt_pcap_partner.Text = loading.Decrypt(rs.Fields("cap").Value.ToString)
        txt_via_partner.Text = loading.Decrypt(rs.Fields("via").Value.ToString)
        txt_citta_partner.Text = loading.Decrypt(rs.Fields("citta").Value.ToString)
        txt_prov_partner.Text = loading.Decrypt(rs.Fields("prov").Value.ToString)
        txt_partner_pivacliente.Text = loading.Decrypt(rs.Fields("pivacliente").Value.ToString)
        txt_partner_sitoweb.Text = loading.Decrypt(rs.Fields("sitoweb").Value.ToString)
        ' attiva is converted implicitly to Boolean, so a value that cannot convert raises an
        ' exception, and the Finally still runs the cleanup.
        ck_partner.Checked = rs.Fields("attiva").Value


        Finally
        ' The recordset is closed only when it is open, since a failed rs.Open leaves it closed;
        ' the connection is closed in every case once the Try has been entered.
        If rs.State = ADODB.ObjectStateEnum.adStateOpen Then rs.Close()
        cn.Close()
        End Try
    End Sub


End Class
