''' <summary>
''' Binary serialization stores the private fields by name, so renaming or retyping any m_ field
''' changes the serialized form of this record.
''' </summary>
<Serializable()>
Public Class dtoOrderKit


#Region "Declarations"

    Private m_Item_Name_TX As String
    ''' <summary>
    ''' Nothing and zero are different values here. In Visual Basic, comparing a Nothing Qty_NR with
    ''' 0 yields Nothing, and an If treats that as False.
    ''' </summary>
    Private m_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' This is held as a string, not a Boolean, and any text is accepted on assignment.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Kit_Item_ID As Nullable(Of Decimal)

#End Region


#Region "Methods"

    ''' <summary>
    ''' The constructor assigns nothing. No GUID is generated, and all three tracking flags start
    ''' False.
    ''' </summary>
    Public Sub New()
    End Sub

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Getter/Setter for the GUID for this Dto
    ''' </summary>
    ''' <value>A Guid datatype used as a unique identifier</value>
    ''' <returns>Guid</returns>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Getter/Setter for the ItemIsInserted property
    ''' </summary>
    ''' <value>A boolean value indicating whether or not the DTO has been inserted into the database</value>
    ''' <returns>Boolean</returns>
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Getter/Setter for the ItemHasChanges property.  Any DTO that is eventually persisted should have this
    ''' property set to true
    ''' </summary>
    ''' <value>A boolean value indicating whether or not the DTO has been changed</value>
    ''' <returns>Boolean</returns>
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Setting IsDeleted leaves HasChanges as it was, so the caller keeps the two flags consistent.
    ''' </summary>
    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' Getter/Setter for the IsDeleted property.  Use IsDeleted to delete a DTO (do not 
    ''' set HasChanges to true for deleted DTOs)
    ''' </summary>
    ''' <value>A boolean value indicating whether or not the DTO has been marked for deletion</value>
    ''' <returns>Boolean</returns>
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

#Region "Getters/Setters"

    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal value As String)
            m_Item_Name_TX = value
        End Set
    End Property

    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Qty_NR = value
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

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Item_ID and Kit_Item_ID are independent. Nothing here stops them from holding the same
    ''' value.
    ''' </summary>
    Public Property Kit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Kit_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Kit_Item_ID = value
        End Set
    End Property
#End Region


End Class
