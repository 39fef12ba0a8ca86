Imports GalriVik
Imports PosCommon

Partial Public Class V_StoreCatalog
    Inherits BaseBizDataObject

    ''' <summary>
    ''' List selection flag with no change notification. It takes no part in BeginEdit,
    ''' CancelEdit, AcceptChanges, the dto or GetClone.
    ''' </summary>
    Private m_Selected As Boolean

    ''' <summary>
    ''' Edit-session snapshot, taken in BeginEdit and restored in CancelEdit. It is not the Org*
    ''' baseline that AcceptChanges sets.
    ''' </summary>
    Private m_OldStore_Catalog_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The Old* fields pair one-to-one with the 21 data backing fields. BeginEdit writes each of
    ''' them and CancelEdit reads each of them back, so a new data property needs a field here and a
    ''' line in both methods, or a cancel will leave that property at its edited value.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldParent_Store_Catalog_ID As Nullable(Of Decimal)
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldURL_TX As String
    Private m_OldUserName_TX As String
    Private m_OldPassword_TX As String
    Private m_OldItemName_Editable_YN As String
    Private m_OldPrices_Editable_YN As String
    Private m_OldCosts_Editable_YN As String
    Private m_OldTargetMargin_Editable_YN As String
    Private m_OldIngredients_Editable_YN As String
    Private m_OldAllFields_Editable_YN As String
    Private m_OldItemNumbers_Editable_YN As String
    Private m_OldScaleOptions_Editable_YN As String
    Private m_OldUnits_Editable_YN As String
    Private m_OldVendorPartNo_Editable_YN As String

    ''' <summary>
    ''' Not covered by edit snapshots, not carried in the dto and not copied by GetClone.
    ''' </summary>
    Public Property hasItems As Boolean

    ''' <summary>
    ''' Goes through the Activ_YN setter, so a notification fires whenever the value was
    ''' anything other than "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' A plain pass-through with no equality check, unlike the data properties below. Assigning the
    ''' value the flag already holds still overwrites it.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            Return m_Selected
        End Get
        Set(Value As Boolean)
            m_Selected = Value
        End Set
    End Property

    ''' <summary>
    ''' GetClone builds every clone through this constructor, so whatever LoadNew sets is in place
    ''' before the source's values are assigned over it through the setters.
    ''' </summary>
    Public Sub New()
        m_Selected = False
        ' LoadNew runs after the selection flag is cleared. None of the 21 data fields is assigned
        ' in this constructor, so any value they hold afterwards comes from LoadNew or from their
        ' field defaults.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the backing fields directly, so no PropertyChanged fires. Unlike the
    ''' parameterless constructor, this one does not call LoadNew. The Original* values are left
    ''' for AcceptChanges to set.
    ''' </summary>
    Public Sub New(nStore_Catalog_ID As Nullable(Of Decimal), nName_TX As String, nParent_Store_Catalog_ID As Nullable(Of Decimal), nCreat_DT As Nullable(Of Date), nCreat_BY As String, nMod_DT As Nullable(Of Date), nMod_BY As String, nActiv_YN As String, nURL_TX As String, nUserName_TX As String, nPassword_TX As String, nItemName_Editable_YN As String, nPrices_Editable_YN As String, nCosts_Editable_YN As String, nTargetMargin_Editable_YN As String, nIngredients_Editable_YN As String, nAllFields_Editable_YN As String, nItemNumbers_Editable_YN As String, nScaleOptions_Editable_YN As String, nUnits_Editable_YN As String, nVendorPartNo_Editable_YN As String)
        ' Because the setters are bypassed, the null/empty rule of the string setters does not
        ' apply. A "" argument is stored as "", and Nothing is stored as Nothing. The parameters
        ' are positional and follow the same 21-field order used throughout the class, so a caller
        ' that swaps two string arguments gets no type error.
        m_Selected = False
        ' DtoGUID, ParentList and the edit flag are not assigned here and keep whatever they held
        ' after construction. The Old* snapshot is also left empty until BeginEdit runs.
        m_Store_Catalog_ID = nStore_Catalog_ID
        m_Name_TX = nName_TX
        m_Parent_Store_Catalog_ID = nParent_Store_Catalog_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        ' Activ_YN is taken as given, so a row built through this constructor does not get the "Y"
        ' that LoadDefaults would supply. Nothing is also accepted.
        m_Activ_YN = nActiv_YN
        m_URL_TX = nURL_TX
        m_UserName_TX = nUserName_TX
        m_Password_TX = nPassword_TX
        m_ItemName_Editable_YN = nItemName_Editable_YN
        m_Prices_Editable_YN = nPrices_Editable_YN
        m_Costs_Editable_YN = nCosts_Editable_YN
        m_TargetMargin_Editable_YN = nTargetMargin_Editable_YN
        m_Ingredients_Editable_YN = nIngredients_Editable_YN
        m_AllFields_Editable_YN = nAllFields_Editable_YN
        m_ItemNumbers_Editable_YN = nItemNumbers_Editable_YN
        m_ScaleOptions_Editable_YN = nScaleOptions_Editable_YN
        m_Units_Editable_YN = nUnits_Editable_YN
        m_VendorPartNo_Editable_YN = nVendorPartNo_Editable_YN
    End Sub


    ''' <summary>
    ''' Friend, so code in the same assembly can set it without going through the property.
    ''' CancelEdit uses it to remove a new object.
    ''' </summary>
    Friend m_ParentList As V_StoreCatalogCollection
    ''' <summary>
    ''' The setter only stores the reference. It does not add the object to the collection or remove
    ''' it from a previous one, so the two can disagree unless the caller keeps them in step.
    ''' </summary>
    Public Property ParentList() As V_StoreCatalogCollection
        Get
            Return m_ParentList
        End Get
        Set(Value As V_StoreCatalogCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Every data field appears in this list. A property added to the class needs a line here, in
    ''' BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone, or its Original* value will
    ''' stay at whatever was last copied.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Original* properties report the values from the most recent AcceptChanges, and no
        ' other shown code writes them. This baseline is separate from the Old* fields, which
        ' serve only CancelEdit.
        m_OrgStore_Catalog_ID = m_Store_Catalog_ID
        ' Worked case: Name_TX "A", AcceptChanges, then set "B". OriginalName_TX keeps returning
        ' "A" until the next AcceptChanges, and after that it returns "B".
        m_OrgName_TX = m_Name_TX
        m_OrgParent_Store_Catalog_ID = m_Parent_Store_Catalog_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgURL_TX = m_URL_TX
        m_OrgUserName_TX = m_UserName_TX
        m_OrgPassword_TX = m_Password_TX
        m_OrgItemName_Editable_YN = m_ItemName_Editable_YN
        m_OrgPrices_Editable_YN = m_Prices_Editable_YN
        m_OrgCosts_Editable_YN = m_Costs_Editable_YN
        m_OrgTargetMargin_Editable_YN = m_TargetMargin_Editable_YN
        m_OrgIngredients_Editable_YN = m_Ingredients_Editable_YN
        m_OrgAllFields_Editable_YN = m_AllFields_Editable_YN
        m_OrgItemNumbers_Editable_YN = m_ItemNumbers_Editable_YN
        m_OrgScaleOptions_Editable_YN = m_ScaleOptions_Editable_YN
        m_OrgUnits_Editable_YN = m_Units_Editable_YN
        m_OrgVendorPartNo_Editable_YN = m_VendorPartNo_Editable_YN
        ' The field baseline is copied first, then the base class step runs.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The edit flag m_Editing is read and written here, and it is reset in this class only by
    ''' CancelEdit. After a cancel, the next BeginEdit therefore takes a fresh snapshot.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first BeginEdit of a session. Further calls before
        ' CancelEdit keep that first snapshot, so a cancel returns to the state before any of
        ' them.
        If m_Editing = False Then
            ' Worked case: Name_TX "A", BeginEdit, set "B", BeginEdit again, set "C", CancelEdit.
            ' Name_TX is "A" again, because the second BeginEdit left the snapshot holding "A".
            m_OldStore_Catalog_ID = m_Store_Catalog_ID
            m_OldName_TX = m_Name_TX
            m_OldParent_Store_Catalog_ID = m_Parent_Store_Catalog_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldURL_TX = m_URL_TX
            m_OldUserName_TX = m_UserName_TX
            m_OldPassword_TX = m_Password_TX
            m_OldItemName_Editable_YN = m_ItemName_Editable_YN
            m_OldPrices_Editable_YN = m_Prices_Editable_YN
            m_OldCosts_Editable_YN = m_Costs_Editable_YN
            m_OldTargetMargin_Editable_YN = m_TargetMargin_Editable_YN
            m_OldIngredients_Editable_YN = m_Ingredients_Editable_YN
            m_OldAllFields_Editable_YN = m_AllFields_Editable_YN
            m_OldItemNumbers_Editable_YN = m_ItemNumbers_Editable_YN
            m_OldScaleOptions_Editable_YN = m_ScaleOptions_Editable_YN
            m_OldUnits_Editable_YN = m_Units_Editable_YN
            m_OldVendorPartNo_Editable_YN = m_VendorPartNo_Editable_YN
        End If
        ' Set after the snapshot, so a second BeginEdit skips it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' The rollback goes back to the BeginEdit snapshot and never touches the Original* baseline.
    ''' Take Name_TX "A", BeginEdit, set "B", AcceptChanges, CancelEdit. Name_TX ends at "A" while
    ''' OriginalName_TX still returns "B".
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without an open edit session, the snapshot is not applied. Old* values left over from an
        ' earlier, already cancelled session are never restored a second time.
        If m_Editing = True Then
            ' Restores the backing fields directly, so these property setters raise no
            ' PropertyChanged for the rolled-back values.
            m_Store_Catalog_ID = m_OldStore_Catalog_ID
            ' Because no PropertyChanged fires for these assignments, anything that caches
            ' property values from the change notifications keeps showing the edited values after
            ' the rollback.
            m_Name_TX = m_OldName_TX
            m_Parent_Store_Catalog_ID = m_OldParent_Store_Catalog_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_URL_TX = m_OldURL_TX
            m_UserName_TX = m_OldUserName_TX
            m_Password_TX = m_OldPassword_TX
            m_ItemName_Editable_YN = m_OldItemName_Editable_YN
            m_Prices_Editable_YN = m_OldPrices_Editable_YN
            m_Costs_Editable_YN = m_OldCosts_Editable_YN
            m_TargetMargin_Editable_YN = m_OldTargetMargin_Editable_YN
            m_Ingredients_Editable_YN = m_OldIngredients_Editable_YN
            m_AllFields_Editable_YN = m_OldAllFields_Editable_YN
            m_ItemNumbers_Editable_YN = m_OldItemNumbers_Editable_YN
            m_ScaleOptions_Editable_YN = m_OldScaleOptions_Editable_YN
            m_Units_Editable_YN = m_OldUnits_Editable_YN
            m_VendorPartNo_Editable_YN = m_OldVendorPartNo_Editable_YN
        End If
        ' This check sits outside the If above, so a new object is removed from its parent
        ' list on CancelEdit even when no BeginEdit was made. An object with no ParentList
        ' stays where it is.
        If m_NewObject = True And m_ParentList IsNot Nothing Then
            ' And does not short-circuit, so both operands are evaluated, but Remove still runs
            ' only when both are true. m_ParentList is not cleared after the call, so the object
            ' keeps a reference to the list it was taken out of.
            m_ParentList.Remove(Me)
        End If
        ' This is reset even when the rollback block above was skipped, so calling CancelEdit
        ' twice leaves the flag False both times.
        m_Editing = False
    End Sub


    ''' <summary>
    ''' Raises no change notification. This GUID is carried to and from the dto, and GetClone
    ''' gives the clone a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' GetDto writes this value onto each dto it builds, and LoadDataFromDto overwrites it from the
    ''' incoming dto. A round trip through GetDto and LoadDataFromDto therefore keeps the same GUID.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property


    ''' <summary>
    ''' Holds the dto most recently loaded by LoadDataFromDto or built by GetDto.
    ''' </summary>
    Private m_Dto As dtoV_StoreCatalog
    Private m_Store_Catalog_ID As Nullable(Of Decimal)
    Public Property Store_Catalog_ID() As Nullable(Of Decimal)
        Get
            ' The getter returns the same nullable the field holds in either branch. The HasValue
            ' test does not change the result.
            If m_Store_Catalog_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Store_Catalog_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The three branches cover Nothing to value, value to Nothing, and value to a
            ' different value. Nothing over Nothing falls through all of them, so the
            ' notification fires only on a real change. The other nullable properties use the
            ' same shape.
            If Value.HasValue = True And m_Store_Catalog_ID.HasValue = False Then
                ' Worked case: the field holds Nothing and 7 is assigned. This first branch stores
                ' 7 and notifies.
                m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf m_Store_Catalog_ID.HasValue = True And Value.HasValue = False Then
                ' Clearing a stored 7 with Nothing lands here. The field becomes empty and a
                ' notification fires.
                m_Store_Catalog_ID = Value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf Value.HasValue = True And m_Store_Catalog_ID.HasValue = True Then
                ' Decimal equality ignores scale, so assigning 5.00 over a stored 5 counts as
                ' no change: nothing is notified and the stored 5 is kept.
                If Value.Equals(m_Store_Catalog_ID) = False Then
                    ' Worked case: stored 7, assigned 8. Both sides have values and are not equal,
                    ' so 8 is stored and Store_Catalog_ID is notified.
                    m_Store_Catalog_ID = Value
                    NotifyPropertyChanged("Store_Catalog_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The null/empty rule of the string setters means Name_TX can never be moved between Nothing
    ''' and "" through the property. Only the field-wise constructor and CancelEdit can put either
    ''' one in directly.
    ''' </summary>
    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same empty state here. Assigning "" over Nothing, or
            ' Nothing over "", changes nothing and raises no notification, so the field keeps
            ' whichever of the two it already held. Every string property in this class
            ' follows this rule.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Name_TX) = True Then
                ' Worked case: the field holds Nothing and "Main" is assigned. The value is stored
                ' and Name_TX is notified.
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(Value) = True Then
                ' Worked case: "Main" is replaced by "". The field becomes "" and notifies. A
                ' later assignment of Nothing then falls through every branch, so the field stays
                ' "".
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Name_TX) = False Then
                ' Value is non-empty here, so Equals is never called on Nothing. The
                ' comparison is ordinal and case-sensitive, so "y" over "Y" counts as a change
                ' and notifies.
                If Value.Equals(m_Name_TX) = False Then
                    ' No trimming is done. Assigning "Main " over "Main" is a change, so the value
                    ' is stored and notified.
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any value, including one equal to Store_Catalog_ID. No relation between
    ''' the two IDs is checked in this class.
    ''' </summary>
    Private m_Parent_Store_Catalog_ID As Nullable(Of Decimal)
    Public Property Parent_Store_Catalog_ID() As Nullable(Of Decimal)
        Get
            If m_Parent_Store_Catalog_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Parent_Store_Catalog_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True And m_Parent_Store_Catalog_ID.HasValue = False Then
                m_Parent_Store_Catalog_ID = Value
                NotifyPropertyChanged("Parent_Store_Catalog_ID")
            ElseIf m_Parent_Store_Catalog_ID.HasValue = True And Value.HasValue = False Then
                m_Parent_Store_Catalog_ID = Value
                NotifyPropertyChanged("Parent_Store_Catalog_ID")
            ElseIf Value.HasValue = True And m_Parent_Store_Catalog_ID.HasValue = True Then
                If Value.Equals(m_Parent_Store_Catalog_ID) = False Then
                    m_Parent_Store_Catalog_ID = Value
                    NotifyPropertyChanged("Parent_Store_Catalog_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creat_DT is filled only by the constructor, LoadDataFromDto, GetClone, CancelEdit or a
    ''' caller. Nothing in this class stamps it automatically.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of Date)
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And Value.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue = True And m_Creat_DT.HasValue = True Then
                ' Date equality compares only the tick count and ignores Kind. An assigned value
                ' with the same ticks but a different Kind counts as no change, and the stored
                ' value is kept.
                If Value.Equals(m_Creat_DT) = False Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' As with Creat_DT, no code in this class fills Creat_BY on insert. GetDto sends whatever the
    ''' property holds, including Nothing.
    ''' </summary>
    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Creat_BY) = True Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(Value) = True Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Creat_BY) = False Then
                If Value.Equals(m_Creat_BY) = False Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Neither AcceptChanges nor GetDto updates Mod_DT. A modified object's dto carries whatever
    ''' date was last assigned here.
    ''' </summary>
    Private m_Mod_DT As Nullable(Of Date)
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And Value.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue = True And m_Mod_DT.HasValue = True Then
                ' Worked case: Mod_DT changes only when the new date's ticks differ from the
                ' stored one's. Assigning the same moment again raises nothing.
                If Value.Equals(m_Mod_DT) = False Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mod_BY follows the string rule. Once it holds a non-empty name, assigning "" stores "" and
    ''' notifies, while assigning Nothing afterwards is silent.
    ''' </summary>
    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Mod_BY) = True Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(Value) = True Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Mod_BY) = False Then
                If Value.Equals(m_Mod_BY) = False Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any string, not only "Y" or "N". LoadDefaults is the only code in this
    ''' class that supplies a value, and that value is "Y".
    ''' </summary>
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Activ_YN) = True Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Activ_YN) = False Then
                ' Worked case: after LoadDefaults, assigning "Y" again falls into this branch.
                ' Equals is True, so the field keeps "Y" and no notification fires.
                If Value.Equals(m_Activ_YN) = False Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as assigned. No format check, trimming or normalisation is done here.
    ''' </summary>
    Private m_URL_TX As String
    Public Property URL_TX() As String
        Get
            Return m_URL_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_URL_TX) = True Then
                m_URL_TX = Value
                NotifyPropertyChanged("URL_TX")
            ElseIf String.IsNullOrEmpty(m_URL_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_URL_TX = Value
                NotifyPropertyChanged("URL_TX")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_URL_TX) = False Then
                If Value.Equals(m_URL_TX) = False Then
                    m_URL_TX = Value
                    NotifyPropertyChanged("URL_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same string rule as the other text fields. GetDto, GetClone and both snapshots
    ''' copy it as it stands.
    ''' </summary>
    Private m_UserName_TX As String
    Public Property UserName_TX() As String
        Get
            Return m_UserName_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_UserName_TX) = True Then
                m_UserName_TX = Value
                NotifyPropertyChanged("UserName_TX")
            ElseIf String.IsNullOrEmpty(m_UserName_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_UserName_TX = Value
                NotifyPropertyChanged("UserName_TX")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_UserName_TX) = False Then
                If Value.Equals(m_UserName_TX) = False Then
                    m_UserName_TX = Value
                    NotifyPropertyChanged("UserName_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The value is held as the string assigned, with no transformation. It is copied as-is into
    ''' the Old* snapshot, the Original* baseline, every dto from GetDto and every clone.
    ''' </summary>
    Private m_Password_TX As String
    Public Property Password_TX() As String
        Get
            Return m_Password_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Password_TX) = True Then
                m_Password_TX = Value
                NotifyPropertyChanged("Password_TX")
            ElseIf String.IsNullOrEmpty(m_Password_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Password_TX = Value
                NotifyPropertyChanged("Password_TX")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Password_TX) = False Then
                If Value.Equals(m_Password_TX) = False Then
                    m_Password_TX = Value
                    NotifyPropertyChanged("Password_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The editable flags are plain strings, and the setters accept any value. LoadDefaults
    ''' sets only Activ_YN, to "Y", and none of these flags.
    ''' </summary>
    Private m_ItemName_Editable_YN As String
    Public Property ItemName_Editable_YN() As String
        Get
            Return m_ItemName_Editable_YN
        End Get
        Set(ByVal Value As String)
            ' Worked case: a flag holding Nothing and assigned "N" is stored and notified. A later
            ' "" then falls through and leaves Nothing.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_ItemName_Editable_YN) = True Then
                m_ItemName_Editable_YN = Value
                NotifyPropertyChanged("ItemName_Editable_YN")
            ElseIf String.IsNullOrEmpty(m_ItemName_Editable_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_ItemName_Editable_YN = Value
                NotifyPropertyChanged("ItemName_Editable_YN")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_ItemName_Editable_YN) = False Then
                If Value.Equals(m_ItemName_Editable_YN) = False Then
                    m_ItemName_Editable_YN = Value
                    NotifyPropertyChanged("ItemName_Editable_YN")
                End If
            End If
        End Set
    End Property

    Private m_Prices_Editable_YN As String
    Public Property Prices_Editable_YN() As String
        Get
            Return m_Prices_Editable_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Prices_Editable_YN) = True Then
                m_Prices_Editable_YN = Value
                NotifyPropertyChanged("Prices_Editable_YN")
            ElseIf String.IsNullOrEmpty(m_Prices_Editable_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_Prices_Editable_YN = Value
                NotifyPropertyChanged("Prices_Editable_YN")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Prices_Editable_YN) = False Then
                If Value.Equals(m_Prices_Editable_YN) = False Then
                    m_Prices_Editable_YN = Value
                    NotifyPropertyChanged("Prices_Editable_YN")
                End If
            End If
        End Set
    End Property

    Private m_Costs_Editable_YN As String
    Public Property Costs_Editable_YN() As String
        Get
            Return m_Costs_Editable_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Costs_Editable_YN) = True Then
                m_Costs_Editable_YN = Value
                NotifyPropertyChanged("Costs_Editable_YN")
            ElseIf String.IsNullOrEmpty(m_Costs_Editable_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_Costs_Editable_YN = Value
                NotifyPropertyChanged("Costs_Editable_YN")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Costs_Editable_YN) = False Then
                If Value.Equals(m_Costs_Editable_YN) = False Then
                    m_Costs_Editable_YN = Value
                    NotifyPropertyChanged("Costs_Editable_YN")
                End If
            End If
        End Set
    End Property

    Private m_TargetMargin_Editable_YN As String
    Public Property TargetMargin_Editable_YN() As String
        Get
            Return m_TargetMargin_Editable_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_TargetMargin_Editable_YN) = True Then
                m_TargetMargin_Editable_YN = Value
                NotifyPropertyChanged("TargetMargin_Editable_YN")
            ElseIf String.IsNullOrEmpty(m_TargetMargin_Editable_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_TargetMargin_Editable_YN = Value
                NotifyPropertyChanged("TargetMargin_Editable_YN")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_TargetMargin_Editable_YN) = False Then
                If Value.Equals(m_TargetMargin_Editable_YN) = False Then
                    m_TargetMargin_Editable_YN = Value
                    NotifyPropertyChanged("TargetMargin_Editable_YN")
                End If
            End If
        End Set
    End Property

    Private m_Ingredients_Editable_YN As String
    Public Property Ingredients_Editable_YN() As String
        Get
            Return m_Ingredients_Editable_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Ingredients_Editable_YN) = True Then
                m_Ingredients_Editable_YN = Value
                NotifyPropertyChanged("Ingredients_Editable_YN")
            ElseIf String.IsNullOrEmpty(m_Ingredients_Editable_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_Ingredients_Editable_YN = Value
                NotifyPropertyChanged("Ingredients_Editable_YN")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Ingredients_Editable_YN) = False Then
                If Value.Equals(m_Ingredients_Editable_YN) = False Then
                    m_Ingredients_Editable_YN = Value
                    NotifyPropertyChanged("Ingredients_Editable_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each flag is stored on its own. Setting AllFields_Editable_YN does not change any of the
    ''' other editable flags in this class.
    ''' </summary>
    Private m_AllFields_Editable_YN As String
    Public Property AllFields_Editable_YN() As String
        Get
            Return m_AllFields_Editable_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_AllFields_Editable_YN) = True Then
                m_AllFields_Editable_YN = Value
                NotifyPropertyChanged("AllFields_Editable_YN")
            ElseIf String.IsNullOrEmpty(m_AllFields_Editable_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_AllFields_Editable_YN = Value
                NotifyPropertyChanged("AllFields_Editable_YN")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_AllFields_Editable_YN) = False Then
                If Value.Equals(m_AllFields_Editable_YN) = False Then
                    m_AllFields_Editable_YN = Value
                    NotifyPropertyChanged("AllFields_Editable_YN")
                End If
            End If
        End Set
    End Property

    Private m_ItemNumbers_Editable_YN As String
    Public Property ItemNumbers_Editable_YN() As String
        Get
            Return m_ItemNumbers_Editable_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_ItemNumbers_Editable_YN) = True Then
                m_ItemNumbers_Editable_YN = Value
                NotifyPropertyChanged("ItemNumbers_Editable_YN")
            ElseIf String.IsNullOrEmpty(m_ItemNumbers_Editable_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_ItemNumbers_Editable_YN = Value
                NotifyPropertyChanged("ItemNumbers_Editable_YN")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_ItemNumbers_Editable_YN) = False Then
                If Value.Equals(m_ItemNumbers_Editable_YN) = False Then
                    m_ItemNumbers_Editable_YN = Value
                    NotifyPropertyChanged("ItemNumbers_Editable_YN")
                End If
            End If
        End Set
    End Property

    Private m_ScaleOptions_Editable_YN As String
    Public Property ScaleOptions_Editable_YN() As String
        Get
            Return m_ScaleOptions_Editable_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_ScaleOptions_Editable_YN) = True Then
                m_ScaleOptions_Editable_YN = Value
                NotifyPropertyChanged("ScaleOptions_Editable_YN")
            ElseIf String.IsNullOrEmpty(m_ScaleOptions_Editable_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_ScaleOptions_Editable_YN = Value
                NotifyPropertyChanged("ScaleOptions_Editable_YN")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_ScaleOptions_Editable_YN) = False Then
                If Value.Equals(m_ScaleOptions_Editable_YN) = False Then
                    m_ScaleOptions_Editable_YN = Value
                    NotifyPropertyChanged("ScaleOptions_Editable_YN")
                End If
            End If
        End Set
    End Property

    Private m_Units_Editable_YN As String
    Public Property Units_Editable_YN() As String
        Get
            Return m_Units_Editable_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Units_Editable_YN) = True Then
                m_Units_Editable_YN = Value
                NotifyPropertyChanged("Units_Editable_YN")
            ElseIf String.IsNullOrEmpty(m_Units_Editable_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_Units_Editable_YN = Value
                NotifyPropertyChanged("Units_Editable_YN")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Units_Editable_YN) = False Then
                If Value.Equals(m_Units_Editable_YN) = False Then
                    m_Units_Editable_YN = Value
                    NotifyPropertyChanged("Units_Editable_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The last of the editable flags. LoadDataFromDto, GetDto, GetClone, BeginEdit, CancelEdit and
    ''' AcceptChanges each handle it last in their field lists.
    ''' </summary>
    Private m_VendorPartNo_Editable_YN As String
    Public Property VendorPartNo_Editable_YN() As String
        Get
            Return m_VendorPartNo_Editable_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_VendorPartNo_Editable_YN) = True Then
                m_VendorPartNo_Editable_YN = Value
                NotifyPropertyChanged("VendorPartNo_Editable_YN")
            ElseIf String.IsNullOrEmpty(m_VendorPartNo_Editable_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_VendorPartNo_Editable_YN = Value
                NotifyPropertyChanged("VendorPartNo_Editable_YN")
            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_VendorPartNo_Editable_YN) = False Then
                If Value.Equals(m_VendorPartNo_Editable_YN) = False Then
                    m_VendorPartNo_Editable_YN = Value
                    NotifyPropertyChanged("VendorPartNo_Editable_YN")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' These hold what AcceptChanges last copied; nothing else in this class assigns them.
    ''' </summary>
    Private m_OrgStore_Catalog_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Unlike the live nullable properties, these getters return the field with no HasValue test.
    ''' Until AcceptChanges first runs, each returns its field default, Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalStore_Catalog_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_Catalog_ID
        End Get
    End Property
    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Private m_OrgParent_Store_Catalog_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalParent_Store_Catalog_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgParent_Store_Catalog_ID
        End Get
    End Property
    Private m_OrgCreat_DT As Nullable(Of Date)
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Private m_OrgMod_DT As Nullable(Of Date)
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Private m_OrgURL_TX As String
    Public ReadOnly Property OriginalURL_TX() As String
        Get
            Return m_OrgURL_TX
        End Get
    End Property
    Private m_OrgUserName_TX As String
    Public ReadOnly Property OriginalUserName_TX() As String
        Get
            Return m_OrgUserName_TX
        End Get
    End Property
    Private m_OrgPassword_TX As String
    Public ReadOnly Property OriginalPassword_TX() As String
        Get
            Return m_OrgPassword_TX
        End Get
    End Property
    Private m_OrgItemName_Editable_YN As String
    Public ReadOnly Property OriginalItemName_Editable_YN() As String
        Get
            Return m_OrgItemName_Editable_YN
        End Get
    End Property
    Private m_OrgPrices_Editable_YN As String
    Public ReadOnly Property OriginalPrices_Editable_YN() As String
        Get
            Return m_OrgPrices_Editable_YN
        End Get
    End Property
    Private m_OrgCosts_Editable_YN As String
    Public ReadOnly Property OriginalCosts_Editable_YN() As String
        Get
            Return m_OrgCosts_Editable_YN
        End Get
    End Property
    Private m_OrgTargetMargin_Editable_YN As String
    Public ReadOnly Property OriginalTargetMargin_Editable_YN() As String
        Get
            Return m_OrgTargetMargin_Editable_YN
        End Get
    End Property
    Private m_OrgIngredients_Editable_YN As String
    Public ReadOnly Property OriginalIngredients_Editable_YN() As String
        Get
            Return m_OrgIngredients_Editable_YN
        End Get
    End Property
    Private m_OrgAllFields_Editable_YN As String
    Public ReadOnly Property OriginalAllFields_Editable_YN() As String
        Get
            Return m_OrgAllFields_Editable_YN
        End Get
    End Property
    Private m_OrgItemNumbers_Editable_YN As String
    Public ReadOnly Property OriginalItemNumbers_Editable_YN() As String
        Get
            Return m_OrgItemNumbers_Editable_YN
        End Get
    End Property
    Private m_OrgScaleOptions_Editable_YN As String
    Public ReadOnly Property OriginalScaleOptions_Editable_YN() As String
        Get
            Return m_OrgScaleOptions_Editable_YN
        End Get
    End Property
    Private m_OrgUnits_Editable_YN As String
    Public ReadOnly Property OriginalUnits_Editable_YN() As String
        Get
            Return m_OrgUnits_Editable_YN
        End Get
    End Property
    ''' <summary>
    ''' Comparing each Original* property with its live property is how a caller can see which
    ''' fields moved since the last AcceptChanges, because nothing else in the class records
    ''' per-field changes.
    ''' </summary>
    Private m_OrgVendorPartNo_Editable_YN As String
    Public ReadOnly Property OriginalVendorPartNo_Editable_YN() As String
        Get
            Return m_OrgVendorPartNo_Editable_YN
        End Get
    End Property


    ''' <summary>
    ''' Boxes Store_Catalog_ID, so an object with no ID returns Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Because it reads through the property, PkId follows the current Store_Catalog_ID
            ' rather than OriginalStore_Catalog_ID. Assigning a new ID changes PkId at once, even
            ' before AcceptChanges.
            Return Store_Catalog_ID
        End Get
    End Property

    ''' <summary>
    ''' Accepts by default, so the loaded values become the Original* baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_StoreCatalog)
        ' Callers that need to load values without moving the Original* baseline must use the
        ' two-argument overload with Accept set to False.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoV_StoreCatalog, ByVal Accept As Boolean)
        ' dto must not be Nothing. Reading dto.DtoGUID would throw after StartDataLoad has run
        ' and before EndDataLoad.
        StartDataLoad()
        ' m_Dto is assigned before any field is set, so it refers to the incoming dto for the rest
        ' of the load, including during LoadDataInChildDtos.
        m_Dto = dto
        ' DtoGUID and IsDeleted are assigned before the data fields. DtoGUID raises no
        ' notification, as its setter shows.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Values go through the setters, so the null/empty rule applies. For example, a dto
        ' holding "" loaded onto a field holding Nothing leaves Nothing.
        Store_Catalog_ID = dto.Store_Catalog_ID
        Name_TX = dto.Name_TX
        Parent_Store_Catalog_ID = dto.Parent_Store_Catalog_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        ' Worked case: the field holds "Y" and the dto holds Nothing. The second setter branch
        ' runs, so the field ends as Nothing and Activ_YN is notified.
        Activ_YN = dto.Activ_YN
        URL_TX = dto.URL_TX
        UserName_TX = dto.UserName_TX
        Password_TX = dto.Password_TX
        ItemName_Editable_YN = dto.ItemName_Editable_YN
        Prices_Editable_YN = dto.Prices_Editable_YN
        Costs_Editable_YN = dto.Costs_Editable_YN
        TargetMargin_Editable_YN = dto.TargetMargin_Editable_YN
        Ingredients_Editable_YN = dto.Ingredients_Editable_YN
        AllFields_Editable_YN = dto.AllFields_Editable_YN
        ItemNumbers_Editable_YN = dto.ItemNumbers_Editable_YN
        ScaleOptions_Editable_YN = dto.ScaleOptions_Editable_YN
        Units_Editable_YN = dto.Units_Editable_YN
        VendorPartNo_Editable_YN = dto.VendorPartNo_Editable_YN
        EndDataLoad()
        ' Runs after EndDataLoad so the Original* baseline takes the values just loaded. With
        ' Accept False, the previous Original* values stay as they were.
        If Accept Then
            ' AcceptChanges copies the current fields into the Original* baseline and then calls
            ' the base step, so accepting here sets Original* to the dto's values as filtered by
            ' the setters.
            AcceptChanges()
        End If
        ' Runs last, after the accept step, whatever Accept was.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Only the current values are sent, not the Original* baseline. A dto built after edits but
    ''' before AcceptChanges carries the edited values.
    ''' </summary>
    Public Function GetDto() As dtoV_StoreCatalog
        ' Each call builds a new dto and replaces m_Dto. Any code in GetChildDtos that reads
        ' m_Dto therefore sees this new instance, not the one loaded earlier.
        m_Dto = New dtoV_StoreCatalog
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. An inserted object's dto gets only IsInserted, and
        ' HasChanges is left at whatever the dto defaults it to.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            ' When the object is neither inserted nor changed, HasChanges is not assigned at all
            ' and keeps the dto's own default.
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        ' The values are read through the getters, so the dto gets exactly what the properties
        ' return. That includes a "" or a Nothing that the setters have kept apart.
        m_Dto.Store_Catalog_ID = Store_Catalog_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Parent_Store_Catalog_ID = Parent_Store_Catalog_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.URL_TX = URL_TX
        m_Dto.UserName_TX = UserName_TX
        m_Dto.Password_TX = Password_TX
        m_Dto.ItemName_Editable_YN = ItemName_Editable_YN
        m_Dto.Prices_Editable_YN = Prices_Editable_YN
        m_Dto.Costs_Editable_YN = Costs_Editable_YN
        m_Dto.TargetMargin_Editable_YN = TargetMargin_Editable_YN
        m_Dto.Ingredients_Editable_YN = Ingredients_Editable_YN
        m_Dto.AllFields_Editable_YN = AllFields_Editable_YN
        m_Dto.ItemNumbers_Editable_YN = ItemNumbers_Editable_YN
        m_Dto.ScaleOptions_Editable_YN = ScaleOptions_Editable_YN
        m_Dto.Units_Editable_YN = Units_Editable_YN
        m_Dto.VendorPartNo_Editable_YN = VendorPartNo_Editable_YN
        ' Runs only after every field has been copied onto the new dto.
        GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As V_StoreCatalog
        ' The parameterless constructor runs LoadNew on the clone before any value is copied, so
        ' the clone starts from that state rather than from empty fields.
        Dim retVal As New V_StoreCatalog
        ' A fresh GUID keeps the clone's dto identity apart from the source's.
        retVal.DtoGUID = Guid.NewGuid()

        ' Only the data properties are copied, and they go through the setters.
        ' Store_Catalog_ID is copied as well, so the clone and its source return the same
        ' PkId. Selected, hasItems, ParentList, IsDeleted and the Original* values are not
        ' copied.
        retVal.Store_Catalog_ID = Store_Catalog_ID
        ' Because the clone's fields are filled through the setters, a source value of "" is not
        ' copied onto a clone field holding Nothing; the clone keeps Nothing. The field-wise
        ' constructor would copy it exactly.
        retVal.Name_TX = Name_TX
        retVal.Parent_Store_Catalog_ID = Parent_Store_Catalog_ID
        retVal.Creat_DT = Creat_DT
        retVal.Creat_BY = Creat_BY
        retVal.Mod_DT = Mod_DT
        retVal.Mod_BY = Mod_BY
        retVal.Activ_YN = Activ_YN
        retVal.URL_TX = URL_TX
        retVal.UserName_TX = UserName_TX
        retVal.Password_TX = Password_TX
        retVal.ItemName_Editable_YN = ItemName_Editable_YN
        retVal.Prices_Editable_YN = Prices_Editable_YN
        retVal.Costs_Editable_YN = Costs_Editable_YN
        retVal.TargetMargin_Editable_YN = TargetMargin_Editable_YN
        retVal.Ingredients_Editable_YN = Ingredients_Editable_YN
        retVal.AllFields_Editable_YN = AllFields_Editable_YN
        retVal.ItemNumbers_Editable_YN = ItemNumbers_Editable_YN
        retVal.ScaleOptions_Editable_YN = ScaleOptions_Editable_YN
        retVal.Units_Editable_YN = Units_Editable_YN
        retVal.VendorPartNo_Editable_YN = VendorPartNo_Editable_YN
        ' The source's edit flag and Old* snapshot are not carried over. A CancelEdit on the clone
        ' therefore has no snapshot from the source to restore.
        Return retVal
    End Function

End Class
