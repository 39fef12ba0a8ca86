''' <summary>
''' Carries the values of one dtoPosCustGroup record as serializable fields, each exposed by a
''' property that reads or writes it directly. The three key fields are plain Decimal? values with
''' no checks between them. The DtoGUID and the IsInserted, HasChanges and IsDeleted flags are set
''' and read only by outside code.
''' </summary>
<System.Serializable()>
Public Class dtoPosCustGroup
    ''' <summary>
    ''' Cust_Group_ID, Cust_ID and Ref_Cust_Group_ID are three independent Decimal? keys. Nothing
    ''' checks that any of them is set or that Ref_Cust_Group_ID differs from Cust_Group_ID.
    ''' </summary>
    Private m_Cust_Group_ID As Decimal?
    ''' <summary>
    ''' Activ_YN accepts any string, including Nothing.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    Private m_Mod_BY As String
    Private m_Mod_DT As Date?
    Private m_Cust_ID As Decimal?
    Private m_Ref_Cust_Group_ID As Decimal?

    ''' <summary>
    ''' OriginalMod_DT is kept apart from m_Mod_DT, and no setter copies between them, so callers
    ''' must set each one.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    ''' <summary>
    ''' With the Serializable attribute, formatters write these private fields by name; renaming or
    ''' retyping one changes the serialized form.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' No data setter raises m_HasChanges; callers that edit values must set it themselves.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Fields start at Nothing, and the three flags start at False.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Cust_Group_ID As Decimal?
        Get
            Return m_Cust_Group_ID
        End Get
        Set(value As Decimal?)
            m_Cust_Group_ID = value
        End Set
    End Property


    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property


    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property


    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property


    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property


    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Cust_ID As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property

    Public Property Ref_Cust_Group_ID As Decimal?
        Get
            Return m_Ref_Cust_Group_ID
        End Get
        Set(value As Decimal?)
            m_Ref_Cust_Group_ID = value
        End Set
    End Property

    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
