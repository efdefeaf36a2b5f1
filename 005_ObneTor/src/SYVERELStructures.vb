Imports System.Drawing

''' <summary>
''' The data structures that ObneTor's file formats save and that the suite's controls fill.
''' </summary>
Public Module SYVERELStructures

    Public Enum CellType
        Text = 1
        Checkbox = 2
        Combo = 3
        Image = 4
    End Enum

    ''' <summary>
    ''' A column of a record database (.rux): its header, width, cell type and cells.
    ''' </summary>
    <Serializable()> Public Class BBSColumn
        Public Property Title As String
        Public Property Width As Integer
        Public Property CellType As CellType
        Public Property RowList As List(Of BBSCell)
    End Class

    ''' <summary>
    ''' One cell of a record database column with its style.
    ''' </summary>
    <Serializable()> Public Class BBSCell
        Public Property Font As Font
        Public Property Height As Integer
        Public Property BackColour As Color
        Public Property ForeColour As Color
        Public Property Value As Object
        Public Property Alignment As Integer
        Public Property OptionValues As List(Of String)
    End Class

    <Serializable()> Public Class BBSColumnBackSceneInformation
    End Class

    ''' <summary>
    ''' A pair of strings, such as a word and the word that replaces it.
    ''' </summary>
    <Serializable()> Public Class BBSDualString
        Public Property String1 As String
        Public Property String2 As String

        Public Function Contains(ByVal Value As String) As Boolean
            Return String1 = Value
        End Function
    End Class

    ''' <summary>
    ''' An item of a large button list view.
    ''' </summary>
    <Serializable()> Public Class BBSLargeListViewItem
        Public Property Name As String
        Public Property Description As String
        Public Property Image As Image
        Public Property HiddenStrings As New List(Of String)
        Public Property HoverBackgroundImage As Image
        ''' <summary>The tile (an EvdeNia EVLEDEXLargeButtonListViewItem) that shows this item.</summary>
        <NonSerialized()> Private mLinkedButton As Windows.Forms.UserControl
        Public Property LinkedEVLEDEXLargeButton As Windows.Forms.UserControl
            Get
                Return mLinkedButton
            End Get
            Set(ByVal value As Windows.Forms.UserControl)
                mLinkedButton = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' An account kept in the black book password store.
    ''' </summary>
    <Serializable()> Public Class BBSBlackBookItem
        Public Property AccountName As String
        Public Property Password As String
        Public Property Username As String
        Public Property Image As Image
    End Class

End Module
