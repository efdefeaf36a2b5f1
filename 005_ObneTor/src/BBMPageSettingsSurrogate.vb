Imports System.Drawing.Printing
Imports System.Runtime.Serialization

''' <summary>
''' Saves the page settings a document keeps. Mono's PageSettings can't be serialized and answers only
''' while a printer is installed, so what it can't answer stays at its default.
''' </summary>
Friend Class BBMPageSettingsSurrogate
    Implements ISerializationSurrogate

    Friend Shared Function Selector() As SurrogateSelector
        Dim surrogates As New SurrogateSelector
        surrogates.AddSurrogate(GetType(PageSettings), New StreamingContext(StreamingContextStates.All), New BBMPageSettingsSurrogate)
        Return surrogates
    End Function

    Public Sub GetObjectData(ByVal obj As Object, ByVal info As SerializationInfo, ByVal context As StreamingContext) Implements ISerializationSurrogate.GetObjectData
        Dim settings As PageSettings = DirectCast(obj, PageSettings)
        Try
            info.AddValue("Margins", settings.Margins)
            info.AddValue("Landscape", settings.Landscape)
        Catch ex As InvalidPrinterException
        End Try
    End Sub

    Public Function SetObjectData(ByVal obj As Object, ByVal info As SerializationInfo, ByVal context As StreamingContext, ByVal selector As ISurrogateSelector) As Object Implements ISerializationSurrogate.SetObjectData
        Dim settings As New PageSettings
        Try
            For Each entry As SerializationEntry In info
                If entry.Name = "Margins" Then settings.Margins = DirectCast(entry.Value, Margins)
                If entry.Name = "Landscape" Then settings.Landscape = CBool(entry.Value)
            Next
        Catch ex As InvalidPrinterException
        End Try
        Return settings
    End Function
End Class
