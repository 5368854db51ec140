' Sostituto di System.Management (WMI), che sotto Mono lancia NotImplementedException. Risponde
' alle interrogazioni che il programma fa (Win32_BaseBoard, Win32_bios, Win32_Processor,
' Win32_Process) con i valori di questa macchina letti da Linux (/sys/class/dmi/id, /proc,
' /etc/machine-id).
Imports System.Collections
Imports System.Collections.Generic
Imports System.Dynamic
Imports System.IO
Imports System.Text.RegularExpressions

Namespace System.Management

    Public Class ObjectQuery
        Public Property QueryString As String

        Public Sub New(ByVal query As String)
            QueryString = query
        End Sub
    End Class

    Public Class SelectQuery
        Inherits ObjectQuery

        ''' <summary>Accetta il nome di una classe (Win32_bios) o una frase "select ... from ...".</summary>
        Public Sub New(ByVal queryOrClassName As String)
            MyBase.New(If(queryOrClassName.Trim().StartsWith("select", StringComparison.OrdinalIgnoreCase), queryOrClassName, "select * from " & queryOrClassName))
        End Sub
    End Class

    Public Class ManagementObjectSearcher
        Implements IDisposable

        Private ReadOnly _query As String

        Public Sub New(ByVal query As ObjectQuery)
            _query = query.QueryString
        End Sub

        Public Sub New(ByVal queryString As String)
            Me.New(New SelectQuery(queryString))
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            ' Only the class after "from" and at most one trailing "where Prop = value" equality
            ' are honoured, compared as text ignoring case. The select list is ignored, so every
            ' instance keeps all its properties. A where clause of any other form leaves the
            ' optional group unmatched and returns every instance, unlike WMI, which evaluates the
            ' full WQL.
            Dim m As Match = Regex.Match(_query, "from\s+(\w+)(?:\s+where\s+(\w+)\s*=\s*'?([^']*?)'?\s*$)?", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New ArgumentException("Query non valida: " & _query)
            Dim risultato As New List(Of ManagementBaseObject)
            For Each istanza As ManagementObject In Wmi.Istanze(m.Groups(1).Value)
                If Not m.Groups(2).Success OrElse String.Equals(Convert.ToString(istanza(m.Groups(2).Value)), m.Groups(3).Value.Trim(), StringComparison.OrdinalIgnoreCase) Then risultato.Add(istanza)
            Next
            Return New ManagementObjectCollection(risultato)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable, IDisposable

        Private ReadOnly _oggetti As List(Of ManagementBaseObject)

        Friend Sub New(ByVal oggetti As List(Of ManagementBaseObject))
            _oggetti = oggetti
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _oggetti.Count
            End Get
        End Property

        Public Function GetEnumerator() As ManagementObjectEnumerator
            Return New ManagementObjectEnumerator(_oggetti)
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return GetEnumerator()
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Class ManagementObjectEnumerator
            Implements IEnumerator

            Private ReadOnly _oggetti As List(Of ManagementBaseObject)
            Private _posizione As Integer = -1

            Friend Sub New(ByVal oggetti As List(Of ManagementBaseObject))
                _oggetti = oggetti
            End Sub

            Public ReadOnly Property Current As ManagementBaseObject
                Get
                    Return _oggetti(_posizione)
                End Get
            End Property

            Private ReadOnly Property Current1 As Object Implements IEnumerator.Current
                Get
                    Return Current
                End Get
            End Property

            Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
                _posizione += 1
                Return _posizione < _oggetti.Count
            End Function

            Public Sub Reset() Implements IEnumerator.Reset
                _posizione = -1
            End Sub
        End Class
    End Class

    ''' <summary>
    ''' Un'istanza WMI. Le proprietà si leggono con obj("Nome"), obj.Properties("Nome").Value o, in
    ''' chiamata tardiva, obj.Nome (come gli oggetti di WinMgmts).
    ''' </summary>
    Public Class ManagementBaseObject
        Inherits DynamicObject

        Friend ReadOnly Valori As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Friend Classe As String = ""

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If Not Valori.ContainsKey(propertyName) Then Throw New ManagementException("Not found")
                Return Valori(propertyName)
            End Get
        End Property

        Public ReadOnly Property Properties As PropertyDataCollection
            Get
                Return New PropertyDataCollection(Me)
            End Get
        End Property

        Public Overrides Function TryGetMember(ByVal binder As GetMemberBinder, ByRef result As Object) As Boolean
            If Not Valori.ContainsKey(binder.Name) Then Return False
            result = Valori(binder.Name)
            Return True
        End Function
    End Class

    Public Class ManagementObject
        Inherits ManagementBaseObject

        Public Sub New()
        End Sub

        ''' <summary>Solo GetOwner di Win32_Process: args(0) = utente, args(1) = dominio; 0 = riuscito.</summary>
        Public Function InvokeMethod(ByVal methodName As String, ByVal args() As Object) As Object
            ' Unlike WMI, args(1) receives the machine name as the domain. Not finding an owner
            ' returns 2, the GetOwner code for access denied. Any other class or method throws
            ' instead of being invoked.
            If String.Equals(Classe, "Win32_Process", StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(methodName, "GetOwner", StringComparison.OrdinalIgnoreCase) Then
                Dim utente As String = Wmi.Proprietario(CInt(Valori("ProcessId")))
                If utente Is Nothing Then Return CUInt(2)
                If args IsNot Nothing AndAlso args.Length > 0 Then args(0) = utente
                If args IsNot Nothing AndAlso args.Length > 1 Then args(1) = Environment.MachineName
                Return CUInt(0)
            End If
            Throw New ManagementException("Metodo non disponibile: " & methodName)
        End Function
    End Class

    Public Class ManagementClass
        Inherits ManagementObject

        Public Sub New(ByVal path As String)
            Classe = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Return New ManagementObjectSearcher(New SelectQuery(Classe)).Get()
        End Function
    End Class

    Public Class PropertyDataCollection
        Private ReadOnly _oggetto As ManagementBaseObject

        Friend Sub New(ByVal oggetto As ManagementBaseObject)
            _oggetto = oggetto
        End Sub

        Default Public ReadOnly Property Item(ByVal propertyName As String) As PropertyData
            Get
                Return New PropertyData(propertyName, _oggetto(propertyName))
            End Get
        End Property
    End Class

    Public Class PropertyData
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As Object

        Friend Sub New(ByVal nome As String, ByVal valore As Object)
            Name = nome
            Value = valore
        End Sub
    End Class

    Public Class ManagementException
        Inherits Exception

        Public Sub New(ByVal messaggio As String)
            MyBase.New(messaggio)
        End Sub
    End Class

    ''' <summary>I dati delle classi WMI, letti da questa macchina.</summary>
    Friend Module Wmi

        Public Function Istanze(ByVal classe As String) As List(Of ManagementObject)
            Dim lista As New List(Of ManagementObject)
            ' Each instance carries only the properties set here: two for Win32_BaseBoard and
            ' Win32_Process, one for the other classes. Reading any other name throws "Not found",
            ' where WMI returns that property's value, often null.
            Select Case classe.ToLowerInvariant()
                Case "win32_baseboard"
                    lista.Add(Istanza("Win32_BaseBoard", "SerialNumber", PrimoLeggibile("/sys/class/dmi/id/board_serial", "/sys/class/dmi/id/product_uuid", "/etc/machine-id"),
                                      "Product", PrimoLeggibile("/sys/class/dmi/id/board_name", "/sys/class/dmi/id/product_name", "/proc/device-tree/model")))
                Case "win32_bios"
                    lista.Add(Istanza("Win32_BIOS", "Version", PrimoLeggibile("/sys/class/dmi/id/bios_version")))
                Case "win32_processor"
                    lista.Add(Istanza("Win32_Processor", "ProcessorId", IdProcessore()))
                Case "win32_process"
                    For Each cartella As String In Directory.GetDirectories("/proc")
                        Dim pid As Integer
                        ' ProcessId is boxed as Integer, while WMI gives a UInt32. CUInt on it
                        ' works, but DirectCast to UInteger fails.
                        If Integer.TryParse(Path.GetFileName(cartella), pid) Then lista.Add(Istanza("Win32_Process", "ProcessId", pid, "Handle", pid.ToString()))
                    Next
                Case Else
                    Throw New ManagementException("Classe non disponibile: " & classe)
            End Select
            Return lista
        End Function

        Private Function Istanza(ByVal classe As String, ByVal ParamArray coppie() As Object) As ManagementObject
            Dim o As New ManagementObject With {.Classe = classe}
            For i As Integer = 0 To coppie.Length - 2 Step 2
                o.Valori(CStr(coppie(i))) = coppie(i + 1)
            Next
            Return o
        End Function

        ''' <summary>Il contenuto del primo file leggibile e non vuoto, altrimenti "".</summary>
        Private Function PrimoLeggibile(ByVal ParamArray nomi() As String) As String
            For Each f As String In nomi
                Try
                    Dim testo As String = File.ReadAllText(f).Trim(ChrW(0), " "c, ChrW(10), ChrW(13), ChrW(9))
                    If testo <> "" Then Return testo
                Catch ex As Exception
                End Try
            Next
            Return ""
        End Function

        ''' <summary>
        ''' Come Win32_Processor.ProcessorId: su x86 i registri EDX:EAX di CPUID 1 ricostruiti da
        ''' /proc/cpuinfo (flag e famiglia/modello/stepping); su ARM il registro MIDR.
        ''' </summary>
        Private Function IdProcessore() As String
            Dim campi As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Try
                For Each riga As String In File.ReadAllLines("/proc/cpuinfo")
                    Dim dp As Integer = riga.IndexOf(":"c)
                    If dp < 0 Then
                        If campi.Count > 0 Then Exit For
                        Continue For
                    End If
                    Dim nome As String = riga.Substring(0, dp).Trim()
                    If Not campi.ContainsKey(nome) Then campi(nome) = riga.Substring(dp + 1).Trim()
                Next
            Catch ex As Exception
            End Try
            If campi.ContainsKey("flags") AndAlso campi.ContainsKey("cpu family") Then
                Dim bitEdx() As String = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", "", "sep", "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", "", "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"}
                Dim flag As New HashSet(Of String)(campi("flags").Split(" "c))
                Dim edx As UInteger = 0
                For b As Integer = 0 To 31
                    If bitEdx(b) <> "" AndAlso flag.Contains(bitEdx(b)) Then edx = edx Or (1UI << b)
                Next
                Dim famiglia As Integer = CInt(campi("cpu family"))
                Dim modello As Integer = If(campi.ContainsKey("model"), CInt(campi("model")), 0)
                Dim stepping As Integer = 0
                If campi.ContainsKey("stepping") Then Integer.TryParse(campi("stepping"), stepping)
                Dim baseFam As Integer = Math.Min(famiglia, 15)
                ' EDX holds only bits whose flag the kernel lists, and the processor type bits 12
                ' to 13 of EAX stay zero. The result can therefore differ from the CPUID value
                ' Windows reports.
                Dim eax As UInteger = CUInt(stepping And &HF) Or CUInt((modello And &HF) << 4) Or CUInt(baseFam << 8) Or CUInt((famiglia - baseFam) << 20)
                If baseFam = 6 OrElse baseFam = 15 Then eax = eax Or CUInt((modello >> 4) << 16)
                Return edx.ToString("X8") & eax.ToString("X8")
            End If
            If campi.ContainsKey("CPU implementer") AndAlso campi.ContainsKey("CPU part") Then
                Dim midr As Long = (Esadecimale(campi("CPU implementer")) << 24) Or (Esadecimale(If(campi.ContainsKey("CPU variant"), campi("CPU variant"), "0")) << 20) Or (&HFL << 16) Or (Esadecimale(campi("CPU part")) << 4) Or Esadecimale(If(campi.ContainsKey("CPU revision"), campi("CPU revision"), "0"))
                Return midr.ToString("X16")
            End If
            Return PrimoLeggibile("/etc/machine-id").ToUpperInvariant()
        End Function

        Private Function Esadecimale(ByVal testo As String) As Long
            testo = testo.Trim()
            If testo.StartsWith("0x", StringComparison.OrdinalIgnoreCase) Then Return Convert.ToInt64(testo.Substring(2), 16)
            Return CLng(testo)
        End Function

        ''' <summary>Il nome dell'utente proprietario del processo (Uid di /proc/pid/status), o Nothing.</summary>
        Public Function Proprietario(ByVal pid As Integer) As String
            Try
                Dim uid As String = Nothing
                For Each riga As String In File.ReadAllLines("/proc/" & pid & "/status")
                    If riga.StartsWith("Uid:") Then uid = riga.Substring(4).Trim().Split(ChrW(9), " "c)(0)
                Next
                If uid Is Nothing Then Return Nothing
                For Each riga As String In File.ReadAllLines("/etc/passwd")
                    Dim parti() As String = riga.Split(":"c)
                    If parti.Length > 2 AndAlso parti(2) = uid Then Return parti(0)
                Next
                Return uid
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

    End Module

End Namespace
