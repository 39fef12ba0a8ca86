''' <summary>
''' Holds one row's values, including a raw byte array and a separate text path, plus a
''' caller-assigned Guid and three status flags. Each property is a plain pass-through to its field.
''' The byte array is handed in and out by reference, so callers share one array with the object.
''' Nothing ties the bytes, the path and the Type text together, and no setter raises HasChanges.
''' Because the class is Serializable, field-based serialization writes the whole array's contents
''' along with every other field.
''' </summary>
<Serializable()>
Public Class dtoRef_File

    ''' <summary>
    ''' Nullable; an unassigned key reads as Nothing, and .Value then throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Ref_File_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Backs the bracketed Type property. Those brackets are required because Type is a reserved
    ''' word in Visual Basic, while the brackets on the other property names are optional.
    ''' </summary>
    Private m_Type As String
    ''' <summary>
    ''' An array reference, so Nothing until assigned. When the object is serialized, every byte is
    ''' written, so large contents make the serialized form correspondingly large.
    ''' </summary>
    Private m_Value_BL As Byte()
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Independent of m_Value_BL: setting a path loads no bytes, and setting bytes leaves the path
    ''' as it was.
    ''' </summary>
    Private m_FilePath As String
    Private m_Activ_YN As String
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Set only by callers; the class creates no value for it.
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
    ''' Not raised by any column setter, including Value_BL, so replacing the bytes leaves this flag
    ''' unchanged.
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

    ''' <summary>Gets or sets the Ref_File_ID.</summary>
    ''' <value>The Ref_File_ID.</value>
    Public Property [Ref_File_ID] As Nullable(Of Decimal)
        Get
            Return m_Ref_File_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ref_File_ID = value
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
    ''' <summary>Gets or sets the Type.</summary>
    ''' <value>The Type.</value>
    Public Property [Type] As String
        Get
            Return m_Type
        End Get
        Set(value As String)
            m_Type = value
        End Set
    End Property
    ''' <summary>Gets or sets the Value_BL.</summary>
    ''' <value>The Value_BL.</value>
    Public Property [Value_BL] As Byte()
        Get
            ' Returns the stored array itself, not a copy, so writing into the returned array
            ' changes this object's contents.
            Return m_Value_BL
        End Get
        Set(value As Byte())
            ' Keeps the caller's array reference, so later writes into that array by the caller
            ' also show up through Value_BL.
            m_Value_BL = value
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
    ''' <summary>Gets or sets the FilePath.</summary>
    ''' <value>The FilePath.</value>
    Public Property [FilePath] As String
        Get
            Return m_FilePath
        End Get
        Set(value As String)
            m_FilePath = value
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
