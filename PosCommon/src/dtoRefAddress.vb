''' <summary>
''' Holds one address-type reference record: a text code, its name, a vendor-type text, audit
''' columns, a GUID and three change flags. It is a serializable bag whose accessors only read or
''' write their backing fields, so no property affects another and no value is checked.
''' </summary>
<Serializable()>
Public Class dtoRefAddress

    Private m_Ref_Address_CD As String
    ''' <summary>
    ''' The key is held as a String, so "A" and "a" are distinct values under ordinary string
    ''' equality, and the class trims or normalizes nothing.
    ''' </summary>
    Public Property Ref_Address_CD() As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(value As String)
            m_Ref_Address_CD = value
        End Set
    End Property

    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Private m_Activ_YN As String
    ''' <summary>
    ''' A String, not a Boolean, so any text is stored. Callers must compare it against the exact
    ''' value that was stored.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Private m_Vendor_Address_Type_YN As String
    ''' <summary>
    ''' Also free text, independent of Activ_YN; setting one never changes the other.
    ''' </summary>
    Public Property Vendor_Address_Type_YN() As String
        Get
            Return m_Vendor_Address_Type_YN
        End Get
        Set(value As String)
            m_Vendor_Address_Type_YN = value
        End Set
    End Property

    Private m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Only callers write this value; no setter copies Mod_DT into it. A lifted equality test with
    ''' either side Nothing yields Nothing, which an If treats as False.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Never generated here; it keeps Guid's default until assigned.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Not raised by any setter; callers must set it after changing Name_TX or other fields.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

End Class
