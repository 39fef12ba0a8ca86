''' <summary>
''' Holds one row's values, a text code key and two Nullable numeric dimensions, plus a
''' caller-assigned Guid and three status flags. Each property passes straight through to its
''' private field. There is no range check and no coupling between width and height, so each can be
''' Nothing or any Decimal on its own. No column setter sets HasChanges. Serializable field-based
''' serialization includes all private fields, flags too.
''' </summary>
<Serializable()>
Public Class dtoRef_Button_Sizes

    ''' <summary>
    ''' The key is a text code, so an unset key is Nothing rather than an empty Nullable. It is
    ''' stored with no trimming or case change.
    ''' </summary>
    Private m_Ref_Button_Sizes_CD As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Nullable and independent of m_Height_NR: one may hold a value while the other is Nothing.
    ''' </summary>
    Private m_Width_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Decimal allows fractions, so a value such as 12.5 is kept exactly instead of being rounded
    ''' to a whole number.
    ''' </summary>
    Private m_Height_NR As Nullable(Of Decimal)
    Private m_Activ_YN As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Separate from m_Mod_DT and never copied from it by this class.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Holds only a caller-assigned value; nothing here generates one.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#Region "Data Transfer Object - Not DB generated do not over write"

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
    ''' <summary>
    ''' No column setter touches this flag, so changing Width_NR or Height_NR does not mark the
    ''' object as changed.
    ''' </summary>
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

#End Region

#Region "Column Mappings to Database Table"

    ''' <summary>Gets or sets the Ref_Button_Sizes_CD.</summary>
    ''' <value>The Ref_Button_Sizes_CD.</value>
    Public Property [Ref_Button_Sizes_CD] As String
        Get
            Return m_Ref_Button_Sizes_CD
        End Get
        Set(value As String)
            m_Ref_Button_Sizes_CD = value
        End Set
    End Property
    ''' <summary>Gets or sets the Name_TX.</summary>
    ''' <value>The Name_TX.</value>
    Public Property [Name_TX] As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property
    ''' <summary>Gets or sets the Width_NR.</summary>
    ''' <value>The Width_NR.</value>
    Public Property [Width_NR] As Nullable(Of Decimal)
        Get
            Return m_Width_NR
        End Get
        Set(value As Nullable(Of Decimal))
            ' No range check: assigning 0 or -5 stores that value unchanged, so any limit on sizes
            ' must be applied by the code that sets it.
            m_Width_NR = value
        End Set
    End Property
    ''' <summary>Gets or sets the Height_NR.</summary>
    ''' <value>The Height_NR.</value>
    Public Property [Height_NR] As Nullable(Of Decimal)
        Get
            Return m_Height_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Height_NR = value
        End Set
    End Property
    ''' <summary>Gets or sets the Activ_YN.</summary>
    ''' <value>The Activ_YN.</value>
    Public Property [Activ_YN] As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property
    ''' <summary>Gets or sets the Creat_DT.</summary>
    ''' <value>The Creat_DT.</value>
    Public Property [Creat_DT] As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(value As Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property
    ''' <summary>Gets or sets the Creat_BY.</summary>
    ''' <value>The Creat_BY.</value>
    Public Property [Creat_BY] As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property
    ''' <summary>Gets or sets the Mod_DT.</summary>
    ''' <value>The Mod_DT.</value>
    Public Property [Mod_DT] As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(value As Nullable(Of Date))
            m_Mod_DT = value
        End Set
    End Property
    ''' <summary>Gets or sets the Mod_BY.</summary>
    ''' <value>The Mod_BY.</value>
    Public Property [Mod_BY] As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property
    ''' <summary>Gets or sets the OriginalMod_DT.</summary>
    ''' <value>The OriginalMod_DT.</value>
    Public Property [OriginalMod_DT] As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
