''' <summary>
''' Holds one label-name record as nullable numbers, nullable dates and plain strings, plus four
''' bookkeeping members (DtoGUID, IsInserted, HasChanges, IsDeleted) that callers use to track the
''' object. Every property reads or writes its private field directly, with no checks, conversion or
''' side effects. Nothing inside the class sets the bookkeeping members, so whatever code loads or
''' edits the object must keep them in step. The class is marked Serializable and no field is
''' excluded, so a serialized copy carries all private fields, the flags and OriginalMod_DT
''' included.
''' </summary>
<Serializable()> _
Public Class dtoCustomLabelName

    ''' <summary>
    ''' Nullable, so an object that has not yet been given an identifier has HasValue False rather
    ''' than 0. As a Decimal it also accepts fractional values, which the class does not reject.
    ''' </summary>
    Private m_Label_Name_ID As System.Nullable(Of Decimal)
    Private m_Ref_Label_Name_CD As String
    Private m_Value_TX As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Table_Name_TX As String
    Private m_Visible_YN As String

    ''' <summary>
    ''' Kept apart from m_Mod_DT. Assigning Mod_DT never copies into this field or compares with it,
    ''' so code that needs the earlier timestamp must set this one itself.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of System.DateTime)

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The class never generates this value. A new instance keeps the structure's default until a
    ''' caller assigns one.
    ''' </summary>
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
    ''' No property setter raises this flag. Changing Value_TX or any other field leaves it False
    ''' unless the caller sets it.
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
    ''' <summary>
    ''' Independent of IsInserted and HasChanges. The class allows any combination, for example
    ''' IsInserted and IsDeleted both True, and leaves callers to decide what it means.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    Public Property Label_Name_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Label_Name_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Label_Name_ID = value
        End Set
    End Property

    Public Property Ref_Label_Name_CD() As String
        Get
            Return Me.m_Ref_Label_Name_CD
        End Get
        Set(value As String)
            Me.m_Ref_Label_Name_CD = value
        End Set
    End Property

    Public Property Value_TX() As String
        Get
            Return Me.m_Value_TX
        End Get
        Set(value As String)
            Me.m_Value_TX = value
        End Set
    End Property

    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Store_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Store_ID = value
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

    Public Property Table_Name_TX() As String
        Get
            Return Me.m_Table_Name_TX
        End Get
        Set(value As String)
            Me.m_Table_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given. The setter does not trim, change case or limit the text to
    ''' particular letters, so Nothing, an empty string and a long value are all kept.
    ''' </summary>
    Public Property Visible_YN() As String
        Get
            Return Me.m_Visible_YN
        End Get
        Set(value As String)
            Me.m_Visible_YN = value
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
