' Wraps a GDI+ image PropertyItem and turns its raw byte array into typed .NET values according to
' the item's type code. The instance properties read the wrapped item, and Value hands it to the
' shared getValue, which can also be called on a bare PropertyItem. Numeric types come back as a
' single value when the item holds one element and as an array otherwise, so callers must check
' which they got.
Option Strict On
Imports System.Drawing.Imaging

Friend Class PropertyTag
  Private _prop As PropertyItem
  ''' <summary>The ids of the camera model and of the date and time the picture was taken.</summary>
  Public Const EquipModel As Integer = PropertyTagId.EquipModel
  Public Const DateTime As Integer = PropertyTagId.DateTime
  ''' <summary>
  ''' Shared by all instances and calls; getValue uses it to decode ASCII tag bytes.
  ''' </summary>
  Private Shared _encoding As New System.Text.ASCIIEncoding()

  Public Sub New(ByVal aPropertyItem As PropertyItem)
    _prop = aPropertyItem
  End Sub

  Public ReadOnly Property Type() As PropertyTagType
    Get
      Return CType(_prop.Type, PropertyTagType)
    End Get
  End Property

  Public ReadOnly Property Id() As PropertyTagId
    Get
      Return CType(_prop.Id, PropertyTagId)
    End Get
  End Property

  Public ReadOnly Property TagName() As String
    Get
      Return getNameFromId(Id)
    End Get
  End Property

  Public ReadOnly Property Value() As Object
    Get
      Return getValue(_prop)
    End Get
  End Property

  ''' <summary>
  ''' Returns Nothing for a missing item. Element counts come from Len, the byte length, divided by
  ''' the element size, and BitConverter reads the elements at consecutive offsets in the machine's
  ''' byte order.
  ''' </summary>
  Public Shared Function getValue(ByVal aPropertyItem As PropertyItem) As Object
    If aPropertyItem Is Nothing Then
      Return Nothing
    End If

    Select Case aPropertyItem.Type
      Case PropertyTagType.BYTE
        If aPropertyItem.Value.Length = 1 Then
          Return aPropertyItem.Value(0)
        End If
        Return aPropertyItem.Value

      Case PropertyTagType.ASCII
        ' Len - 1 leaves out the last byte, the terminating zero of an EXIF ASCII value, so Len 6
        ' yields five characters.
        Return _encoding.GetString(aPropertyItem.Value, 0, aPropertyItem.Len - 1)

      Case PropertyTagType.SHORT
        ' Len 6 gives 3 UInt16 values read at offsets 0, 2 and 4; Len 2 gives one, which is
        ' returned on its own rather than as an array.
        Dim arr(aPropertyItem.Len \ 2 - 1) As UInt16

        For i As Integer = 0 To arr.Length - 1
          arr(i) = BitConverter.ToUInt16(aPropertyItem.Value, i * 2)
        Next

        If arr.Length = 1 Then
          Return arr(0)
        End If
        Return arr

      Case PropertyTagType.LONG
        Dim arr(aPropertyItem.Len \ 4 - 1) As UInt32

        For i As Integer = 0 To arr.Length - 1
          arr(i) = BitConverter.ToUInt32(aPropertyItem.Value, i * 4)
        Next

        If arr.Length = 1 Then
          Return arr(0)
        End If
        Return arr

      Case PropertyTagType.RATIONAL
        ' Each rational takes 8 bytes, a 4-byte numerator then a 4-byte denominator, so Len 16
        ' yields two Fraction objects read from offsets 0 and 4, then 8 and 12.
        Dim arr(aPropertyItem.Len \ 8 - 1) As Fraction
        Dim Numenator, Denominator As UInt32
        For i As Integer = 0 To arr.Length - 1
          Numenator = 1
          Numenator = BitConverter.ToUInt32(aPropertyItem.Value, i * 8)
          Denominator = BitConverter.ToUInt32(aPropertyItem.Value, i * 8 + 4)
          arr(i) = New Fraction(Numenator, Denominator)
          If (arr(i) Is Nothing) Then
            MessageBox.Show("Null")
          End If
        Next

        If arr.Length = 1 Then
          Return arr(0)
        End If
        Return arr

      Case PropertyTagType.UNDEFINED
        If aPropertyItem.Value.Length = 1 Then
          Return aPropertyItem.Value(0)
        End If
        Return aPropertyItem.Value
      Case PropertyTagType.SLONG
        Dim arr(aPropertyItem.Len \ 4 - 1) As Int32

        For i As Integer = 0 To arr.Length - 1
          arr(i) = BitConverter.ToInt32(aPropertyItem.Value, i * 4)
        Next

        If arr.Length = 1 Then
          Return arr(0)
        End If
        Return arr
      Case PropertyTagType.SRATIONAL
        ' Same layout as RATIONAL, but both halves are read as signed Int32.
        Dim arr(aPropertyItem.Len \ 8 - 1) As Fraction
        Dim Numenator, Denominator As Int32

        For i As Integer = 0 To arr.Length - 1
          Numenator = BitConverter.ToInt32(aPropertyItem.Value, i * 8)
          Denominator = BitConverter.ToInt32(aPropertyItem.Value, i * 8 + 4)
          arr(i) = New Fraction(Numenator, Denominator)
        Next

        If arr.Length = 1 Then
          Return arr(0)
        End If
        Return arr
      ' Any other type code is handed back as raw bytes, or as one Byte when there is only one.
      Case Else
        If aPropertyItem.Value.Length = 1 Then
          Return aPropertyItem.Value(0)
        End If
        Return aPropertyItem.Value

    End Select
  End Function

  Private Function getNameFromId(ByVal aId As PropertyTagId) As String
    ' An id with no matching enum member comes back as its number in text.
    Return aId.ToString()
  End Function

End Class
