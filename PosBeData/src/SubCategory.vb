''' <summary>
''' Business object for one subcategory row. It keeps three sets of values: current (what the
''' properties expose), Old (captured by BeginEdit for CancelEdit) and Org (captured by
''' AcceptChanges and exposed through the Original properties).
''' </summary>
Public Class SubCategory
    Inherits GalriVik.BaseBizDataObject

    ' Member Variables - current values
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last dto loaded by LoadDataFromDto or built by GetDto.
    ''' </summary>
    Private m_Dto As PosCommon.dtoSubCategory
    ''' <summary>
    ''' The public setters write these fields. CancelEdit and the full constructor write them
    ''' directly.
    ''' </summary>
    Private m_Sub_Category_ID As System.Nullable(Of System.Decimal)
    Private m_Category_ID As System.Nullable(Of System.Decimal)
    Private m_Name_TX As System.String
    Private m_Ref_Item_CD As System.String
    Private m_Ref_Custom_ID As System.Nullable(Of System.Decimal)
    ''' <summary>
    ''' The _YN fields hold whatever text is assigned to them. Nothing in this class limits them to
    ''' "Y" or "N". LoadDefaults gives a value to Activ_YN only, so the other flag fields stay empty
    ''' on a new object until a caller, a dto load or a clone fills them.
    ''' </summary>
    Private m_Fract_YN As System.String
    Private m_Tax_YN As System.String
    Private m_Prompt_For_Price_YN As System.String
    Private m_POS_Discountable_YN As System.String
    Private m_Variable_Weight_YN As System.String
    Private m_Food_Stamps_YN As System.String
    Private m_Rain_Check_YN As System.String
    ''' <summary>
    ''' No code in this class stamps Creat_DT, Creat_BY, Mod_DT or Mod_BY by itself. They change
    ''' only when assigned through a setter, the full constructor, LoadDataFromDto, GetClone or a
    ''' CancelEdit restore.
    ''' </summary>
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_BY As System.String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As System.String
    Private m_Activ_YN As System.String
    ''' <summary>
    ''' The six default tax slots are independent of one another. No code here orders or packs them,
    ''' so Default_Tax_ID3 can hold a value while Default_Tax_ID1 is empty.
    ''' </summary>
    Private m_Default_Tax_ID1 As System.Nullable(Of System.Decimal)
    Private m_Default_Tax_ID2 As System.Nullable(Of System.Decimal)
    Private m_Default_Tax_ID3 As System.Nullable(Of System.Decimal)
    Private m_Default_Tax_ID4 As System.Nullable(Of System.Decimal)
    Private m_Default_Tax_ID5 As System.Nullable(Of System.Decimal)
    Private m_Default_Tax_ID6 As System.Nullable(Of System.Decimal)
    ''' <summary>
    ''' These two fields go through the snapshots, the dto and the clone like every other field.
    ''' Nothing here refreshes StoreLiveCloud_LastLocalUpdate_DT when another field changes.
    ''' </summary>
    Private m_StoreLiveCloud_Sub_Category_ID As System.Nullable(Of System.Decimal)
    Private m_StoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of System.DateTime)

    ' Member Variables - values to revert to when cancel is clicked
    Private m_OldSub_Category_ID As System.Nullable(Of System.Decimal)
    ''' <summary>
    ''' Each Old field mirrors one current field, from m_OldSub_Category_ID above through the last
    ''' one below. BeginEdit fills them and CancelEdit copies them back. They keep their default
    ''' empty values until the first BeginEdit. CancelEdit reads them only while m_Editing is True.
    ''' </summary>
    Private m_OldCategory_ID As System.Nullable(Of System.Decimal)
    Private m_OldName_TX As System.String
    Private m_OldRef_Item_CD As System.String
    Private m_OldRef_Custom_ID As System.Nullable(Of System.Decimal)
    Private m_OldFract_YN As System.String
    Private m_OldTax_YN As System.String
    Private m_OldPrompt_For_Price_YN As System.String
    Private m_OldPOS_Discountable_YN As System.String
    Private m_OldVariable_Weight_YN As System.String
    Private m_OldFood_Stamps_YN As System.String
    Private m_OldRain_Check_YN As System.String
    Private m_OldCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OldCreat_BY As System.String
    Private m_OldMod_DT As System.Nullable(Of System.DateTime)
    Private m_OldMod_BY As System.String
    Private m_OldActiv_YN As System.String
    Private m_OldDefault_Tax_ID1 As System.Nullable(Of System.Decimal)
    Private m_OldDefault_Tax_ID2 As System.Nullable(Of System.Decimal)
    Private m_OldDefault_Tax_ID3 As System.Nullable(Of System.Decimal)
    Private m_OldDefault_Tax_ID4 As System.Nullable(Of System.Decimal)
    Private m_OldDefault_Tax_ID5 As System.Nullable(Of System.Decimal)
    Private m_OldDefault_Tax_ID6 As System.Nullable(Of System.Decimal)
    Private m_OldStoreLiveCloud_Sub_Category_ID As System.Nullable(Of System.Decimal)
    Private m_OldStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of System.DateTime)

    ' Member Variables - Orginal Values of a Record as LOADED
    Private m_OrgSub_Category_ID As System.Nullable(Of System.Decimal)
    ''' <summary>
    ''' Each Org field is private and written only by AcceptChanges, and each is read only by its
    ''' Original property. A new data field must be added to all three field groups, the full
    ''' constructor, AcceptChanges, BeginEdit, CancelEdit, its property pair, LoadDataFromDto,
    ''' GetDto and GetClone. Without that, one of the snapshots, the dto or the clone silently drops
    ''' it.
    ''' </summary>
    Private m_OrgCategory_ID As System.Nullable(Of System.Decimal)
    Private m_OrgName_TX As System.String
    Private m_OrgRef_Item_CD As System.String
    Private m_OrgRef_Custom_ID As System.Nullable(Of System.Decimal)
    Private m_OrgFract_YN As System.String
    Private m_OrgTax_YN As System.String
    Private m_OrgPrompt_For_Price_YN As System.String
    Private m_OrgPOS_Discountable_YN As System.String
    Private m_OrgVariable_Weight_YN As System.String
    Private m_OrgFood_Stamps_YN As System.String
    Private m_OrgRain_Check_YN As System.String
    Private m_OrgCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OrgCreat_BY As System.String
    Private m_OrgMod_DT As System.Nullable(Of System.DateTime)
    Private m_OrgMod_BY As System.String
    Private m_OrgActiv_YN As System.String
    Private m_OrgDefault_Tax_ID1 As System.Nullable(Of System.Decimal)
    Private m_OrgDefault_Tax_ID2 As System.Nullable(Of System.Decimal)
    Private m_OrgDefault_Tax_ID3 As System.Nullable(Of System.Decimal)
    Private m_OrgDefault_Tax_ID4 As System.Nullable(Of System.Decimal)
    Private m_OrgDefault_Tax_ID5 As System.Nullable(Of System.Decimal)
    Private m_OrgDefault_Tax_ID6 As System.Nullable(Of System.Decimal)
    Private m_OrgStoreLiveCloud_Sub_Category_ID As System.Nullable(Of System.Decimal)
    Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of System.DateTime)

    ''' <summary>
    ''' Base defaults are applied first, so these two values win over anything the base assigns to
    ''' the same properties. Both go through the setters and raise change notifications.
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        ' The two assignments below go through the setters. On a fresh object both fields are
        ' empty, so each one takes the setter's empty-to-value branch and raises a single
        ' notification.
        MyBase.LoadDefaults()

        ' If the base has already set Activ_YN to "Y", the setter sees equal text and neither
        ' stores nor notifies. If the base set any other text, "Y" replaces it as a change.
        Activ_YN = "Y"
        ' Ref_Item_CD is the one field Validate adds as required, so a new object starts with it
        ' filled.
        Ref_Item_CD = "NONINVEN"
    End Sub

    ''' <summary>
    ''' Adds this class's required field on top of whatever the base validation checks.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)
        ' The required-field list is filled on the first validation only. The flag keeps
        ' Ref_Item_CD from being added again on every later call. It is registered before the
        ' first call to MyBase.Validate.
        If m_RequiredFieldsInitiallized = False Then
            ' The entry is the property name written as a string literal. Renaming Ref_Item_CD
            ' means changing this string by hand, because the compiler does not link the two.
            m_RequiredFields.Add("Ref_Item_CD")
            m_RequiredFieldsInitiallized = True
        End If
        ' prop is passed on unchanged. This override only widens the required-field list and
        ' leaves all checking to the base.
        MyBase.Validate(prop)
    End Sub

#Region " New Object Constructor "

    ''' <summary>
    ''' New objects go through LoadNew; the full constructor below does not.
    ''' </summary>
    Public Sub New()
        ' LoadNew runs from the constructor body, before the caller ever holds the object, while
        ' every data field here is still empty. Any setter it reaches therefore takes the
        ' empty-to-value branch.
        LoadNew()
    End Sub
    ''' <summary>
    ''' Loads every field straight into the current values without the setters. No change
    ''' notifications are raised and LoadNew does not run. The Original and Old snapshots stay empty
    ''' until AcceptChanges or BeginEdit run.
    ''' </summary>
    Public Sub New(
            ByVal nSub_Category_ID As System.Nullable(Of System.Decimal),
            ByVal nCategory_ID As System.Nullable(Of System.Decimal),
            ByVal nName_TX As System.String,
            ByVal nRef_Item_CD As System.String,
            ByVal nRef_Custom_ID As System.Nullable(Of System.Decimal),
            ByVal nFract_YN As System.String,
            ByVal nTax_YN As System.String,
            ByVal nPrompt_For_Price_YN As System.String,
            ByVal nPOS_Discountable_YN As System.String,
            ByVal nVariable_Weight_YN As System.String,
            ByVal nFood_Stamps_YN As System.String,
            ByVal nRain_Check_YN As System.String,
            ByVal nCreat_DT As System.Nullable(Of System.DateTime),
            ByVal nCreat_BY As System.String,
            ByVal nMod_DT As System.Nullable(Of System.DateTime),
            ByVal nMod_BY As System.String,
            ByVal nActiv_YN As System.String,
            ByVal nDefault_Tax_ID1 As System.Nullable(Of System.Decimal),
            ByVal nDefault_Tax_ID2 As System.Nullable(Of System.Decimal),
            ByVal nDefault_Tax_ID3 As System.Nullable(Of System.Decimal),
            ByVal nDefault_Tax_ID4 As System.Nullable(Of System.Decimal),
            ByVal nDefault_Tax_ID5 As System.Nullable(Of System.Decimal),
            ByVal nDefault_Tax_ID6 As System.Nullable(Of System.Decimal),
            ByVal nStoreLiveCloud_Sub_Category_ID As System.Nullable(Of System.Decimal),
            ByVal nStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of System.DateTime))
        ' Each argument is stored exactly as given, including Nothing or "" for strings. There is
        ' no empty-form handling, no validation and no check that Ref_Item_CD is filled, so an
        ' object built with an empty Ref_Item_CD fails only later, in Validate.
        m_Sub_Category_ID = nSub_Category_ID
        m_Category_ID = nCategory_ID
        m_Name_TX = nName_TX
        m_Ref_Item_CD = nRef_Item_CD
        m_Ref_Custom_ID = nRef_Custom_ID
        m_Fract_YN = nFract_YN
        m_Tax_YN = nTax_YN
        m_Prompt_For_Price_YN = nPrompt_For_Price_YN
        m_POS_Discountable_YN = nPOS_Discountable_YN
        m_Variable_Weight_YN = nVariable_Weight_YN
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Rain_Check_YN = nRain_Check_YN
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Default_Tax_ID1 = nDefault_Tax_ID1
        m_Default_Tax_ID2 = nDefault_Tax_ID2
        m_Default_Tax_ID3 = nDefault_Tax_ID3
        m_Default_Tax_ID4 = nDefault_Tax_ID4
        m_Default_Tax_ID5 = nDefault_Tax_ID5
        m_Default_Tax_ID6 = nDefault_Tax_ID6
        m_StoreLiveCloud_Sub_Category_ID = nStoreLiveCloud_Sub_Category_ID
        ' DtoGUID is not a parameter and is left unset here. m_Dto also stays Nothing until
        ' LoadDataFromDto or GetDto runs.
        m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
    End Sub

#End Region

#Region " Collection Handling "

    ''' <summary>
    ''' Friend, so code in the same assembly can set it directly. CancelEdit uses it to take a new
    ''' object out of its list. Nothing means the object is in no list.
    ''' </summary>
    Friend m_ParentList As SubCategoryCollection

    ''' <summary>
    ''' The property and the Friend field expose the same reference. Setting either one neither adds
    ''' the object to a collection nor removes it. It only records the list that CancelEdit may
    ''' remove a new object from.
    ''' </summary>
    Property ParentList() As SubCategoryCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As SubCategoryCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region " Edit/Save "

    ''' <summary>
    ''' Makes the current values the originals reported by the Original properties, then runs the
    ''' base accept. The Old snapshot used by CancelEdit is not touched.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Strings are immutable and Nullable values are copied by value. Later setter calls
        ' therefore replace the current fields without touching these snapshots. Each Org field
        ' depends only on its own current field, so the order of the copies does not matter.
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgName_TX = m_Name_TX
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgRef_Custom_ID = m_Ref_Custom_ID
        m_OrgFract_YN = m_Fract_YN
        m_OrgTax_YN = m_Tax_YN
        m_OrgPrompt_For_Price_YN = m_Prompt_For_Price_YN
        m_OrgPOS_Discountable_YN = m_POS_Discountable_YN
        m_OrgVariable_Weight_YN = m_Variable_Weight_YN
        m_OrgFood_Stamps_YN = m_Food_Stamps_YN
        m_OrgRain_Check_YN = m_Rain_Check_YN
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgDefault_Tax_ID1 = m_Default_Tax_ID1
        m_OrgDefault_Tax_ID2 = m_Default_Tax_ID2
        m_OrgDefault_Tax_ID3 = m_Default_Tax_ID3
        m_OrgDefault_Tax_ID4 = m_Default_Tax_ID4
        m_OrgDefault_Tax_ID5 = m_Default_Tax_ID5
        m_OrgDefault_Tax_ID6 = m_Default_Tax_ID6
        m_OrgStoreLiveCloud_Sub_Category_ID = m_StoreLiveCloud_Sub_Category_ID
        m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT

        ' The base accept runs after the snapshot, so the Original properties already report the
        ' accepted values by the time it runs.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Copies the current values into the Old fields so CancelEdit can restore them.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first BeginEdit of an edit session. Repeated calls
        ' keep it, so CancelEdit reverts to the values held when editing began, not to those at
        ' the latest call.
        If Not m_Editing Then
            ' Example: Name_TX is "A" and BeginEdit runs, then "B" is set, BeginEdit runs again
            ' and "C" is set. CancelEdit restores "A", because the second BeginEdit found
            ' m_Editing True and skipped this copy.
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldCategory_ID = m_Category_ID
            m_OldName_TX = m_Name_TX
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldRef_Custom_ID = m_Ref_Custom_ID
            m_OldFract_YN = m_Fract_YN
            m_OldTax_YN = m_Tax_YN
            m_OldPrompt_For_Price_YN = m_Prompt_For_Price_YN
            m_OldPOS_Discountable_YN = m_POS_Discountable_YN
            m_OldVariable_Weight_YN = m_Variable_Weight_YN
            m_OldFood_Stamps_YN = m_Food_Stamps_YN
            m_OldRain_Check_YN = m_Rain_Check_YN
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldDefault_Tax_ID1 = m_Default_Tax_ID1
            m_OldDefault_Tax_ID2 = m_Default_Tax_ID2
            m_OldDefault_Tax_ID3 = m_Default_Tax_ID3
            m_OldDefault_Tax_ID4 = m_Default_Tax_ID4
            m_OldDefault_Tax_ID5 = m_Default_Tax_ID5
            m_OldDefault_Tax_ID6 = m_Default_Tax_ID6
            m_OldStoreLiveCloud_Sub_Category_ID = m_StoreLiveCloud_Sub_Category_ID
            m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
        End If
        ' The flag is set after the copy, so the first call of a session always takes the
        ' snapshot. In this class only CancelEdit sets the flag back to False.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the values captured by BeginEdit and ends the edit session.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Fields are restored directly, bypassing the setters. No NotifyPropertyChanged is raised
        ' for reverted values, so listeners are not told the data went back.
        If m_Editing Then
            ' Example: BeginEdit with Category_ID 3, then a set to 4, then CancelEdit. The field
            ' holds 3 again, but a view bound to Category_ID still shows 4 until it reads the
            ' property again. The restored values skip the setter rules, so an empty form that a
            ' setter would have kept is stored exactly as captured.
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Category_ID = m_OldCategory_ID
            m_Name_TX = m_OldName_TX
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Ref_Custom_ID = m_OldRef_Custom_ID
            m_Fract_YN = m_OldFract_YN
            m_Tax_YN = m_OldTax_YN
            m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
            m_POS_Discountable_YN = m_OldPOS_Discountable_YN
            m_Variable_Weight_YN = m_OldVariable_Weight_YN
            m_Food_Stamps_YN = m_OldFood_Stamps_YN
            m_Rain_Check_YN = m_OldRain_Check_YN
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Default_Tax_ID1 = m_OldDefault_Tax_ID1
            m_Default_Tax_ID2 = m_OldDefault_Tax_ID2
            m_Default_Tax_ID3 = m_OldDefault_Tax_ID3
            m_Default_Tax_ID4 = m_OldDefault_Tax_ID4
            m_Default_Tax_ID5 = m_OldDefault_Tax_ID5
            m_Default_Tax_ID6 = m_OldDefault_Tax_ID6
            m_StoreLiveCloud_Sub_Category_ID = m_OldStoreLiveCloud_Sub_Category_ID
            m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
        End If

        ' This test sits outside the m_Editing check. A new object with a parent list is removed
        ' from that list even when CancelEdit is called without a prior BeginEdit. An object with
        ' no parent list is never removed.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' After the removal, m_ParentList still refers to the same list. A later CancelEdit on
            ' a new object therefore calls Remove on that list again.
            m_ParentList.Remove(Me)
        End If

        ' Cleared last, so the next BeginEdit takes a fresh snapshot of the current values, which
        ' may be the ones just restored.
        m_Editing = False
    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Plain assignment with no change notification, unlike the data properties.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            ' No comparison is made, so assigning the same GUID again is silent, and so is
            ' assigning a different one.
            m_DtoGUID = Value
        End Set
    End Property
    Public Property Sub_Category_ID() As System.Nullable(Of System.Decimal)
        Get
            ' For a Nullable, Is Nothing and Not HasValue both mean there is no value. In that
            ' case the getter returns an empty Nullable. Otherwise it returns a Nullable holding
            ' the same number, and since Nullable is a value type the caller gets a copy.
            If m_Sub_Category_ID Is Nothing OrElse Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(m_Sub_Category_ID)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Each setter of this kind stores and notifies only on a real change: empty to value,
            ' value to empty, or one value to a different one. Nothing over Nothing stores nothing
            ' and raises nothing. Decimal equality compares numeric value, so setting 5.00 over a
            ' stored 5 is not a change: the stored 5 keeps its scale and no event fires.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Sub_Category_ID Is Nothing Then
                ' Worked cases: stored empty with Value 12 stores 12 and notifies here. Stored
                ' empty with Value empty matches no branch. Stored 12 with Value 13 falls to the
                ' third branch.
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID IsNot Nothing AndAlso m_Sub_Category_ID.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                ' Clearing the key also makes PkId return Nothing, because PkId reads this
                ' property.
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Sub_Category_ID IsNot Nothing AndAlso m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property
    Public Property Category_ID() As System.Nullable(Of System.Decimal)
        Get
            If m_Category_ID Is Nothing OrElse Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(m_Category_ID)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' There is no range or existence check. Any decimal, including 0 or a negative number,
            ' is stored whenever it differs from the current value. The notification name is a
            ' literal and must be updated by hand if the property is renamed.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Category_ID Is Nothing Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID IsNot Nothing AndAlso m_Category_ID.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Category_ID IsNot Nothing AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    Public Property Name_TX() As System.String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As System.String)
            ' Nothing and "" count as the same empty state here. Setting "" over Nothing, or
            ' Nothing over "", leaves the field as it was and raises nothing, so which empty form
            ' is stored depends on which came first. String Equals is ordinal and case-sensitive,
            ' so "y" replacing "Y" is a change and is notified.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Name_TX) Then
                ' Whitespace does not count as empty. " " over Nothing is a change and is stored
                ' untrimmed.
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) AndAlso String.IsNullOrEmpty(Value) Then
                ' Clearing keeps the empty form the caller passed. "" over "Bread" stores "",
                ' while Nothing over "Bread" stores Nothing.
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Public Property Ref_Item_CD() As System.String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As System.String)
            ' This setter itself accepts an empty value. The requirement for Ref_Item_CD lives
            ' only in Validate.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Ref_Item_CD) Then
                ' This branch runs only when the field is empty, for example after the full
                ' constructor received Nothing or after the code was cleared. On a fresh object
                ' LoadDefaults has already stored "NONINVEN", so the first different code takes
                ' the third branch instead.
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso String.IsNullOrEmpty(Value) Then
                ' Example: "" over "NONINVEN" stores "" and raises Ref_Item_CD. Nothing stops the
                ' clearing at this point.
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not Value.Equals(m_Ref_Item_CD) Then
                ' Case matters here. "noninven" over "NONINVEN" counts as a change and is stored
                ' and notified.
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property
    Public Property Ref_Custom_ID() As System.Nullable(Of System.Decimal)
        Get
            If m_Ref_Custom_ID Is Nothing OrElse Not m_Ref_Custom_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(m_Ref_Custom_ID)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' 0 counts as a value. 0 over an empty field is stored and notified, and Nothing over
            ' 0 clears the field.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Ref_Custom_ID Is Nothing Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf m_Ref_Custom_ID IsNot Nothing AndAlso m_Ref_Custom_ID.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Ref_Custom_ID IsNot Nothing AndAlso m_Ref_Custom_ID.HasValue AndAlso Not Value.Equals(m_Ref_Custom_ID) Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set
    End Property
    Public Property Fract_YN() As System.String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal Value As System.String)
            ' Any non-empty text is accepted. "Yes" over "Y" is stored and notified just as "N"
            ' over "Y" would be.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Fract_YN) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(m_Fract_YN) AndAlso String.IsNullOrEmpty(Value) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Fract_YN) AndAlso Not Value.Equals(m_Fract_YN) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            End If
        End Set
    End Property
    Public Property Tax_YN() As System.String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As System.String)
            ' Tax_YN and the six Default_Tax_ID slots are set independently. Changing one does not
            ' touch the others.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) AndAlso String.IsNullOrEmpty(Value) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not Value.Equals(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property
    Public Property Prompt_For_Price_YN() As System.String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal Value As System.String)
            ' Worked cases: Nothing to "N" takes the first branch, "N" to "" takes the second and
            ' stores "", and "N" to "Y" takes the third.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) AndAlso String.IsNullOrEmpty(Value) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) AndAlso Not Value.Equals(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            End If
        End Set
    End Property
    Public Property POS_Discountable_YN() As System.String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal Value As System.String)
            ' Same string rules. Setting "Y" over a stored "Y" leaves the field alone and raises
            ' nothing.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso String.IsNullOrEmpty(Value) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso Not Value.Equals(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property
    Public Property Variable_Weight_YN() As System.String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal Value As System.String)
            ' Same string rules. A value differing only in case, such as "n" over "N", is stored
            ' and notified.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(m_Variable_Weight_YN) AndAlso String.IsNullOrEmpty(Value) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Variable_Weight_YN) AndAlso Not Value.Equals(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            End If
        End Set
    End Property
    Public Property Food_Stamps_YN() As System.String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal Value As System.String)
            ' Same string rules. "" over Nothing is skipped, so the field keeps Nothing.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso String.IsNullOrEmpty(Value) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso Not Value.Equals(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property
    Public Property Rain_Check_YN() As System.String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal Value As System.String)
            ' Same string rules. Each branch stores first and notifies second, so a listener
            ' reading Rain_Check_YN during the notification sees the new value.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(m_Rain_Check_YN) AndAlso String.IsNullOrEmpty(Value) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN) AndAlso Not Value.Equals(m_Rain_Check_YN) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set
    End Property
    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            If m_Creat_DT Is Nothing OrElse Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.DateTime)(m_Creat_DT)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            ' Same change rules as the decimal setters. DateTime equality compares ticks only, so
            ' a value that differs just in Kind counts as unchanged and the old Kind is kept.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Creat_DT Is Nothing Then
                ' The stored value keeps exactly the Kind and tick precision that was passed.
                ' Nothing here rounds it or converts it between local and universal time.
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing AndAlso m_Creat_DT.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Creat_DT IsNot Nothing AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Public Property Creat_BY() As System.String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As System.String)
            ' Any non-empty text is stored. No code in this class fills Creat_BY on its own.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) AndAlso String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            If m_Mod_DT Is Nothing OrElse Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.DateTime)(m_Mod_DT)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            ' Mod_DT is not updated when other properties change. A caller that wants it current
            ' must assign it before GetDto copies it into the dto.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Mod_DT Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing AndAlso m_Mod_DT.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Mod_DT IsNot Nothing AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Public Property Mod_BY() As System.String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As System.String)
            ' Same string rules as the other text fields. Mod_BY is not set when other properties
            ' change.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) AndAlso String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    Public Property Activ_YN() As System.String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As System.String)
            ' LoadDefaults stores "Y" here on new objects. Any other non-empty text replaces it as
            ' a change, and nothing here checks the value against a fixed list.
            If Not String.IsNullOrEmpty(Value) AndAlso String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) AndAlso String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Public Property Default_Tax_ID1() As System.Nullable(Of System.Decimal)
        Get
            If m_Default_Tax_ID1 Is Nothing OrElse Not m_Default_Tax_ID1.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(m_Default_Tax_ID1)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Clearing Default_Tax_ID1 leaves Default_Tax_ID2 through Default_Tax_ID6 as they
            ' were. Nothing moves the later slots down to fill it.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Default_Tax_ID1 Is Nothing Then
                m_Default_Tax_ID1 = Value
                NotifyPropertyChanged("Default_Tax_ID1")
            ElseIf m_Default_Tax_ID1 IsNot Nothing AndAlso m_Default_Tax_ID1.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                m_Default_Tax_ID1 = Value
                NotifyPropertyChanged("Default_Tax_ID1")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Default_Tax_ID1 IsNot Nothing AndAlso m_Default_Tax_ID1.HasValue AndAlso Not Value.Equals(m_Default_Tax_ID1) Then
                m_Default_Tax_ID1 = Value
                NotifyPropertyChanged("Default_Tax_ID1")
            End If
        End Set
    End Property
    Public Property Default_Tax_ID2() As System.Nullable(Of System.Decimal)
        Get
            If m_Default_Tax_ID2 Is Nothing OrElse Not m_Default_Tax_ID2.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(m_Default_Tax_ID2)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Same decimal rules as Default_Tax_ID1. Setting 7 over a stored 7.0 is not a change,
            ' because Decimal equality ignores scale.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Default_Tax_ID2 Is Nothing Then
                m_Default_Tax_ID2 = Value
                NotifyPropertyChanged("Default_Tax_ID2")
            ElseIf m_Default_Tax_ID2 IsNot Nothing AndAlso m_Default_Tax_ID2.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                m_Default_Tax_ID2 = Value
                NotifyPropertyChanged("Default_Tax_ID2")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Default_Tax_ID2 IsNot Nothing AndAlso m_Default_Tax_ID2.HasValue AndAlso Not Value.Equals(m_Default_Tax_ID2) Then
                m_Default_Tax_ID2 = Value
                NotifyPropertyChanged("Default_Tax_ID2")
            End If
        End Set
    End Property
    Public Property Default_Tax_ID3() As System.Nullable(Of System.Decimal)
        Get
            If m_Default_Tax_ID3 Is Nothing OrElse Not m_Default_Tax_ID3.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(m_Default_Tax_ID3)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Same decimal rules. Nothing over an already empty slot raises nothing.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Default_Tax_ID3 Is Nothing Then
                m_Default_Tax_ID3 = Value
                NotifyPropertyChanged("Default_Tax_ID3")
            ElseIf m_Default_Tax_ID3 IsNot Nothing AndAlso m_Default_Tax_ID3.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                m_Default_Tax_ID3 = Value
                NotifyPropertyChanged("Default_Tax_ID3")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Default_Tax_ID3 IsNot Nothing AndAlso m_Default_Tax_ID3.HasValue AndAlso Not Value.Equals(m_Default_Tax_ID3) Then
                m_Default_Tax_ID3 = Value
                NotifyPropertyChanged("Default_Tax_ID3")
            End If
        End Set
    End Property
    Public Property Default_Tax_ID4() As System.Nullable(Of System.Decimal)
        Get
            If m_Default_Tax_ID4 Is Nothing OrElse Not m_Default_Tax_ID4.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(m_Default_Tax_ID4)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Same decimal rules. A value stored here does not depend on the earlier slots holding
            ' values.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Default_Tax_ID4 Is Nothing Then
                m_Default_Tax_ID4 = Value
                NotifyPropertyChanged("Default_Tax_ID4")
            ElseIf m_Default_Tax_ID4 IsNot Nothing AndAlso m_Default_Tax_ID4.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                m_Default_Tax_ID4 = Value
                NotifyPropertyChanged("Default_Tax_ID4")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Default_Tax_ID4 IsNot Nothing AndAlso m_Default_Tax_ID4.HasValue AndAlso Not Value.Equals(m_Default_Tax_ID4) Then
                m_Default_Tax_ID4 = Value
                NotifyPropertyChanged("Default_Tax_ID4")
            End If
        End Set
    End Property
    Public Property Default_Tax_ID5() As System.Nullable(Of System.Decimal)
        Get
            If m_Default_Tax_ID5 Is Nothing OrElse Not m_Default_Tax_ID5.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(m_Default_Tax_ID5)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Same decimal rules. Stored 2 with Value 3 takes the third branch, stores 3 and
            ' notifies once.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Default_Tax_ID5 Is Nothing Then
                m_Default_Tax_ID5 = Value
                NotifyPropertyChanged("Default_Tax_ID5")
            ElseIf m_Default_Tax_ID5 IsNot Nothing AndAlso m_Default_Tax_ID5.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                m_Default_Tax_ID5 = Value
                NotifyPropertyChanged("Default_Tax_ID5")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Default_Tax_ID5 IsNot Nothing AndAlso m_Default_Tax_ID5.HasValue AndAlso Not Value.Equals(m_Default_Tax_ID5) Then
                m_Default_Tax_ID5 = Value
                NotifyPropertyChanged("Default_Tax_ID5")
            End If
        End Set
    End Property
    Public Property Default_Tax_ID6() As System.Nullable(Of System.Decimal)
        Get
            If m_Default_Tax_ID6 Is Nothing OrElse Not m_Default_Tax_ID6.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(m_Default_Tax_ID6)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' Same decimal rules. This is the last slot, and LoadDataFromDto, GetDto and GetClone
            ' each copy all six.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Default_Tax_ID6 Is Nothing Then
                m_Default_Tax_ID6 = Value
                NotifyPropertyChanged("Default_Tax_ID6")
            ElseIf m_Default_Tax_ID6 IsNot Nothing AndAlso m_Default_Tax_ID6.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                m_Default_Tax_ID6 = Value
                NotifyPropertyChanged("Default_Tax_ID6")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_Default_Tax_ID6 IsNot Nothing AndAlso m_Default_Tax_ID6.HasValue AndAlso Not Value.Equals(m_Default_Tax_ID6) Then
                m_Default_Tax_ID6 = Value
                NotifyPropertyChanged("Default_Tax_ID6")
            End If
        End Set
    End Property
    Public Property StoreLiveCloud_Sub_Category_ID() As System.Nullable(Of System.Decimal)
        Get
            If m_StoreLiveCloud_Sub_Category_ID Is Nothing OrElse Not m_StoreLiveCloud_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.Decimal)(m_StoreLiveCloud_Sub_Category_ID)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.Decimal))
            ' This value is independent of Sub_Category_ID. The two can hold different numbers,
            ' and PkId reads only Sub_Category_ID.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_StoreLiveCloud_Sub_Category_ID Is Nothing Then
                m_StoreLiveCloud_Sub_Category_ID = Value
                NotifyPropertyChanged("StoreLiveCloud_Sub_Category_ID")
            ElseIf m_StoreLiveCloud_Sub_Category_ID IsNot Nothing AndAlso m_StoreLiveCloud_Sub_Category_ID.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                m_StoreLiveCloud_Sub_Category_ID = Value
                NotifyPropertyChanged("StoreLiveCloud_Sub_Category_ID")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_StoreLiveCloud_Sub_Category_ID IsNot Nothing AndAlso m_StoreLiveCloud_Sub_Category_ID.HasValue AndAlso Not Value.Equals(m_StoreLiveCloud_Sub_Category_ID) Then
                m_StoreLiveCloud_Sub_Category_ID = Value
                NotifyPropertyChanged("StoreLiveCloud_Sub_Category_ID")
            End If
        End Set
    End Property
    Public Property StoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of System.DateTime)
        Get
            If m_StoreLiveCloud_LastLocalUpdate_DT Is Nothing OrElse Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of System.DateTime)(m_StoreLiveCloud_LastLocalUpdate_DT)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            ' It changes only when assigned. Edits to other properties do not refresh it.
            If Value IsNot Nothing AndAlso Value.HasValue AndAlso m_StoreLiveCloud_LastLocalUpdate_DT Is Nothing Then
                m_StoreLiveCloud_LastLocalUpdate_DT = Value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf m_StoreLiveCloud_LastLocalUpdate_DT IsNot Nothing AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue AndAlso (Value Is Nothing OrElse Not Value.HasValue) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = Value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf Value IsNot Nothing AndAlso Value.HasValue AndAlso m_StoreLiveCloud_LastLocalUpdate_DT IsNot Nothing AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue AndAlso Not Value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = Value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            End If
        End Set
    End Property

#End Region

#Region " Public Read Only Properties "

    ''' <summary>
    ''' These return the values from the last AcceptChanges. They are Nothing until AcceptChanges
    ''' first runs, for example after the full constructor or LoadDataFromDto with Accept False on a
    ''' new object.
    ''' </summary>
    Public ReadOnly Property OriginalSub_Category_ID() As System.Nullable(Of System.Decimal)
        Get
            ' Comparing this with Sub_Category_ID shows whether the key moved since the last
            ' accept. For example, Original 10 and current 11 after an edit.
            Return m_OrgSub_Category_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of System.Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As System.String
        Get
            ' This may hold either empty form, Nothing or "", whichever was current when
            ' AcceptChanges last ran.
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Item_CD() As System.String
        Get
            ' After AcceptChanges on a fresh object this reports "NONINVEN", the default
            ' LoadDefaults put in place.
            Return m_OrgRef_Item_CD
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Custom_ID() As System.Nullable(Of System.Decimal)
        Get
            Return m_OrgRef_Custom_ID
        End Get
    End Property
    Public ReadOnly Property OriginalFract_YN() As System.String
        Get
            Return m_OrgFract_YN
        End Get
    End Property
    Public ReadOnly Property OriginalTax_YN() As System.String
        Get
            Return m_OrgTax_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPrompt_For_Price_YN() As System.String
        Get
            Return m_OrgPrompt_For_Price_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPOS_Discountable_YN() As System.String
        Get
            Return m_OrgPOS_Discountable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalVariable_Weight_YN() As System.String
        Get
            Return m_OrgVariable_Weight_YN
        End Get
    End Property
    Public ReadOnly Property OriginalFood_Stamps_YN() As System.String
        Get
            Return m_OrgFood_Stamps_YN
        End Get
    End Property
    Public ReadOnly Property OriginalRain_Check_YN() As System.String
        Get
            Return m_OrgRain_Check_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of System.DateTime)
        Get
            ' This keeps the Kind and ticks of the Creat_DT value that was current at accept time.
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As System.String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As System.String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As System.String
        Get
            ' A change of Activ_YN since the last accept shows up as a difference between this and
            ' Activ_YN.
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID1() As System.Nullable(Of System.Decimal)
        Get
            Return m_OrgDefault_Tax_ID1
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID2() As System.Nullable(Of System.Decimal)
        Get
            Return m_OrgDefault_Tax_ID2
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID3() As System.Nullable(Of System.Decimal)
        Get
            Return m_OrgDefault_Tax_ID3
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID4() As System.Nullable(Of System.Decimal)
        Get
            Return m_OrgDefault_Tax_ID4
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID5() As System.Nullable(Of System.Decimal)
        Get
            Return m_OrgDefault_Tax_ID5
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID6() As System.Nullable(Of System.Decimal)
        Get
            Return m_OrgDefault_Tax_ID6
        End Get
    End Property
    Public ReadOnly Property OriginalStoreLiveCloud_Sub_Category_ID() As System.Nullable(Of System.Decimal)
        Get
            Return m_OrgStoreLiveCloud_Sub_Category_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of System.DateTime)
        Get
            ' This is the last Original property. Each one returns its Org field directly, without
            ' the empty check the current getters make.
            Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
        End Get
    End Property

    ''' <summary>
    ''' The key is Sub_Category_ID. It is Nothing until an ID is assigned.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The result is returned as Object. An empty Sub_Category_ID boxes to Nothing, and a
            ' value boxes to a Decimal. Keys of 5 and 5.00 then compare equal through
            ' Decimal.Equals.
            Return Sub_Category_ID
        End Get
    End Property


