''' <summary>
''' Holds a set of punch audit values as read-write properties, each a bare Get and Set over one
''' private field named with an m_ prefix. Nothing is validated, computed or cross-checked: the
''' current punch values, the Old_ values, Hour_Diff and the Mod_ timestamps are all stored exactly
''' as given. The Serializable attribute lets .NET formatter serialization copy the whole object,
''' private fields included. The empty Constructors region leaves only the implicit parameterless
''' constructor, so every field starts at its type's default.
''' </summary>
<Serializable()> _
Public Class dtoV_PunchAuditReport


#Region " Private Fields "

    ''' <summary>
    ''' The class never assigns this field itself, so an instance keeps the default Guid until a
    ''' caller sets DtoGUID.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' These three flags start as False, and the class never changes them. No setter below touches
    ''' HasChanges, so a caller that edits a property must raise that flag itself. IsInserted and
    ''' IsDeleted are not checked against each other, so both can be True at once.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Decimal? rather than Decimal lets a missing value stay Nothing instead of becoming 0.
    ''' HasValue tells the two cases apart, so a Punch_ID of 0 is a real value, not an unset one.
    ''' </summary>
    Private m_Punch_ID As Decimal?
    Private m_Activ_YN As String
    ''' <summary>
    ''' DateTime? fields start as Nothing. In VB a comparison such as Punch_DT &gt; Old_Punch_DT
    ''' yields Nothing when either side is Nothing, and an If on that result takes the False branch.
    ''' </summary>
    Private m_Punch_DT As DateTime?
    Private m_userid As Decimal?
    ''' <summary>
    ''' UserNum is a String here but a Decimal? in dtoV_QBEmployee. Moving the value between the two
    ''' needs an explicit conversion, which fails on non-numeric text.
    ''' </summary>
    Private m_UserNum As String
    Private m_UserName As String
    Private m_Name As String
    Private m_Ref_Punch_CD As String
    Private m_Ref_Punch_Type_CD As String
    Private m_Ref_Punch_Type_Name_TX As String
    ''' <summary>
    ''' The three modification timestamps are independent fields. Setting one does not fill or
    ''' convert the others, so a caller that wants them consistent must assign all three.
    ''' </summary>
    Private m_Mod_DT As DateTime?
    Private m_Mod_Client_DT As DateTime?
    Private m_Mod_UTC_DT As DateTime?
    Private m_Mod_BY_User As String
    Private m_Mod_BY As String
    Private m_Client_TX As String
    Private m_Client_Address_TX As String
    Private m_Change_From_ID As Decimal?
    ''' <summary>
    ''' The Old_ fields sit beside their current counterparts with no link between them: assigning
    ''' Punch_DT leaves Old_Punch_DT unchanged, and the reverse also holds.
    ''' </summary>
    Private m_Old_Punch_DT As DateTime?
    Private m_Old_Ref_Punch_CD As String
    Private m_Old_Ref_Punch_Type_Name_TX As String
    Private m_Old_Ref_Punch_Type_CD As String
    ''' <summary>
    ''' Hour_Diff is stored as given, not computed from Punch_DT and Old_Punch_DT. Under VB lifted
    ''' arithmetic, combining it with a Decimal? that is Nothing gives Nothing; for example, Nothing
    ''' + 2.5D is Nothing.
    ''' </summary>
    Private m_Hour_Diff As Decimal?
    ''' <summary>
    ''' OriginalMod_DT is kept apart from Mod_DT, and assigning Mod_DT does not copy its previous
    ''' value here.
    ''' </summary>
    Private m_OriginalMod_DT As DateTime?

#End Region

#Region " Constructors "

#End Region

#Region " Public Properties "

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

    Public Property Punch_ID() As Decimal?
        Get
            Return m_Punch_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Punch_ID = value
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

    Public Property Punch_DT() As DateTime?
        Get
            Return m_Punch_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Punch_DT = value
        End Set
    End Property

    ''' <summary>
    ''' VB ignores case in identifiers, so userid and UserID both compile against this property. A
    ''' case-sensitive lookup by name, such as the default Type.GetProperty, needs this exact
    ''' spelling.
    ''' </summary>
    Public Property userid() As Decimal?
        Get
            Return m_userid
        End Get
        Set(ByVal value As Decimal?)
            m_userid = value
        End Set
    End Property

    Public Property UserNum() As String
        Get
            Return m_UserNum
        End Get
        Set(ByVal value As String)
            m_UserNum = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return m_UserName
        End Get
        Set(ByVal value As String)
            m_UserName = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return m_Name
        End Get
        Set(ByVal value As String)
            m_Name = value
        End Set
    End Property

    Public Property Ref_Punch_CD() As String
        Get
            Return m_Ref_Punch_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Punch_CD = value
        End Set
    End Property

    Public Property Ref_Punch_Type_CD() As String
        Get
            Return m_Ref_Punch_Type_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Punch_Type_CD = value
        End Set
    End Property

    Public Property Ref_Punch_Type_Name_TX() As String
        Get
            Return m_Ref_Punch_Type_Name_TX
        End Get
        Set(ByVal value As String)
            m_Ref_Punch_Type_Name_TX = value
        End Set
    End Property

    Public Property Mod_DT() As DateTime?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_Client_DT() As DateTime?
        Get
            Return m_Mod_Client_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Mod_Client_DT = value
        End Set
    End Property

    Public Property Mod_UTC_DT() As DateTime?
        Get
            Return m_Mod_UTC_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Mod_UTC_DT = value
        End Set
    End Property

    Public Property Mod_BY_User() As String
        Get
            Return m_Mod_BY_User
        End Get
        Set(ByVal value As String)
            m_Mod_BY_User = value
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

    Public Property Client_TX() As String
        Get
            Return m_Client_TX
        End Get
        Set(ByVal value As String)
            m_Client_TX = value
        End Set
    End Property

    Public Property Client_Address_TX() As String
        Get
            Return m_Client_Address_TX
        End Get
        Set(ByVal value As String)
            m_Client_Address_TX = value
        End Set
    End Property

    Public Property Change_From_ID() As Decimal?
        Get
            Return m_Change_From_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Change_From_ID = value
        End Set
    End Property

    Public Property Old_Punch_DT() As DateTime?
        Get
            Return m_Old_Punch_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Old_Punch_DT = value
        End Set
    End Property

    Public Property Old_Ref_Punch_CD() As String
        Get
            Return m_Old_Ref_Punch_CD
        End Get
        Set(ByVal value As String)
            m_Old_Ref_Punch_CD = value
        End Set
    End Property

    Public Property Old_Ref_Punch_Type_Name_TX() As String
        Get
            Return m_Old_Ref_Punch_Type_Name_TX
        End Get
        Set(ByVal value As String)
            m_Old_Ref_Punch_Type_Name_TX = value
        End Set
    End Property

    Public Property Old_Ref_Punch_Type_CD() As String
        Get
            Return m_Old_Ref_Punch_Type_CD
        End Get
        Set(ByVal value As String)
            m_Old_Ref_Punch_Type_CD = value
        End Set
    End Property

    Public Property Hour_Diff() As Decimal?
        Get
            Return m_Hour_Diff
        End Get
        Set(ByVal value As Decimal?)
            m_Hour_Diff = value
        End Set
    End Property

    Public Property OriginalMod_DT() As DateTime?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As DateTime?)
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
