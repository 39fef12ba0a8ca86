''' <summary>
''' Carries one row's column values together with a client-side identifier and three status flags.
''' Each property simply reads or writes its own private field, with no checks, conversions or side
''' effects. Setting a column property never sets HasChanges, and IsInserted, HasChanges and
''' IsDeleted never update one another, so the code that loads, edits and saves these objects has to
''' keep them consistent itself. Because the class is marked Serializable, field-based runtime
''' serializers include every private field, flags and identifier too, so renaming or retyping a
''' field can stop older serialized data from loading.
''' </summary>
<Serializable()>
Public Class dtoRefWebCategory

    ''' <summary>
    ''' Nullable, so a row whose key has not been assigned reads back as Nothing. Calling .Value in
    ''' that state throws InvalidOperationException, so test HasValue first.
    ''' </summary>
    Private m_Ref_Web_Category_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Kept as text exactly as given, so no numeric parsing, padding or formatting is applied on
    ''' the way in or out.
    ''' </summary>
    Private m_Web_Category_Num_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Any string is accepted here, including Nothing. The class does not limit it to any set of
    ''' values.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' Kept apart from m_Mod_DT and never copied from it by this class, so a caller that needs both
    ''' an earlier and a current modified date must assign each one.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Holds whatever Guid the caller assigns. The class has no constructor or initializer that
    ''' creates one, so a new instance keeps the Guid type's default until it is set.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The three flags below start as False on a new instance and change only through their
    ''' setters.
    ''' </summary>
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
    ''' No column setter in this class touches this flag, so editing Name_TX or any other column
    ''' leaves it as it was until a caller sets it.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    ''' <summary>
    ''' Only a flag: setting it removes nothing and leaves every column value in place.
    ''' </summary>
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

    ''' <summary>Gets or sets the Ref_Web_Category_ID.</summary>
    ''' <value>The Ref_Web_Category_ID.</value>
    Public Property [Ref_Web_Category_ID] As Nullable(Of Decimal)
        Get
            Return m_Ref_Web_Category_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ref_Web_Category_ID = value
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
    ''' <summary>Gets or sets the Web_Category_Num_TX.</summary>
    ''' <value>The Web_Category_Num_TX.</value>
    Public Property [Web_Category_Num_TX] As String
        Get
            Return m_Web_Category_Num_TX
        End Get
        Set(value As String)
            m_Web_Category_Num_TX = value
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
