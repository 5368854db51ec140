Partial Class cercadoc
    Inherits System.Windows.Forms.Form

    Private WithEvents highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents Highlighter4 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents Highlighter3 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents Highlighter2 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents ReflectionImage2 As DevComponents.DotNetBar.Controls.ReflectionImage
    Public WithEvents mImageList As System.Windows.Forms.ImageList
    Private WithEvents Panel7 As System.Windows.Forms.Panel
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents Label7 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label35 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
End Class
