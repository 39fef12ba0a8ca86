''' <summary>
''' Holds one department record: identifier, name, a square-foot figure, an account set reference,
''' two StoreLiveCloud fields and audit fields, plus the four tracking members and OriginalMod_DT.
''' Every property is a direct pass-through to its private field. The class therefore checks nothing
''' and links nothing: related values such as Mod_DT and OriginalMod_DT change only when each is
''' assigned. The class is marked Serializable, so all fields, flags included, are kept in a
''' serialized copy.
''' </summary>
<Serializable()> _
Public Class dtoHQDept
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Accepts any Decimal, so 0, negative values and fractions such as 1250.5 are kept as given.
    ''' Nothing means no figure has been set.
    ''' </summary>
    Private m_Sq_Ft_NR As System.Nullable(Of Decimal)
    Private m_Account_Set_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Stored separately from Dept_ID. The class never compares or copies between the two
    ''' identifiers.
    ''' </summary>
    Private m_StoreLiveCloud_Dept_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Independent of Mod_DT and Creat_DT. It changes only through its own setter.
    ''' </summary>
    Private m_StoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of System.DateTime)

    ''' <summary>
    ''' Stays as last assigned even when Mod_DT changes, because the Mod_DT setter writes only its
    ''' own field.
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
    ''' <summary>
    ''' Only an explicit assignment changes this flag. It starts False and nothing here sets it.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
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

    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Dept_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Dept_ID = value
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

    Public Property Sq_Ft_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Sq_Ft_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Sq_Ft_NR = value
        End Set
    End Property

    Public Property Account_Set_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Account_Set_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Account_Set_ID = value
        End Set
    End Property

    Public Property StoreLiveCloud_Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_StoreLiveCloud_Dept_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_StoreLiveCloud_Dept_ID = value
        End Set
    End Property

    Public Property StoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_StoreLiveCloud_LastLocalUpdate_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_StoreLiveCloud_LastLocalUpdate_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored nullable as is, so a department that never had this value set yields
    ''' Nothing.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

End Class
