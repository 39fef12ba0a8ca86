''' <summary>
''' Carries one entry of a user dropdown list between layers as a serializable property bag: four
''' control members (a Guid and three Boolean flags) and the data columns, keyed by a String code.
''' Every property is a pass-through to its own private field, with no validation and no effect on
''' any other member. The calling code must keep the flags, key and stamps consistent. Since the
''' class is Serializable, field-based serializers work on the private m_ fields, so renaming one
''' changes what is written and read back.
''' </summary>
<Serializable()> _
    Public Class dtorefCustomUserDropdown17


#Region "Control Items"

        ''' <summary>
        ''' Holds only a caller-assigned Guid; nothing here creates it, and it is separate from the
        ''' code key.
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
        ''' Starts False; no member in the class sets it.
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
        ''' Editing a data property does not raise this flag; callers must set it themselves.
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
        ''' Not exclusive with IsInserted or HasChanges; the class lets all three be True at once.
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
        ''' String code key with no length or emptiness check; Nothing until a caller assigns it.
        ''' </summary>
        Private m_Ref_Custom_User_Dropdown_17_CD As String            'WinControl: N/A

        Public Property Ref_Custom_User_Dropdown_17_CD() As String
            Get
                Return Me.m_Ref_Custom_User_Dropdown_17_CD
            End Get

            Set(ByVal Value As String)
                Me.m_Ref_Custom_User_Dropdown_17_CD = Value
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
        ''' Nullable so a missing stamp stays Nothing; Mod_DT and OriginalMod_DT behave alike.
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
        ''' Any String, including Nothing, is stored as given; the class gives it no meaning.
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
        ''' Not linked to Mod_DT; assigning one never updates the other, so each is set explicitly.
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
