Partial Class visualizza_sottocarpette
    Inherits System.Windows.Forms.Form

    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents KryptonRibbonTab3 As ComponentFactory.Krypton.Ribbon.KryptonRibbonTab
    Friend WithEvents KryptonRibbonGroup3 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup
    Friend WithEvents KryptonRibbonGroupTriple3 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents KryptonRibbonGroupTriple1 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple
    Friend WithEvents ToolStripButton2 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents ToolStripButton3 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents ToolStripButton4 As ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton
    Friend WithEvents CondividiConToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents condividiconDropBoxToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OneDriveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InviaFilePerEmailToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EsportazioneFilesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents menu_documento As ContextMenuStrip
    Friend WithEvents VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CloudPersonalizzatoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GoogleDriveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ProtezionePdfToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents sproteggi_doc As ToolStripMenuItem
    Friend WithEvents DividiUnDocumentoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents aggiungi As DevComponents.DotNetBar.ButtonX
    Public WithEvents ListView1 As ListView
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents menu_fascicolo As ContextMenuStrip
    Friend WithEvents AggiungiUnDocumentoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpostaInUnaltraCarpettaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RinominaCarpettaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EliminaCarpettaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripMenuItem
    Friend WithEvents men_memo As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents StampaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As ToolStripMenuItem
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents barrasopra1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonPanel4 As ComponentFactory.Krypton.Toolkit.KryptonPanel
End Class
