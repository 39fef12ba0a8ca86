''' <summary>
''' Holds a color record's identifier and name with audit fields, the shared tracking flags and
''' identifier, and OriginalMod_DT. Each is exposed through a property that reads or writes its
''' field with no other effect. Callers own every change of state, the flags included, and
''' serialization carries every field.
''' </summary>
<Serializable()> _
Public Class dtoHQColor

    ''' <summary>
    ''' Nullable, so an unsaved color can have no identifier. HasValue False marks that case, which
    ''' is different from 0.
    ''' </summary>
    Private m_Color_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' No uniqueness or length check, so two instances may hold the same name, or Nothing.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    ''' <summary>
    ''' Kept apart from m_Mod_DT. Nothing in the class copies one into the other.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of System.DateTime)

    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Stays False on a new instance until a caller sets it. Changing Name_TX does not raise it.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    Public Property Color_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Color_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Color_ID = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(value As String)
            Me.m_Name_TX = value
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(value As String)
            Me.m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(value As String)
            Me.m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(value As String)
            Me.m_Activ_YN = value
        End Set
    End Property

    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

End Class
