''' <summary>
''' The data types of a GDI+ PropertyItem (PropertyItem.Type).
''' </summary>
Public Enum PropertyTagType As Short
    [BYTE] = 1
    ASCII = 2
    [SHORT] = 3
    [LONG] = 4
    RATIONAL = 5
    UNDEFINED = 7
    SLONG = 9
    SRATIONAL = 10
End Enum

''' <summary>
''' The ids of the EXIF and TIFF property tags GDI+ reads from a picture (PropertyItem.Id).
''' </summary>
Public Enum PropertyTagId As Integer
    GpsLatitudeRef = &H1
    GpsLatitude = &H2
    GpsLongitudeRef = &H3
    GpsLongitude = &H4
    GpsAltitude = &H6
    ImageWidth = &H100
    ImageHeight = &H101
    BitsPerSample = &H102
    Compression = &H103
    ImageDescription = &H10E
    EquipMake = &H10F
    EquipModel = &H110
    Orientation = &H112
    XResolution = &H11A
    YResolution = &H11B
    ResolutionUnit = &H128
    SoftwareUsed = &H131
    DateTime = &H132
    Artist = &H13B
    ThumbnailData = &H501B
    Copyright = &H8298
    ExifExposureTime = &H829A
    ExifFNumber = &H829D
    ExifExposureProg = &H8822
    ExifISOSpeed = &H8827
    ExifVer = &H9000
    ExifDTOrig = &H9003
    ExifDTDigitized = &H9004
    ExifShutterSpeed = &H9201
    ExifAperture = &H9202
    ExifFlash = &H9209
    ExifFocalLength = &H920A
    ExifUserComment = &H9286
    ExifPixXDim = &HA002
    ExifPixYDim = &HA003
End Enum

''' <summary>
''' A rational value of a property tag: a numerator over a denominator.
''' </summary>
Public Class Fraction
    Public ReadOnly Property Numerator As Long
    Public ReadOnly Property Denominator As Long

    Public Sub New(ByVal Numerator As Long, ByVal Denominator As Long)
        Me.Numerator = Numerator
        Me.Denominator = Denominator
    End Sub

    Public Overrides Function ToString() As String
        Return Numerator & "/" & Denominator
    End Function
End Class
