''' <summary>
''' Stores an equation's RTF text and an information string together as one serializable object per
''' file. SaveEquation builds a fresh instance, fills both properties and passes it to
''' SYVERELSerialize.Serialize. OpenEquation reads an instance back through
''' SYVERELSerialize.Deserialize and returns the two strings through ByRef parameters, so the
''' calling instance's own fields are not touched.
''' </summary>
<Serializable()> Public Class BBEBBEquationExtension

    Private mRTFData As String
    Private mInformationData As String


    Friend Property RTFData() As String
        Get
            Return mRTFData
        End Get
        Set(ByVal value As String)
            mRTFData = value

        End Set
    End Property

    Friend Property InformationData() As String
        Get
            Return mInformationData
        End Get
        Set(ByVal Value As String)
            mInformationData = Value
        End Set
    End Property

    Public Sub SaveEquation(ByVal Filename As String, ByVal EquationRTF As String, ByVal InfoAboutEquation As String)

        Dim bp As New BBEBBEquationExtension
        bp.RTFData = EquationRTF
        bp.InformationData = InfoAboutEquation
        SYVERELSerialize.Serialize(Filename, bp)

    End Sub

    Public Sub OpenEquation(ByVal Filename As String, ByRef EquationRTF As String, ByRef InfoAboutEquation As String)
        Dim bp As New BBEBBEquationExtension
        bp = SYVERELSerialize.Deserialize(Filename)
        EquationRTF = bp.RTFData
        InfoAboutEquation = bp.InformationData
    End Sub


End Class
