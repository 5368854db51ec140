Imports System.Data.OleDb
Imports DevComponents.DotNetBar.Rendering
Imports DevComponents.DotNetBar
Partial Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    Private WithEvents bt_gestione_utenti As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mImageList As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bt_web As DevComponents.DotNetBar.ButtonItem
    Private WithEvents elementStyle8 As DevComponents.DotNetBar.ElementStyle
    Private WithEvents ItemContainer14 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents ButtonItem56 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents LabelItem21 As DevComponents.DotNetBar.LabelItem
    Public WithEvents visuale_list As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents LabelItem32 As DevComponents.DotNetBar.LabelItem
    Private WithEvents LabelItem20 As DevComponents.DotNetBar.LabelItem
    Private WithEvents LabelItem26 As DevComponents.DotNetBar.LabelItem
    Private WithEvents LabelItem27 As DevComponents.DotNetBar.LabelItem
    Public WithEvents combo_visu_categorie_carpette As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents LabelItem19 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem22 As DevComponents.DotNetBar.LabelItem
    Private WithEvents LabelItem28 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents bt_gruppi As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bt_drop_cloud As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bt_onedrive_cloud As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bt_googledrive_cloud As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bt_personalizzato_cloud As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bt_criptafile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents men_listview As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CreaDocumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuovoDocumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NuovoPromemoriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NuovaMemoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NuovaEmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
End Class
