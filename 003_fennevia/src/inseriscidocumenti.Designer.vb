Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ricorda As System.Windows.Forms.CheckBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip

    Friend WithEvents EliminaDocumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileName As System.Windows.Forms.TextBox
    Friend WithEvents KryptonContextMenuItems2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents KryptonContextMenuColorColumns1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuColorColumns
    Friend WithEvents ModificaInserimentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryptonRibbonGroupButton1 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents KryptonRibbonGroupTriple1 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents KryptonRibbonGroup5 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents KryptonRibbonTab1 As ComponentFactory.Krypton.Ribbon.KryptonRibbonTab
    Friend WithEvents KryptonRibbonGroup4 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents KryptonRibbonGroupTriple4 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents p_scadenza As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lista_documenti_da_salvare As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents apri_doc As OpenFileDialog
    Friend WithEvents apri_xls As OpenFileDialog
    Friend WithEvents apri_ppt As OpenFileDialog
    Friend WithEvents ck_titolo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents apri_zip_rar As OpenFileDialog
    Friend WithEvents bt_aggiungi_documento As DevComponents.DotNetBar.ButtonX
    Friend WithEvents OpenFileALLEGATI As OpenFileDialog
    Friend WithEvents dlgapri As OpenFileDialog
    Friend WithEvents ck_inserisci_salvati_auto As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents tot_allegati As Label
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Allegati As OpenFileDialog
    Friend WithEvents mImageList As ImageList
    Friend WithEvents attivazione_timer As Timer
    Friend WithEvents file_conv_pdf As OpenFileDialog
    Friend WithEvents ProgressBar1fghfghfgh As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents lista_allegati As ListView
    Friend WithEvents bt_email As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem6 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents men_allegati As ContextMenuStrip
    Friend WithEvents AggiungiFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator28 As ToolStripSeparator
    Friend WithEvents Men_allegati_edit As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents BunifuToolTip1 As Bunifu.UI.WinForms.BunifuToolTip
    Friend WithEvents TextBox2 As TextBox
    Private dataora As Object
    Public nomedelfileacquisito As Object
    Public controllomodalitaavvio As Object
    Public controllocaricacategoria As Object
    Private flagchiusura As Object
    Public pagina As Object
    Friend WithEvents ck_qrcode As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents barra_scorrevole As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents Panel1 As Panel
    Public flagsottocarpette As String
    Public flagfascicoli As String
    Public flagsottofascicoli As String
    Friend WithEvents ck_reset_cat As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents bt_drag_and_drop_ As PictureBox
    Friend WithEvents RibbonBar3 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents bt_creacarpetta As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bt_creasottocarpette As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bt_creafascicoli As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bt_crea_sottofascicolo As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Panel_promemoria As Panel
    Friend WithEvents GunaPanel2 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents ck_documenti As Guna.UI.WinForms.GunaAdvenceButton
    Friend WithEvents Panel_principale As Panel
    Friend WithEvents ck_reset_promemoria As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ck_data_dafile As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ck_ultimamodifica As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ck_memorizza_impostazioni As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents txt_prosegui As Label
    Friend WithEvents men_documento As ContextMenuStrip
    Friend WithEvents CancellaDocumentoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LabelItem6 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents LabelItem8 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txt_data_ora As Label
    Friend WithEvents data_ora As Timer
    Friend WithEvents bt_delte_doc As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents LabelItem5 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents Panel_opzioni As Panel
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents bt_opzioni As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bt_chiudi As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ck_promemoria As Guna.UI.WinForms.GunaAdvenceButton
    Friend WithEvents combo_sottofascicoli As ComboBox
    Friend WithEvents combo_sottocarpetta As ComboBox
    Friend WithEvents combo_fascicoli As ComboBox
    Friend WithEvents combo_carpetta As ComboBox
    Friend WithEvents ck_uscita As RadioButton
    Friend WithEvents ck_entrata As RadioButton
    Friend WithEvents ComboBoxItem1 As ComboBox
    Friend WithEvents giorni_prima_da_ricordare As ComboBox
    Friend WithEvents data_promemoria As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents txt_data As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents ck_ricorda_rilievo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ck_rilievo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents ColumnHeader7 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader10 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents ColumnHeader12 As ColumnHeader
    Friend WithEvents ColumnHeader13 As ColumnHeader
    Friend WithEvents ColumnHeader14 As ColumnHeader
    Friend WithEvents ColumnHeader15 As ColumnHeader
    Friend WithEvents ColumnHeader16 As ColumnHeader
    Friend WithEvents ColumnHeader17 As ColumnHeader
    Friend WithEvents ColumnHeader18 As ColumnHeader
    Friend WithEvents ColumnHeader19 As ColumnHeader
    Friend WithEvents ColumnHeader20 As ColumnHeader
    Friend WithEvents ColumnHeader21 As ColumnHeader
    Friend WithEvents ColumnHeader22 As ColumnHeader
    Friend WithEvents ColumnHeader23 As ColumnHeader
    Friend WithEvents ColumnHeader24 As ColumnHeader
    Friend WithEvents ColumnHeader25 As ColumnHeader
    Friend WithEvents ColumnHeader26 As ColumnHeader
    Friend WithEvents ck_timbro_protocollo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents ColumnHeader27 As ColumnHeader
End Class
