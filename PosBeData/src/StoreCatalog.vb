Imports GalriVik
Imports PosCommon
Partial Public Class StoreCatalog
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Copied to and from the dto unchanged by LoadDataFromDto and GetDto. Only GetClone assigns a
    ''' newly generated value.
    ''' </summary>
    Private m_DtoGUID As System.Guid


    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto. Each of those calls
    ''' replaces it.
    ''' </summary>
    Private m_Dto As dtoStoreCatalog
    ''' <summary>
    ''' Current values of the record. The properties read and write these fields. AcceptChanges
    ''' copies them into the Org fields and BeginEdit copies them into the Old fields. The full
    ''' constructor and CancelEdit write them directly, without going through the setters.
    ''' </summary>
    Private m_Store_Catalog_ID As System.Nullable(Of [Decimal])
    Private m_Name_TX As System.String
    Private m_Parent_Store_Catalog_ID As System.Nullable(Of [Decimal])
    Private m_Creat_DT As System.Nullable(Of [DateTime])
    Private m_Creat_BY As System.String
    Private m_Mod_DT As System.Nullable(Of [DateTime])
    Private m_Mod_BY As System.String
    ''' <summary>
    ''' Activ_YN is a plain string. No code here checks its content, so a setter stores any
    ''' non-empty text, not just a single letter.
    ''' </summary>
    Private m_Activ_YN As System.String
    Private m_URL_TX As System.String
    Private m_UserName_TX As System.String
    ''' <summary>
    ''' Password_TX is handled like every other string field. It is copied into the Old and Org
    ''' fields, into the dto built by GetDto and into the object returned by GetClone.
    ''' </summary>
    Private m_Password_TX As System.String
    ''' <summary>
    ''' These ten Editable flags are plain strings. Each is kept, snapshotted, restored and copied
    ''' independently of the others, and no code here reads one flag to decide another.
    ''' </summary>
    Private m_ItemName_Editable_YN As System.String
    Private m_Prices_Editable_YN As System.String
    Private m_Costs_Editable_YN As System.String
    Private m_TargetMargin_Editable_YN As System.String
    Private m_Ingredients_Editable_YN As System.String
    Private m_AllFields_Editable_YN As System.String
    Private m_ItemNumbers_Editable_YN As System.String
    Private m_ScaleOptions_Editable_YN As System.String
    Private m_Units_Editable_YN As System.String
    Private m_VendorPartNo_Editable_YN As System.String

    ''' <summary>
    ''' The Old values are the edit snapshot written by BeginEdit and read back by CancelEdit. They
    ''' are separate from the Org values written by AcceptChanges, so cancelling an edit never moves
    ''' the Original baseline.
    ''' </summary>
    Private m_OldStore_Catalog_ID As System.Nullable(Of [Decimal])
    ''' <summary>
    ''' Each Old field pairs with the current field of the same name. A new data property needs a
    ''' current, an Old and an Org field, plus a matching line in AcceptChanges, BeginEdit,
    ''' CancelEdit, LoadDataFromDto, GetDto and GetClone. Otherwise one of those steps silently
    ''' skips it.
    ''' </summary>
    Private m_OldName_TX As System.String
    Private m_OldParent_Store_Catalog_ID As System.Nullable(Of [Decimal])
    Private m_OldCreat_DT As System.Nullable(Of [DateTime])
    Private m_OldCreat_BY As System.String
    Private m_OldMod_DT As System.Nullable(Of [DateTime])
    Private m_OldMod_BY As System.String
    Private m_OldActiv_YN As System.String
    Private m_OldURL_TX As System.String
    Private m_OldUserName_TX As System.String
    Private m_OldPassword_TX As System.String
    Private m_OldItemName_Editable_YN As System.String
    Private m_OldPrices_Editable_YN As System.String
    Private m_OldCosts_Editable_YN As System.String
    Private m_OldTargetMargin_Editable_YN As System.String
    Private m_OldIngredients_Editable_YN As System.String
    Private m_OldAllFields_Editable_YN As System.String
    Private m_OldItemNumbers_Editable_YN As System.String
    Private m_OldScaleOptions_Editable_YN As System.String
    Private m_OldUnits_Editable_YN As System.String
    Private m_OldVendorPartNo_Editable_YN As System.String

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' LoadNew runs right after base construction. Whatever state it sets is in place before a
    ''' caller or an object initializer assigns any property. GetClone builds its result through
    ''' this constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Assigns the backing fields directly: no notifications, no LoadNew call and no DtoGUID. The
    ''' Original values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(
    ByVal nStore_Catalog_ID As System.Nullable(Of [Decimal]),
    ByVal nName_TX As System.String,
    ByVal nParent_Store_Catalog_ID As System.Nullable(Of [Decimal]),
    ByVal nCreat_DT As System.Nullable(Of [DateTime]),
    ByVal nCreat_BY As System.String,
    ByVal nMod_DT As System.Nullable(Of [DateTime]),
    ByVal nMod_BY As System.String,
    ByVal nActiv_YN As System.String,
    ByVal nURL_TX As System.String,
    ByVal nUserName_TX As System.String,
    ByVal nPassword_TX As System.String,
    ByVal nItemName_Editable_YN As System.String,
    ByVal nPrices_Editable_YN As System.String,
    ByVal nCosts_Editable_YN As System.String,
    ByVal nTargetMargin_Editable_YN As System.String,
    ByVal nIngredients_Editable_YN As System.String,
    ByVal nAllFields_Editable_YN As System.String,
    ByVal nItemNumbers_Editable_YN As System.String,
    ByVal nScaleOptions_Editable_YN As System.String,
    ByVal nUnits_Editable_YN As System.String,
    ByVal nVendorPartNo_Editable_YN As System.String
    )
        ' Base construction runs first. After it, the twenty-one parameters are written into the
        ' current fields in declaration order.
        MyBase.New()

        ' The setters are bypassed here. A "" argument is therefore stored as "", even where the
        ' setter would have treated it as equal to an empty field and skipped it. A value equal to
        ' the current one is not filtered out either.
        Me.m_Store_Catalog_ID = nStore_Catalog_ID
        Me.m_Name_TX = nName_TX
        Me.m_Parent_Store_Catalog_ID = nParent_Store_Catalog_ID
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
        Me.m_URL_TX = nURL_TX
        Me.m_UserName_TX = nUserName_TX
        Me.m_Password_TX = nPassword_TX
        Me.m_ItemName_Editable_YN = nItemName_Editable_YN
        Me.m_Prices_Editable_YN = nPrices_Editable_YN
        Me.m_Costs_Editable_YN = nCosts_Editable_YN
        Me.m_TargetMargin_Editable_YN = nTargetMargin_Editable_YN
        Me.m_Ingredients_Editable_YN = nIngredients_Editable_YN
        Me.m_AllFields_Editable_YN = nAllFields_Editable_YN
        Me.m_ItemNumbers_Editable_YN = nItemNumbers_Editable_YN
        Me.m_ScaleOptions_Editable_YN = nScaleOptions_Editable_YN
        Me.m_Units_Editable_YN = nUnits_Editable_YN
        Me.m_VendorPartNo_Editable_YN = nVendorPartNo_Editable_YN

    End Sub

    ''' <summary>
    ''' Declared Friend, so code in the same assembly can assign it directly instead of through
    ''' ParentList. CancelEdit reads this field, not the property.
    ''' </summary>
    Friend m_ParentList As StoreCatalogCollection
    ''' <summary>
    ''' CancelEdit uses this list to remove an object the base marks as new. Setting the property
    ''' does not add the object to the list.
    ''' </summary>
    Public Property ParentList As StoreCatalogCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As StoreCatalogCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Called directly, and by LoadDataFromDto when Accept is True. Afterwards each Original
    ''' property returns what the matching current property held at the time of the call. Example:
    ''' with Name_TX "A", AcceptChanges, then Name_TX set to "B", OriginalName_TX stays "A" until
    ''' the next AcceptChanges.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' The Org values become the baseline returned by the Original properties. They are copied
        ' before the base call, so they already match the current fields when the base runs.
        Me.m_OrgStore_Catalog_ID = Me.m_Store_Catalog_ID
        Me.m_OrgName_TX = Me.m_Name_TX
        Me.m_OrgParent_Store_Catalog_ID = Me.m_Parent_Store_Catalog_ID
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgURL_TX = Me.m_URL_TX
        Me.m_OrgUserName_TX = Me.m_UserName_TX
        Me.m_OrgPassword_TX = Me.m_Password_TX
        Me.m_OrgItemName_Editable_YN = Me.m_ItemName_Editable_YN
        Me.m_OrgPrices_Editable_YN = Me.m_Prices_Editable_YN
        Me.m_OrgCosts_Editable_YN = Me.m_Costs_Editable_YN
        Me.m_OrgTargetMargin_Editable_YN = Me.m_TargetMargin_Editable_YN
        Me.m_OrgIngredients_Editable_YN = Me.m_Ingredients_Editable_YN
        Me.m_OrgAllFields_Editable_YN = Me.m_AllFields_Editable_YN
        Me.m_OrgItemNumbers_Editable_YN = Me.m_ItemNumbers_Editable_YN
        Me.m_OrgScaleOptions_Editable_YN = Me.m_ScaleOptions_Editable_YN
        Me.m_OrgUnits_Editable_YN = Me.m_Units_Editable_YN
        Me.m_OrgVendorPartNo_Editable_YN = Me.m_VendorPartNo_Editable_YN

        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Example: Name_TX is "A"; BeginEdit; set "B"; BeginEdit again; set "C"; CancelEdit. Name_TX
    ''' is "A" again, because the second BeginEdit took no new snapshot.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes the snapshot. A repeated call while already editing keeps
        ' the earlier snapshot, so CancelEdit returns to the state before the first call.
        If Not Me.m_Editing Then
            ' Store_Catalog_ID is part of the snapshot. An id assigned during an edit is rolled
            ' back on cancel along with the other fields.
            Me.m_OldStore_Catalog_ID = Me.m_Store_Catalog_ID
            Me.m_OldName_TX = Me.m_Name_TX
            Me.m_OldParent_Store_Catalog_ID = Me.m_Parent_Store_Catalog_ID
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldURL_TX = Me.m_URL_TX
            Me.m_OldUserName_TX = Me.m_UserName_TX
            Me.m_OldPassword_TX = Me.m_Password_TX
            Me.m_OldItemName_Editable_YN = Me.m_ItemName_Editable_YN
            Me.m_OldPrices_Editable_YN = Me.m_Prices_Editable_YN
            Me.m_OldCosts_Editable_YN = Me.m_Costs_Editable_YN
            Me.m_OldTargetMargin_Editable_YN = Me.m_TargetMargin_Editable_YN
            Me.m_OldIngredients_Editable_YN = Me.m_Ingredients_Editable_YN
            Me.m_OldAllFields_Editable_YN = Me.m_AllFields_Editable_YN
            Me.m_OldItemNumbers_Editable_YN = Me.m_ItemNumbers_Editable_YN
            Me.m_OldScaleOptions_Editable_YN = Me.m_ScaleOptions_Editable_YN
            Me.m_OldUnits_Editable_YN = Me.m_Units_Editable_YN
            Me.m_OldVendorPartNo_Editable_YN = Me.m_VendorPartNo_Editable_YN
        End If
        ' Set on every call, including repeats. One CancelEdit ends the edit no matter how many
        ' BeginEdit calls came before it.
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' The restore writes the backing fields, not the properties. NotifyPropertyChanged is
    ''' therefore not called for any value put back by a cancel. DtoGUID, IsDeleted and the Org
    ''' fields are not in the snapshot and keep their current values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Values are restored from the Old snapshot only when BeginEdit ran first. Otherwise the
        ' fields keep whatever the setters last stored.
        If Me.m_Editing Then
            Me.m_Store_Catalog_ID = Me.m_OldStore_Catalog_ID
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Parent_Store_Catalog_ID = Me.m_OldParent_Store_Catalog_ID
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_URL_TX = Me.m_OldURL_TX
            Me.m_UserName_TX = Me.m_OldUserName_TX
            Me.m_Password_TX = Me.m_OldPassword_TX
            Me.m_ItemName_Editable_YN = Me.m_OldItemName_Editable_YN
            Me.m_Prices_Editable_YN = Me.m_OldPrices_Editable_YN
            Me.m_Costs_Editable_YN = Me.m_OldCosts_Editable_YN
            Me.m_TargetMargin_Editable_YN = Me.m_OldTargetMargin_Editable_YN
            Me.m_Ingredients_Editable_YN = Me.m_OldIngredients_Editable_YN
            Me.m_AllFields_Editable_YN = Me.m_OldAllFields_Editable_YN
            Me.m_ItemNumbers_Editable_YN = Me.m_OldItemNumbers_Editable_YN
            Me.m_ScaleOptions_Editable_YN = Me.m_OldScaleOptions_Editable_YN
            Me.m_Units_Editable_YN = Me.m_OldUnits_Editable_YN
            Me.m_VendorPartNo_Editable_YN = Me.m_OldVendorPartNo_Editable_YN
        End If
        ' This check does not depend on m_Editing. Cancelling an object the base marks as new,
        ' while it has a parent list, removes it from that list even if BeginEdit was never
        ' called.
        If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
            ' The fields are restored before this removal, so the object leaves the list holding
            ' its pre-edit values. m_ParentList itself is not cleared, so the object still refers
            ' to the list afterwards.
            Me.m_ParentList.Remove(Me)
        End If
        ' After this, a second CancelEdit restores nothing, and the next BeginEdit takes a fresh
        ' snapshot.
        Me.m_Editing = False
    End Sub

    ''' <summary>
    ''' A plain stored value. Unlike the data properties it has no compare-before-set step and never
    ''' calls NotifyPropertyChanged. It is also outside the edit snapshot and the Original baseline.
    ''' </summary>
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' PkId and GetDto both read the id through this getter. Each therefore receives its own
    ''' Nullable value rather than a reference to the field.
    ''' </summary>
    Public Property Store_Catalog_ID As System.Nullable(Of [Decimal])
        Get
            ' For a Nullable, Is Nothing is true when it has no value. An unset id therefore comes
            ' back as an empty Nullable, not as a zero.
            If Me.m_Store_Catalog_ID Is Nothing Then
                Return Nothing
            Else
                ' Nullable is a value type, so callers always receive a copy and cannot alter the
                ' stored id through it.
                Return New System.Nullable(Of [Decimal])(Me.m_Store_Catalog_ID.Value)
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of [Decimal]))
            ' Three cases store and notify: Nothing to a value, a value to Nothing, and one value
            ' to a different one. Example: 5 to 5, or Nothing to Nothing, does nothing; 5 to 7
            ' notifies once.
            If Value.HasValue And Me.m_Store_Catalog_ID Is Nothing Then
                Me.m_Store_Catalog_ID = Value
                Me.NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf Me.m_Store_Catalog_ID IsNot Nothing And Not Value.HasValue Then
                Me.m_Store_Catalog_ID = Value
                Me.NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf Value.HasValue AndAlso Me.m_Store_Catalog_ID IsNot Nothing AndAlso Not Value.Equals(Me.m_Store_Catalog_ID) Then
                ' Decimal equality compares the numeric value and ignores scale. Example:
                ' assigning 5.00 over a stored 5.0 counts as equal, so the field keeps 5.0 and no
                ' notification is raised.
                Me.m_Store_Catalog_ID = Value
                Me.NotifyPropertyChanged("Store_Catalog_ID")
            End If
        End Set
    End Property

    Public Property Name_TX As System.String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As System.String)
            ' Nothing and "" count as the same empty value here. Assigning "" over Nothing, or
            ' Nothing over "", leaves the field as it was and raises no notification. Only these
            ' changes store the value and notify: empty to non-empty, non-empty to empty, or one
            ' non-empty string to a different one.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
                ' Example: the field holds Nothing and the caller assigns "Main". The first branch
                ' stores "Main" and notifies once. Assigning "Main" again then matches none of the
                ' three branches and does nothing.
                Me.m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(Value) Then
                ' Which empty form ends up stored depends on the caller. With "abc" in the field,
                ' assigning "" stores "", and assigning Nothing stores Nothing. Either one is then
                ' treated as empty by the next call.
                Me.m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso Not Value.Equals(Me.m_Name_TX) Then
                ' String.Equals is ordinal and case-sensitive. "main" over "Main" stores and
                ' notifies, as does "Main " with a trailing space. A string of only spaces is
                ' non-empty, so it is stored rather than treated as empty.
                Me.m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Store_Catalog_ID. Nothing in this setter compares the two ids or
    ''' looks up the parent.
    ''' </summary>
    Public Property Parent_Store_Catalog_ID As System.Nullable(Of [Decimal])
        Get
            If Me.m_Parent_Store_Catalog_ID Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of [Decimal])(Me.m_Parent_Store_Catalog_ID.Value)
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of [Decimal]))
            ' Follows the same three-case rule as Store_Catalog_ID. Assigning the current parent
            ' id again raises no notification.
            If Value.HasValue And Me.m_Parent_Store_Catalog_ID Is Nothing Then
                Me.m_Parent_Store_Catalog_ID = Value
                Me.NotifyPropertyChanged("Parent_Store_Catalog_ID")
            ElseIf Me.m_Parent_Store_Catalog_ID IsNot Nothing And Not Value.HasValue Then
                Me.m_Parent_Store_Catalog_ID = Value
                Me.NotifyPropertyChanged("Parent_Store_Catalog_ID")
            ElseIf Value.HasValue AndAlso Me.m_Parent_Store_Catalog_ID IsNot Nothing AndAlso Not Value.Equals(Me.m_Parent_Store_Catalog_ID) Then
                Me.m_Parent_Store_Catalog_ID = Value
                Me.NotifyPropertyChanged("Parent_Store_Catalog_ID")
            End If
        End Set
    End Property

    Public Property Creat_DT As System.Nullable(Of [DateTime])
        Get
            If Me.m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of [DateTime])(Me.m_Creat_DT.Value)
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of [DateTime]))
            ' DateTime equality compares ticks only. The same ticks with a different DateTimeKind
            ' count as unchanged and are not stored.
            If Value.HasValue And Me.m_Creat_DT Is Nothing Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT IsNot Nothing And Not Value.HasValue Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso Me.m_Creat_DT IsNot Nothing AndAlso Not Value.Equals(Me.m_Creat_DT) Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-branch rule as Name_TX. Example: "AB" over "ab" counts as a change and notifies,
    ''' while "" over an empty field is ignored.
    ''' </summary>
    Public Property Creat_BY As System.String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not Value.Equals(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No method here stamps Creat_DT or Mod_DT automatically. They change only through their
    ''' setters, the full constructor, LoadDataFromDto, GetClone and CancelEdit.
    ''' </summary>
    Public Property Mod_DT As System.Nullable(Of [DateTime])
        Get
            If Me.m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of [DateTime])(Me.m_Mod_DT.Value)
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of [DateTime]))
            If Value.HasValue And Me.m_Mod_DT Is Nothing Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT IsNot Nothing And Not Value.HasValue Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso Me.m_Mod_DT IsNot Nothing AndAlso Not Value.Equals(Me.m_Mod_DT) Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like Creat_BY, this holds only what callers give it. Neither AcceptChanges nor GetDto fills
    ''' it in.
    ''' </summary>
    Public Property Mod_BY As System.String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not Value.Equals(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN As System.String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As System.String)
            ' Same empty-value rule as Name_TX: clearing an already empty flag to either Nothing
            ' or "" leaves it unchanged. Any other non-empty text is stored as given.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not Value.Equals(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Stored exactly as given, with no format check. Spaces, case and any trailing slash are kept,
    ''' and each difference in them counts as a change.
    ''' </summary>
    Public Property URL_TX As System.String
        Get
            Return Me.m_URL_TX
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_URL_TX) Then
                Me.m_URL_TX = Value
                Me.NotifyPropertyChanged("URL_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_URL_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_URL_TX = Value
                Me.NotifyPropertyChanged("URL_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_URL_TX) AndAlso Not Value.Equals(Me.m_URL_TX) Then
                Me.m_URL_TX = Value
                Me.NotifyPropertyChanged("URL_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: "clerk " with a trailing space differs from "clerk" under String.Equals. Assigning
    ''' one over the other stores and notifies.
    ''' </summary>
    Public Property UserName_TX As System.String
        Get
            Return Me.m_UserName_TX
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_UserName_TX) Then
                Me.m_UserName_TX = Value
                Me.NotifyPropertyChanged("UserName_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_UserName_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_UserName_TX = Value
                Me.NotifyPropertyChanged("UserName_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_UserName_TX) AndAlso Not Value.Equals(Me.m_UserName_TX) Then
                Me.m_UserName_TX = Value
                Me.NotifyPropertyChanged("UserName_TX")
            End If
        End Set
    End Property

    Public Property Password_TX As System.String
        Get
            Return Me.m_Password_TX
        End Get
        Set(ByVal Value As System.String)
            ' Same rule as the other string properties. Passing Nothing or "" when the field is
            ' already empty leaves it untouched.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Password_TX) Then
                Me.m_Password_TX = Value
                Me.NotifyPropertyChanged("Password_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Password_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Password_TX = Value
                Me.NotifyPropertyChanged("Password_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Password_TX) AndAlso Not Value.Equals(Me.m_Password_TX) Then
                Me.m_Password_TX = Value
                Me.NotifyPropertyChanged("Password_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Editable flag setter below repeats the Name_TX rule with its own field. The literal
    ''' passed to NotifyPropertyChanged is the property's own name, so renaming a property also
    ''' means updating that string.
    ''' </summary>
    Public Property ItemName_Editable_YN As System.String
        Get
            Return Me.m_ItemName_Editable_YN
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_ItemName_Editable_YN) Then
                Me.m_ItemName_Editable_YN = Value
                Me.NotifyPropertyChanged("ItemName_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_ItemName_Editable_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_ItemName_Editable_YN = Value
                Me.NotifyPropertyChanged("ItemName_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_ItemName_Editable_YN) AndAlso Not Value.Equals(Me.m_ItemName_Editable_YN) Then
                Me.m_ItemName_Editable_YN = Value
                Me.NotifyPropertyChanged("ItemName_Editable_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: "N" over "Y" stores and notifies once. "Y" over "Y" and "" over Nothing do nothing.
    ''' </summary>
    Public Property Prices_Editable_YN As System.String
        Get
            Return Me.m_Prices_Editable_YN
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Prices_Editable_YN) Then
                Me.m_Prices_Editable_YN = Value
                Me.NotifyPropertyChanged("Prices_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Prices_Editable_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Prices_Editable_YN = Value
                Me.NotifyPropertyChanged("Prices_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Prices_Editable_YN) AndAlso Not Value.Equals(Me.m_Prices_Editable_YN) Then
                Me.m_Prices_Editable_YN = Value
                Me.NotifyPropertyChanged("Prices_Editable_YN")
            End If
        End Set
    End Property

    Public Property Costs_Editable_YN As System.String
        Get
            Return Me.m_Costs_Editable_YN
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Costs_Editable_YN) Then
                Me.m_Costs_Editable_YN = Value
                Me.NotifyPropertyChanged("Costs_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Costs_Editable_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Costs_Editable_YN = Value
                Me.NotifyPropertyChanged("Costs_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Costs_Editable_YN) AndAlso Not Value.Equals(Me.m_Costs_Editable_YN) Then
                Me.m_Costs_Editable_YN = Value
                Me.NotifyPropertyChanged("Costs_Editable_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as the other flags. A lower-case "y" over "Y" is a change, because the comparison
    ''' is case-sensitive.
    ''' </summary>
    Public Property TargetMargin_Editable_YN As System.String
        Get
            Return Me.m_TargetMargin_Editable_YN
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_TargetMargin_Editable_YN) Then
                Me.m_TargetMargin_Editable_YN = Value
                Me.NotifyPropertyChanged("TargetMargin_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_TargetMargin_Editable_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_TargetMargin_Editable_YN = Value
                Me.NotifyPropertyChanged("TargetMargin_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_TargetMargin_Editable_YN) AndAlso Not Value.Equals(Me.m_TargetMargin_Editable_YN) Then
                Me.m_TargetMargin_Editable_YN = Value
                Me.NotifyPropertyChanged("TargetMargin_Editable_YN")
            End If
        End Set
    End Property

    Public Property Ingredients_Editable_YN As System.String
        Get
            Return Me.m_Ingredients_Editable_YN
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Ingredients_Editable_YN) Then
                Me.m_Ingredients_Editable_YN = Value
                Me.NotifyPropertyChanged("Ingredients_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Ingredients_Editable_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Ingredients_Editable_YN = Value
                Me.NotifyPropertyChanged("Ingredients_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Ingredients_Editable_YN) AndAlso Not Value.Equals(Me.m_Ingredients_Editable_YN) Then
                Me.m_Ingredients_Editable_YN = Value
                Me.NotifyPropertyChanged("Ingredients_Editable_YN")
            End If
        End Set
    End Property

    Public Property AllFields_Editable_YN As System.String
        Get
            Return Me.m_AllFields_Editable_YN
        End Get
        Set(ByVal Value As System.String)
            ' Stored independently of the other editable flags. Setting this one does not change
            ' any of them.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_AllFields_Editable_YN) Then
                Me.m_AllFields_Editable_YN = Value
                Me.NotifyPropertyChanged("AllFields_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_AllFields_Editable_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_AllFields_Editable_YN = Value
                Me.NotifyPropertyChanged("AllFields_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_AllFields_Editable_YN) AndAlso Not Value.Equals(Me.m_AllFields_Editable_YN) Then
                Me.m_AllFields_Editable_YN = Value
                Me.NotifyPropertyChanged("AllFields_Editable_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Independent of AllFields_Editable_YN. Its value is kept as set, whatever
    ''' AllFields_Editable_YN holds.
    ''' </summary>
    Public Property ItemNumbers_Editable_YN As System.String
        Get
            Return Me.m_ItemNumbers_Editable_YN
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_ItemNumbers_Editable_YN) Then
                Me.m_ItemNumbers_Editable_YN = Value
                Me.NotifyPropertyChanged("ItemNumbers_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_ItemNumbers_Editable_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_ItemNumbers_Editable_YN = Value
                Me.NotifyPropertyChanged("ItemNumbers_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_ItemNumbers_Editable_YN) AndAlso Not Value.Equals(Me.m_ItemNumbers_Editable_YN) Then
                Me.m_ItemNumbers_Editable_YN = Value
                Me.NotifyPropertyChanged("ItemNumbers_Editable_YN")
            End If
        End Set
    End Property

    Public Property ScaleOptions_Editable_YN As System.String
        Get
            Return Me.m_ScaleOptions_Editable_YN
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_ScaleOptions_Editable_YN) Then
                Me.m_ScaleOptions_Editable_YN = Value
                Me.NotifyPropertyChanged("ScaleOptions_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_ScaleOptions_Editable_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_ScaleOptions_Editable_YN = Value
                Me.NotifyPropertyChanged("ScaleOptions_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_ScaleOptions_Editable_YN) AndAlso Not Value.Equals(Me.m_ScaleOptions_Editable_YN) Then
                Me.m_ScaleOptions_Editable_YN = Value
                Me.NotifyPropertyChanged("ScaleOptions_Editable_YN")
            End If
        End Set
    End Property

    Public Property Units_Editable_YN As System.String
        Get
            Return Me.m_Units_Editable_YN
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Units_Editable_YN) Then
                Me.m_Units_Editable_YN = Value
                Me.NotifyPropertyChanged("Units_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Units_Editable_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Units_Editable_YN = Value
                Me.NotifyPropertyChanged("Units_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Units_Editable_YN) AndAlso Not Value.Equals(Me.m_Units_Editable_YN) Then
                Me.m_Units_Editable_YN = Value
                Me.NotifyPropertyChanged("Units_Editable_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The last of the Editable flags. Like the others, it is copied by AcceptChanges, BeginEdit,
    ''' CancelEdit, LoadDataFromDto, GetDto and GetClone.
    ''' </summary>
    Public Property VendorPartNo_Editable_YN As System.String
        Get
            Return Me.m_VendorPartNo_Editable_YN
        End Get
        Set(ByVal Value As System.String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_VendorPartNo_Editable_YN) Then
                Me.m_VendorPartNo_Editable_YN = Value
                Me.NotifyPropertyChanged("VendorPartNo_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_VendorPartNo_Editable_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_VendorPartNo_Editable_YN = Value
                Me.NotifyPropertyChanged("VendorPartNo_Editable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_VendorPartNo_Editable_YN) AndAlso Not Value.Equals(Me.m_VendorPartNo_Editable_YN) Then
                Me.m_VendorPartNo_Editable_YN = Value
                Me.NotifyPropertyChanged("VendorPartNo_Editable_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the current-value getter, this returns the field directly. Because Nullable is a
    ''' value type, the caller still receives its own value.
    ''' </summary>
    Public ReadOnly Property OriginalStore_Catalog_ID As System.Nullable(Of [Decimal])
        Get
            Return Me.m_OrgStore_Catalog_ID
        End Get
    End Property
    ''' <summary>
    ''' In this file only AcceptChanges writes the Org fields. Until it runs, each Original property
    ''' returns Nothing.
    ''' </summary>
    Private m_OrgStore_Catalog_ID As System.Nullable(Of [Decimal])

    ''' <summary>
    ''' Read-only. No setter exists, so only AcceptChanges moves this baseline. CancelEdit and
    ''' LoadDataFromDto with Accept set to False leave it as it was.
    ''' </summary>
    Public ReadOnly Property OriginalName_TX As System.String
        Get
            Return Me.m_OrgName_TX
        End Get
    End Property
    Private m_OrgName_TX As System.String

    Public ReadOnly Property OriginalParent_Store_Catalog_ID As System.Nullable(Of [Decimal])
        Get
            Return Me.m_OrgParent_Store_Catalog_ID
        End Get
    End Property
    Private m_OrgParent_Store_Catalog_ID As System.Nullable(Of [Decimal])

    Public ReadOnly Property OriginalCreat_DT As System.Nullable(Of [DateTime])
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property
    Private m_OrgCreat_DT As System.Nullable(Of [DateTime])

    Public ReadOnly Property OriginalCreat_BY As System.String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property
    Private m_OrgCreat_BY As System.String

    Public ReadOnly Property OriginalMod_DT As System.Nullable(Of [DateTime])
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property
    Private m_OrgMod_DT As System.Nullable(Of [DateTime])

    Public ReadOnly Property OriginalMod_BY As System.String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property
    Private m_OrgMod_BY As System.String

    Public ReadOnly Property OriginalActiv_YN As System.String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property
    Private m_OrgActiv_YN As System.String

    Public ReadOnly Property OriginalURL_TX As System.String
        Get
            Return Me.m_OrgURL_TX
        End Get
    End Property
    Private m_OrgURL_TX As System.String

    Public ReadOnly Property OriginalUserName_TX As System.String
        Get
            Return Me.m_OrgUserName_TX
        End Get
    End Property
    Private m_OrgUserName_TX As System.String

    ''' <summary>
    ''' Holds the Password_TX value from the last AcceptChanges, like every other Original property.
    ''' </summary>
    Public ReadOnly Property OriginalPassword_TX As System.String
        Get
            Return Me.m_OrgPassword_TX
        End Get
    End Property
    Private m_OrgPassword_TX As System.String

    Public ReadOnly Property OriginalItemName_Editable_YN As System.String
        Get
            Return Me.m_OrgItemName_Editable_YN
        End Get
    End Property
    Private m_OrgItemName_Editable_YN As System.String

    Public ReadOnly Property OriginalPrices_Editable_YN As System.String
        Get
            Return Me.m_OrgPrices_Editable_YN
        End Get
    End Property
    Private m_OrgPrices_Editable_YN As System.String

    Public ReadOnly Property OriginalCosts_Editable_YN As System.String
        Get
            Return Me.m_OrgCosts_Editable_YN
        End Get
    End Property
    Private m_OrgCosts_Editable_YN As System.String

    Public ReadOnly Property OriginalTargetMargin_Editable_YN As System.String
        Get
            Return Me.m_OrgTargetMargin_Editable_YN
        End Get
    End Property
    Private m_OrgTargetMargin_Editable_YN As System.String

    Public ReadOnly Property OriginalIngredients_Editable_YN As System.String
        Get
            Return Me.m_OrgIngredients_Editable_YN
        End Get
    End Property
    Private m_OrgIngredients_Editable_YN As System.String

    Public ReadOnly Property OriginalAllFields_Editable_YN As System.String
        Get
            Return Me.m_OrgAllFields_Editable_YN
        End Get
    End Property
    Private m_OrgAllFields_Editable_YN As System.String

    Public ReadOnly Property OriginalItemNumbers_Editable_YN As System.String
        Get
            Return Me.m_OrgItemNumbers_Editable_YN
        End Get
    End Property
    Private m_OrgItemNumbers_Editable_YN As System.String

    Public ReadOnly Property OriginalScaleOptions_Editable_YN As System.String
        Get
            Return Me.m_OrgScaleOptions_Editable_YN
        End Get
    End Property
    Private m_OrgScaleOptions_Editable_YN As System.String

    Public ReadOnly Property OriginalUnits_Editable_YN As System.String
        Get
            Return Me.m_OrgUnits_Editable_YN
        End Get
    End Property
    Private m_OrgUnits_Editable_YN As System.String

    ''' <summary>
    ''' After the last AcceptChanges this equals VendorPartNo_Editable_YN until the flag is set
    ''' again. Nothing here resets it.
    ''' </summary>
    Public ReadOnly Property OriginalVendorPartNo_Editable_YN As System.String
        Get
            Return Me.m_OrgVendorPartNo_Editable_YN
        End Get
    End Property
    Private m_OrgVendorPartNo_Editable_YN As System.String


    ''' <summary>
    ''' PkId reflects the current Store_Catalog_ID, not the original one, and is Nothing until an id
    ''' is assigned.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Boxing a Nullable with no value yields Nothing, and boxing one with a value yields a
            ' boxed Decimal. Example: an unset id gives a PkId of Nothing, and an id of 12 gives a
            ' Decimal 12 as Object.
            Return Me.Store_Catalog_ID
        End Get
    End Property

    ''' <summary>
    ''' Same as calling the two-argument overload with Accept set to True, so the loaded values
    ''' become the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoStoreCatalog)
        ' Used when the loaded values should be treated as saved. The two-argument form with False
        ' keeps the previous baseline instead.
        Me.LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoStoreCatalog, ByVal Accept As Boolean)
        ' StartDataLoad and EndDataLoad bracket every assignment below, including DtoGUID and
        ' IsDeleted.
        MyBase.StartDataLoad()

        Me.m_Dto = dto
        ' A Nothing dto throws a NullReferenceException here, after m_Dto has already been set to
        ' Nothing.
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto before any data field is assigned.
        Me.IsDeleted = dto.IsDeleted
        ' Fields are assigned through the property setters, not the backing fields, so the
        ' compare-before-set rules apply. A "" from the dto does not replace a Nothing field, and
        ' a value equal to the current one raises no notification.
        Me.Store_Catalog_ID = dto.Store_Catalog_ID
        ' Example: the dto holds "" while Name_TX holds "Main". The second setter branch stores ""
        ' and notifies. If Name_TX holds Nothing instead, the "" is ignored and the field stays
        ' Nothing.
        Me.Name_TX = dto.Name_TX
        Me.Parent_Store_Catalog_ID = dto.Parent_Store_Catalog_ID
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.URL_TX = dto.URL_TX
        Me.UserName_TX = dto.UserName_TX
        Me.Password_TX = dto.Password_TX
        Me.ItemName_Editable_YN = dto.ItemName_Editable_YN
        Me.Prices_Editable_YN = dto.Prices_Editable_YN
        Me.Costs_Editable_YN = dto.Costs_Editable_YN
        Me.TargetMargin_Editable_YN = dto.TargetMargin_Editable_YN
        Me.Ingredients_Editable_YN = dto.Ingredients_Editable_YN
        Me.AllFields_Editable_YN = dto.AllFields_Editable_YN
        Me.ItemNumbers_Editable_YN = dto.ItemNumbers_Editable_YN
        Me.ScaleOptions_Editable_YN = dto.ScaleOptions_Editable_YN
        Me.Units_Editable_YN = dto.Units_Editable_YN
        Me.VendorPartNo_Editable_YN = dto.VendorPartNo_Editable_YN

        ' EndDataLoad runs before AcceptChanges. The accept step therefore sees the data load
        ' already closed.
        MyBase.EndDataLoad()

        ' With Accept, the loaded values become the Original baseline. With False, the Original
        ' properties keep whatever they held before this load.
        If Accept Then
            ' The baseline reflects the fields after the setter rules, not the raw dto. Example: a
            ' "" in the dto over a Nothing field leaves the Original value as Nothing.
            Me.AcceptChanges()
        End If

        ' Runs after EndDataLoad and after the optional accept step.
        Me.LoadDataInChildDtos()

    End Sub

    Public Function GetDto() As dtoStoreCatalog
        ' Each call builds a new dto and replaces m_Dto. A dto returned by an earlier call does
        ' not see later changes to this object.
        m_Dto = New dtoStoreCatalog()
        ' GetDto copies DtoGUID and LoadDataFromDto copies it back. A dto built here and later
        ' loaded into this object keeps the same guid.
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence over HasChanges. An inserted object's dto carries IsInserted
        ' only, never both flags.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf (Me.HasChanges) Then
            ' When the object is neither inserted nor changed, neither flag is set here. The new
            ' dto keeps its default values for both.
            m_Dto.HasChanges = True
        End If
        ' Values are read through the properties. The Nullable getters supply their own values,
        ' and strings, being immutable, cannot be changed through the dto.
        m_Dto.Store_Catalog_ID = Me.Store_Catalog_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Parent_Store_Catalog_ID = Me.Parent_Store_Catalog_ID
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.URL_TX = Me.URL_TX
        m_Dto.UserName_TX = Me.UserName_TX
        m_Dto.Password_TX = Me.Password_TX
        m_Dto.ItemName_Editable_YN = Me.ItemName_Editable_YN
        m_Dto.Prices_Editable_YN = Me.Prices_Editable_YN
        m_Dto.Costs_Editable_YN = Me.Costs_Editable_YN
        m_Dto.TargetMargin_Editable_YN = Me.TargetMargin_Editable_YN
        m_Dto.Ingredients_Editable_YN = Me.Ingredients_Editable_YN
        m_Dto.AllFields_Editable_YN = Me.AllFields_Editable_YN
        m_Dto.ItemNumbers_Editable_YN = Me.ItemNumbers_Editable_YN
        m_Dto.ScaleOptions_Editable_YN = Me.ScaleOptions_Editable_YN
        m_Dto.Units_Editable_YN = Me.Units_Editable_YN
        m_Dto.VendorPartNo_Editable_YN = Me.VendorPartNo_Editable_YN
        ' Runs only after m_Dto holds the new instance with every field filled.
        Me.GetChildDtos()
        Return m_Dto
    End Function


    ''' <summary>
    ''' The returned object has its own backing fields. Strings are immutable and Nullable values
    ''' are copied on assignment, so later changes to either object never show up in the other.
    ''' GetDto on the clone yields a dto carrying the new DtoGUID.
    ''' </summary>
    Public Function GetClone() As StoreCatalog
        ' The clone gets a new DtoGUID but keeps Store_Catalog_ID, so both objects report the same
        ' PkId. IsDeleted, ParentList and the Original values are not copied. The parameterless
        ' constructor runs LoadNew first, and the initializer values then pass through the setters
        ' with their empty-value rules.
        Return New StoreCatalog() With {
        .DtoGUID = System.Guid.NewGuid(),
        .Store_Catalog_ID = Me.Store_Catalog_ID,
        .Name_TX = Me.Name_TX,
        .Parent_Store_Catalog_ID = Me.Parent_Store_Catalog_ID,
        .Creat_DT = Me.Creat_DT,
        .Creat_BY = Me.Creat_BY,
        .Mod_DT = Me.Mod_DT,
        .Mod_BY = Me.Mod_BY,
        .Activ_YN = Me.Activ_YN,
        .URL_TX = Me.URL_TX,
        .UserName_TX = Me.UserName_TX,
        .Password_TX = Me.Password_TX,
        .ItemName_Editable_YN = Me.ItemName_Editable_YN,
        .Prices_Editable_YN = Me.Prices_Editable_YN,
        .Costs_Editable_YN = Me.Costs_Editable_YN,
        .TargetMargin_Editable_YN = Me.TargetMargin_Editable_YN,
        .Ingredients_Editable_YN = Me.Ingredients_Editable_YN,
        .AllFields_Editable_YN = Me.AllFields_Editable_YN,
        .ItemNumbers_Editable_YN = Me.ItemNumbers_Editable_YN,
        .ScaleOptions_Editable_YN = Me.ScaleOptions_Editable_YN,
        .Units_Editable_YN = Me.Units_Editable_YN,
        .VendorPartNo_Editable_YN = Me.VendorPartNo_Editable_YN
}
    End Function
End Class
