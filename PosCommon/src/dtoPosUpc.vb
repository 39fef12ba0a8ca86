' Links one UPC code to a sold item through STUFF_WE_SELL_ID, with its own id, an active flag and
' a change date. The properties are bare accessors, so the code is neither checked nor normalised,
' and nothing here ties the link to an existing dtoPosSws.
Option Explicit On
Option Strict On

<System.Serializable()>
Public Class dtoPosUpc
    Private m_UPC_ID As Decimal?
    ''' <summary>
    ''' UPC_CD is a String, so leading zeros and any padding are kept exactly as assigned.
    ''' </summary>
    Private m_UPC_CD As String
    ''' <summary>
    ''' STUFF_WE_SELL_ID matches dtoPosSws.STUFF_WE_SELL_Id, which VB binds despite the different
    ''' casing of Id; several UPC rows may carry the same value, as nothing here enforces
    ''' uniqueness.
    ''' </summary>
    Private m_STUFF_WE_SELL_ID As Decimal?
    ''' <summary>
    ''' ACTIV_YN is an unchecked string; any text, or Nothing, is accepted.
    ''' </summary>
    Private m_ACTIV_YN As String
    Private m_CHANGE_DT As Date?

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' IsDeleted does not clear ACTIV_YN or any other field; the two are set independently.
    ''' </summary>
    Private m_IsDeleted As Boolean
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Public Property UPC_ID As Decimal?
        Get
            Return m_UPC_ID
        End Get
        Set(value As Decimal?)
            m_UPC_ID = value
        End Set
    End Property
    Public Property UPC_CD As String
        Get
            Return m_UPC_CD
        End Get
        Set(value As String)
            m_UPC_CD = value
        End Set
    End Property
    Public Property STUFF_WE_SELL_ID As Decimal?
        Get
            Return m_STUFF_WE_SELL_ID
        End Get
        Set(value As Decimal?)
            m_STUFF_WE_SELL_ID = value
        End Set
    End Property
    Public Property ACTIV_YN As String
        Get
            Return m_ACTIV_YN
        End Get
        Set(value As String)
            m_ACTIV_YN = value
        End Set
    End Property
    Public Property CHANGE_DT As Date?
        Get
            Return m_CHANGE_DT
        End Get
        Set(value As Date?)
            m_CHANGE_DT = value
        End Set
    End Property
End Class
