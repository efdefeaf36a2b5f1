Imports System.Management

''' <summary>
''' The system specification sent with an error report.
''' </summary>
Public Class SYVERELComputerSystemDetails

    ''' <summary>The first value of a WMI property, or "Unknown" where WMI can't answer.</summary>
    Private Shared Function Wmi(ByVal ClassName As String, ByVal PropertyName As String) As String
        Try
            For Each item As ManagementObject In New ManagementClass(ClassName).GetInstances()
                Return CStr(item(PropertyName))
            Next
        Catch ex As Exception
        End Try
        Return "Unknown"
    End Function

    Public Function GetCPUString() As String
        Return "CPU: " & Wmi("Win32_Processor", "Name") & " (" & Environment.ProcessorCount & " cores)"
    End Function

    Public Function GetRandomAccessMemory() As String
        Return "RAM: " & (My.Computer.Info.TotalPhysicalMemory \ (1024UL * 1024UL)) & " MB"
    End Function

    Public Function GetMotherboardManufacturer() As String
        Return "Motherboard: " & Wmi("Win32_BaseBoard", "Manufacturer")
    End Function

    Public Function GetOSFullName() As String
        Return "OS: " & My.Computer.Info.OSFullName
    End Function
End Class
