Partial Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Private WithEvents Highlighter2 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents Highlighter4 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents Highlighter3 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents ribbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Private WithEvents RibbonBar2 As DevComponents.DotNetBar.RibbonBar
    Private WithEvents KryptonRibbonTab3 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents RibbonTabItemGroup2 As DevComponents.DotNetBar.RibbonTabItemGroup
    Private WithEvents barra As DevComponents.DotNetBar.RibbonControl
    Private WithEvents RibbonBar5 As DevComponents.DotNetBar.RibbonBar
    Public WithEvents salva As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_ins_file As DevComponents.DotNetBar.ButtonItem
End Class
