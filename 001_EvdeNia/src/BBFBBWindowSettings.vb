''' <summary>
''' Stores a form's transparency in the current user's registry under RegistryLocation, value
''' "opacity": loading sets the trackbar from the stored fraction times 100, and closing writes the
''' trackbar value back as a fraction.
''' </summary>
Friend Class BBFBBWindowSettings
    Public Property RegistryLocation As String
    Private Sub BBFBBWindowSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim ClassReg As New SYVERELRegistryActions
        ' Dividing by 100 stores a fraction, so trackbar value 85 is written as 0.85.
        ClassReg.WriteRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "opacity", TrackBarTransparency.Value / 100)
    End Sub

    Private Sub BBFBBWindowSettings_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim ClassReg As New SYVERELRegistryActions
        TrackBarTransparency.Value = CInt(Val(ClassReg.ReadRegistry(SYVERELRegistryActions.RegistryType.CurrentUser, RegistryLocation, "opacity") * 100))
    End Sub
End Class
