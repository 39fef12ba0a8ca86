' Holds the header of a sub-menu: id, name, number text, a type code with its text, an action
' text, a store id kept as text, a layout file path, a layout JSON string, audit fields and a
' second modification date. Properties only store and return values, so neither the file path nor
' the JSON is read, parsed or validated here. The serializable object carries the same tracking
' flags and DtoGUID as the other objects, set only by callers.
Option Explicit On
Option Strict On

<System.Serializable()>
Public Class dtoPosSubMenuHeader
    Private m_Sub_Menu_Header_ID As Decimal?
    Private m_Sub_Menu_Name_TX As String
    ''' <summary>
    ''' Layout_FilePath_TX and Layout_Json_TX are independent; both can hold a value at once, and
    ''' the class chooses neither.
    ''' </summary>
    Private m_Layout_FilePath_TX As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Mod_By uses a lowercase y, unlike Creat_BY; VB code written as Mod_BY still binds here, but
    ''' name matching that is case-sensitive, as default reflection lookups are, treats the
    ''' spellings as different.
    ''' </summary>
    Private m_Mod_By As String
    Private m_Mod_DT As Date?
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    ''' <summary>
    ''' Ref_Sub_Menu_Type_CD and Ref_Sub_Menu_Type_TX are stored separately; changing the code does
    ''' not update the text.
    ''' </summary>
    Private m_Ref_Sub_Menu_Type_CD As String
    Private m_Sub_Menu_No_TX As String
    Private m_SLAction_TX As String
    Private m_Ref_Sub_Menu_Type_TX As String
    ''' <summary>
    ''' Store_ID is a String here, while the other classes hold it as Decimal?; under Option Strict
    ''' On, copying between them needs an explicit conversion, and Decimal.Parse throws on Nothing
    ''' or non-numeric text.
    ''' </summary>
    Private m_Store_ID As String
    ''' <summary>
    ''' The JSON is kept as raw text, so the whole layout lives in this one string and is serialized
    ''' with the object.
    ''' </summary>
    Private m_Layout_Json_TX As String
    ''' <summary>
    ''' Separate from m_Mod_DT; setting Mod_DT does not copy into it, so both must be assigned if
    ''' both are needed.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Public Property Sub_Menu_Header_ID As Decimal?
        Get
            Return m_Sub_Menu_Header_ID
        End Get
        Set(value As Decimal?)
            m_Sub_Menu_Header_ID = value
        End Set
    End Property
    Public Property Sub_Menu_Name_TX As String
        Get
            Return m_Sub_Menu_Name_TX
        End Get
        Set(value As String)
            m_Sub_Menu_Name_TX = value
        End Set
    End Property

    Public Property Layout_FilePath_TX As String
        Get
            Return m_Layout_FilePath_TX
        End Get
        Set(value As String)
            m_Layout_FilePath_TX = value
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Mod_By As String
        Get
            Return m_Mod_By
        End Get
        Set(value As String)
            m_Mod_By = value
        End Set
    End Property

    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Ref_Sub_Menu_Type_CD As String
        Get
            Return m_Ref_Sub_Menu_Type_CD
        End Get
        Set(value As String)
            m_Ref_Sub_Menu_Type_CD = value
        End Set
    End Property

    Public Property Sub_Menu_No_TX As String
        Get
            Return m_Sub_Menu_No_TX
        End Get
        Set(value As String)
            m_Sub_Menu_No_TX = value
        End Set
    End Property

    Public Property SLAction_TX As String
        Get
            Return m_SLAction_TX
        End Get
        Set(value As String)
            m_SLAction_TX = value
        End Set
    End Property

    Public Property Ref_Sub_Menu_Type_TX As String
        Get
            Return m_Ref_Sub_Menu_Type_TX
        End Get
        Set(value As String)
            m_Ref_Sub_Menu_Type_TX = value
        End Set
    End Property

    Public Property Store_ID As String
        Get
            Return m_Store_ID
        End Get
        Set(value As String)
            m_Store_ID = value
        End Set
    End Property

    Public Property Layout_Json_TX As String
        Get
            Return m_Layout_Json_TX
        End Get
        Set(value As String)
            m_Layout_Json_TX = value
        End Set
    End Property


    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
