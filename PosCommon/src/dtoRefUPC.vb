''' <summary>
''' Describes a UPC reference row by its code and name, with audit columns and change-tracking
''' members. Every property passes straight through to a private field without checks, and the class
''' sets none of its own flags. The Serializable attribute makes that field list the shape the
''' runtime serializer reads and writes.
''' </summary>
<Serializable> _
Public Class dtoRefUPC
    ''' <summary>
    ''' Held as a String, so characters such as leading zeros are kept exactly as assigned. No
    ''' length or digit check is done.
    ''' </summary>
    Private m_Ref_UPC_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_OriginalMod_DT As Date?
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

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
    ''' Assigning Ref_UPC_CD or Name_TX leaves this False. Change tracking depends entirely on the
    ''' caller.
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
    ''' Only a marker. The object keeps its data and stays usable after this is set.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Ref_UPC_CD As String
        Get
            Return m_Ref_UPC_CD
        End Get
        Set(value As String)
            m_Ref_UPC_CD = value
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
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

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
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

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores any text or Nothing and does not restrict input to Y or N.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Stays Nothing until a caller sets it. It is not derived from Mod_DT.
    ''' </summary>
    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
