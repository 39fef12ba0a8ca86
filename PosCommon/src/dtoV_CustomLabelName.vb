''' <summary>
''' Carries thirteen data values and four bookkeeping values as a passive record. Every public
''' property simply reads or writes its own private field, with no checks, defaults or links between
''' fields. Nothing here assigns DtoGUID, IsInserted, HasChanges or IsDeleted, and setting a data
''' property does not raise HasChanges, so whatever code fills or edits the object must keep those
''' flags itself. Being Serializable, the object can be copied by formatters that write its private
''' fields.
''' </summary>
<Serializable> _
Public Class dtoV_CustomLabelName
    ''' <summary>
    ''' Nullable so an unassigned ID can be told apart from zero: until it is set,
    ''' Label_Name_ID.HasValue is False and reading .Value throws, while GetValueOrDefault() gives
    ''' 0.
    ''' </summary>
    Private m_Label_Name_ID As Nullable(Of Decimal)
    Private m_Ref_Label_Name_CD As String
    ''' <summary>
    ''' Text fields start as Nothing until assigned, so calling a method such as Trim on an unset
    ''' Value_TX throws NullReferenceException.
    ''' </summary>
    Private m_Value_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Activ_YN and Visible_YN are plain strings, so the class accepts any text. Tests on them are
    ''' text comparisons, and casing or stray spaces in stored values are not normalised here.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Table_Name_TX As String
    Private m_Visible_YN As String
    Private m_Ref_Label_Name_TX As String
    Private m_Mod_BY As String
    ''' <summary>
    ''' OriginalMod_DT is stored apart from Mod_DT, and assigning one leaves the other unchanged, so
    ''' keeping both values consistent is up to the caller.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' No Guid is generated here; the field keeps its default until a caller assigns DtoGUID.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' HasChanges is a plain flag that no setter in this class flips, so changing Value_TX alone
    ''' leaves HasChanges False.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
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
    Public Property Label_Name_ID() As Nullable(Of Decimal)
        Get
            Return m_Label_Name_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Label_Name_ID = value
        End Set
    End Property
    Public Property Ref_Label_Name_CD() As String
        Get
            Return m_Ref_Label_Name_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Label_Name_CD = value
        End Set
    End Property
    Public Property Value_TX() As String
        Get
            Return m_Value_TX
        End Get
        Set(ByVal value As String)
            m_Value_TX = value
        End Set
    End Property
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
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
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property
    Public Property Table_Name_TX() As String
        Get
            Return m_Table_Name_TX
        End Get
        Set(ByVal value As String)
            m_Table_Name_TX = value
        End Set
    End Property
    Public Property Visible_YN() As String
        Get
            Return m_Visible_YN
        End Get
        Set(ByVal value As String)
            m_Visible_YN = value
        End Set
    End Property
    Public Property Ref_Label_Name_TX() As String
        Get
            Return m_Ref_Label_Name_TX
        End Get
        Set(ByVal value As String)
            m_Ref_Label_Name_TX = value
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
    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
