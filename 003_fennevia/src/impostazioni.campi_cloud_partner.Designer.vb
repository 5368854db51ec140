Partial Class impostazioni
    Inherits System.Windows.Forms.Form

    Private WithEvents Panel10 As Panel
    Private WithEvents Button1 As Button
    Private WithEvents Panel13 As Panel
    Private WithEvents Panel16 As Panel
    Private WithEvents Button2 As Button
    Private WithEvents Panel15 As Panel
    Private WithEvents KryptonButton2 As Button
    Private WithEvents Panel14 As Panel
    Private WithEvents KryptonButton1 As Button
    Private WithEvents Label39 As Label
    Private WithEvents Label53 As Label
    Private WithEvents Panel17 As Panel
    Private WithEvents Label54 As Label
    Public WithEvents txt_intestazione_partner As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents txt_email_partner As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents txt_num_cel_partner As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents txt_prov_partner As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents txt_pcap_partner As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents txt_citta_partner As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents txt_via_partner As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents txt_num_tel_partner As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents txt_piva_partner As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents txt_email_partnerassistenza As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents txt_partner_pivacliente As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents txt_partner_sitoweb As Bunifu.UI.WinForms.BunifuTextBox
End Class
