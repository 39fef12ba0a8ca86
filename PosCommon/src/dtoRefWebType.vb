''' <summary>
''' Carries one row keyed by a text code, plus a caller-assigned Guid and three status flags. Every
''' property reads or writes its own field and does nothing else. No setter checks or links values,
''' and no column change touches HasChanges, so callers own all bookkeeping. The Serializable mark
''' makes field-based serializers carry every private field, including the flags.
''' </summary>
<Serializable()>
Public Class dtoRefWebType

    ''' <summary>
    ''' The key is a string rather than a Nullable number, so an unset key reads as Nothing and no
    ''' HasValue test applies. The setter stores the code with no trimming or case change.
    ''' </summary>
    Private m_Web_Type_CD As String
    Private m_Type_Name_TX As String
    ''' <summary>
    ''' Any string is accepted, Nothing included; the class does not restrict its values.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    ''' <summary>
    ''' Kept separate from m_Mod_DT and never filled from it here, so a caller wanting both values
    ''' must assign each.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Holds only what a caller assigns; no constructor here generates it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Starts False. Setting it is bookkeeping only and clears no column value.
    ''' </summary>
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
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            ' No column setter in this class sets this flag, so it reflects edits only if the
            ' caller marks them.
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

    ''' <summary>Gets or sets the Web_Type_CD.</summary>
    ''' <value>The Web_Type_CD.</value>
    Public Property [Web_Type_CD] As String
        Get
            Return m_Web_Type_CD
        End Get
        Set(value As String)
            m_Web_Type_CD = value
        End Set
    End Property
    ''' <summary>Gets or sets the Type_Name_TX.</summary>
    ''' <value>The Type_Name_TX.</value>
    Public Property [Type_Name_TX] As String
        Get
            Return m_Type_Name_TX
        End Get
        Set(value As String)
            m_Type_Name_TX = value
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
