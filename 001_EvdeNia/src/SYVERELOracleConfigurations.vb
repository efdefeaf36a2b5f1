' Saves chosen values from a current-user registry key to a text configuration file, and loads
' such a file back into the registry. The file holds the product name, a fixed header line, then
' one name|value|data line per saved value. Loading checks the first two lines and writes each
' later line back as a registry value. Saving and deleting require CheckIfRunningAsAdmin to return
' true; loading makes no such check.
Imports Microsoft.Win32
Imports System.IO

Public Class SYVERELOracleConfigurations
    Public Sub SaveGenericOracleConfigurationFile(ByVal RegistryLocation As String)
        ' The generic file has a fixed name in the startup folder, the same path the delete method
        ' removes.
        SaveOracleConfigurationFile(Application.StartupPath & "\genericOracle.bboracle", RegistryLocation)
    End Sub
    Public Sub DeleteGenericOracleConfigurationFile(ByVal RegistryLocation As String)
        If SYVERELAdministration.CheckIfRunningAsAdmin() Then
            My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\genericOracle.bboracle")
        Else
            MsgBox("Please complete this task under an administrator account", MsgBoxStyle.Information)
        End If
    End Sub
    ''' <summary>
    ''' Each value under the key except the four names tested below is shown to the user in a Yes/No
    ''' box, and only accepted ones are appended. The file is overwritten, not appended to.
    ''' </summary>
    Public Sub SaveOracleConfigurationFile(ByVal Filename As String, ByVal RegistryLocation As String)
        If SYVERELAdministration.CheckIfRunningAsAdmin() Then
            Try
                Dim RegistryValue As RegistryKey
                Dim baseRegistryKey As RegistryKey
                Dim subKey As String
                Dim BBRegistry As SYVERELRegistryActions
                baseRegistryKey = Registry.CurrentUser
                subKey = RegistryLocation
                ' OpenSubKey returns Nothing for a missing key, so GetValueNames then throws and
                ' the catch reports that the file cannot be formed.
                RegistryValue = baseRegistryKey.OpenSubKey(subKey)

                Dim RegSettings As String = Application.ProductName & vbCrLf & "<Rennerex's Business Oracle Registry Settings>"
                For Each k As String In RegistryValue.GetValueNames()
                    Dim key As String
                    Dim keyString As String
                    Dim readValue As String

                    keyString = k
                    key = keyString
                    BBRegistry = New SYVERELRegistryActions()
                    ' The data is read again by name through the registry helper rather than taken
                    ' from RegistryValue.
                    readValue = BBRegistry.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, keyString)

                    If key = "installpath location" Or key = "exepath location" Or key = "version" Or key = "DaysLeft" Then

                    ElseIf MsgBox("Would you like to insert this value to the configuration?" & vbCrLf & key & vbCrLf & readValue, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        RegSettings = RegSettings & vbCrLf & key & "|value|" & readValue
                    End If
                Next
                RegistryValue.Close()
                My.Computer.FileSystem.WriteAllText(Filename, RegSettings, False)

            Catch ex As Exception
                MsgBox("The configuration file cannot be formed", MsgBoxStyle.Information)
            End Try
        Else
            MsgBox("Please complete this task under an administrator account", MsgBoxStyle.Information)
        End If


    End Sub
    Public Sub LoadOracleConfigurationFile(ByVal Filename As String, ByVal RegistryLocation As String)
        Dim lstKeys As String = Nothing
        Dim intCount As Integer = 0
        Dim sr As StreamReader = Nothing
        Try
            sr = New StreamReader(Filename)
            Dim SingleLine As String = ""
            Do
                SingleLine = sr.ReadLine()
                If Not SingleLine Is Nothing Then
                    If intCount = 0 Then
                        If Application.ProductName <> SingleLine Then
                            Throw New Exception("Invalid configuration file")
                        End If
                    ElseIf intCount = 1 Then
                        If SingleLine <> "<Rennerex's Business Oracle Registry Settings>" Then
                            Throw New Exception("Invalid configuration file")
                        End If
                    Else
                        ' A line without the marker has no second element, so keyvalue(1) throws
                        ' and ends the load; values written from earlier lines stay written.
                        Dim keyvalue() As String = Split(SingleLine, "|value|")
                        lstKeys = keyvalue(0)
                        Dim BBRegistry As New SYVERELRegistryActions()
                        BBRegistry.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, lstKeys, keyvalue(1))
                    End If
                    intCount += 1
                End If
            Loop Until SingleLine Is Nothing
            sr.Close()
        Catch ex As Exception
            If sr IsNot Nothing Then sr.Close()
            MsgBox("Invalid configuration file", MsgBoxStyle.Information)
        End Try

    End Sub
End Class
