Imports System.Drawing

<Serializable()> Public Class BBEQuicArtSerial
    Private mMainImage As Image
    Dim mPassword As String
    Dim mAuthor As String
    Dim mCopyright As String
    Private mThumbNail As Image

    Friend Property MainImage() As Image
        Get
            Return mMainImage
        End Get
        Set(ByVal Value As Image)
            mMainImage = Value
        End Set
    End Property

    Friend Property ThumbNail() As Image
        Get
            Return mThumbNail
        End Get
        Set(ByVal Value As Image)
            mThumbNail = Value
        End Set
    End Property


    Friend Property Password() As String
        Get
            Return mPassword
        End Get
        Set(ByVal Value As String)
            mPassword = Value
        End Set
    End Property

    Friend Property Author() As String
        Get
            Return mAuthor
        End Get
        Set(ByVal Value As String)
            mAuthor = Value
        End Set
    End Property

    Friend Property Copyright() As String
        Get
            Return mCopyright
        End Get
        Set(ByVal Value As String)
            mCopyright = Value
        End Set
    End Property

    ''' <summary>
    ''' Callback that Image.GetThumbnailImage requires as an argument; nothing else in this class
    ''' calls it.
    ''' </summary>
    Private Function ThumbnailCallback() As Boolean
        Return True
    End Function


    Public Function GetPreviewOfQuicArt(ByVal Filename As String, ByRef Author As String, ByRef Copyrights As String) As Image

        Dim bp As New BBEQuicArtSerial
        bp = New BBEQuicArtSerial
        bp = SYVERELSerialize.Deserialize(Filename)

        Author = bp.Author
        Copyrights = bp.Copyright

        Return bp.ThumbNail


    End Function
    Public Function OpenQuicArtFile(ByVal Filename As String, Optional ByRef Author As String = "", Optional ByRef Copyrights As String = "") As Image

        Dim bp As New BBEQuicArtSerial
        bp = New BBEQuicArtSerial
        bp = SYVERELSerialize.Deserialize(Filename)
        Author = bp.Author
        Copyrights = bp.Copyright

        ' Under VB's = on strings, Nothing and "" compare equal, so either test on its own already
        ' treats an unset password as an open file.
        If bp.Password = Nothing Or bp.Password = "" Then

            Return bp.MainImage
        Else
            ' Shows a modal prompt, and the typed text must match the stored string exactly,
            ' including case.
            Using nf As New PRILANEXPasswordedDocumentFile
            If nf.ShowDialog = Windows.Forms.DialogResult.OK Then
                If nf.PasswordInput.Text = bp.Password Then
                    Return bp.MainImage
                Else
                    ' A wrong password or a cancelled dialog yields a 1 by 1 bitmap rather than
                    ' Nothing, so callers always get an Image back.
                    Return New Drawing.Bitmap(1, 1)
                End If
            Else
                Return New Drawing.Bitmap(1, 1)
            End If
            End Using


        End If

    End Function

    Public Sub SaveQuicArtFile(ByVal Filename As String, ByVal Image As Image, ByVal Author As String, ByVal Copyrights As String, Optional ByVal Password As String = "")
        Dim BP As New BBEQuicArtSerial
        BP = New BBEQuicArtSerial
        BP.Author = Author
        BP.Copyright = Copyrights
        BP.MainImage = Image
        ' The thumbnail is always forced to 50 by 50, so a non-square image is stretched to fit.
        BP.ThumbNail = Image.GetThumbnailImage(50, 50, AddressOf ThumbnailCallback, Nothing)
        BP.Password = Password
        SYVERELSerialize.Serialize(Filename, BP)


    End Sub

End Class
