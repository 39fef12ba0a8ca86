''' <summary>
''' Holds one user object record with a numeric id, a name, a department id, audit fields and an
''' active marker. Each property is a direct pass-through to its private field, with no validation
''' or derived values. The first-region flags and OriginalMod_DT change only when callers set them.
''' As a Serializable type, its private fields are what a serializer stores.
''' </summary>
<Serializable()>
Public Class dtoUserObject

#Region "New DtoGUID Member"

    ''' <summary>
    ''' The class leaves this unassigned; callers supply it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' No setter in the class raises or clears these flags, so renaming the object does not mark
    ''' HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Nullable, so Nothing marks an object with no id yet, distinct from 0.
    ''' </summary>
    Private m_User_Object_ID As Nullable(Of Decimal)
    Public Property User_Object_ID() As Nullable(Of Decimal)
        Get
            Return m_User_Object_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_User_Object_ID = Value
        End Set
    End Property
    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property
    Private m_Creat_DT As Nullable(Of Date)
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Creat_DT = Value
        End Set
    End Property
    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Private m_Mod_DT As Nullable(Of Date)
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Mod_DT = Value
        End Set
    End Property
    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    ''' <summary>
    ''' String marker: any text or Nothing passes through unchecked.
    ''' </summary>
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' Held only as a number; nothing here checks that the department exists, and it may be
    ''' Nothing.
    ''' </summary>
    Private m_Dept_ID As Nullable(Of Decimal)
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Dept_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Independent of Mod_DT; each is written only by callers, so the two can differ.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
