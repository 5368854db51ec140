Imports DevComponents.DotNetBar
Partial Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    Private WithEvents CheckBoxItem9 As CheckBoxItem
    Private WithEvents CheckBoxItem10 As CheckBoxItem
    Private WithEvents CheckBoxItem11 As CheckBoxItem
    Private WithEvents CheckBoxItem12 As CheckBoxItem
    Private WithEvents ButtonItem97 As ButtonItem
    Private WithEvents ButtonItem98 As ButtonItem
    Private WithEvents ButtonItem99 As ButtonItem
    Friend WithEvents Timer_Aggiornamenti As System.Windows.Forms.Timer
    Private WithEvents ComboItem19 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem20 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem21 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem22 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem23 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem24 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem25 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem26 As DevComponents.Editors.ComboItem
    Private WithEvents ComboItem27 As DevComponents.Editors.ComboItem
    Private WithEvents RibbonTabItemGroup2 As RibbonTabItemGroup
    Friend WithEvents men_sotto_carpette As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AggiungiUnDocumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RinominaCarpettaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaCarpettaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents men_documenti As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DividiUnDocumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InviaFilePerEmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsportaDocumentoToolStripMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CondividiConToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents condividisuDropBoxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OneDriveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoogleDriveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents men_promemoria As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EliminaEventoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents men_carpette As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AggiungiUnDocumentoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificaCategoriaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CondividiCarpettaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DropBoxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OneDriveToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents GoogleDriveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EliminaCategoriaToolStripMenuItem As ToolStripMenuItem
    Private WithEvents highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents MicroChartItem1 As MicroChartItem
    Private WithEvents MicroChartItem2 As MicroChartItem
    Private WithEvents totaledocumenti As LabelItem
    Private WithEvents LabelItem3 As LabelItem
    Private WithEvents txtDimensioniTotali As LabelItem
    Private WithEvents RibbonTabItem2 As RibbonTabItem
    Private WithEvents LabelItem2 As LabelItem
    Private WithEvents GalleryContainer2 As GalleryContainer
    Private WithEvents LabelItem9 As LabelItem
End Class
