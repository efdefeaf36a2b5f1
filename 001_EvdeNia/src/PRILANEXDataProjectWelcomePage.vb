''' <summary>
''' Keeps a reference to an EVLEDEXNorthumberlandProjectControl that callers can read and replace
''' through MainContainer, and its Load handler runs no code.
''' </summary>
Friend Class PRILANEXDataProjectWelcomePage

    ''' <summary>
    ''' Backing field for MainContainer; it stays Nothing until a caller sets the property, and
    ''' assigning Nothing clears it.
    ''' </summary>
    Private _MainContainer As EVLEDEXNorthumberlandProjectControl
    Property MainContainer() As EVLEDEXNorthumberlandProjectControl

        Get
            Return _MainContainer
        End Get
        Set(ByVal value As EVLEDEXNorthumberlandProjectControl)
            _MainContainer = value
        End Set
    End Property



    Private Sub PRILANEXDataProjectWelcomePage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
