' Holds integer counters, text fields and a string flag with starting values, and builds its
' components when constructed.
Partial Public Class cercadoc
    Public protezione As Object
    Public flagricercalanciatadalformprincipale As String = "0"

    Private documentitotalisuldb As Integer = 0
    Private contatoredoc As Integer = 0
    Public controlloerrore As Integer = 0
    Private nometabella As String = ""
    Private categoriadovecarcare As String = ""
    Private stopciclo As Integer = 0

    ''' <summary>
    ''' Field initializers run before this body, so the counters are already zero when
    ''' InitializeComponent executes.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
