Partial Class impostazioni
    Inherits System.Windows.Forms.Form

    Private WithEvents highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents Highlighter2 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents Highlighter3 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents ReflectionImage5 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents ReflectionImage9 As DevComponents.DotNetBar.Controls.ReflectionImage
End Class
