Partial Class impostazioni
    Inherits System.Windows.Forms.Form

    Private WithEvents Panel2 As Panel
    Private WithEvents Label18 As Label
    Public WithEvents conferma As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Label17 As Label
    Private WithEvents Label14 As Label
    Public WithEvents nuova As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents vecchia As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents txt_email As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Label23 As Label
    Private WithEvents Label31 As Label
    Private WithEvents Label25 As Label
    Private WithEvents Label24 As Label
    Private WithEvents Label32 As Label
    Private WithEvents Label35 As Label
    Private WithEvents Label19 As Label
    Private WithEvents Panel3 As Panel
    Private WithEvents Panel4 As Panel
    Private WithEvents Label4 As Label
    Private WithEvents Panel6 As Panel
    Private WithEvents Label9 As Label
    Private WithEvents Panel8 As Panel
    Private WithEvents Panel5 As Panel
    Private WithEvents Panel1 As Panel
    Private WithEvents SidePanel_button As Panel
    Private WithEvents ButtonX1 As Button
    Private WithEvents Label8 As Label
    Private WithEvents Panel11 As Panel
    Private WithEvents Panel7 As Panel
    Private WithEvents Label3 As Label
    Private WithEvents Panel12 As Panel
    Private WithEvents txt_compattazione As Label
    Public WithEvents txt_passw As TextBox
    Public WithEvents txt_userid As TextBox
    Public WithEvents txt_nomedb As TextBox
    Public WithEvents txt_nomeistanza As TextBox
    Private WithEvents Label37 As Label
    Private WithEvents Label38 As Label
End Class
