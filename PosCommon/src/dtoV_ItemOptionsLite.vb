''' <summary>
''' Holds one row of item option data as a serializable object: four data fields and four tracking
''' fields, each exposed by a property that only reads or writes its own field. Item_ID and
''' Options_Category_ID are Decimal?, so a missing value stays Nothing rather than 0, and the two
''' strings start as Nothing. The tracking flags are never set by the class, so assigning
''' Option_Value_TX leaves HasChanges False until the caller sets it. With no Option statement in
''' this file, the project's Option Strict setting governs it.
''' </summary>
<System.Serializable()> _
Public Class dtoV_ItemOptionsLite

#Region "Private Members: Fields that are stored in the database tables"

    Private m_Item_ID As Decimal?
    Private m_Options_Category_ID As Decimal?
    Private m_Name_TX As String
    Private m_Option_Value_TX As String

#End Region

#Region "Private Members: Tracking fields"

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region "Public Properties: For External Access to Private Member Fields"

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

    Public Property Item_ID() As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Item_ID = value
        End Set
    End Property

    Public Property Options_Category_ID() As Decimal?
        Get
            Return m_Options_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Options_Category_ID = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Option_Value_TX() As String
        Get
            Return m_Option_Value_TX
        End Get
        Set(ByVal value As String)
            m_Option_Value_TX = value
        End Set
    End Property


#End Region

End Class
