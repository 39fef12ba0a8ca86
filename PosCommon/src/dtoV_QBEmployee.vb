''' <summary>
''' Holds user, contact, address and sync values as read-write properties, each a plain Get and Set
''' over one private field with no validation. The address is stored as separate text fields beside
''' Address_ID. Nothing here builds a combined address or checks that the text matches that ID.
''' Last_Sync_DT, Mod_DT and OriginalMod_DT are independent timestamps that the class never sets or
''' compares. The object is marked Serializable, so formatter serialization writes all of its
''' private fields.
''' </summary>
<Serializable()> _
Public Class dtoV_QBEmployee


#Region " Private Fields "

    ''' <summary>
    ''' The flags default to False and the DtoGUID to the default Guid. The class itself never
    ''' changes any of them.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' An unset UserId is Nothing rather than 0, so HasValue separates "no ID" from an ID of zero.
    ''' </summary>
    Private m_UserId As Decimal?
    Private m_Name As String
    Private m_Username As String
    Private m_Email_TX As String
    ''' <summary>
    ''' UserNum is Decimal? here, while the punch report classes hold UserNum as String. Text such
    ''' as "0042" becomes 42 when parsed into this field, so leading zeros are lost on the way in.
    ''' </summary>
    Private m_UserNum As Decimal?
    ''' <summary>
    ''' The phone fields are free text, with no format, length or digit check.
    ''' </summary>
    Private m_Home_Phone As String
    Private m_Cell_Phone As String
    Private m_Fax_Phone As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' The link ID is text, not a number, so it is copied and compared as written.
    ''' </summary>
    Private m_Accounting_Link_ID As String
    Private m_Address_ID As Decimal?
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    ''' <summary>
    ''' Zip_TX is a String, so a value like "0123" keeps its leading zero, which it would lose in a
    ''' numeric field.
    ''' </summary>
    Private m_Zip_TX As String
    Private m_Country_TX As String
    Private m_Mod_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Creat_DT As DateTime?
    Private m_Mod_BY As String
    ''' <summary>
    ''' Last_Sync_DT is Nothing until a caller assigns it. In VB, comparing Nothing with a date
    ''' yields Nothing, which an If treats as False.
    ''' </summary>
    Private m_Last_Sync_DT As DateTime?
    Private m_OriginalMod_DT As DateTime?

#End Region

#Region " Constructors "

#End Region

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property UserId() As Decimal?
        Get
            Return m_UserId
        End Get
        Set(ByVal value As Decimal?)
            m_UserId = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return m_Name
        End Get
        Set(ByVal value As String)
            m_Name = value
        End Set
    End Property

    Public Property Username() As String
        Get
            Return m_Username
        End Get
        Set(ByVal value As String)
            m_Username = value
        End Set
    End Property

    Public Property Email_TX() As String
        Get
            Return m_Email_TX
        End Get
        Set(ByVal value As String)
            m_Email_TX = value
        End Set
    End Property

    Public Property UserNum() As Decimal?
        Get
            Return m_UserNum
        End Get
        Set(ByVal value As Decimal?)
            m_UserNum = value
        End Set
    End Property

    Public Property Home_Phone() As String
        Get
            Return m_Home_Phone
        End Get
        Set(ByVal value As String)
            m_Home_Phone = value
        End Set
    End Property

    Public Property Cell_Phone() As String
        Get
            Return m_Cell_Phone
        End Get
        Set(ByVal value As String)
            m_Cell_Phone = value
        End Set
    End Property

    Public Property Fax_Phone() As String
        Get
            Return m_Fax_Phone
        End Get
        Set(ByVal value As String)
            m_Fax_Phone = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Accounting_Link_ID() As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            m_Accounting_Link_ID = value
        End Set
    End Property

    Public Property Address_ID() As Decimal?
        Get
            Return m_Address_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Address_ID = value
        End Set
    End Property

    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal value As String)
            m_Address_TX = value
        End Set
    End Property

    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal value As String)
            m_City_TX = value
        End Set
    End Property

    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(ByVal value As String)
            m_State_TX = value
        End Set
    End Property

    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal value As String)
            m_Zip_TX = value
        End Set
    End Property

    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(ByVal value As String)
            m_Country_TX = value
        End Set
    End Property

    Public Property Mod_DT() As DateTime?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT() As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Last_Sync_DT() As DateTime?
        Get
            Return m_Last_Sync_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Last_Sync_DT = value
        End Set
    End Property

    Public Property OriginalMod_DT() As DateTime?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As DateTime?)
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
