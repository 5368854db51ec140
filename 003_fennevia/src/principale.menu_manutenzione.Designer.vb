Imports DevComponents.Editors
Imports System.Data.OleDb
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Word = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports Bunifu.UI.WinForms
Imports ADODB
Imports WMPLib
Imports System.Web
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Interop.Excel
Imports System.Web.UI.WebControls
Imports System.Web.UI
Imports DevComponents.DotNetBar


Partial Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    Friend WithEvents StampaListaDocumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ManutenzioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VisualizzaLogToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerificaECancellaTemporaneiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerificaSeTuttiIDocumentiSianoPresentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerificaIntegritàDelDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PluginFondamentaliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdobeReaderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator39 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConvertitorePDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EffettuaBackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator40 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RipristinaBackupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextBoxItem1 As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents label_txt_user As System.Windows.Forms.TextBox
    Friend WithEvents user_logo As Bunifu.UI.WinForms.BunifuPictureBox
    Private WithEvents bt_logout As System.Windows.Forms.PictureBox
    Private WithEvents bt_user_edit As System.Windows.Forms.PictureBox
    Private WithEvents bt_add_user As System.Windows.Forms.PictureBox
    Friend WithEvents LabelItem34 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ora_attuale As System.Windows.Forms.TextBox
    Private WithEvents bt_ricerca_avanzata As System.Windows.Forms.PictureBox
    Friend WithEvents BunifuToolTip1 As Bunifu.UI.WinForms.BunifuToolTip
    Private WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BunifuShadowPanel2 As Bunifu.UI.WinForm.BunifuShadowPanel.BunifuShadowPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents BunifuShadowPanel1 As Bunifu.UI.WinForm.BunifuShadowPanel.BunifuShadowPanel
    Private WithEvents bt_aiutaci_a_crescere As System.Windows.Forms.Button
    Private WithEvents bt_sito_web As System.Windows.Forms.Button
    Private WithEvents bt_contatta_programmatore As System.Windows.Forms.Button
    Friend WithEvents ordina_data_da As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents reflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents ordinamento1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents ReflectionImage2 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents KryptonPanel10 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel7 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ordinamento As ComponentFactory.Krypton.Toolkit.KryptonComboBox
End Class
