''' <summary>
''' Holds one department record as private fields behind pass-through properties, with an array of
''' category objects. Each category can carry its own subcategory array, so a department, its
''' categories and their subcategories can move as one serialized graph. Setters store values as
''' given and never touch other fields or the state flags. Callers therefore manage HasChanges,
''' Mod_DT and the other flags themselves.
''' </summary>
<Serializable()> _
Public Class dtoDept
    ''' <summary>
    ''' Nothing until assigned. The array reference is shared with whoever set it. Serializing the
    ''' department also serializes every category and, through them, every subcategory array they
    ''' hold.
    ''' </summary>
    Private m_Categories As dtoCategory()
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Nullable Decimal, so an unknown area reads as Nothing rather than zero. No range check keeps
    ''' it positive.
    ''' </summary>
    Private m_Sq_Ft_NR As Nullable(Of Decimal)
    Private m_Account_Set_ID As Nullable(Of Decimal)
    Private m_StoreLiveCloud_Dept_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The StoreLiveCloud date is not filled when StoreLiveCloud_Dept_ID is set; each changes only
    ''' through its own setter.
    ''' </summary>
    Private m_StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)
    ''' <summary>
    ''' Separate from Mod_DT; writing either one leaves the other unchanged.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Cannot be Nothing. Nothing here assigns one, so it holds the default Guid until a caller
    ''' sets it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' These flags start False and change only through their setters. No rule here stops IsInserted
    ''' and IsDeleted from both being True.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property Categories() As dtoCategory()
        Get
            Return m_Categories
        End Get
        Set(ByVal value As dtoCategory())
            m_Categories = value
        End Set
    End Property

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

    ''' <summary>
    ''' Not linked to the Dept_ID held by each category in Categories; changing it here does not
    ''' update the child objects.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_ID = value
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

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Creat_DT = value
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

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Mod_DT = value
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

    ''' <summary>
    ''' A free String, stored as given; a department never assigned a value reads Nothing here.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Sq_Ft_NR() As Nullable(Of Decimal)
        Get
            Return m_Sq_Ft_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Sq_Ft_NR = value
        End Set
    End Property

    Public Property Account_Set_ID() As Nullable(Of Decimal)
        Get
            Return m_Account_Set_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Account_Set_ID = value
        End Set
    End Property

    Public Property StoreLiveCloud_Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_StoreLiveCloud_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_StoreLiveCloud_Dept_ID = value
        End Set
    End Property

    Public Property StoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of Date)
        Get
            Return m_StoreLiveCloud_LastLocalUpdate_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_StoreLiveCloud_LastLocalUpdate_DT = value
        End Set
    End Property

    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
