''' <summary>
''' Stores a contact as one serialized object per file. SaveMyContact copies its thirteen field
''' arguments into a fresh instance and passes it to SYVERELSerialize.Serialize under Filename,
''' returning True whenever that call does not throw. OpenContact deserializes, casts to this type
''' and copies each property into its ByRef arguments, mapping Postal to PostCode; a file holding
''' another type throws InvalidCastException. Neither method reads the fields of the instance it is
''' called on, so any throwaway instance can call them. The email and telephone lists and the
''' picture are assigned by reference rather than copied.
''' </summary>
<Serializable()> Public Class BBEMyContactsExtension
    Private mForename As String
    Private mSurname As String
    Private mTitle As String
    Private mDOB As Date
    Private mAddress As String
    Private mPost As String
    Private mCity As String
    Private memail As List(Of String)
    Private mTelephone As List(Of String)
    Private mFax As String
    Private mPic As Image
    Private mWebsite1 As String
    Private mWebsite2 As String

    Friend Property Forename As String
        Get
            Return mForename
        End Get
        Set(ByVal value As String)
            mForename = value
        End Set
    End Property
    Friend Property Surname As String
        Get
            Return mSurname
        End Get
        Set(ByVal value As String)
            mSurname = value
        End Set
    End Property
    Friend Property Title As String
        Get
            Return mTitle
        End Get
        Set(ByVal value As String)
            mTitle = value
        End Set
    End Property
    Friend Property DOB As Date
        Get
            Return mDOB
        End Get
        Set(ByVal value As Date)
            mDOB = value
        End Set
    End Property
    Friend Property Address As String
        Get
            Return mAddress
        End Get
        Set(ByVal value As String)
            mAddress = value
        End Set
    End Property
    Friend Property Postal As String
        Get
            Return mPost
        End Get
        Set(ByVal value As String)
            mPost = value
        End Set
    End Property
    Friend Property City As String
        Get
            Return mCity
        End Get
        Set(ByVal value As String)
            mCity = value
        End Set
    End Property
    Friend Property email As List(Of String)
        Get
            Return memail
        End Get
        Set(ByVal value As List(Of String))
            memail = value
        End Set
    End Property
    Friend Property Telephone As List(Of String)
        Get
            Return mTelephone
        End Get
        Set(ByVal value As List(Of String))
            mTelephone = value
        End Set
    End Property
    Friend Property Fax As String
        Get
            Return mFax
        End Get
        Set(ByVal value As String)
            mFax = value
        End Set
    End Property
    Friend Property ImagePic As Image
        Get
            Return mPic
        End Get
        Set(ByVal value As Image)
            mPic = value
        End Set
    End Property
    Friend Property Website1 As String
        Get
            Return mWebsite1
        End Get
        Set(ByVal value As String)
            mWebsite1 = value
        End Set
    End Property
    Friend Property Website2 As String
        Get
            Return mWebsite2
        End Get
        Set(ByVal value As String)
            mWebsite2 = value
        End Set
    End Property

    Public Function SaveMyContact(ByVal Filename As String, ByVal Forename As String, ByVal Surname As String, ByVal Title As String, ByVal DOB As Date, ByVal Address As String, ByVal PostCode As String, ByVal City As String, ByVal Email As List(Of String), ByVal Phone As List(Of String), ByVal Fax As String, ByVal Picture As Image, ByVal Website1 As String, ByVal Website2 As String) As Boolean
        Dim SaveInst As New BBEMyContactsExtension
        SaveInst.Forename = Forename
        SaveInst.Surname = Surname
        SaveInst.Title = Title
        SaveInst.DOB = DOB
        SaveInst.Address = Address
        SaveInst.Postal = PostCode
        SaveInst.City = City
        SaveInst.email = Email
        SaveInst.Telephone = Phone
        SaveInst.Fax = Fax
        SaveInst.ImagePic = Picture
        SaveInst.Website1 = Website1
        SaveInst.Website2 = Website2
        SYVERELSerialize.Serialize(Filename, SaveInst)
        Return True
    End Function

    Public Function OpenContact(ByVal Filename As String, ByRef Forename As String, ByRef Surname As String, ByRef Title As String, ByRef DOB As Date, ByRef Address As String, ByRef PostCode As String, ByRef City As String, ByRef Email As List(Of String), ByRef Phone As List(Of String), ByRef Fax As String, ByRef Picture As Image, ByRef Website1 As String, ByRef Website2 As String) As Boolean
        Dim OpenInst As New BBEMyContactsExtension
        OpenInst = DirectCast(SYVERELSerialize.Deserialize(Filename), BBEMyContactsExtension)
        Forename = OpenInst.Forename
        Surname = OpenInst.Surname
        Title = OpenInst.Title
        DOB = OpenInst.DOB
        Address = OpenInst.Address
        PostCode = OpenInst.Postal
        City = OpenInst.City
        Email = OpenInst.email
        Phone = OpenInst.Telephone
        Fax = OpenInst.Fax
        Picture = OpenInst.ImagePic
        Website1 = OpenInst.Website1
        Website2 = OpenInst.Website2
        Return True
    End Function
End Class
