Partial Class impostazioni
    Inherits System.Windows.Forms.Form

    Private WithEvents ReflectionImage3 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents ReflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents ReflectionImage2 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents ReflectionImage14 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents ReflectionImage12 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents ReflectionImage4 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents ReflectionImage13 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents ReflectionImage6 As DevComponents.DotNetBar.Controls.ReflectionImage
End Class