#End Region

#Region " LoadDataFromDto "

    ''' <summary>
    ''' Loads and accepts, so the Original properties match the dto afterwards.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoSubCategory)
        ' Most callers want this overload. After it returns, the Original properties equal the
        ' loaded values.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' A Nothing dto fails at the first member access, after m_Dto has already been replaced.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoSubCategory, ByVal Accept As Boolean)
        ' Values go through the setters between StartDataLoad and EndDataLoad, so the setter rules
        ' apply. A dto value of Nothing clears a field that holds a value, while Nothing over an
        ' already empty field is skipped.
        StartDataLoad()
        ' Populate Object From Dto
        m_Dto = dto
        ' The dto's GUID is taken over, so a dto built later by GetDto carries the same identity
        ' back.
        DtoGUID = dto.DtoGUID
        ' IsDeleted is set before any data field, so it already holds the dto's value when the
        ' field notifications below fire.
        IsDeleted = dto.IsDeleted
        ' Because the setters skip equal values, reloading a dto that matches the current data
        ' raises no notifications for the matching fields.
        Sub_Category_ID = dto.Sub_Category_ID
        Category_ID = dto.Category_ID
        ' Example: a dto Name_TX of "" over a stored Nothing is skipped. The object keeps Nothing,
        ' so its empty form can differ from the dto's.
        Name_TX = dto.Name_TX
        Ref_Item_CD = dto.Ref_Item_CD
        Ref_Custom_ID = dto.Ref_Custom_ID
        Fract_YN = dto.Fract_YN
        Tax_YN = dto.Tax_YN
        Prompt_For_Price_YN = dto.Prompt_For_Price_YN
        POS_Discountable_YN = dto.POS_Discountable_YN
        Variable_Weight_YN = dto.Variable_Weight_YN
        Food_Stamps_YN = dto.Food_Stamps_YN
        Rain_Check_YN = dto.Rain_Check_YN
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Default_Tax_ID1 = dto.Default_Tax_ID1
        Default_Tax_ID2 = dto.Default_Tax_ID2
        Default_Tax_ID3 = dto.Default_Tax_ID3
        Default_Tax_ID4 = dto.Default_Tax_ID4
        Default_Tax_ID5 = dto.Default_Tax_ID5
        Default_Tax_ID6 = dto.Default_Tax_ID6
        StoreLiveCloud_Sub_Category_ID = dto.StoreLiveCloud_Sub_Category_ID
        StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT
        ' Every field assignment sits between StartDataLoad and EndDataLoad. A newly added field
        ' must be placed before this call to be loaded the same way.
        EndDataLoad()
        ' With Accept False, the Original properties keep their previous values and no longer
        ' match the loaded data.
        If Accept Then
            ' This runs after EndDataLoad, so the Org snapshot covers every field loaded above.
            AcceptChanges()
        End If

        ' Child dtos are loaded after the accept step, whichever way Accept was set.
        LoadDataInChildDtos()
    End Sub

