' Stand-in for the WMI moniker "winmgmts:". Mono's GetObject binds no moniker, so this module, in
' the program's namespace, answers autoEPG's GetObject("winmgmts:") call as written. Its
' Win32_Processor instances carry the processor signature read from this machine.
Imports System.IO

Namespace autoEPG
    Public Module WmiMoniker
        Public Function GetObject(pathName As String) As Object
            If Not pathName.StartsWith("winmgmts:", StringComparison.OrdinalIgnoreCase) Then
                Return Interaction.GetObject(pathName)
            End If
            Return New WmiService()
        End Function
    End Module

    Public Class WmiService
        Public Function InstancesOf(className As String) As Object()
            If className = "Win32_Processor" Then Return Processors()
            ' A class other than Win32_Processor gives an empty set in this stub, whereas real WMI
            ' raises an invalid-class error.
            Return New Object() {}
        End Function

        ''' <summary>One processor per physical package listed in /proc/cpuinfo.</summary>
        Private Shared Function Processors() As Object()
            Dim found As New List(Of Win32Processor)
            Dim fields As New Dictionary(Of String, String)
            Dim lines As String() = If(File.Exists("/proc/cpuinfo"), File.ReadAllLines("/proc/cpuinfo"), New String() {})
            For Each line As String In lines.Concat({""})
                Dim colon As Integer = line.IndexOf(":"c)
                If colon > 0 Then
                    fields(line.Substring(0, colon).Trim()) = line.Substring(colon + 1).Trim()
                ElseIf fields.Count > 0 Then
                    Dim package As String = If(fields.ContainsKey("physical id"), fields("physical id"), CStr(found.Count))
                    If Not found.Any(Function(p) p.Package = package) Then found.Add(New Win32Processor(package, fields))
                    fields = New Dictionary(Of String, String)
                End If
            Next
            Return found.ToArray()
        End Function
    End Class

    Public Class Win32Processor
        Friend ReadOnly Package As String
        Public ReadOnly Property ProcessorId As String

        ''' <summary>The CPUID signature (family, model, stepping) as sixteen hex digits.</summary>
        Friend Sub New(package As String, fields As Dictionary(Of String, String))
            Me.Package = package
            Dim family As Integer = Field(fields, "cpu family"), model As Integer = Field(fields, "model"), stepping As Integer = Field(fields, "stepping")
            ' Only the CPUID signature is set, so the upper eight hex digits stay zero, unlike
            ' real WMI, which puts the CPUID feature flags there.
            Dim signature As Integer = (Math.Max(0, family - 15) << 20) Or ((model >> 4) << 16) Or (Math.Min(family, 15) << 8) Or ((model And 15) << 4) Or (stepping And 15)
            ProcessorId = signature.ToString("X16")
        End Sub

        Private Shared Function Field(fields As Dictionary(Of String, String), name As String) As Integer
            Dim value As Integer
            If fields.ContainsKey(name) Then Integer.TryParse(fields(name), value)
            Return value
        End Function
    End Class
End Namespace
