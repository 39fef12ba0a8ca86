' Holds one sub-menu row as an editable business object: it loads values from a
' PosCommon.dtoV_SubMenu, lets callers change them through change-notifying properties, and writes
' them back into a fresh DTO. Each column lives in three fields: the current value, an "Old" copy
' taken by BeginEdit and restored by CancelEdit, and an "Org" copy set by AcceptChanges and read
' through the Original properties. LoadDataFromDto writes all columns between StartDataLoad and
' EndDataLoad and, by default, then accepts them, so the Original values match what was loaded.
' Each setter raises NotifyPropertyChanged only when the stored value really changes, and GetDto
' and GetClone read the columns back out through the getters.
Imports PosCommon

''' <summary>
''' The edit and change-tracking state used below (m_Editing, m_NewObject, IsDeleted, IsInserted,
''' HasChanges) and the child-DTO hooks are not declared in this class and come from the base class;
''' this class supplies the per-column copying between the three field sets.
''' </summary>
Public Class V_SubMenu
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Identity carried to and from the DTO; GetClone gives the copy a new Guid so the copy does
    ''' not share the source's identity.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last DTO read by LoadDataFromDto or built by GetDto; each GetDto call replaces it with a new
    ''' instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_SubMenu
    ''' <summary>
    ''' Current column values, read and written by the public properties of the same name.
    ''' </summary>
    Private m_SubMenu_ID As System.Nullable(Of Decimal)
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Menu_ID As System.Nullable(Of Decimal)
    Private m_MenuItem_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_ImageUrl_TX As String
    Private m_Color_TX As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_SKU_TX As String
    Private m_Control_Name_TX As String
    Private m_Sub_Menu_Header_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and copied back into the current
    ''' fields by CancelEdit.
    ''' </summary>
    Private m_OldSubMenu_ID As System.Nullable(Of Decimal)
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldMenu_ID As System.Nullable(Of Decimal)
    Private m_OldMenuItem_ID As System.Nullable(Of Decimal)
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldImageUrl_TX As String
    Private m_OldColor_TX As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldSKU_TX As String
    Private m_OldControl_Name_TX As String
    Private m_OldSub_Menu_Header_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Baseline as of the last AcceptChanges, read through the Original properties; these stay
    ''' Nothing until AcceptChanges runs, for example after the field-by-field constructor.
    ''' </summary>
    Private m_OrgSubMenu_ID As System.Nullable(Of Decimal)
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgMenu_ID As System.Nullable(Of Decimal)
    Private m_OrgMenuItem_ID As System.Nullable(Of Decimal)
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgImageUrl_TX As String
    Private m_OrgColor_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgSKU_TX As String
    Private m_OrgControl_Name_TX As String
    Private m_OrgSub_Menu_Header_ID As System.Nullable(Of Decimal)


    ''' <summary>
    ''' Collection holding this object, if any; CancelEdit uses it to drop a new object. Being
    ''' Friend, it can also be set by other code in this assembly without going through ParentList.
    ''' </summary>
    Friend m_ParentList As V_SubMenuCollection

    ''' <summary>
    ''' Marks the sub-menu active with "Y"; this goes through the Activ_YN setter, so it raises a
    ''' change notification unless the field already holds "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        Me.Activ_YN = "Y"

    End Sub


    ''' <summary>
    ''' Starts a blank object through the base LoadNew, with no column values taken from a DTO.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Builds an object from explicit column values by assigning the fields directly, so no change
    ''' notification is raised and LoadNew is not called.
    ''' </summary>
    Public Sub New( _
            ByVal nSubMenu_ID As System.Nullable(Of Decimal), _
            ByVal nStore_ID As System.Nullable(Of Decimal), _
            ByVal nMenu_ID As System.Nullable(Of Decimal), _
            ByVal nMenuItem_ID As System.Nullable(Of Decimal), _
            ByVal nItem_ID As System.Nullable(Of Decimal), _
            ByVal nName_TX As String, _
            ByVal nImageUrl_TX As String, _
            ByVal nColor_TX As String, _
            ByVal nCreat_DT As System.Nullable(Of Date), _
            ByVal nCreat_BY As String, _
            ByVal nMod_DT As System.Nullable(Of Date), _
            ByVal nMod_BY As String, _
            ByVal nActiv_YN As String, _
            ByVal nSKU_TX As String, _
            ByVal nControl_Name_TX As String, _
            ByVal nSub_Menu_Header_ID As System.Nullable(Of Decimal))


        ' The Old and Org fields are not set here, so a later CancelEdit without BeginEdit leaves
        ' these values alone, and the Original properties return Nothing until AcceptChanges.
        m_SubMenu_ID = nSubMenu_ID
        m_Store_ID = nStore_ID
        m_Menu_ID = nMenu_ID
        m_MenuItem_ID = nMenuItem_ID
        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_ImageUrl_TX = nImageUrl_TX
        m_Color_TX = nColor_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_SKU_TX = nSKU_TX
        m_Control_Name_TX = nControl_Name_TX
        m_Sub_Menu_Header_ID = nSub_Menu_Header_ID

    End Sub


    Public Property ParentList() As V_SubMenuCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal Value As V_SubMenuCollection)
            Me.m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Commits the current values as the new baseline: after this call each Original property
    ''' returns what its matching current property returns, and then the base class runs its own
    ''' acceptance step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' update originals
        m_OrgSubMenu_ID = m_SubMenu_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgMenu_ID = m_Menu_ID
        m_OrgMenuItem_ID = m_MenuItem_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgImageUrl_TX = m_ImageUrl_TX
        m_OrgColor_TX = m_Color_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgSKU_TX = m_SKU_TX
        m_OrgControl_Name_TX = m_Control_Name_TX
        m_OrgSub_Menu_Header_ID = m_Sub_Menu_Header_ID

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Starts an edit session. The snapshot is taken only when no session is open, so if BeginEdit
    ''' is called twice the values from the first call are kept, and a later CancelEdit returns to
    ''' those rather than to any intermediate state.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not (m_Editing) Then
            m_OldSubMenu_ID = m_SubMenu_ID
            m_OldStore_ID = m_Store_ID
            m_OldMenu_ID = m_Menu_ID
            m_OldMenuItem_ID = m_MenuItem_ID
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldImageUrl_TX = m_ImageUrl_TX
            m_OldColor_TX = m_Color_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldSKU_TX = m_SKU_TX
            m_OldControl_Name_TX = m_Control_Name_TX
            m_OldSub_Menu_Header_ID = m_Sub_Menu_Header_ID

        End If
        Me.m_Editing = True

    End Sub
    ''' <summary>
    ''' Ends an edit session by discarding its changes. Fields are restored directly, so no change
    ''' notifications are raised for the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' restore originals
        If (Me.m_Editing = True) Then
            m_SubMenu_ID = m_OldSubMenu_ID
            m_Store_ID = m_OldStore_ID
            m_Menu_ID = m_OldMenu_ID
            m_MenuItem_ID = m_OldMenuItem_ID
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_ImageUrl_TX = m_OldImageUrl_TX
            m_Color_TX = m_OldColor_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_SKU_TX = m_OldSKU_TX
            m_Control_Name_TX = m_OldControl_Name_TX
            m_Sub_Menu_Header_ID = m_OldSub_Menu_Header_ID

        End If

        ' For an object flagged as new, cancelling also removes it from ParentList when one is
        ' set; this test sits outside the m_Editing check, so it runs even when BeginEdit was
        ' never called.
        If (Me.m_NewObject) Then
            If (Not (Me.m_ParentList Is Nothing)) Then
                Me.m_ParentList.Remove(Me)
            End If
        End If

        ' Closes the session so the next BeginEdit takes a fresh snapshot instead of keeping the
        ' old one.
        Me.m_Editing = False

    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal vNewValue As System.Guid)
            Me.m_DtoGUID = vNewValue
        End Set
    End Property


    Public Property SubMenu_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns an empty Nullable when the field has no value, and otherwise a Nullable
            ' holding the same number, so callers see exactly the stored value.
            If Not (m_SubMenu_ID.HasValue) Then  ' if original null, and new null then no changes
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_SubMenu_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' The value is stored and announced in three cases only: null to value, value to null,
            ' or two different values. Example: with 5 stored, setting 5 does nothing, setting 7
            ' stores 7 and notifies "SubMenu_ID", and setting Nothing clears it and notifies.
            ' Decimal equality is numeric, so setting 5.00 over a stored 5 counts as unchanged and
            ' keeps 5.
            If (value.HasValue And m_SubMenu_ID.HasValue = False) Then   ' Original Null and new has value.  data has changed
                m_SubMenu_ID = value
                Me.NotifyPropertyChanged("SubMenu_ID")
            ElseIf (Me.m_SubMenu_ID.HasValue And value.HasValue = False) Then   'Original has value and new is null

                m_SubMenu_ID = value
                Me.NotifyPropertyChanged("SubMenu_ID")
            ElseIf (value.HasValue AndAlso m_SubMenu_ID.HasValue AndAlso value.Equals(m_SubMenu_ID) = False) Then   'both have value and vlalues are different
                m_SubMenu_ID = value
                Me.NotifyPropertyChanged("SubMenu_ID")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Uses the same getter and three-case setter rules as SubMenu_ID, announcing changes as
    ''' "Store_ID".
    ''' </summary>
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If Not (m_Store_ID.HasValue) Then  ' if original null, and new null then no changes
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Store_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Store_ID.HasValue = False) Then   ' Original Null and new has value.  data has changed
                m_Store_ID = value
                Me.NotifyPropertyChanged("Store_ID")
            ElseIf (Me.m_Store_ID.HasValue And value.HasValue = False) Then   'Original has value and new is null

                m_Store_ID = value
                Me.NotifyPropertyChanged("Store_ID")
            ElseIf (value.HasValue AndAlso m_Store_ID.HasValue AndAlso value.Equals(m_Store_ID) = False) Then   'both have value and vlalues are different
                m_Store_ID = value
                Me.NotifyPropertyChanged("Store_ID")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same null-aware rules as SubMenu_ID; a change is announced as "Menu_ID".
    ''' </summary>
    Public Property Menu_ID() As System.Nullable(Of Decimal)
        Get
            If Not (m_Menu_ID.HasValue) Then  ' if original null, and new null then no changes
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Menu_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Menu_ID.HasValue = False) Then   ' Original Null and new has value.  data has changed
                m_Menu_ID = value
                Me.NotifyPropertyChanged("Menu_ID")
            ElseIf (Me.m_Menu_ID.HasValue And value.HasValue = False) Then   'Original has value and new is null

                m_Menu_ID = value
                Me.NotifyPropertyChanged("Menu_ID")
            ElseIf (value.HasValue AndAlso m_Menu_ID.HasValue AndAlso value.Equals(m_Menu_ID) = False) Then   'both have value and vlalues are different
                m_Menu_ID = value
                Me.NotifyPropertyChanged("Menu_ID")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same null-aware rules as SubMenu_ID; a change is announced as "MenuItem_ID".
    ''' </summary>
    Public Property MenuItem_ID() As System.Nullable(Of Decimal)
        Get
            If Not (m_MenuItem_ID.HasValue) Then  ' if original null, and new null then no changes
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_MenuItem_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (value.HasValue And m_MenuItem_ID.HasValue = False) Then   ' Original Null and new has value.  data has changed
                m_MenuItem_ID = value
                Me.NotifyPropertyChanged("MenuItem_ID")
            ElseIf (Me.m_MenuItem_ID.HasValue And value.HasValue = False) Then   'Original has value and new is null

                m_MenuItem_ID = value
                Me.NotifyPropertyChanged("MenuItem_ID")
            ElseIf (value.HasValue AndAlso m_MenuItem_ID.HasValue AndAlso value.Equals(m_MenuItem_ID) = False) Then   'both have value and vlalues are different
                m_MenuItem_ID = value
                Me.NotifyPropertyChanged("MenuItem_ID")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same null-aware rules as SubMenu_ID; a change is announced as "Item_ID".
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If Not (m_Item_ID.HasValue) Then  ' if original null, and new null then no changes
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Item_ID.HasValue = False) Then   ' Original Null and new has value.  data has changed
                m_Item_ID = value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf (Me.m_Item_ID.HasValue And value.HasValue = False) Then   'Original has value and new is null

                m_Item_ID = value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf (value.HasValue AndAlso m_Item_ID.HasValue AndAlso value.Equals(m_Item_ID) = False) Then   'both have value and vlalues are different
                m_Item_ID = value
                Me.NotifyPropertyChanged("Item_ID")
            End If

        End Set
    End Property

    ''' <summary>
    ''' String properties treat Nothing and "" as the same empty state when deciding whether
    ''' anything changed.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Example: with Nothing stored, setting "" matches no branch, so the field stays
            ' Nothing and nothing is announced. With "Main" stored, setting "" stores "" and
            ' notifies, and setting "main" also stores and notifies, because String.Equals
            ' compares case-sensitively.
            If Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Name_TX) Then   ' Original Null and new has value.  data has changed
                m_Name_TX = value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf (Not (String.IsNullOrEmpty(m_Name_TX)) And String.IsNullOrEmpty(value)) Then   'Original has value and new is null

                m_Name_TX = value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not (String.IsNullOrEmpty(value)) AndAlso Not (String.IsNullOrEmpty(m_Name_TX)) AndAlso value.Equals(m_Name_TX) = False Then   'both have value and vlalues are different
                m_Name_TX = value
                Me.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty-aware string rules as Name_TX; a change is announced as "ImageUrl_TX".
    ''' </summary>
    Public Property ImageUrl_TX() As String
        Get
            Return m_ImageUrl_TX
        End Get
        Set(ByVal value As String)
            If Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_ImageUrl_TX) Then   ' Original Null and new has value.  data has changed
                m_ImageUrl_TX = value
                Me.NotifyPropertyChanged("ImageUrl_TX")
            ElseIf (Not (String.IsNullOrEmpty(m_ImageUrl_TX)) And String.IsNullOrEmpty(value)) Then   'Original has value and new is null

                m_ImageUrl_TX = value
                Me.NotifyPropertyChanged("ImageUrl_TX")
            ElseIf Not (String.IsNullOrEmpty(value)) AndAlso Not (String.IsNullOrEmpty(m_ImageUrl_TX)) AndAlso value.Equals(m_ImageUrl_TX) = False Then   'both have value and vlalues are different
                m_ImageUrl_TX = value
                Me.NotifyPropertyChanged("ImageUrl_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty-aware string rules as Name_TX; a change is announced as "Color_TX".
    ''' </summary>
    Public Property Color_TX() As String
        Get
            Return m_Color_TX
        End Get
        Set(ByVal value As String)
            If Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Color_TX) Then   ' Original Null and new has value.  data has changed
                m_Color_TX = value
                Me.NotifyPropertyChanged("Color_TX")
            ElseIf (Not (String.IsNullOrEmpty(m_Color_TX)) And String.IsNullOrEmpty(value)) Then   'Original has value and new is null

                m_Color_TX = value
                Me.NotifyPropertyChanged("Color_TX")
            ElseIf Not (String.IsNullOrEmpty(value)) AndAlso Not (String.IsNullOrEmpty(m_Color_TX)) AndAlso value.Equals(m_Color_TX) = False Then   'both have value and vlalues are different
                m_Color_TX = value
                Me.NotifyPropertyChanged("Color_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-aware rules as the id properties. Date equality compares ticks, so two times that
    ''' differ by any fraction of a second count as a change and are announced as "Creat_DT".
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If Not (m_Creat_DT.HasValue) Then  ' if original null, and new null then no changes
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (value.HasValue And m_Creat_DT.HasValue = False) Then   ' Original Null and new has value.  data has changed
                m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf (Me.m_Creat_DT.HasValue And value.HasValue = False) Then   'Original has value and new is null

                m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf (value.HasValue AndAlso m_Creat_DT.HasValue AndAlso value.Equals(m_Creat_DT) = False) Then   'both have value and vlalues are different
                m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same empty-aware string rules as Name_TX; a change is announced as "Creat_BY".
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Creat_BY) Then   ' Original Null and new has value.  data has changed
                m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf (Not (String.IsNullOrEmpty(m_Creat_BY)) And String.IsNullOrEmpty(value)) Then   'Original has value and new is null

                m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not (String.IsNullOrEmpty(value)) AndAlso Not (String.IsNullOrEmpty(m_Creat_BY)) AndAlso value.Equals(m_Creat_BY) = False Then   'both have value and vlalues are different
                m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-aware rules as Creat_DT; a change is announced as "Mod_DT".
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Not (m_Mod_DT.HasValue) Then  ' if original null, and new null then no changes
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If (value.HasValue And m_Mod_DT.HasValue = False) Then   ' Original Null and new has value.  data has changed
                m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf (Me.m_Mod_DT.HasValue And value.HasValue = False) Then   'Original has value and new is null

                m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf (value.HasValue AndAlso m_Mod_DT.HasValue AndAlso value.Equals(m_Mod_DT) = False) Then   'both have value and vlalues are different
                m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same empty-aware string rules as Name_TX; a change is announced as "Mod_BY".
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Mod_BY) Then   ' Original Null and new has value.  data has changed
                m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf (Not (String.IsNullOrEmpty(m_Mod_BY)) And String.IsNullOrEmpty(value)) Then   'Original has value and new is null

                m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not (String.IsNullOrEmpty(value)) AndAlso Not (String.IsNullOrEmpty(m_Mod_BY)) AndAlso value.Equals(m_Mod_BY) = False Then   'both have value and vlalues are different
                m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Accepts any string: nothing here limits it to "Y" or "N". LoadDefaults is the only code in
    ''' this class that writes "Y" to it.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Activ_YN) Then   ' Original Null and new has value.  data has changed
                m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf (Not (String.IsNullOrEmpty(m_Activ_YN)) And String.IsNullOrEmpty(value)) Then   'Original has value and new is null

                m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not (String.IsNullOrEmpty(value)) AndAlso Not (String.IsNullOrEmpty(m_Activ_YN)) AndAlso value.Equals(m_Activ_YN) = False Then   'both have value and vlalues are different
                m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty-aware string rules as Name_TX; a change is announced as "SKU_TX".
    ''' </summary>
    Public Property SKU_TX() As String
        Get
            Return m_SKU_TX
        End Get
        Set(ByVal value As String)
            If Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_SKU_TX) Then   ' Original Null and new has value.  data has changed
                m_SKU_TX = value
                Me.NotifyPropertyChanged("SKU_TX")
            ElseIf (Not (String.IsNullOrEmpty(m_SKU_TX)) And String.IsNullOrEmpty(value)) Then   'Original has value and new is null

                m_SKU_TX = value
                Me.NotifyPropertyChanged("SKU_TX")
            ElseIf Not (String.IsNullOrEmpty(value)) AndAlso Not (String.IsNullOrEmpty(m_SKU_TX)) AndAlso value.Equals(m_SKU_TX) = False Then   'both have value and vlalues are different
                m_SKU_TX = value
                Me.NotifyPropertyChanged("SKU_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty-aware string rules as Name_TX; a change is announced as "Control_Name_TX".
    ''' </summary>
    Public Property Control_Name_TX() As String
        Get
            Return m_Control_Name_TX
        End Get
        Set(ByVal value As String)
            If Not (String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(m_Control_Name_TX) Then   ' Original Null and new has value.  data has changed
                m_Control_Name_TX = value
                Me.NotifyPropertyChanged("Control_Name_TX")
            ElseIf (Not (String.IsNullOrEmpty(m_Control_Name_TX)) And String.IsNullOrEmpty(value)) Then   'Original has value and new is null

                m_Control_Name_TX = value
                Me.NotifyPropertyChanged("Control_Name_TX")
            ElseIf Not (String.IsNullOrEmpty(value)) AndAlso Not (String.IsNullOrEmpty(m_Control_Name_TX)) AndAlso value.Equals(m_Control_Name_TX) = False Then   'both have value and vlalues are different
                m_Control_Name_TX = value
                Me.NotifyPropertyChanged("Control_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-aware rules as SubMenu_ID; a change is announced as "Sub_Menu_Header_ID".
    ''' </summary>
    Public Property Sub_Menu_Header_ID() As System.Nullable(Of Decimal)
        Get
            If Not (m_Sub_Menu_Header_ID.HasValue) Then  ' if original null, and new null then no changes
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Sub_Menu_Header_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Sub_Menu_Header_ID.HasValue = False) Then   ' Original Null and new has value.  data has changed
                m_Sub_Menu_Header_ID = value
                Me.NotifyPropertyChanged("Sub_Menu_Header_ID")
            ElseIf (Me.m_Sub_Menu_Header_ID.HasValue And value.HasValue = False) Then   'Original has value and new is null

                m_Sub_Menu_Header_ID = value
                Me.NotifyPropertyChanged("Sub_Menu_Header_ID")
            ElseIf (value.HasValue AndAlso m_Sub_Menu_Header_ID.HasValue AndAlso value.Equals(m_Sub_Menu_Header_ID) = False) Then   'both have value and vlalues are different
                m_Sub_Menu_Header_ID = value
                Me.NotifyPropertyChanged("Sub_Menu_Header_ID")
            End If

        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the baseline saved by AcceptChanges, not the BeginEdit
    ''' snapshot. Comparing one with its current property shows what changed since the last load or
    ''' accept.
    ''' </summary>
    Public ReadOnly Property OriginalSubMenu_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSubMenu_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMenu_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMenu_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMenuItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMenuItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalImageUrl_TX() As String
        Get
            Return m_OrgImageUrl_TX
        End Get
    End Property
    Public ReadOnly Property OriginalColor_TX() As String
        Get
            Return m_OrgColor_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalSKU_TX() As String
        Get
            Return m_OrgSKU_TX
        End Get
    End Property
    Public ReadOnly Property OriginalControl_Name_TX() As String
        Get
            Return m_OrgControl_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Menu_Header_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSub_Menu_Header_ID
        End Get
    End Property

    ''' <summary>
    ''' Primary key for the base class: the SubMenu_ID value boxed as Object, or Nothing when no id
    ''' is set yet, because boxing an empty Nullable gives Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.SubMenu_ID

        End Get
    End Property


    ''' <summary>
    ''' Loads and accepts in one step, so afterwards every Original value matches the DTO.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_SubMenu)

        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Copies every column from the DTO through the property setters. Because the setters are used,
    ''' a DTO Nothing clears a stored value, while a DTO "" over a stored Nothing leaves Nothing.
    ''' With Accept False the Original values keep their previous baseline, so the loaded values
    ''' show up as differences from it.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_SubMenu, ByVal Accept As Boolean)
        Me.StartDataLoad()

        m_Dto = dto

        ' move data to properties
        Me.DtoGUID = dto.DtoGUID
        ' The DTO's identity and deletion flag are taken as they are, without the change check
        ' that the column setters apply.
        Me.IsDeleted = dto.IsDeleted

        Me.SubMenu_ID = dto.SubMenu_ID
        Me.Store_ID = dto.Store_ID
        Me.Menu_ID = dto.Menu_ID
        Me.MenuItem_ID = dto.MenuItem_ID
        Me.Item_ID = dto.Item_ID
        Me.Name_TX = dto.Name_TX
        Me.ImageUrl_TX = dto.ImageUrl_TX
        Me.Color_TX = dto.Color_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.SKU_TX = dto.SKU_TX
        Me.Control_Name_TX = dto.Control_Name_TX
        Me.Sub_Menu_Header_ID = dto.Sub_Menu_Header_ID

        Me.EndDataLoad()
        'initialize the orig values to the same as current values
        If Accept Then
            ' Acceptance happens after EndDataLoad, once every column is set, and before
            ' LoadDataInChildDtos gives child objects their data.
            Me.AcceptChanges()
        End If

        'Let children load themselves
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call and keeps it in m_Dto, so a DTO returned earlier is not
    ''' altered by later calls.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_SubMenu

        m_Dto = New PosCommon.dtoV_SubMenu

        ' setup new data
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' The two status flags exclude each other: an inserted object sets only IsInserted, even
        ' if it was edited as well, and HasChanges is set only for an object that is not inserted
        ' and has changes. Otherwise both keep the DTO's own defaults.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If

        ' Values are read through the getters, so an empty id or date reaches the DTO as Nothing
        ' and strings reach it exactly as stored, including "".
        m_Dto.SubMenu_ID = Me.SubMenu_ID
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Menu_ID = Me.Menu_ID
        m_Dto.MenuItem_ID = Me.MenuItem_ID
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.ImageUrl_TX = Me.ImageUrl_TX
        m_Dto.Color_TX = Me.Color_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.SKU_TX = Me.SKU_TX
        m_Dto.Control_Name_TX = Me.Control_Name_TX
        m_Dto.Sub_Menu_Header_ID = Me.Sub_Menu_Header_ID


        ' Have children objects update dtos contained within this object
        Me.GetChildDtos()
        Return m_Dto

    End Function

    ''' <summary>
    ''' Makes an unsaved copy: the object comes from the parameterless constructor, gets a new
    ''' DtoGUID, and takes each column through its setter, so SubMenu_ID is copied too. ParentList,
    ''' IsDeleted and the Original values are not carried over. Because the string setters treat ""
    ''' like Nothing, a "" in the source leaves the clone's field as construction left it.
    ''' </summary>
    Public Function GetClone() As V_SubMenu
        Return New V_SubMenu With {.DtoGUID = Guid.NewGuid(), .SubMenu_ID = Me.SubMenu_ID, .Store_ID = Me.Store_ID, .Menu_ID = Me.Menu_ID, .MenuItem_ID = Me.MenuItem_ID, .Item_ID = Me.Item_ID, .Name_TX = Me.Name_TX, .ImageUrl_TX = Me.ImageUrl_TX, .Color_TX = Me.Color_TX, .Creat_DT = Me.Creat_DT, .Creat_BY = Me.Creat_BY, .Mod_DT = Me.Mod_DT, .Mod_BY = Me.Mod_BY, .Activ_YN = Me.Activ_YN, .SKU_TX = Me.SKU_TX, .Control_Name_TX = Me.Control_Name_TX, .Sub_Menu_Header_ID = Me.Sub_Menu_Header_ID}

    End Function

End Class
