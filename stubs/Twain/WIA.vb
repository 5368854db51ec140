' Sostituto dell'oggetto COM WIA.DeviceManager (Windows Image Acquisition): un dispositivo, lo
' scanner dei sostituti (Scanner.vb). Le raccolte partono da 1 come in WIA.
Imports System.Runtime.InteropServices

Namespace WIA

    <ProgId("WIA.DeviceManager")>
    Public Class DeviceManager
        Public ReadOnly Property DeviceInfos As New DeviceInfos()
    End Class

    Public Class DeviceInfos
        Public ReadOnly Property Count As Integer = 1

        Default Public ReadOnly Property Item(ByVal Index As Object) As DeviceInfo
            Get
                ' Unlike WIA, which also takes a DeviceID string here, this stub accepts only the
                ' number 1.
                If CInt(Index) <> 1 Then Throw New COMException("Indice non valido.")
                Return New DeviceInfo()
            End Get
        End Property
    End Class

    Public Class DeviceInfo
        Public ReadOnly Property DeviceID As String = Scanner.Id
        Public ReadOnly Property Properties As New Properties()
    End Class

    Public Class Properties
        Default Public ReadOnly Property Item(ByVal Index As Object) As [Property]
            Get
                If Not String.Equals(CStr(Index), "Name", StringComparison.OrdinalIgnoreCase) Then Throw New COMException("Proprietà non trovata.")
                Return New [Property]() With {.Name = "Name", .Value = Scanner.Nome}
            End Get
        End Property
    End Class

    Public Class [Property]
        Public Property Name As String
        Public Property Value As Object
    End Class

End Namespace
