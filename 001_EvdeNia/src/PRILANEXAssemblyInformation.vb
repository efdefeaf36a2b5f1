''' <summary>
''' Fills the text box, on load, with the full names of the application's loaded assemblies in
''' sorted order.
''' </summary>
Friend Class PRILANEXAssemblyInformation
    Private Sub PRILANEXAssemblyInformation_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim asm As [System].Reflection.Assembly() = AppDomain.CurrentDomain.GetAssemblies()

        Dim loadedAssembliesText As String = ""
        Dim loadedAssemblies As List(Of String) = New List(Of String)


        For Each loadedAssembly As [System].Reflection.Assembly In My.Application.Info.LoadedAssemblies
            loadedAssemblies.Add(loadedAssembly.FullName)
        Next loadedAssembly

        loadedAssemblies.Sort()

        For Each loadedAssemblyName As String In loadedAssemblies
            ' Each name is prefixed with a line break, so with names A and B the box reads the
            ' header, a blank line, then A and B.
            loadedAssembliesText = loadedAssembliesText & vbCrLf & loadedAssemblyName
        Next loadedAssemblyName

        RichTextBox1.Text = "Loaded assemblies: " & vbCrLf & loadedAssembliesText
    End Sub
End Class
