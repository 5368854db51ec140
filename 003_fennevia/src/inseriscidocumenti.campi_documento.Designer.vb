Partial Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Private WithEvents bt_documento As PictureBox
    Private WithEvents bt_delete As PictureBox
    Private WithEvents bt_add As PictureBox
    Private WithEvents Label1 As Label
    Public WithEvents titolo_documento As Bunifu.UI.WinForms.BunifuTextBox
    Public WithEvents note_del_documento As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents txt_scritta As Label
    Private WithEvents Label5 As Label
    Private WithEvents Label3 As Label
    Private WithEvents Label10 As Label
    Public WithEvents testo_promemoria As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Private WithEvents LabelItem2 As DevComponents.DotNetBar.LabelItem
    Private WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
    Private WithEvents LabelItem4 As DevComponents.DotNetBar.LabelItem
    Private WithEvents Label8 As Label
    Private WithEvents Label7 As Label
    Private WithEvents Label2 As Label
    Private WithEvents scansioneveloce As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ins_piu_doc As DevComponents.DotNetBar.ButtonItem
End Class
