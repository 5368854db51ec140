Partial Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    Private WithEvents RibbonPanel3 As DevComponents.DotNetBar.RibbonPanel
    Private WithEvents RibbonPanel2 As DevComponents.DotNetBar.RibbonPanel
    Private WithEvents bt_backdoc As DevComponents.DotNetBar.ButtonItem
    Private WithEvents RibbonTabItem4 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents RibbonTabItem3 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents ButtonItem68 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_impost As DevComponents.DotNetBar.ButtonItem
    Private WithEvents b_attiva As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_about As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_bk_ftp As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem11 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem12 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_attiva1 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents LabelItem10 As DevComponents.DotNetBar.LabelItem
    Private WithEvents bt_ripristino_cancella_back As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ProtezioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AggiungiPasswordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificaPasswordToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaPasswordToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ribbonControl1 As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents RibbonBar14 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents bt_statistiche As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_add_email As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_add_memo As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_aggiungi_documenti As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_aggiungi_carpette As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_aggiungi_sottocarpette As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_aggiungi_fascicolo As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_aggiungi_sottofascicolo As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ItemContainer13 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents bt_stampante As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem5 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents LabelItem5 As DevComponents.DotNetBar.LabelItem
    Private WithEvents LabelItem8 As DevComponents.DotNetBar.LabelItem
    Private WithEvents barra_attivazione As DevComponents.DotNetBar.RibbonBar
    Private WithEvents bt_attivazione As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ItemContainer6 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents bt_esporta_importa As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_Del_all_back As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelItem33 As DevComponents.DotNetBar.LabelItem
End Class
