''' <summary>
''' Holds one row's column values plus a caller-assigned Guid and three status flags, each property
''' passing straight through to its private field. Nothing in the setters validates, trims or links
''' values, so setting Default_YN on one instance leaves every other instance untouched. Changing a
''' column also does not raise HasChanges. The flags and Guid live beside the column fields and are
''' serialized with them, because the class is marked Serializable and field-based serializers take
''' every private field.
''' </summary>
<Serializable()>
Public Class dtoRefWebTemplate

    ''' <summary>
    ''' Nothing until a key is assigned; reading .Value before then throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Ref_Web_Template_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Stored as given on this instance only. If a rule such as a single default template applies,
    ''' it must be kept by whatever code sets these values, because the class does nothing to
    ''' enforce it.
    ''' </summary>
    Private m_Default_YN As String
    ''' <summary>
    ''' Accepted verbatim; no trimming, case change or separator handling is done, so whatever is
    ''' set is exactly what is returned.
    ''' </summary>
    Private m_Ref_Web_Template_Suffix_TX As String
    ''' <summary>
    ''' Separate from m_Mod_DT; assigning Mod_DT does not change this field, so callers set each one
    ''' themselves.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Not created by the class; it holds only what a caller assigns.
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
    ''' <summary>
    ''' Independent of the key: setting IsInserted does not assign Ref_Web_Template_ID, and
    ''' assigning the key does not change this flag.
    ''' </summary>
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
            ' Stored as given; no column setter in this class changes it, so edits go unmarked
            ' unless a caller sets it.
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

    ''' <summary>Gets or sets the Ref_Web_Template_ID.</summary>
    ''' <value>The Ref_Web_Template_ID.</value>
    Public Property [Ref_Web_Template_ID] As Nullable(Of Decimal)
        Get
            Return m_Ref_Web_Template_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ref_Web_Template_ID = value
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
    ''' <summary>Gets or sets the Default_YN.</summary>
    ''' <value>The Default_YN.</value>
    Public Property [Default_YN] As String
        Get
            Return m_Default_YN
        End Get
        Set(value As String)
            m_Default_YN = value
        End Set
    End Property
    ''' <summary>Gets or sets the Ref_Web_Template_Suffix_TX.</summary>
    ''' <value>The Ref_Web_Template_Suffix_TX.</value>
    Public Property [Ref_Web_Template_Suffix_TX] As String
        Get
            Return m_Ref_Web_Template_Suffix_TX
        End Get
        Set(value As String)
            m_Ref_Web_Template_Suffix_TX = value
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
