''' <summary>
''' Carries one record identified by a numeric ID between layers as a serializable bag of
''' properties: four control members (a Guid and three Boolean flags) and the data columns. Every
''' property is a pass-through to a private field, with no validation and no effect on any other
''' member. Flag and stamp consistency therefore depends on the calling code. As the class is
''' Serializable, field-based serializers record the private m_ fields, so renaming one changes what
''' is written and read back.
''' </summary>
<Serializable()> _
    Public Class dtoRefCustom


#Region "Control Items"

        ''' <summary>
        ''' Holds only the value a caller assigns; nothing here generates it, and it is unrelated to
        ''' Ref_Custom_ID.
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
        ''' Starts False; no member sets it, so callers decide when the object counts as inserted.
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
        ''' Editing a data property does not set this flag; callers must raise it themselves.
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
        ''' The class allows this to be True alongside IsInserted or HasChanges; resolving such a
        ''' mix is up to callers.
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
        ''' Nullable Decimal: Nothing until assigned, not 0, so check HasValue before reading
        ''' .Value.
        ''' </summary>
        Private m_Ref_Custom_ID As Decimal?            'WinControl: N/A

        Public Property Ref_Custom_ID() As Decimal?
            Get
                Return Me.m_Ref_Custom_ID
            End Get

            Set(ByVal Value As Decimal?)
                Me.m_Ref_Custom_ID = Value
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
        ''' Nullable Date; an unassigned stamp stays Nothing, and the same holds for Mod_DT and
        ''' OriginalMod_DT.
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
        ''' Any String is accepted as given, including Nothing; the class attaches no meaning to it.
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
        ''' Independent of Mod_DT; changing one never updates the other.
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
