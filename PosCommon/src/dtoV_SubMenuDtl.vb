''' <summary>
''' Serializable record that carries a sub-menu button together with its header's fields in one
''' object. Button and header values sit side by side with no link kept between them, so changing
''' one side never updates the other.
''' </summary>
<Serializable()> Public Class dtoV_SubMenuDtl

        ''' <summary>
        ''' With runtime serialization, field names form the serialized shape. Keep them stable.
        ''' </summary>
        Private m_DtoGUID As System.Guid
        ''' <summary>
        ''' IsInserted, HasChanges and IsDeleted are independent Booleans that start False, and
        ''' nothing here stops IsInserted and IsDeleted from both being True, so code that chooses
        ''' between insert and delete has to settle which flag it checks first.
        ''' </summary>
        Private m_IsInserted As Boolean
        ''' <summary>
        ''' No setter raises this flag; edits must mark the record as changed.
        ''' </summary>
        Private m_HasChanges As Boolean
        Private m_IsDeleted As Boolean
        ''' <summary>
        ''' Nullable IDs keep "no value" apart from 0. In VB, SubMenu_ID = 0 yields Nothing rather
        ''' than True when the field is Nothing, and an If treats that as False. Reading .Value on
        ''' an empty ID throws InvalidOperationException, while GetValueOrDefault() returns 0.
        ''' </summary>
        Private m_SubMenu_ID As System.Nullable(Of System.Decimal)
        ''' <summary>
        ''' The button's store. Header_Store_ID holds the header's store separately, and nothing
        ''' here requires the two to match.
        ''' </summary>
        Private m_Detail_Store_ID As System.Nullable(Of System.Decimal)
        ''' <summary>
        ''' Menu_ID, MenuItem_ID and Item_ID are stored side by side, and nothing checks that the
        ''' item belongs to the menu item or that the menu item belongs to the menu.
        ''' </summary>
        Private m_Menu_ID As System.Nullable(Of System.Decimal)
        Private m_MenuItem_ID As System.Nullable(Of System.Decimal)
        Private m_Item_ID As System.Nullable(Of System.Decimal)
        Private m_Name_TX As System.String
        Private m_ImageUrl_TX As System.String
        ''' <summary>
        ''' Color_TX and ImageUrl_TX are raw strings; no colour parsing or URL checking happens
        ''' here, so any text a caller assigns is kept.
        ''' </summary>
        Private m_Color_TX As System.String
        ''' <summary>
        ''' Creat_DT keeps whatever DateTime the caller passes, including its Kind, with no
        ''' conversion to local time or UTC. A Nothing date also stays distinct from
        ''' DateTime.MinValue.
        ''' </summary>
        Private m_Creat_DT As System.Nullable(Of System.DateTime)
        ''' <summary>
        ''' Creat_BY and Mod_BY are free text with no tie to Creat_DT or Mod_DT. Setting a date
        ''' leaves the matching user field as it was, and setting a user leaves the date as it was.
        ''' </summary>
        Private m_Creat_BY As System.String
        Private m_Mod_DT As System.Nullable(Of System.DateTime)
        Private m_Mod_BY As System.String
        ''' <summary>
        ''' Detail_Activ_YN and Header_Activ_YN are separate. A button can be marked active while
        ''' its header is not, and the reverse. Both are free strings not limited to Y or N.
        ''' </summary>
        Private m_Detail_Activ_YN As System.String
        Private m_Header_Activ_YN As System.String
        ''' <summary>
        ''' SKU_TX and Item_ID are independent. Setting one neither looks up nor overwrites the
        ''' other, so the two can disagree.
        ''' </summary>
        Private m_SKU_TX As System.String
        ''' <summary>
        ''' Control_Name_TX is plain text; nothing in this class resolves it to a control or checks
        ''' that such a control exists.
        ''' </summary>
        Private m_Control_Name_TX As System.String
        ''' <summary>
        ''' Nullable. When it is Nothing, the header fields below hold whatever the caller set;
        ''' nothing clears them.
        ''' </summary>
        Private m_Sub_Menu_Header_ID As System.Nullable(Of System.Decimal)
        ''' <summary>
        ''' Header_Name_TX is separate from Name_TX, and no setter copies one into the other, so the
        ''' button and its header can carry different names.
        ''' </summary>
        Private m_Header_Name_TX As System.String
        ''' <summary>
        ''' Layout_FilePath_TX and Layout_Json_TX are separate strings. Neither is read from or
        ''' written to the other here, so the JSON is not loaded from the path.
        ''' </summary>
        Private m_Layout_FilePath_TX As System.String
        ''' <summary>
        ''' Stored as raw text; nothing parses or checks the JSON here.
        ''' </summary>
        Private m_Layout_Json_TX As System.String
        ''' <summary>
        ''' Ref_Sub_Menu_Type_CD accepts any string. No list of allowed codes is enforced here, and
        ''' case is kept exactly as assigned.
        ''' </summary>
        Private m_Ref_Sub_Menu_Type_CD As System.String
        ''' <summary>
        ''' Sub_Menu_No_TX is text, so ordinal sorting puts "10" before "9"; callers that need
        ''' numeric order have to convert it first.
        ''' </summary>
        Private m_Sub_Menu_No_TX As System.String
        Private m_Header_Store_ID As System.Nullable(Of System.Decimal)
        ''' <summary>
        ''' SLAction_TX is a free string with no set of permitted values checked in this class.
        ''' </summary>
        Private m_SLAction_TX As System.String
        ''' <summary>
        ''' Assigned separately from Mod_DT; neither setter changes the other.
        ''' </summary>
        Private m_OriginalMod_DT As System.Nullable(Of System.DateTime)

#Region "Public Properties"

    ''' <summary>
    ''' Every property in this region is a plain pass-through. The getter returns its backing field
    ''' and the setter stores the value unchanged, with no validation, no HasChanges update and no
    ''' change notification.
    ''' </summary>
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
        ''' Setting HasChanges to False only lowers the flag; no field value is reverted, and no
        ''' earlier state is kept to revert to.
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
        ''' Setting IsDeleted neither clears nor locks any field, so a record marked deleted can
        ''' still be read and edited through every other property.
        ''' </summary>
        Public Property IsDeleted As Boolean
            Get
                Return m_IsDeleted
            End Get
            Set(value As Boolean)
                m_IsDeleted = value
            End Set
        End Property

        Public Property SubMenu_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_SubMenu_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_SubMenu_ID = Value
            End Set
        End Property


        Public Property Detail_Store_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Detail_Store_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Detail_Store_ID = Value
            End Set
        End Property

    Public Property Menu_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Menu_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Menu_ID = Value
            End Set
        End Property


        Public Property MenuItem_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_MenuItem_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_MenuItem_ID = Value
            End Set
        End Property


        Public Property Item_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Item_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Item_ID = Value
            End Set
        End Property


        ''' <summary>
        ''' Name_TX is stored without trimming or case folding, so " Tea" and "Tea" are kept as
        ''' different values.
        ''' </summary>
        Public Property Name_TX As System.String
            Get
                Return m_Name_TX
            End Get
            Set(ByVal Value As System.String)
                m_Name_TX = Value
            End Set
        End Property


        Public Property ImageUrl_TX As System.String
            Get
                Return m_ImageUrl_TX
            End Get
            Set(ByVal Value As System.String)
                m_ImageUrl_TX = Value
            End Set
        End Property


        Public Property Color_TX As System.String
            Get
                Return m_Color_TX
            End Get
            Set(ByVal Value As System.String)
                m_Color_TX = Value
            End Set
        End Property


        Public Property Creat_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_Creat_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_Creat_DT = Value
            End Set
        End Property


        Public Property Creat_BY As System.String
            Get
                Return m_Creat_BY
            End Get
            Set(ByVal Value As System.String)
                m_Creat_BY = Value
            End Set
        End Property


        Public Property Mod_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_Mod_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_Mod_DT = Value
            End Set
        End Property


        Public Property Mod_BY As System.String
            Get
                Return m_Mod_BY
            End Get
            Set(ByVal Value As System.String)
                m_Mod_BY = Value
            End Set
        End Property


        ''' <summary>
        ''' Comparisons against "Y" depend on case under the default Option Compare Binary, so "y" =
        ''' "Y" is False. A Detail_Activ_YN of Nothing also matches neither "Y" nor "N" unless the
        ''' caller handles it.
        ''' </summary>
        Public Property Detail_Activ_YN As System.String
            Get
                Return m_Detail_Activ_YN
            End Get
            Set(ByVal Value As System.String)
                m_Detail_Activ_YN = Value
            End Set
        End Property

        Public Property Header_Activ_YN As System.String
            Get
                Return m_Header_Activ_YN
            End Get
            Set(ByVal Value As System.String)
                m_Header_Activ_YN = Value
            End Set
        End Property

        Public Property SKU_TX As System.String
            Get
                Return m_SKU_TX
            End Get
            Set(ByVal Value As System.String)
                m_SKU_TX = Value
            End Set
        End Property

        Public Property Control_Name_TX As System.String
            Get
                Return m_Control_Name_TX
            End Get
            Set(ByVal Value As System.String)
                m_Control_Name_TX = Value
            End Set
        End Property


        ''' <summary>
        ''' Replacing Sub_Menu_Header_ID with another header's ID keeps the old header's name,
        ''' store, active flag and layout values until each one is set again.
        ''' </summary>
        Public Property Sub_Menu_Header_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Sub_Menu_Header_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Sub_Menu_Header_ID = Value
            End Set
        End Property

        Public Property Header_Name_TX As System.String
            Get
                Return m_Header_Name_TX
            End Get
            Set(ByVal Value As System.String)
                m_Header_Name_TX = Value
            End Set
        End Property


        Public Property Layout_FilePath_TX As System.String
            Get
                Return m_Layout_FilePath_TX
            End Get
            Set(ByVal Value As System.String)
                m_Layout_FilePath_TX = Value
            End Set
        End Property

        Public Property Layout_Json_TX As System.String
            Get
                Return m_Layout_Json_TX
            End Get
            Set(ByVal Value As System.String)
                m_Layout_Json_TX = Value
            End Set
        End Property


        ''' <summary>
        ''' The type code is stored exactly as given, so a code that differs only by case or by
        ''' surrounding spaces is kept as a separate value.
        ''' </summary>
        Public Property Ref_Sub_Menu_Type_CD As System.String
    Get
        Return m_Ref_Sub_Menu_Type_CD
    End Get
    Set(ByVal Value As System.String)
        m_Ref_Sub_Menu_Type_CD = Value
    End Set
End Property

Public Property Sub_Menu_No_TX As System.String
    Get
        Return m_Sub_Menu_No_TX
    End Get
    Set(ByVal Value As System.String)
        m_Sub_Menu_No_TX = Value
    End Set
End Property

''' <summary>
''' Header_Store_ID is held apart from the button's store, so filtering by store has to state which
''' of the two IDs it uses.
''' </summary>
Public Property Header_Store_ID As System.Nullable(Of System.Decimal)
        Get
            Return m_Header_Store_ID
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            m_Header_Store_ID = Value
        End Set
    End Property
    Public Property SLAction_TX As System.String
        Get
            Return m_SLAction_TX
        End Get
        Set(ByVal Value As System.String)
            m_SLAction_TX = Value
        End Set
    End Property

    Public Property OriginalMod_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_OriginalMod_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_OriginalMod_DT = Value
            End Set
        End Property


#End Region

End Class
