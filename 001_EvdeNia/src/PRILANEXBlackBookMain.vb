' Hosts a black-book control as a form: on Load it asks the control to load its file, and closes
' itself if the load failed while the codes file exists under My Documents. Choosing a password
' sets DialogResult to OK, stores the password and username for the caller, then closes.
Partial Class PRILANEXBlackBookMain
    Public Property ReturnPassword As String
    Public Property ReturnUsername As String

    Private Sub EvledexBlackBookControl1_LoadedFile() Handles EvledexBlackBookControl1.LoadedFile
        ' A failed load with no codes file on disk leaves the form open.
        If Not EvledexBlackBookControl1.LoadedProperly And My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\BlackBook\blackbookCodes.bbbb") Then
            Me.Close()
        End If
    End Sub

    Private Sub EvledexBlackBookControl1_PasswordIsChosen(ByVal Password As String, ByVal Account As String, ByVal Username As String) Handles EvledexBlackBookControl1.PasswordIsChosen
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ReturnPassword = Password
        ReturnUsername = Username
        Me.Close()
    End Sub

    Private Sub PRILANEXBlackBookMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs on every close path, including after a failed load or a chosen password.
        EvledexBlackBookControl1.Save()
    End Sub

    Private Sub PRILANEXBlackBookMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        EvledexBlackBookControl1.LoadFile()
    End Sub
End Class
