''' <summary>
''' Offers the equations saved by the equation creator (PRILANEXEquationCreator) as tiles; the mouse
''' over a tile shows its note below, and double-clicking one chooses it (GetEquation).
''' </summary>
Friend Class PRILANEXEquations
    Private mSelectionRTF As String

    ''' <summary>The folder the equation creator saves to.</summary>
    Friend Shared ReadOnly Property EquationFolder As String
        Get
            Return My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Rennerex's Business\Resources\Equations\"
        End Get
    End Property

    ''' <summary>The chosen equation's rich text; setting it chooses that equation and closes the dialog.</summary>
    Public Property SelectionRTF As String
        Get
            Return mSelectionRTF
        End Get
        Set(ByVal value As String)
            mSelectionRTF = value
            DialogResult = DialogResult.OK
        End Set
    End Property

    Public Function GetEquation() As String
        Return mSelectionRTF
    End Function

    Private Sub PRILANEXEquations_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not My.Computer.FileSystem.DirectoryExists(EquationFolder) Then Exit Sub
        For Each file As String In My.Computer.FileSystem.GetFiles(EquationFolder, FileIO.SearchOption.SearchTopLevelOnly, "*.equation")
            Dim tile As New EVLEDEXSpecialEquation
            tile.OwnerControl = Me
            tile.Filename = IO.Path.GetFileName(file)
            tile.LoadFile(file)
            FlowLayoutPanel1.Controls.Add(tile)
        Next
    End Sub
End Class
