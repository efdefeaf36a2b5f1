' Ignore Spelling: subkey Winlogon automount subclasses

Option Strict On
Option Explicit On
Imports Microsoft.Win32
''' <summary>
''' Maps the RegistryType enum onto registry roots and reads, writes, lists and deletes values
''' beneath a given subkey path. Each public operation first picks a root key. The shared methods
''' RegistryWrite and RegistryRead build a new instance only to reach the private WriteIt and ReadIt
''' helpers. The same mapping is repeated in RegistryWrite, WriteRegistry, RegistryRead,
''' ReadRegistry and ReturnRegistryTypeAsKey, so a new enum member has to be added to all five.
''' </summary>
Public Class SYVERELRegistryActions
    ''' <summary>
    ''' ClassesRoot has no Case of its own in any mapping and reaches HKEY_CLASSES_ROOT through Case
    ''' Else. Any integer cast to RegistryType outside the declared values also lands in Case Else.
    ''' </summary>
    Public Enum RegistryType
        CurrentUser
        CurrentConfig
        LocalMachine
        Users
        Performance
        DynamicData
        ClassesRoot
        ''' <summary>
        ''' Routed to LocalMachine32, the 32-bit view of HKEY_LOCAL_MACHINE, rather than to
        ''' Registry.LocalMachine, so 32-bit and 64-bit processes address the same keys.
        ''' </summary>
        LocalMachine_Software_32Bit
        ''' <summary>The user's own settings (HKEY_CURRENT_USER).</summary>
        SystemDefault = CurrentUser
        ''' <summary>
        ''' HKCU has the same underlying value as CurrentUser, so every Select Case treats it as
        ''' CurrentUser.
        ''' </summary>
        HKCU = CurrentUser
    End Enum
    ''' <summary>
    ''' Opens the subkey read-only and closes the handle at once; the result only records whether
    ''' OpenSubKey returned a key. Exceptions from OpenSubKey are not caught here.
    ''' </summary>
    Public Shared Function CheckIfRegistryKeyExists(ParentKey As RegistryKey, Subkey As String) As Boolean
        Dim ReturnAble As RegistryKey = ParentKey.OpenSubKey(Subkey)
        If ReturnAble Is Nothing Then
            Return False
        End If
        ReturnAble.Close()
        Return True
    End Function
    ''' <summary>
    ''' The shared entry point for writing. Its cases match WriteRegistry one for one.
    ''' </summary>
    Shared Sub RegistryWrite(KeyClass As RegistryType, SubKey As String, ValueName As String, Value As Object)
        Dim regEdit As New SYVERELRegistryActions
        Select Case KeyClass
            Case RegistryType.CurrentUser
                regEdit.WriteIt(Registry.CurrentUser, SubKey, ValueName, Value)
            Case RegistryType.CurrentConfig
                regEdit.WriteIt(Registry.CurrentConfig, SubKey, ValueName, Value)
            Case RegistryType.LocalMachine
                regEdit.WriteIt(Registry.LocalMachine, SubKey, ValueName, Value)
            Case RegistryType.Users
                regEdit.WriteIt(Registry.Users, SubKey, ValueName, Value)
            Case RegistryType.Performance
                regEdit.WriteIt(Registry.PerformanceData, SubKey, ValueName, Value)
            Case RegistryType.DynamicData
                regEdit.WriteIt(Registry.DynData, SubKey, ValueName, Value)
            Case RegistryType.LocalMachine_Software_32Bit
                regEdit.WriteIt(LocalMachine32, SubKey, ValueName, Value)
            ' Reached by ClassesRoot and by any value not listed above.
            Case Else
                regEdit.WriteIt(Registry.ClassesRoot, SubKey, ValueName, Value)
        End Select
    End Sub
    ''' <summary>
    ''' The instance counterpart of RegistryWrite, calling WriteIt on this instance directly.
    ''' </summary>
    Sub WriteRegistry(KeyClass As RegistryType, SubKey As String, ValueName As String, Value As Object)
        Select Case KeyClass
            Case RegistryType.CurrentUser
                WriteIt(Registry.CurrentUser, SubKey, ValueName, Value)
            Case RegistryType.CurrentConfig
                WriteIt(Registry.CurrentConfig, SubKey, ValueName, Value)
            Case RegistryType.LocalMachine
                WriteIt(Registry.LocalMachine, SubKey, ValueName, Value)
            Case RegistryType.Users
                WriteIt(Registry.Users, SubKey, ValueName, Value)
            Case RegistryType.Performance
                WriteIt(Registry.PerformanceData, SubKey, ValueName, Value)
            Case RegistryType.DynamicData
                WriteIt(Registry.DynData, SubKey, ValueName, Value)
            Case RegistryType.LocalMachine_Software_32Bit
                WriteIt(LocalMachine32, SubKey, ValueName, Value)
            Case Else
                WriteIt(Registry.ClassesRoot, SubKey, ValueName, Value)
        End Select
    End Sub
    ''' <summary>
    ''' Opens the key with write access, or creates it, then calls SetValue, which picks the
    ''' registry kind from the runtime type of Value. For example, a String is stored as REG_SZ and
    ''' an Integer as REG_DWORD. Any exception is written to the console only and not rethrown, so
    ''' callers get no sign of failure.
    ''' </summary>
    Private Sub WriteIt(ParentKey As RegistryKey, SubKey As String, ValueName As String, Value As Object)
        Try
            Dim TryToOpen As RegistryKey = ParentKey.OpenSubKey(SubKey, True)
            If TryToOpen Is Nothing Then
                ' CreateSubKey also creates each missing key along the path. For example,
                ' "Software\A\B" is built in full when neither A nor B exists.
                TryToOpen = ParentKey.CreateSubKey(SubKey)
            End If
            TryToOpen.SetValue(ValueName, Value)

            Console.WriteLine("Value:{0} for {1} is successfully written.", Value, ValueName)
        Catch ex As Exception

            Console.WriteLine("Error occurs in WriteRegistry" + ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Returns whatever ReadIt gives, which is Nothing when the key or value is absent or any error
    ''' occurs.
    ''' </summary>
    Shared Function RegistryRead(KeyClass As RegistryType, SubKey As String, ValueName As String) As Object
        Dim regEdit As New SYVERELRegistryActions
        Dim Ret As Object
        Select Case KeyClass
            Case RegistryType.CurrentUser
                Ret = regEdit.ReadIt(Registry.CurrentUser, SubKey, ValueName)
            Case RegistryType.CurrentConfig
                Ret = regEdit.ReadIt(Registry.CurrentConfig, SubKey, ValueName)
            Case RegistryType.LocalMachine
                Ret = regEdit.ReadIt(Registry.LocalMachine, SubKey, ValueName)
            Case RegistryType.Users
                Ret = regEdit.ReadIt(Registry.Users, SubKey, ValueName)
            Case RegistryType.Performance
                Ret = regEdit.ReadIt(Registry.PerformanceData, SubKey, ValueName)
            Case RegistryType.DynamicData
                Ret = regEdit.ReadIt(Registry.DynData, SubKey, ValueName)
            Case RegistryType.LocalMachine_Software_32Bit
                Ret = regEdit.ReadIt(LocalMachine32, SubKey, ValueName)
            Case Else
                Ret = regEdit.ReadIt(Registry.ClassesRoot, SubKey, ValueName)
        End Select
        Return Ret

    End Function
    ''' <summary>
    ''' The instance counterpart of RegistryRead, with the same mapping.
    ''' </summary>
    Function ReadRegistry(KeyClass As RegistryType, SubKey As String, ValueName As String) As Object
        Select Case KeyClass
            Case RegistryType.CurrentUser
                Return ReadIt(Registry.CurrentUser, SubKey, ValueName)
            Case RegistryType.CurrentConfig
                Return ReadIt(Registry.CurrentConfig, SubKey, ValueName)
            Case RegistryType.LocalMachine
                Return ReadIt(Registry.LocalMachine, SubKey, ValueName)
            Case RegistryType.Users
                Return ReadIt(Registry.Users, SubKey, ValueName)
            Case RegistryType.Performance
                Return ReadIt(Registry.PerformanceData, SubKey, ValueName)
            Case RegistryType.DynamicData
                Return ReadIt(Registry.DynData, SubKey, ValueName)
            Case RegistryType.LocalMachine_Software_32Bit
                Return ReadIt(LocalMachine32, SubKey, ValueName)
            Case Else
                Return ReadIt(Registry.ClassesRoot, SubKey, ValueName)
        End Select
    End Function
    ''' <summary>
    ''' Despite its name, GetKeys lists the value names under the subkey, not its child keys. It
    ''' opens the subkey with write access.
    ''' </summary>
    Public Function GetKeys(ParentKey As RegistryKey, Subkey As String) As List(Of String)
        Dim ReturnAble As RegistryKey = ParentKey.OpenSubKey(Subkey, True)
        Dim ReturnableList As New List(Of String)
        For Each keys As String In ReturnAble.GetValueNames
            ReturnableList.Add(keys)
        Next
        Return ReturnableList
    End Function
    ''' <summary>
    ''' A missing key is turned into an exception, so the single Catch returns Nothing for every
    ''' failure. A missing value also gives Nothing, because GetValue returns Nothing for an absent
    ''' name. Since the key is opened for writing, a key the process can read but not write also
    ''' yields Nothing.
    ''' </summary>
    Private Function ReadIt(KeyClass As RegistryKey, SubKey As String, ValueName As String) As Object
        Try
            Dim RK As RegistryKey = KeyClass.OpenSubKey(SubKey, True)
            If RK Is Nothing Then
                Throw New Exception("The registry key doesn't exist")
            End If
            Dim RVR As Object = RK.GetValue(ValueName)
            Return RVR
        Catch ex As Exception

            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Gives the root key for a RegistryType. GetValueNames, DeleteRegistryValue and the
    ''' RegistryType overload of CheckIfRegistryKeyExists resolve their root through it.
    ''' </summary>
    Public Function ReturnRegistryTypeAsKey(RegistryType As RegistryType) As RegistryKey
        Select Case RegistryType
            Case RegistryType.CurrentUser
                Return Registry.CurrentUser
            Case RegistryType.CurrentConfig
                Return Registry.CurrentConfig
            Case RegistryType.LocalMachine
                Return Registry.LocalMachine
            Case RegistryType.Users
                Return Registry.Users
            Case RegistryType.Performance
                Return Registry.PerformanceData
            Case RegistryType.DynamicData
                Return Registry.DynData
            Case RegistryType.LocalMachine_Software_32Bit
                Return LocalMachine32
            Case Else
                Return Registry.ClassesRoot
        End Select
    End Function

    ''' <summary>The 32-bit view of HKEY_LOCAL_MACHINE.</summary>
    Private Shared ReadOnly Property LocalMachine32 As RegistryKey
        Get
            ' Each Get opens a new base-key handle on the 32-bit view. For a 64-bit process, this
            ' view is the redirected WOW6432Node part of HKEY_LOCAL_MACHINE.
            Return RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, RegistryView.Registry32)
        End Get
    End Property

    ''' <summary>
    ''' Resolves the root through a new instance, then reports whether the subkey opens read-only.
    ''' </summary>
    Public Shared Function CheckIfRegistryKeyExists(KeyClass As RegistryType, Subkey As String) As Boolean
        Return New SYVERELRegistryActions().ReturnRegistryTypeAsKey(KeyClass).OpenSubKey(Subkey) IsNot Nothing
    End Function

    ''' <summary>Reads a value written by BooleanWriteRegistry; a missing value reads as False.</summary>
    Public Function BooleanReadRegistry(KeyClass As RegistryType, SubKey As String, ValueName As String) As Boolean
        ' Compares string forms, so only a stored value whose text equals CStr(True), "True",
        ' reads as True. For example, a DWORD 1 gives CStr(1) = "1", which does not match, so the
        ' result is False. A missing value gives Nothing, which also does not match.
        Return CStr(ReadRegistry(KeyClass, SubKey, ValueName)) = CStr(True)
    End Function

    Public Sub BooleanWriteRegistry(KeyClass As RegistryType, SubKey As String, ValueName As String, Value As Boolean)
        ' Stores the text "True" or "False" as REG_SZ, which is the exact form BooleanReadRegistry
        ' compares against.
        WriteRegistry(KeyClass, SubKey, ValueName, CStr(Value))
    End Sub

    ''' <summary>The names of the values under a key; none where the key is missing.</summary>
    Public Function GetValueNames(KeyClass As RegistryType, SubKey As String) As List(Of String)
        ' Opens read-only, so listing needs only read access.
        Dim key As RegistryKey = ReturnRegistryTypeAsKey(KeyClass).OpenSubKey(SubKey)
        If key Is Nothing Then Return New List(Of String)
        Return key.GetValueNames.ToList
    End Function

    Public Sub DeleteRegistryValue(KeyClass As RegistryType, SubKey As String, ValueName As String)
        Dim key As RegistryKey = ReturnRegistryTypeAsKey(KeyClass).OpenSubKey(SubKey, True)
        ' With throwOnMissingValue set to False, a missing value is ignored, and a missing key is
        ' skipped by the IsNot Nothing check. Deleting twice is therefore harmless.
        If key IsNot Nothing Then key.DeleteValue(ValueName, False)
    End Sub
End Class
