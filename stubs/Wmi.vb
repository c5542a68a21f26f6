' Stand-in for Windows' WMI, which CpuId reaches through GetObject("winmgmts:...") to read each
' processor's ProcessorId. This GetObject shadows the Visual Basic run-time's, which cannot create
' the ActiveX component here; ExecQuery answers Win32_Processor from /proc/cpuinfo, building each
' id as Windows does: the feature flags then the signature, in 16 hex digits. On x86 these are
' CPUID's EDX and EAX; on Arm the features are 0 and the signature is packed as the MIDR register
' holds it: implementer in bits 31-24, variant 23-20, architecture 19-16, part 15-4, revision 3-0.
Public Module Wmi

    Public Function GetObject(ByVal PathName As String) As Object
        Return New WmiService()
    End Function

End Module

Public Class WmiService

    Private Shared ReadOnly EdxFlags() As String = Split("fpu vme de pse tsc msr pae mce cx8 apic - sep mtrr pge mca cmov pat pse36 pn clflush - dts acpi mmx fxsr sse sse2 ss ht tm ia64 pbe")

    Public Function ExecQuery(ByVal query As String) As List(Of Win32_Processor)
        Dim processors As New List(Of Win32_Processor)
        Dim fields As Dictionary(Of String, String)
        For Each block As String In IO.File.ReadAllText("/proc/cpuinfo").Split({vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
            fields = New Dictionary(Of String, String)
            For Each line As String In block.Split(vbLf)
                If InStr(line, ":") > 0 Then fields(Trim(Split(line, ":")(0)).Replace(vbTab, "")) = Trim(Mid(line, InStr(line, ":") + 1))
            Next
            If fields.ContainsKey("processor") Then processors.Add(New Win32_Processor(Signature(fields), Features(fields)))
        Next
        Return processors
    End Function

    Private Shared Function Signature(ByVal fields As Dictionary(Of String, String)) As Long
        If fields.ContainsKey("CPU implementer") Then
            Return Convert.ToInt64(fields("CPU implementer"), 16) * &H1000000 + Convert.ToInt64(fields("CPU variant"), 16) * &H100000 _
                + Val(fields("CPU architecture")) * &H10000 + Convert.ToInt64(fields("CPU part"), 16) * &H10 + Val(fields("CPU revision"))
        End If
        Dim family As Long = Val(fields("cpu family"))
        Dim model As Long = Val(fields("model"))
        Dim baseFamily As Long = Math.Min(family, 15)
        Return Val(fields("stepping")) + (model And 15) * &H10 + baseFamily * &H100 + (model \ 16) * &H10000 + (family - baseFamily) * &H100000
    End Function

    Private Shared Function Features(ByVal fields As Dictionary(Of String, String)) As Long
        If Not fields.ContainsKey("flags") Then Return 0
        Dim flags() As String = Split(fields("flags"))
        Dim bit As Integer
        For bit = 0 To EdxFlags.Length - 1
            If Array.IndexOf(flags, EdxFlags(bit)) >= 0 Then Features = Features + 2 ^ bit
        Next
    End Function

End Class

Public Class Win32_Processor

    Public ReadOnly ProcessorId As String

    Public Sub New(ByVal signature As Long, ByVal features As Long)
        ProcessorId = Right("0000000" & Hex(features), 8) & Right("0000000" & Hex(signature), 8)
    End Sub

End Class
