''' <summary>
''' Carries one customer group record between layers as a serializable property bag: four control
''' members (a Guid and three Boolean flags) followed by the data columns, including a numeric ID
''' and text for color and formula. Each property reads and writes its own private field unchanged,
''' with no validation, conversion or side effect. No property touches another, so the flags, stamps
''' and ID stay consistent only through the caller. The Serializable attribute makes field-based
''' serializers work on the private m_ fields, so renaming or retyping one changes the serialized
''' shape.
''' </summary>
<Serializable()> _
    Public Class dtoRefCustGroup


#Region "Control Items"

        ''' <summary>
        ''' Only ever holds what a caller assigns; no constructor or member here creates it, and it
        ''' is distinct from Ref_Cust_Group_ID.
        ''' </summary>
        Private m_DtoGUID As Guid             'WinControl: N/A

        Public Property DtoGUID() As Guid
            Get
                Return Me.m_DtoGUID
            End Get

            Set(ByVal Value As Guid)
                Me.m_DtoGUID = Value
            End Set
        End Property

        ''' <summary>
        ''' False on a new instance; nothing in the class sets it, so the caller owns its meaning.
        ''' </summary>
        Private m_IsInserted As Boolean       'WinControl: N/A

        Public Property IsInserted() As Boolean
            Get
                Return Me.m_IsInserted
            End Get

            Set(ByVal Value As Boolean)
                Me.m_IsInserted = Value
            End Set
        End Property

        ''' <summary>
        ''' Not raised automatically: setting Name_TX, Color_TX or any other property leaves this
        ''' flag untouched.
        ''' </summary>
        Private m_HasChanges As Boolean       'WinControl: N/A

        Public Property HasChanges() As Boolean
            Get
                Return Me.m_HasChanges
            End Get

            Set(ByVal Value As Boolean)
                Me.m_HasChanges = Value
            End Set
        End Property

        ''' <summary>
        ''' Can be True together with IsInserted and HasChanges; the class does not make the flags
        ''' mutually exclusive.
        ''' </summary>
        Private m_IsDeleted As Boolean        'WinControl: N/A

        Public Property IsDeleted() As Boolean
            Get
                Return Me.m_IsDeleted
            End Get

            Set(ByVal Value As Boolean)
                Me.m_IsDeleted = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Nullable Decimal, so a group not yet given an ID holds Nothing rather than 0; reading
        ''' .Value while HasValue is False throws.
        ''' </summary>
        Private m_Ref_Cust_Group_ID As Decimal?            'WinControl: N/A

        Public Property Ref_Cust_Group_ID() As Decimal?
            Get
                Return Me.m_Ref_Cust_Group_ID
            End Get

            Set(ByVal Value As Decimal?)
                Me.m_Ref_Cust_Group_ID = Value
            End Set
        End Property

        Private m_Name_TX As String                     'WinControl: N/A

        Public Property Name_TX() As String
            Get
                Return Me.m_Name_TX
            End Get

            Set(ByVal Value As String)
                Me.m_Name_TX = Value
            End Set
        End Property

        ''' <summary>
        ''' Nullable like the other date members; Nothing means no stamp was assigned.
        ''' </summary>
        Private m_Creat_DT As Date?            'WinControl: N/A

        Public Property Creat_DT() As Date?
            Get
                Return Me.m_Creat_DT
            End Get

            Set(ByVal Value As Date?)
                Me.m_Creat_DT = Value
            End Set
        End Property

        Private m_Creat_BY As String           'WinControl: N/A

        Public Property Creat_BY() As String
            Get
                Return Me.m_Creat_BY
            End Get

            Set(ByVal Value As String)
                Me.m_Creat_BY = Value
            End Set
        End Property

        Private m_Mod_DT As Date?            'WinControl: N/A

        Public Property Mod_DT() As Date?
            Get
                Return Me.m_Mod_DT
            End Get

            Set(ByVal Value As Date?)
                Me.m_Mod_DT = Value
            End Set
        End Property

        Private m_Mod_BY As String           'WinControl: N/A

        Public Property Mod_BY() As String
            Get
                Return Me.m_Mod_BY
            End Get

            Set(ByVal Value As String)
                Me.m_Mod_BY = Value
            End Set
        End Property

        ''' <summary>
        ''' Free String with no restriction on its value; nothing here maps it to True or False.
        ''' </summary>
        Private m_Activ_YN As String            'WinControl: N/A

        Public Property Activ_YN() As String
            Get
                Return Me.m_Activ_YN
            End Get

            Set(ByVal Value As String)
                Me.m_Activ_YN = Value
            End Set
        End Property

        ''' <summary>
        ''' Plain text stored as given; the class neither parses nor checks it.
        ''' </summary>
        Private m_Color_TX As String            'WinControl: N/A

        Public Property Color_TX() As String
            Get
                Return Me.m_Color_TX
            End Get

            Set(ByVal Value As String)
                Me.m_Color_TX = Value
            End Set
        End Property

        ''' <summary>
        ''' Stored verbatim; no member parses or evaluates this text, so any errors in it surface
        ''' only where another layer uses it.
        ''' </summary>
        Private m_Formula_TX As String          'WinControl: N/A

        Public Property Formula_TX() As String
            Get
                Return Me.m_Formula_TX
            End Get

            Set(ByVal Value As String)
                Me.m_Formula_TX = Value
            End Set
        End Property

        ''' <summary>
        ''' Like Activ_YN, a String with no check on its content; nothing here ties it to other
        ''' instances.
        ''' </summary>
        Private m_Default_WebGroup_YN As String            'WinControl: N/A

        Public Property Default_WebGroup_YN() As String
            Get
                Return Me.m_Default_WebGroup_YN
            End Get

            Set(ByVal Value As String)
                Me.m_Default_WebGroup_YN = Value
            End Set
        End Property

        ''' <summary>
        ''' Kept separately from Mod_DT; setting Mod_DT does not copy into it, so each must be
        ''' assigned by the caller.
        ''' </summary>
        Private m_OriginalMod_DT As Date?    'WinControl: N/A

        Public Property OriginalMod_DT() As Date?
            Get
                Return m_OriginalMod_DT
            End Get

            Set(ByVal Value As Date?)
                m_OriginalMod_DT = Value
            End Set
        End Property


    End Class