#End Region

#Region " GetDto "

    Public Function GetDto() As PosCommon.dtoSubCategory

        ' A fresh dto is built on every call and replaces m_Dto. A dto handed out by an earlier
        ' call does not see later changes to this object.
        m_Dto = New PosCommon.dtoSubCategory
        ' Populate Dto From Object
        m_Dto.DtoGUID = DtoGUID
        ' IsDeleted travels with the dto whatever the insert and change flags below are.
        m_Dto.IsDeleted = IsDeleted
        ' Only one state flag is set. An inserted object is sent with IsInserted even if it has
        ' further edits, and HasChanges is not set by this code in that case.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            ' An object that is neither inserted nor changed leaves both flags unset on the dto,
            ' which then carries only its data, its GUID and IsDeleted.
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters. An empty Nullable goes out empty, and each string
        ' goes out in whichever empty form is stored.
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Category_ID = Category_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Ref_Item_CD = Ref_Item_CD
        m_Dto.Ref_Custom_ID = Ref_Custom_ID
        m_Dto.Fract_YN = Fract_YN
        m_Dto.Tax_YN = Tax_YN
        m_Dto.Prompt_For_Price_YN = Prompt_For_Price_YN
        m_Dto.POS_Discountable_YN = POS_Discountable_YN
        m_Dto.Variable_Weight_YN = Variable_Weight_YN
        m_Dto.Food_Stamps_YN = Food_Stamps_YN
        m_Dto.Rain_Check_YN = Rain_Check_YN
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Default_Tax_ID1 = Default_Tax_ID1
        m_Dto.Default_Tax_ID2 = Default_Tax_ID2
        m_Dto.Default_Tax_ID3 = Default_Tax_ID3
        m_Dto.Default_Tax_ID4 = Default_Tax_ID4
        m_Dto.Default_Tax_ID5 = Default_Tax_ID5
        m_Dto.Default_Tax_ID6 = Default_Tax_ID6
        m_Dto.StoreLiveCloud_Sub_Category_ID = StoreLiveCloud_Sub_Category_ID
        m_Dto.StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT

        ' Runs after m_Dto points at the new dto and all scalar fields are copied.
        GetChildDtos()

        ' The same reference stays in m_Dto. A caller that edits the returned dto edits the one
        ' this object holds, until the next GetDto or LoadDataFromDto replaces it.
        Return m_Dto

    End Function

