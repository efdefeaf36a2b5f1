' Partial class whose only constructor calls InitializeComponent when an instance is created.
Partial Class EVLEDEXQuizSurveryViewer

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
