' Stores one reference entry keyed by a string code in a serializable object: its name, creation
' and modification dates and users, an active marker, a second modification date, and a Guid with
' three Boolean flags for tracking. With only field-backed accessors and no constructor, a new
' instance has Nothing in every string and nullable field and False in every flag until a caller
' fills it.
Imports System


<Serializable()> _
Public Class dtoRefPOSts
    ''' <summary>
    ''' The class does not check this code for length, format or uniqueness.
    ''' </summary>
    Private m_Ref_PO_Sts_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Not tied to m_Mod_DT; each holds its own value.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)

    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Stored, not inferred from whether the key or dates are set.
    ''' </summary>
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
    ''' <summary>
    ''' Independent of IsInserted; the class allows both flags to be True together.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Public Property Ref_PO_Sts_CD As String
        Get
            Return m_Ref_PO_Sts_CD
        End Get
        Set(value As String)
            m_Ref_PO_Sts_CD = value
        End Set
    End Property
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Date and DateTime name the same type in Visual Basic, so the property and field match
    ''' exactly.
    ''' </summary>
    Public Property Creat_DT As System.Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(value As System.Nullable(Of Date))
            m_Creat_DT = value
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
    Public Property Mod_DT As System.Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(value As System.Nullable(Of Date))
            m_Mod_DT = value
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
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Replacing this value has no effect on Mod_DT or HasChanges.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