#End Region

#Region " GetClone "

    ''' <summary>
    ''' Builds a copy under a new DtoGUID. Sub_Category_ID is copied too, so source and clone report
    ''' the same PkId. IsDeleted, the parent list and the Original and Old snapshots are not copied.
    ''' </summary>
    Public Function GetClone() As SubCategory
        ' The parameterless constructor runs LoadNew, and every value below goes through a setter.
        ' Each value that differs from the fresh object's raises a change notification on the
        ' clone. Under the setter rules, an empty source value over an empty clone value leaves
        ' the clone's own form of empty.
        Dim ret As New SubCategory
        ' Populate Clone From Object
        ret.DtoGUID = System.Guid.NewGuid
        ' The clone gets the same key as its source. Clearing or changing it, if a distinct key is
        ' wanted, is left to the caller.
        ret.Sub_Category_ID = Sub_Category_ID
        ret.Category_ID = Category_ID
        ret.Name_TX = Name_TX
        ' If the source's Ref_Item_CD is empty while the clone already holds a value, the setter's
        ' clearing branch stores the source's empty form on the clone.
        ret.Ref_Item_CD = Ref_Item_CD
        ret.Ref_Custom_ID = Ref_Custom_ID
        ret.Fract_YN = Fract_YN
        ret.Tax_YN = Tax_YN
        ret.Prompt_For_Price_YN = Prompt_For_Price_YN
        ret.POS_Discountable_YN = POS_Discountable_YN
        ret.Variable_Weight_YN = Variable_Weight_YN
        ret.Food_Stamps_YN = Food_Stamps_YN
        ret.Rain_Check_YN = Rain_Check_YN
        ' Creat_DT and Creat_BY are copied unchanged, so the clone reports the source's creation
        ' stamp and not a new one.
        ret.Creat_DT = Creat_DT
        ret.Creat_BY = Creat_BY
        ret.Mod_DT = Mod_DT
        ret.Mod_BY = Mod_BY
        ' Activ_YN is copied as text. A source whose value is not "Y" gives a clone with that same
        ' text.
        ret.Activ_YN = Activ_YN
        ret.Default_Tax_ID1 = Default_Tax_ID1
        ret.Default_Tax_ID2 = Default_Tax_ID2
        ret.Default_Tax_ID3 = Default_Tax_ID3
        ret.Default_Tax_ID4 = Default_Tax_ID4
        ret.Default_Tax_ID5 = Default_Tax_ID5
        ret.Default_Tax_ID6 = Default_Tax_ID6
        ret.StoreLiveCloud_Sub_Category_ID = StoreLiveCloud_Sub_Category_ID
        ' This is the last field copied. As with every field above, a clone set up before any
        ' AcceptChanges reports Nothing from all Original properties.
        ret.StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT

        ' GetClone does not set ParentList and does not add the clone to any collection. Placing
        ' it in a list, and recording that list for CancelEdit, is left to the caller.
        Return ret
    End Function

#End Region

End Class
