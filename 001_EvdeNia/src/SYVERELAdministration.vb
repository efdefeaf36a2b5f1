Imports System.Security.Principal

''' <summary>
''' Checks on the rights the program runs with.
''' </summary>
Public Class SYVERELAdministration
    Public Shared Function CheckIfRunningAsAdmin() As Boolean
        Return New WindowsPrincipal(WindowsIdentity.GetCurrent).IsInRole(WindowsBuiltInRole.Administrator)
    End Function
End Class
