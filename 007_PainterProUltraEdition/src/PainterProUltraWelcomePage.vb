' Serves as a welcome form that points a style selector at the user's Pictures folder and later
' calls its InitiateLocator from a timer tick. Clicks on any selector image, or on either of two
' buttons, call the main form's NewChild. Image clicks pass the clicked file name, while the
' buttons pass Nothing or the literal "newopen".
Imports EvdeNia
Public Class PainterProUltraWelcomePage
    Private Sub EvledexImageCollectorViewer1_ImageHasBeenClicked(ByRef Filename As String)

    End Sub
    Private Sub WelcomeToPainterProUltra_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        EvledexStyleSelector1.FileLocation = My.Computer.FileSystem.SpecialDirectories.MyPictures
    End Sub

    Private Sub EvledexStyleSelector1_LargeImageClicked(ByRef FileName As String) Handles EvledexStyleSelector1.LargeImageClicked
        ' All five selector handlers forward the file name unchanged, so image size and mouse
        ' button make no difference to the result.
        PainterProUltraMain.NewChild(FileName)
    End Sub

    Private Sub EvledexStyleSelector1_MediumImageLeftClicked(ByRef FileName As String) Handles EvledexStyleSelector1.MediumImageLeftClicked
        PainterProUltraMain.NewChild(FileName)
    End Sub

    Private Sub EvledexStyleSelector1_MediumImageRightClicked(ByRef FileName As String) Handles EvledexStyleSelector1.MediumImageRightClicked
        PainterProUltraMain.NewChild(FileName)
    End Sub

    Private Sub EvledexStyleSelector1_SmallImageLeftClicked(ByRef FileName As String) Handles EvledexStyleSelector1.SmallImageLeftClicked
        PainterProUltraMain.NewChild(FileName)
    End Sub

    Private Sub EvledexStyleSelector1_SmallImageRightClicked(ByRef FileName As String) Handles EvledexStyleSelector1.SmallImageRightClicked
        PainterProUltraMain.NewChild(FileName)
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' The timer is disabled first, so each time it is enabled the locator starts once rather
        ' than on every interval.
        Timer1.Enabled = False
        EvledexStyleSelector1.InitiateLocator()
    End Sub

    Private Sub EvledexSleekLargeButton5_Button_Click() Handles EvledexSleekLargeButton5.Button_Click
        PainterProUltraMain.NewChild(Nothing)
    End Sub
    Private Sub EvledexSleekLargeButton6_Button_Click() Handles EvledexSleekLargeButton6.Button_Click
        PainterProUltraMain.NewChild("newopen")
    End Sub
End Class
