Imports GalriVik
Imports PosCommon
Imports System.ServiceModel

''' <summary>
''' Category_PosBe Business Object
''' </summary>

''' <summary>
''' Business object for one category. Each field exists in three copies: the current value, the Old*
''' edit snapshot and the Org* accepted baseline. Adding a field means updating the constructor, the
''' property, BeginEdit, CancelEdit, AcceptChanges, LoadDataFromDto, GetDto and GetClone together.
''' </summary>
Public Class Category
    Inherits BaseBizDataObject

#Region "Code to control serialization of child collections"

    ''' <summary>
    ''' The collection is created, with this object as owner, before any constructor body runs, so
    ''' LoadNew can register it.
    ''' </summary>
    Private m_SubCategories As SubCategoryCollection = New SubCategoryCollection(Me)
    Private m_AccountSetRequired As Boolean = False
    ''' <summary>
    ''' Plain flag that raises no notification. LoadDefaults sets it; Validate reads it only on its
    ''' first call.
    ''' </summary>
    Public Property AccountSetRequired() As Boolean
        Get
            ' Reads the plain field with no query behind it, so the value reflects only the last
            ' LoadDefaults run or direct assignment.
            Return m_AccountSetRequired
        End Get
        Set(value As Boolean)
            ' Storing a value does not touch m_RequiredFields. Switching to True matters only if
            ' Validate has not yet run. Switching to False never removes an Account_Set_ID entry
            ' that was already added.
            m_AccountSetRequired = value
        End Set
    End Property

#End Region

#Region "Code when Loading,Adding or Getting dtos of the Object"

    ''' <summary>
    ''' Prepares a new category. Category_ID, Activ_YN and SubCategoryOverride_YN go through their
    ''' setters and raise notifications. Dept and account set are written straight to the fields and
    ''' raise none. When m_ParentList is Nothing, everything after the flags is skipped: no dept, no
    ''' account set, no active-set query, and AccountSetRequired stays as it was.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        'Populate properties with any default values and set flags.

        Me.Category_ID = 0
        ' On a new object the field starts as Nothing, so this stores "Y" and notifies.
        Me.Activ_YN = "Y"
        ' This goes through the string setter. On a fresh object, where the field is Nothing, it
        ' stores "N" and notifies; an object already holding "N" sees no change and raises no
        ' notification.
        Me.SubCategoryOverride_YN = "N"

        ' All parent-dependent work sits inside this block. The parameterless constructor and
        ' GetClone both leave m_ParentList as Nothing, so ParentList must be assigned before
        ' LoadDefaults for the dept, account set and required-field steps to run.
        If Not m_ParentList Is Nothing Then

            ' A parent dept ID of 0 means none, so the field is left unchanged rather than set to
            ' 0.
            If m_ParentList.GetParentDeptId <> 0 Then
                ' Writing the field skips the Dept_ID setter, so no Dept_ID notification is raised
                ' and Dept_Name_TX is not filled to match. GetParentDeptId is read twice, once for
                ' the test and once for the value. For example, a parent reporting 12 leaves
                ' m_Dept_ID holding 12.
                Me.m_Dept_ID = m_ParentList.GetParentDeptId
            End If

            ' The same applies to the account set: a parent value of 0 leaves m_Account_Set_ID
            ' unchanged.
            If m_ParentList.GetParentAccountSetId <> 0 Then
                ' As with the dept, this bypasses the Account_Set_ID setter and raises nothing.
                ' For example, a parent reporting 3 stores 3, while a parent reporting 0 keeps
                ' whatever the field held, which on a fresh object is Nothing.
                Me.m_Account_Set_ID = m_ParentList.GetParentAccountSetId
            End If

            'Account_Set_ID is required only when the business has active account sets.
            Dim oAccountSetCollection As New AccountSetCollection(m_ParentList.DataManager)
            ' The collection uses the parent list's DataManager. The filter compares Activ_YN with
            ' the exact string "Y"; no other account set column is filtered.
            oAccountSetCollection.Query.SetWhere_Activ_YN_Equals("Y")
            ' This load runs on every LoadDefaults call that has a parent list, so each new
            ' category performs its own account set query. An exception thrown here leaves
            ' LoadDefaults after Category_ID, the flags, the dept and the account set are already
            ' assigned, but before AccountSetRequired or m_RequiredFields is changed.
            oAccountSetCollection.LoadDataUsingQuery()


            ' Only the count matters. With no active account sets found, the account set stays
            ' optional.
            If oAccountSetCollection.Count > 0 Then
                ' No step of LoadDefaults sets the flag back to False, so a second call that finds
                ' no active account sets leaves an earlier True in place.
                Me.AccountSetRequired = True
                ' Validate also adds this name on its first run whenever AccountSetRequired is
                ' True.
                m_RequiredFields.Add("Account_Set_ID")
            End If

        End If


    End Sub

    ''' <summary>
    ''' Both constructors call this, so SubCategories is always in ChildCollections.
    ''' </summary>
    Public Overrides Sub LoadNew()
        'Called by New

        Me.ChildCollections.Add(m_SubCategories)

    End Sub

    ''' <summary>
    ''' GetDto calls this last, after it has created m_Dto. This method writes into
    ''' m_Dto.SubCategories, so m_Dto must already be set; on an object that has neither built nor
    ''' loaded a dto, m_Dto is still Nothing.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        ' The child dtos are collected in two passes, so the changed and inserted ones come first
        ' and the deleted ones follow.
        Dim oSubCategories As New List(Of dtoSubCategory)
        ' This sends a delta, not the whole list: only changed or inserted subcategories, followed
        ' by the deleted ones. For example, 5 subcategories with 1 edited, 1 added and 1 removed
        ' give an array of 3. When nothing changed, the array is empty rather than Nothing.
        oSubCategories.AddRange((From d In SubCategories Where d.HasChanges Or d.IsInserted Select d.GetDto))
        ' Deleted items come from the separate DeletedItems list, not from the collection's live
        ' items, so each removed subcategory still yields one dto. The result holds live changed
        ' or inserted items in collection order, then deleted items in DeletedItems order.
        oSubCategories.AddRange((From d In SubCategories.DeletedItems Select d.GetDto))
        ' The array replaces anything already in m_Dto.SubCategories. For example, 2 edits and no
        ' deletions give an array of 2 dtos.
        Me.m_Dto.SubCategories = oSubCategories.ToArray
    End Sub

    ''' <summary>
    ''' LoadDataFromDto calls this last. By then m_Dto is the incoming dto and the optional
    ''' AcceptChanges has run, so the merge works on the dto just loaded.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        'Call LoadFromDto for any Child Collections with Dtos

        If Not Me.m_Dto.SubCategories Is Nothing Then
            ' A dto without a SubCategories array leaves the in-memory subcategories as they are.
            ' An empty array still goes through MergeDtos.
            Me.SubCategories.MergeDtos(Me.m_Dto.SubCategories)

        End If

    End Sub

    ''' <summary>
    ''' Shadows hides a base member of the same name. Setting a new collection replaces only this
    ''' field; ChildCollections keeps the collection LoadNew added.
    ''' </summary>
    Public Shadows Property SubCategories() As SubCategoryCollection
        Get
            ' GetChildDtos and LoadDataInChildDtos both read this property, so they use whichever
            ' collection is current here.
            Return m_SubCategories
        End Get
        Set(value As SubCategoryCollection)
            ' After a replacement, dto building and merging use the new collection, while
            ' ChildCollections still holds the one created with the object. The new collection
            ' keeps whatever owner it was constructed with; this setter does not change it.
            m_SubCategories = value
        End Set
    End Property

    ''' <summary>
    ''' Asks the service to apply this category's item defaults using the stored ID; the in-memory
    ''' subcategories are not changed here. The call is skipped when Category_ID is Nothing.
    ''' m_ParentList must be set, because its DataManager is read unconditionally.
    ''' </summary>
    Public Sub SetItemDefaultsForItemsInSubCategories()

        ' With no ID, no client is created and the method returns without doing anything. After
        ' LoadDefaults the ID is 0, which counts as a value, so the call is made with 0.
        If Me.Category_ID.HasValue Then
            ' The client is created before the Try. A failure inside DataService is therefore not
            ' followed by Abort; only failures from the service call or from Close reach the
            ' Catch.
            Dim oService As PosBeServiceClient = m_ParentList.DataManager.DataService()
            ' A new client is created on every call. Every path that enters the Try either closes
            ' or aborts it before the method ends.
            Try
                ' CInt rounds a fractional Decimal to the nearest even integer (2.5 gives 2, 3.5 gives
                ' 4). It throws OverflowException above Int32.MaxValue.
                oService.SetItemDefaultsFromCat(CInt(Me.Category_ID.Value), m_ParentList.DataManager.UserAuth)
                ' Close is inside the Try, so an exception while closing also leads to Abort and
                ' is rethrown.
                oService.Close()
            Catch
                ' Abort tears the channel down without a graceful close. It runs for any exception
                ' type, not only communication errors.
                oService.Abort()
                ' A bare Throw rethrows the original exception with its stack trace, so callers
                ' see the service or Close failure itself.
                Throw
            End Try
        End If


    End Sub

#End Region

#Region "Validation Code"

    ''' <summary>
    ''' On the first call only, Account_Set_ID is added to the required fields when
    ''' AccountSetRequired is True. Changing AccountSetRequired after that first call no longer
    ''' affects the required list.
    ''' </summary>
    Protected Overrides Sub Validate(prop As String)

        'this should return Account_Set_ID required only when User has atleast one active Account associated to business.
        If m_RequiredFieldsInitiallized = False Then
            ' The flag is read as it stands at this first call; later values are never looked at
            ' again here.
            If Me.AccountSetRequired = True Then
                m_RequiredFields.Add("Account_Set_ID")
            End If
            ' The flag is set on both paths. Suppose Validate runs first with the flag False and
            ' LoadDefaults later finds active account sets: LoadDefaults still adds Account_Set_ID
            ' directly, so the required list ends up holding it.
            m_RequiredFieldsInitiallized = True
        End If

        ' This runs after the required list is settled, so the base check already sees
        ' Account_Set_ID on the very first call.
        MyBase.Validate(prop)

    End Sub

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Creates an empty category whose subcategory collection is registered by LoadNew. Default
    ''' values come only from LoadDefaults.
    ''' </summary>
    Public Sub New()

        ' After this constructor m_ParentList is still Nothing and every value field is Nothing,
        ' so PkId reports Nothing until Category_ID is set.
        LoadNew()

    End Sub

    ''' <summary>
    ''' The backing fields are assigned directly. There are no change notifications, "" is stored as
    ''' given, and LoadNew registers the subcategory collection. The Original* values stay Nothing
    ''' until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nCategory_ID As System.Nullable(Of Decimal), _
                   ByVal nName_TX As String, _
                   ByVal nDept_ID As System.Nullable(Of Decimal), _
                   ByVal nDept_Name_TX As String, _
                   ByVal nRef_Item_CD As String, _
                   ByVal nRef_Custom_ID As System.Nullable(Of Decimal), _
                   ByVal nFract_YN As String, _
                   ByVal nTax_YN As String, _
                   ByVal nPrompt_For_Price_YN As String, _
                   ByVal nPOS_Discountable_YN As String, _
                   ByVal nVariable_Weight_YN As String, _
                   ByVal nFood_Stamps_YN As String, _
                   ByVal nRain_Check_YN As String, _
                   ByVal nSubCategoryOverride_YN As String, _
                   ByVal nCreat_DT As System.Nullable(Of DateTime), _
                   ByVal nCreat_BY As String, _
                   ByVal nMod_DT As System.Nullable(Of DateTime), _
                   ByVal nMod_BY As String, _
                   ByVal nActiv_YN As String, _
                   ByVal nAccount_Set_ID As System.Nullable(Of Decimal), _
                   ByVal nProduct_Group_TX As String, _
                   ByVal nDefault_Tax_ID1 As System.Nullable(Of Decimal), _
                   ByVal nDefault_Tax_ID2 As System.Nullable(Of Decimal), _
                   ByVal nDefault_Tax_ID3 As System.Nullable(Of Decimal), _
                   ByVal nDefault_Tax_ID4 As System.Nullable(Of Decimal), _
                   ByVal nDefault_Tax_ID5 As System.Nullable(Of Decimal), _
                   ByVal nDefault_Tax_ID6 As System.Nullable(Of Decimal), _
                   ByVal nExclude_From_Report_YN As String, _
                   ByVal nStoreLiveCloud_Category_ID As System.Nullable(Of Decimal), _
                   ByVal nStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime), _
                   ByVal nTax_Code_ID As System.Nullable(Of Decimal), _
                   ByVal nDefault_Target_Margin_NR As System.Nullable(Of Decimal))

        ' LoadNew runs before the field writes. The collection it registers starts empty, because
        ' this constructor takes no subcategories.
        LoadNew()
        ' Category_ID may be Nothing here. PkId then reports Nothing, and
        ' SetItemDefaultsForItemsInSubCategories skips its service call.
        m_Category_ID = nCategory_ID
        m_Name_TX = nName_TX
        m_Dept_ID = nDept_ID
        m_Dept_Name_TX = nDept_Name_TX
        m_Ref_Item_CD = nRef_Item_CD
        m_Ref_Custom_ID = nRef_Custom_ID
        m_Fract_YN = nFract_YN
        m_Tax_YN = nTax_YN
        m_Prompt_For_Price_YN = nPrompt_For_Price_YN
        m_POS_Discountable_YN = nPOS_Discountable_YN
        m_Variable_Weight_YN = nVariable_Weight_YN
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Rain_Check_YN = nRain_Check_YN
        m_SubCategoryOverride_YN = nSubCategoryOverride_YN
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        ' No "Y" default is applied here, unlike LoadDefaults, so a Nothing argument leaves
        ' Activ_YN as Nothing.
        m_Activ_YN = nActiv_YN
        ' No active account set query runs in this constructor. AccountSetRequired stays False and
        ' Account_Set_ID is not added to the required fields, whatever this argument holds.
        m_Account_Set_ID = nAccount_Set_ID
        m_Product_Group_TX = nProduct_Group_TX
        m_Default_Tax_ID1 = nDefault_Tax_ID1
        m_Default_Tax_ID2 = nDefault_Tax_ID2
        m_Default_Tax_ID3 = nDefault_Tax_ID3
        m_Default_Tax_ID4 = nDefault_Tax_ID4
        m_Default_Tax_ID5 = nDefault_Tax_ID5
        ' The six default tax IDs are stored independently. Nothing compares them, so the same ID
        ' may appear in more than one slot.
        m_Default_Tax_ID6 = nDefault_Tax_ID6
        m_Exclude_From_Report_YN = nExclude_From_Report_YN
        m_StoreLiveCloud_Category_ID = nStoreLiveCloud_Category_ID
        m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
        m_Tax_Code_ID = nTax_Code_ID
        ' None of these writes touch the Old* or Org* fields, so the Original* properties read
        ' Nothing until AcceptChanges runs.
        m_Default_Target_Margin_NR = nDefault_Target_Margin_NR

    End Sub

#End Region

#Region "Parent Property"

    ''' <summary>
    ''' LoadDefaults and CancelEdit handle a missing parent list.
    ''' SetItemDefaultsForItemsInSubCategories dereferences it without a check.
    ''' </summary>
    Friend m_ParentList As CategoryCollection
    ''' <summary>
    ''' Assigning a list here only stores the reference. It does not add the category to that list
    ''' or remove it from a previous one. LoadDefaults, CancelEdit and
    ''' SetItemDefaultsForItemsInSubCategories read it.
    ''' </summary>
    Public Overloads Property ParentList() As CategoryCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As CategoryCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region "Code for Object Editing (BeginEdit, CancelEdit, AcceptChanges)"

    ''' <summary>
    ''' Makes the current values the baseline returned by the Original* properties. This method does
    ''' not touch m_Editing or the Old* snapshot.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Each current field is copied raw into its Org* twin, without the setter rules, so ""
        ' stays "" and Nothing stays Nothing. For example, with Name_TX "Dairy" accepted and then
        ' set to "Milk", OriginalName_TX stays "Dairy" until the next AcceptChanges.
        m_OrgCategory_ID = m_Category_ID
        m_OrgName_TX = m_Name_TX
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgRef_Custom_ID = m_Ref_Custom_ID
        m_OrgFract_YN = m_Fract_YN
        m_OrgTax_YN = m_Tax_YN
        m_OrgPrompt_For_Price_YN = m_Prompt_For_Price_YN
        m_OrgPOS_Discountable_YN = m_POS_Discountable_YN
        m_OrgVariable_Weight_YN = m_Variable_Weight_YN
        m_OrgFood_Stamps_YN = m_Food_Stamps_YN
        m_OrgRain_Check_YN = m_Rain_Check_YN
        m_OrgSubCategoryOverride_YN = m_SubCategoryOverride_YN
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        ' An account set that LoadDefaults wrote directly is copied like any other field.
        ' Accepting right after LoadDefaults therefore makes the parent's account set part of the
        ' baseline.
        m_OrgAccount_Set_ID = m_Account_Set_ID
        m_OrgProduct_Group_TX = m_Product_Group_TX
        m_OrgDefault_Tax_ID1 = m_Default_Tax_ID1
        m_OrgDefault_Tax_ID2 = m_Default_Tax_ID2
        m_OrgDefault_Tax_ID3 = m_Default_Tax_ID3
        m_OrgDefault_Tax_ID4 = m_Default_Tax_ID4
        m_OrgDefault_Tax_ID5 = m_Default_Tax_ID5
        m_OrgDefault_Tax_ID6 = m_Default_Tax_ID6
        m_OrgExclude_From_Report_YN = m_Exclude_From_Report_YN
        m_OrgStoreLiveCloud_Category_ID = m_StoreLiveCloud_Category_ID
        m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
        m_OrgTax_Code_ID = m_Tax_Code_ID
        m_OrgDefault_Target_Margin_NR = m_Default_Target_Margin_NR

        ' This is called after all Org* copies, so by the time the base logic runs, the baseline
        ' already equals the current values.
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Edit snapshot written by BeginEdit and read by CancelEdit. It is meaningful only while
    ''' m_Editing is True.
    ''' </summary>
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' There is one Old* field for each value field, with the same type. BeginEdit fills them and
    ''' CancelEdit copies them back, both in the same order as these declarations.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldDept_ID As System.Nullable(Of Decimal)
    Private m_OldDept_Name_TX As String
    Private m_OldRef_Item_CD As String
    Private m_OldRef_Custom_ID As System.Nullable(Of Decimal)
    Private m_OldFract_YN As String
    Private m_OldTax_YN As String
    Private m_OldPrompt_For_Price_YN As String
    Private m_OldPOS_Discountable_YN As String
    Private m_OldVariable_Weight_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldRain_Check_YN As String
    Private m_OldSubCategoryOverride_YN As String
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldAccount_Set_ID As System.Nullable(Of Decimal)
    Private m_OldProduct_Group_TX As String
    Private m_OldDefault_Tax_ID1 As System.Nullable(Of Decimal)
    Private m_OldDefault_Tax_ID2 As System.Nullable(Of Decimal)
    Private m_OldDefault_Tax_ID3 As System.Nullable(Of Decimal)
    Private m_OldDefault_Tax_ID4 As System.Nullable(Of Decimal)
    Private m_OldDefault_Tax_ID5 As System.Nullable(Of Decimal)
    Private m_OldDefault_Tax_ID6 As System.Nullable(Of Decimal)
    Private m_OldExclude_From_Report_YN As String
    Private m_OldStoreLiveCloud_Category_ID As System.Nullable(Of Decimal)
    Private m_OldStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime)
    Private m_OldTax_Code_ID As System.Nullable(Of Decimal)
    Private m_OldDefault_Target_Margin_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Only the first BeginEdit takes a snapshot. Nested calls keep that snapshot, so one
    ''' CancelEdit rolls back to the state before the outermost BeginEdit. DtoGUID, IsDeleted and
    ''' the subcategories are not part of the snapshot.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        ' Nested BeginEdit calls skip the copy. For example, with Name_TX "A": BeginEdit, set "B",
        ' BeginEdit, set "C", CancelEdit leaves Name_TX as "A", not "B".
        If Not m_Editing Then

            ' Raw field values are copied, so a "" is snapshotted as "" and restored as "", not
            ' turned into Nothing.
            m_OldCategory_ID = m_Category_ID
            m_OldName_TX = m_Name_TX
            m_OldDept_ID = m_Dept_ID
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldRef_Custom_ID = m_Ref_Custom_ID
            m_OldFract_YN = m_Fract_YN
            m_OldTax_YN = m_Tax_YN
            m_OldPrompt_For_Price_YN = m_Prompt_For_Price_YN
            m_OldPOS_Discountable_YN = m_POS_Discountable_YN
            m_OldVariable_Weight_YN = m_Variable_Weight_YN
            m_OldFood_Stamps_YN = m_Food_Stamps_YN
            m_OldRain_Check_YN = m_Rain_Check_YN
            m_OldSubCategoryOverride_YN = m_SubCategoryOverride_YN
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            ' The account set that LoadDefaults wrote directly is captured here like any value
            ' written through a setter. CancelEdit after LoadDefaults and BeginEdit therefore
            ' restores the parent's account set, not Nothing.
            m_OldAccount_Set_ID = m_Account_Set_ID
            m_OldProduct_Group_TX = m_Product_Group_TX
            m_OldDefault_Tax_ID1 = m_Default_Tax_ID1
            m_OldDefault_Tax_ID2 = m_Default_Tax_ID2
            m_OldDefault_Tax_ID3 = m_Default_Tax_ID3
            m_OldDefault_Tax_ID4 = m_Default_Tax_ID4
            m_OldDefault_Tax_ID5 = m_Default_Tax_ID5
            m_OldDefault_Tax_ID6 = m_Default_Tax_ID6
            m_OldExclude_From_Report_YN = m_Exclude_From_Report_YN
            m_OldStoreLiveCloud_Category_ID = m_StoreLiveCloud_Category_ID
            m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
            m_OldTax_Code_ID = m_Tax_Code_ID
            m_OldDefault_Target_Margin_NR = m_Default_Target_Margin_NR

        End If
        ' This is set on every call, nested ones included. A single CancelEdit clears it, however
        ' many BeginEdit calls were made.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Fields are restored directly, so no property-change notifications are raised for the
    ''' rolled-back values. Subcategory edits are not rolled back here.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        ' Without a preceding BeginEdit, no fields are restored.
        If m_Editing Then

            ' Only the value fields are restored. For example, with Name_TX "A": BeginEdit, set
            ' "B", AcceptChanges, CancelEdit gives Name_TX "A" while OriginalName_TX stays "B",
            ' because AcceptChanges clears neither the snapshot nor m_Editing.
            m_Category_ID = m_OldCategory_ID
            m_Name_TX = m_OldName_TX
            m_Dept_ID = m_OldDept_ID
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Ref_Custom_ID = m_OldRef_Custom_ID
            m_Fract_YN = m_OldFract_YN
            m_Tax_YN = m_OldTax_YN
            m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
            m_POS_Discountable_YN = m_OldPOS_Discountable_YN
            m_Variable_Weight_YN = m_OldVariable_Weight_YN
            m_Food_Stamps_YN = m_OldFood_Stamps_YN
            m_Rain_Check_YN = m_OldRain_Check_YN
            m_SubCategoryOverride_YN = m_OldSubCategoryOverride_YN
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            ' A LoadDefaults run after BeginEdit is undone field by field, including the dept and
            ' account set it wrote directly. AccountSetRequired and m_RequiredFields are not
            ' rolled back.
            m_Account_Set_ID = m_OldAccount_Set_ID
            m_Product_Group_TX = m_OldProduct_Group_TX
            m_Default_Tax_ID1 = m_OldDefault_Tax_ID1
            m_Default_Tax_ID2 = m_OldDefault_Tax_ID2
            m_Default_Tax_ID3 = m_OldDefault_Tax_ID3
            m_Default_Tax_ID4 = m_OldDefault_Tax_ID4
            m_Default_Tax_ID5 = m_OldDefault_Tax_ID5
            m_Default_Tax_ID6 = m_OldDefault_Tax_ID6
            m_Exclude_From_Report_YN = m_OldExclude_From_Report_YN
            m_StoreLiveCloud_Category_ID = m_OldStoreLiveCloud_Category_ID
            m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
            m_Tax_Code_ID = m_OldTax_Code_ID
            ' After this line every value field matches the snapshot. The Org* fields and DtoGUID
            ' are untouched.
            m_Default_Target_Margin_NR = m_OldDefault_Target_Margin_NR

        End If

        ' This runs even when no edit was in progress, so cancelling a new object always removes
        ' it from its parent list.
        If m_NewObject Then
            ' A new category not yet attached to a list, such as one from the parameterless
            ' constructor or GetClone, skips the removal.
            If Not m_ParentList Is Nothing Then
                ' This runs after the rollback but before m_Editing is cleared, so m_Editing is
                ' still True while Remove runs.
                m_ParentList.Remove(Me)
            End If
        End If

        ' The snapshot itself is left in place; the next BeginEdit overwrites it.
        m_Editing = False

    End Sub

#End Region

#Region "Code for Object State (HasChanges, IsInserted, IsDeleted, IsNew)"

    ''' <summary>
    ''' Neither constructor assigns it. It gets a value only through the property, LoadDataFromDto
    ''' or GetClone.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Taken from the dto on load and sent back unchanged by GetDto; GetClone assigns a new one.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            ' Both branches give an equal Nullable: no value gives Nothing, and a value gives the
            ' stored Decimal rewrapped. Every nullable getter here has the same shape.
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_Category_ID.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Every nullable property here uses the same setter rule. The value is stored and a
            ' notification is raised only on a real change: from no value to a value, from a value
            ' to no value, or between two different values. Assigning the current value again does
            ' nothing and raises no notification.
            If value.HasValue And Not m_Category_ID.HasValue Then
                ' For example, with the field Nothing and a value of 5, this branch stores 5 and
                ' notifies.
                m_Category_ID = value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not value.HasValue Then
                ' For example, with the field 5 and a value of Nothing, this branch stores Nothing
                ' and notifies.
                m_Category_ID = value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not value.Equals(m_Category_ID) Then
                ' For example, with the field 5 and a value of 7, this branch stores 7 and
                ' notifies. A field of 5 with a value of 5, or Nothing with Nothing, falls through
                ' all three tests.
                m_Category_ID = value
                Me.NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Every string property here uses the same setter rule. Nothing and "" count as the
            ' same empty state, so assigning "" over Nothing, or Nothing over "", changes nothing
            ' and raises no notification. The field keeps whichever of the two it already held.
            ' Non-empty values are compared with String.Equals, which is ordinal and
            ' case-sensitive, so changing "Y" to "y" stores the new value and notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                ' For example, with the field Nothing and a value of "Dairy", this branch stores
                ' "Dairy" and notifies.
                m_Name_TX = value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                ' For example, with the field "Dairy" and a value of "", this branch stores ""
                ' rather than Nothing and notifies. A value of Nothing would store Nothing
                ' instead.
                m_Name_TX = value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                ' For example, changing "Dairy" to "Deli" stores "Deli" and notifies; assigning
                ' "Dairy" over "Dairy" does nothing.
                m_Name_TX = value
                Me.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Setting Dept_ID leaves Dept_Name_TX as it is. This setter does not look up a name,
            ' and nothing in this class keeps the two in step.
            If value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not value.HasValue Then
                m_Dept_ID = value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not value.Equals(m_Dept_ID) Then
                m_Dept_ID = value
                Me.NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            ' Dept_Name_TX is a plain stored string. It is loaded from the dto and sent in it like
            ' the other fields, with no link to Dept_ID.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then
                m_Dept_Name_TX = value
                Me.NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Dept_Name_TX = value
                Me.NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not value.Equals(m_Dept_Name_TX) Then
                m_Dept_Name_TX = value
                Me.NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = value
                Me.NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Item_CD = value
                Me.NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not value.Equals(m_Ref_Item_CD) Then
                m_Ref_Item_CD = value
                Me.NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property
    Public Property Ref_Custom_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Ref_Custom_ID.HasValue Then
                Return Nothing
            Else
                Return m_Ref_Custom_ID.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Ref_Custom_ID.HasValue Then
                m_Ref_Custom_ID = value
                Me.NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf m_Ref_Custom_ID.HasValue And Not value.HasValue Then
                m_Ref_Custom_ID = value
                Me.NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf value.HasValue AndAlso m_Ref_Custom_ID.HasValue AndAlso Not value.Equals(m_Ref_Custom_ID) Then
                m_Ref_Custom_ID = value
                Me.NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set
    End Property
    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal value As String)
            ' The _YN setters accept any string. Nothing here limits them to "Y" or "N", and any
            ' such rule lives outside these setters.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fract_YN) Then
                m_Fract_YN = value
                Me.NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(value) Then
                m_Fract_YN = value
                Me.NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Fract_YN) AndAlso Not value.Equals(m_Fract_YN) Then
                m_Fract_YN = value
                Me.NotifyPropertyChanged("Fract_YN")
            End If
        End Set
    End Property
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = value
                Me.NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value) Then
                m_Tax_YN = value
                Me.NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not value.Equals(m_Tax_YN) Then
                m_Tax_YN = value
                Me.NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property
    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = value
                Me.NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(value) Then
                m_Prompt_For_Price_YN = value
                Me.NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) AndAlso Not value.Equals(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = value
                Me.NotifyPropertyChanged("Prompt_For_Price_YN")
            End If
        End Set
    End Property
    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = value
                Me.NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(value) Then
                m_POS_Discountable_YN = value
                Me.NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso Not value.Equals(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = value
                Me.NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property
    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = value
                Me.NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(m_Variable_Weight_YN) And String.IsNullOrEmpty(value) Then
                m_Variable_Weight_YN = value
                Me.NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Variable_Weight_YN) AndAlso Not value.Equals(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = value
                Me.NotifyPropertyChanged("Variable_Weight_YN")
            End If
        End Set
    End Property
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = value
                Me.NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(value) Then
                m_Food_Stamps_YN = value
                Me.NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso Not value.Equals(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = value
                Me.NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property
    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = value
                Me.NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(m_Rain_Check_YN) And String.IsNullOrEmpty(value) Then
                m_Rain_Check_YN = value
                Me.NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Rain_Check_YN) AndAlso Not value.Equals(m_Rain_Check_YN) Then
                m_Rain_Check_YN = value
                Me.NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set
    End Property
    Public Property SubCategoryOverride_YN() As String
        Get
            Return m_SubCategoryOverride_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SubCategoryOverride_YN) Then
                m_SubCategoryOverride_YN = value
                Me.NotifyPropertyChanged("SubCategoryOverride_YN")
            ElseIf Not String.IsNullOrEmpty(m_SubCategoryOverride_YN) And String.IsNullOrEmpty(value) Then
                m_SubCategoryOverride_YN = value
                Me.NotifyPropertyChanged("SubCategoryOverride_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SubCategoryOverride_YN) AndAlso Not value.Equals(m_SubCategoryOverride_YN) Then
                m_SubCategoryOverride_YN = value
                Me.NotifyPropertyChanged("SubCategoryOverride_YN")
            End If
        End Set
    End Property
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                ' DateTime.Equals compares ticks only. Assigning the same instant with a different
                ' Kind is treated as unchanged, so the stored Kind is kept and nothing is raised.
                m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            ' Mod_DT, Mod_BY, Creat_DT and Creat_BY are plain stored values. No setter or method
            ' in this class stamps them when other fields change.
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' LoadDefaults assigns "Y" through this setter. A later dto or caller value of "y"
            ' counts as a change, because of the case-sensitive comparison.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Public Property Account_Set_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Account_Set_ID.HasValue Then
                Return Nothing
            Else
                Return m_Account_Set_ID.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' LoadDefaults bypasses this setter. Values from LoadDataFromDto and GetClone come
            ' through it and notify on a real change.
            If value.HasValue And Not m_Account_Set_ID.HasValue Then
                m_Account_Set_ID = value
                Me.NotifyPropertyChanged("Account_Set_ID")
            ElseIf m_Account_Set_ID.HasValue And Not value.HasValue Then
                m_Account_Set_ID = value
                Me.NotifyPropertyChanged("Account_Set_ID")
            ElseIf value.HasValue AndAlso m_Account_Set_ID.HasValue AndAlso Not value.Equals(m_Account_Set_ID) Then
                m_Account_Set_ID = value
                Me.NotifyPropertyChanged("Account_Set_ID")
            End If
        End Set
    End Property
    Public Property Product_Group_TX() As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Product_Group_TX) Then
                m_Product_Group_TX = value
                Me.NotifyPropertyChanged("Product_Group_TX")
            ElseIf Not String.IsNullOrEmpty(m_Product_Group_TX) And String.IsNullOrEmpty(value) Then
                m_Product_Group_TX = value
                Me.NotifyPropertyChanged("Product_Group_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Product_Group_TX) AndAlso Not value.Equals(m_Product_Group_TX) Then
                m_Product_Group_TX = value
                Me.NotifyPropertyChanged("Product_Group_TX")
            End If
        End Set
    End Property
    Public Property Default_Tax_ID1() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Tax_ID1.HasValue Then
                Return Nothing
            Else
                Return m_Default_Tax_ID1.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Each of the six tax slots has its own setter and notification name, so clearing one
            ' slot to Nothing notifies only for that slot.
            If value.HasValue And Not m_Default_Tax_ID1.HasValue Then
                m_Default_Tax_ID1 = value
                Me.NotifyPropertyChanged("Default_Tax_ID1")
            ElseIf m_Default_Tax_ID1.HasValue And Not value.HasValue Then
                m_Default_Tax_ID1 = value
                Me.NotifyPropertyChanged("Default_Tax_ID1")
            ElseIf value.HasValue AndAlso m_Default_Tax_ID1.HasValue AndAlso Not value.Equals(m_Default_Tax_ID1) Then
                m_Default_Tax_ID1 = value
                Me.NotifyPropertyChanged("Default_Tax_ID1")
            End If
        End Set
    End Property
    Public Property Default_Tax_ID2() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Tax_ID2.HasValue Then
                Return Nothing
            Else
                Return m_Default_Tax_ID2.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Default_Tax_ID2.HasValue Then
                m_Default_Tax_ID2 = value
                Me.NotifyPropertyChanged("Default_Tax_ID2")
            ElseIf m_Default_Tax_ID2.HasValue And Not value.HasValue Then
                m_Default_Tax_ID2 = value
                Me.NotifyPropertyChanged("Default_Tax_ID2")
            ElseIf value.HasValue AndAlso m_Default_Tax_ID2.HasValue AndAlso Not value.Equals(m_Default_Tax_ID2) Then
                m_Default_Tax_ID2 = value
                Me.NotifyPropertyChanged("Default_Tax_ID2")
            End If
        End Set
    End Property
    Public Property Default_Tax_ID3() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Tax_ID3.HasValue Then
                Return Nothing
            Else
                Return m_Default_Tax_ID3.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Default_Tax_ID3.HasValue Then
                m_Default_Tax_ID3 = value
                Me.NotifyPropertyChanged("Default_Tax_ID3")
            ElseIf m_Default_Tax_ID3.HasValue And Not value.HasValue Then
                m_Default_Tax_ID3 = value
                Me.NotifyPropertyChanged("Default_Tax_ID3")
            ElseIf value.HasValue AndAlso m_Default_Tax_ID3.HasValue AndAlso Not value.Equals(m_Default_Tax_ID3) Then
                m_Default_Tax_ID3 = value
                Me.NotifyPropertyChanged("Default_Tax_ID3")
            End If
        End Set
    End Property
    Public Property Default_Tax_ID4() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Tax_ID4.HasValue Then
                Return Nothing
            Else
                Return m_Default_Tax_ID4.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Default_Tax_ID4.HasValue Then
                m_Default_Tax_ID4 = value
                Me.NotifyPropertyChanged("Default_Tax_ID4")
            ElseIf m_Default_Tax_ID4.HasValue And Not value.HasValue Then
                m_Default_Tax_ID4 = value
                Me.NotifyPropertyChanged("Default_Tax_ID4")
            ElseIf value.HasValue AndAlso m_Default_Tax_ID4.HasValue AndAlso Not value.Equals(m_Default_Tax_ID4) Then
                m_Default_Tax_ID4 = value
                Me.NotifyPropertyChanged("Default_Tax_ID4")
            End If
        End Set
    End Property
    Public Property Default_Tax_ID5() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Tax_ID5.HasValue Then
                Return Nothing
            Else
                Return m_Default_Tax_ID5.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Default_Tax_ID5.HasValue Then
                m_Default_Tax_ID5 = value
                Me.NotifyPropertyChanged("Default_Tax_ID5")
            ElseIf m_Default_Tax_ID5.HasValue And Not value.HasValue Then
                m_Default_Tax_ID5 = value
                Me.NotifyPropertyChanged("Default_Tax_ID5")
            ElseIf value.HasValue AndAlso m_Default_Tax_ID5.HasValue AndAlso Not value.Equals(m_Default_Tax_ID5) Then
                m_Default_Tax_ID5 = value
                Me.NotifyPropertyChanged("Default_Tax_ID5")
            End If
        End Set
    End Property
    Public Property Default_Tax_ID6() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Tax_ID6.HasValue Then
                Return Nothing
            Else
                Return m_Default_Tax_ID6.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Default_Tax_ID6.HasValue Then
                m_Default_Tax_ID6 = value
                Me.NotifyPropertyChanged("Default_Tax_ID6")
            ElseIf m_Default_Tax_ID6.HasValue And Not value.HasValue Then
                m_Default_Tax_ID6 = value
                Me.NotifyPropertyChanged("Default_Tax_ID6")
            ElseIf value.HasValue AndAlso m_Default_Tax_ID6.HasValue AndAlso Not value.Equals(m_Default_Tax_ID6) Then
                m_Default_Tax_ID6 = value
                Me.NotifyPropertyChanged("Default_Tax_ID6")
            End If
        End Set
    End Property
    Public Property Exclude_From_Report_YN() As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Exclude_From_Report_YN) Then
                m_Exclude_From_Report_YN = value
                Me.NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) And String.IsNullOrEmpty(value) Then
                m_Exclude_From_Report_YN = value
                Me.NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) AndAlso Not value.Equals(m_Exclude_From_Report_YN) Then
                m_Exclude_From_Report_YN = value
                Me.NotifyPropertyChanged("Exclude_From_Report_YN")
            End If
        End Set
    End Property
    Public Property StoreLiveCloud_Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_StoreLiveCloud_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_StoreLiveCloud_Category_ID.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_StoreLiveCloud_Category_ID.HasValue Then
                m_StoreLiveCloud_Category_ID = value
                Me.NotifyPropertyChanged("StoreLiveCloud_Category_ID")
            ElseIf m_StoreLiveCloud_Category_ID.HasValue And Not value.HasValue Then
                m_StoreLiveCloud_Category_ID = value
                Me.NotifyPropertyChanged("StoreLiveCloud_Category_ID")
            ElseIf value.HasValue AndAlso m_StoreLiveCloud_Category_ID.HasValue AndAlso Not value.Equals(m_StoreLiveCloud_Category_ID) Then
                m_StoreLiveCloud_Category_ID = value
                Me.NotifyPropertyChanged("StoreLiveCloud_Category_ID")
            End If
        End Set
    End Property
    Public Property StoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
                Return Nothing
            Else
                Return m_StoreLiveCloud_LastLocalUpdate_DT.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            If value.HasValue And Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                Me.NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf m_StoreLiveCloud_LastLocalUpdate_DT.HasValue And Not value.HasValue Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                Me.NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf value.HasValue AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue AndAlso Not value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                Me.NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            End If
        End Set
    End Property
    Public Property Tax_Code_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Tax_Code_ID.HasValue Then
                Return Nothing
            Else
                Return m_Tax_Code_ID.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Tax_Code_ID is stored separately from the six default tax IDs, and no setter relates
            ' them.
            If value.HasValue And Not m_Tax_Code_ID.HasValue Then
                m_Tax_Code_ID = value
                Me.NotifyPropertyChanged("Tax_Code_ID")
            ElseIf m_Tax_Code_ID.HasValue And Not value.HasValue Then
                m_Tax_Code_ID = value
                Me.NotifyPropertyChanged("Tax_Code_ID")
            ElseIf value.HasValue AndAlso m_Tax_Code_ID.HasValue AndAlso Not value.Equals(m_Tax_Code_ID) Then
                m_Tax_Code_ID = value
                Me.NotifyPropertyChanged("Tax_Code_ID")
            End If
        End Set
    End Property
    Public Property Default_Target_Margin_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Target_Margin_NR.HasValue Then
                Return Nothing
            Else
                Return m_Default_Target_Margin_NR.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Default_Target_Margin_NR.HasValue Then
                m_Default_Target_Margin_NR = value
                Me.NotifyPropertyChanged("Default_Target_Margin_NR")
            ElseIf m_Default_Target_Margin_NR.HasValue And Not value.HasValue Then
                m_Default_Target_Margin_NR = value
                Me.NotifyPropertyChanged("Default_Target_Margin_NR")
            ElseIf value.HasValue AndAlso m_Default_Target_Margin_NR.HasValue AndAlso Not value.Equals(m_Default_Target_Margin_NR) Then
                ' This branch runs only when the two values differ numerically. Decimal.Equals
                ' ignores scale, so with 1.0 stored, assigning 1.00 counts as unchanged and 1.0 is
                ' kept.
                m_Default_Target_Margin_NR = value
                Me.NotifyPropertyChanged("Default_Target_Margin_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Written only by AcceptChanges; these stay Nothing until its first run.
    ''' </summary>
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgDept_ID As System.Nullable(Of Decimal)
    Private m_OrgDept_Name_TX As String
    Private m_OrgRef_Item_CD As String
    Private m_OrgRef_Custom_ID As System.Nullable(Of Decimal)
    Private m_OrgFract_YN As String
    Private m_OrgTax_YN As String
    Private m_OrgPrompt_For_Price_YN As String
    Private m_OrgPOS_Discountable_YN As String
    Private m_OrgVariable_Weight_YN As String
    Private m_OrgFood_Stamps_YN As String
    Private m_OrgRain_Check_YN As String
    Private m_OrgSubCategoryOverride_YN As String
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgAccount_Set_ID As System.Nullable(Of Decimal)
    Private m_OrgProduct_Group_TX As String
    Private m_OrgDefault_Tax_ID1 As System.Nullable(Of Decimal)
    Private m_OrgDefault_Tax_ID2 As System.Nullable(Of Decimal)
    Private m_OrgDefault_Tax_ID3 As System.Nullable(Of Decimal)
    Private m_OrgDefault_Tax_ID4 As System.Nullable(Of Decimal)
    Private m_OrgDefault_Tax_ID5 As System.Nullable(Of Decimal)
    Private m_OrgDefault_Tax_ID6 As System.Nullable(Of Decimal)
    Private m_OrgExclude_From_Report_YN As String
    Private m_OrgStoreLiveCloud_Category_ID As System.Nullable(Of Decimal)
    Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime)
    Private m_OrgTax_Code_ID As System.Nullable(Of Decimal)
    Private m_OrgDefault_Target_Margin_NR As System.Nullable(Of Decimal)


    ''' <summary>
    ''' The Original* properties return values as of the last AcceptChanges, not as of BeginEdit.
    ''' </summary>
    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            ' Unlike the current-value getters, this returns the field directly; for a Nullable
            ' the result is the same.
            Return m_OrgCategory_ID
        End Get
    End Property
    ''' <summary>
    ''' This holds "" rather than Nothing when AcceptChanges copied a "" field, because that copy
    ''' skips the setter rules.
    ''' </summary>
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDept_Name_TX() As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Custom_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRef_Custom_ID
        End Get
    End Property
    Public ReadOnly Property OriginalFract_YN() As String
        Get
            Return m_OrgFract_YN
        End Get
    End Property
    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPrompt_For_Price_YN() As String
        Get
            Return m_OrgPrompt_For_Price_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPOS_Discountable_YN() As String
        Get
            Return m_OrgPOS_Discountable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalVariable_Weight_YN() As String
        Get
            Return m_OrgVariable_Weight_YN
        End Get
    End Property
    Public ReadOnly Property OriginalFood_Stamps_YN() As String
        Get
            Return m_OrgFood_Stamps_YN
        End Get
    End Property
    Public ReadOnly Property OriginalRain_Check_YN() As String
        Get
            Return m_OrgRain_Check_YN
        End Get
    End Property
    Public ReadOnly Property OriginalSubCategoryOverride_YN() As String
        Get
            Return m_OrgSubCategoryOverride_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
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
    Public ReadOnly Property OriginalAccount_Set_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAccount_Set_ID
        End Get
    End Property
    Public ReadOnly Property OriginalProduct_Group_TX() As String
        Get
            Return m_OrgProduct_Group_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID1() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID1
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID2() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID2
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID3() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID3
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID4() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID4
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID5() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID5
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID6() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID6
        End Get
    End Property
    Public ReadOnly Property OriginalExclude_From_Report_YN() As String
        Get
            Return m_OrgExclude_From_Report_YN
        End Get
    End Property
    Public ReadOnly Property OriginalStoreLiveCloud_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStoreLiveCloud_Category_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
        End Get
    End Property
    Public ReadOnly Property OriginalTax_Code_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTax_Code_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Target_Margin_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Target_Margin_NR
        End Get
    End Property

    ''' <summary>
    ''' Category_ID is boxed. A missing ID boxes to Nothing, and a new category after LoadDefaults
    ''' reports 0.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' The value comes through the Category_ID getter. A category and its GetClone copy
            ' report the same PkId, because the clone keeps Category_ID.
            Return Category_ID
        End Get
    End Property

#End Region


#Region "Code for Loading and Getting Dtos"

    ''' <summary>
    ''' Current values. They are written through the setters, except in the field-by-field
    ''' constructor, the dept and account-set steps of LoadDefaults, and CancelEdit.
    ''' </summary>
    Private m_Category_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' These fields hold exactly what was last written. "" and Nothing stay distinct here, even
    ''' though the string setters treat them as the same.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    Private m_Ref_Item_CD As String
    Private m_Ref_Custom_ID As System.Nullable(Of Decimal)
    Private m_Fract_YN As String
    Private m_Tax_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_SubCategoryOverride_YN As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Account_Set_ID As System.Nullable(Of Decimal)
    Private m_Product_Group_TX As String
    Private m_Default_Tax_ID1 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID2 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID3 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID4 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID5 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID6 As System.Nullable(Of Decimal)
    Private m_Exclude_From_Report_YN As String
    Private m_StoreLiveCloud_Category_ID As System.Nullable(Of Decimal)
    Private m_StoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime)
    Private m_Tax_Code_ID As System.Nullable(Of Decimal)
    Private m_Default_Target_Margin_NR As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Holds the last dto loaded or built; every LoadDataFromDto and GetDto call replaces it.
    ''' </summary>
    Private m_Dto As dtoCategory

    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoCategory)
        ' Accept defaults to True, so the loaded values become the new Original* baseline.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The steps run in this order: StartDataLoad, keep the dto, copy the scalars through the
    ''' setters, EndDataLoad, optional AcceptChanges, then merge the subcategories. Changing the
    ''' order changes what the Original* values and the child merge see.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoCategory, ByVal Accept As Boolean)

        ' The setters below run between StartDataLoad and EndDataLoad, and each still calls
        ' NotifyPropertyChanged on a real change.
        Me.StartDataLoad()

        ' m_Dto is kept because LoadDataInChildDtos reads its SubCategories array after the scalar
        ' fields are loaded. dto must not be Nothing: the next line reads dto.DtoGUID and throws
        ' NullReferenceException, after m_Dto has already been replaced.
        m_Dto = dto

        ' The object takes the dto's GUID, so a later GetDto sends the same GUID back.
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken straight from the dto and is set before any value field is loaded.
        Me.IsDeleted = dto.IsDeleted
        ' All values go through the property setters, so the setter rules apply. A dto "" over a
        ' stored Nothing leaves Nothing. A dto value equal to the current one raises no
        ' notification.
        Me.Category_ID = dto.Category_ID
        ' For example, with "Dairy" stored, a dto value of "Dairy" changes nothing, while a dto
        ' value of Nothing stores Nothing and notifies.
        Me.Name_TX = dto.Name_TX
        Me.Dept_ID = dto.Dept_ID
        Me.Dept_Name_TX = dto.Dept_Name_TX
        Me.Ref_Item_CD = dto.Ref_Item_CD
        Me.Ref_Custom_ID = dto.Ref_Custom_ID
        Me.Fract_YN = dto.Fract_YN
        Me.Tax_YN = dto.Tax_YN
        Me.Prompt_For_Price_YN = dto.Prompt_For_Price_YN
        Me.POS_Discountable_YN = dto.POS_Discountable_YN
        Me.Variable_Weight_YN = dto.Variable_Weight_YN
        Me.Food_Stamps_YN = dto.Food_Stamps_YN
        Me.Rain_Check_YN = dto.Rain_Check_YN
        Me.SubCategoryOverride_YN = dto.SubCategoryOverride_YN
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        ' The dto value replaces any account set that LoadDefaults wrote. A dto without an
        ' Account_Set_ID clears it to Nothing and notifies.
        Me.Account_Set_ID = dto.Account_Set_ID
        Me.Product_Group_TX = dto.Product_Group_TX
        Me.Default_Tax_ID1 = dto.Default_Tax_ID1
        Me.Default_Tax_ID2 = dto.Default_Tax_ID2
        Me.Default_Tax_ID3 = dto.Default_Tax_ID3
        Me.Default_Tax_ID4 = dto.Default_Tax_ID4
        Me.Default_Tax_ID5 = dto.Default_Tax_ID5
        Me.Default_Tax_ID6 = dto.Default_Tax_ID6
        Me.Exclude_From_Report_YN = dto.Exclude_From_Report_YN
        Me.StoreLiveCloud_Category_ID = dto.StoreLiveCloud_Category_ID
        Me.StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT
        Me.Tax_Code_ID = dto.Tax_Code_ID
        ' After this line every value field matches the dto, except where the string rule kept a
        ' stored Nothing against a dto "" or a stored "" against a dto Nothing.
        Me.Default_Target_Margin_NR = dto.Default_Target_Margin_NR

        ' The load is closed before AcceptChanges and the child merge run.
        Me.EndDataLoad()

        ' AcceptChanges runs before the child merge. The Original* values therefore match the dto,
        ' and the subcategory merge is not part of this object's accepted baseline. With Accept
        ' False, the Original* values from before the load stay, so the loaded fields read as
        ' edits against them.
        If Accept Then AcceptChanges()
        ' This runs whether or not Accept is set.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' The dto always carries every scalar field, whatever changed, plus only the changed subset of
    ''' the subcategories.
    ''' </summary>
    Public Function GetDto() As dtoCategory

        ' A new dto is built on every call. GetChildDtos writes into m_Dto, so m_Dto must be
        ' assigned before that call at the end.
        m_Dto = New dtoCategory()

        ' This echoes the GUID last loaded from a dto or assigned directly.
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is sent alongside the state flag, so a deleted object that was also edited
        ' carries both IsDeleted and HasChanges.
        m_Dto.IsDeleted = Me.IsDeleted

        ' IsInserted takes precedence. An inserted object that was also edited is sent with
        ' IsInserted only, and HasChanges is not set.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            ' An object that is neither inserted nor changed sets neither flag, so the dto keeps
            ' the values a fresh dtoCategory has for them.
            m_Dto.HasChanges = True
        End If

        ' A new category after LoadDefaults sends 0 here. One built with the parameterless
        ' constructor, with no LoadDefaults run, sends Nothing.
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Dept_Name_TX = Me.Dept_Name_TX
        m_Dto.Ref_Item_CD = Me.Ref_Item_CD
        m_Dto.Ref_Custom_ID = Me.Ref_Custom_ID
        m_Dto.Fract_YN = Me.Fract_YN
        m_Dto.Tax_YN = Me.Tax_YN
        m_Dto.Prompt_For_Price_YN = Me.Prompt_For_Price_YN
        m_Dto.POS_Discountable_YN = Me.POS_Discountable_YN
        m_Dto.Variable_Weight_YN = Me.Variable_Weight_YN
        m_Dto.Food_Stamps_YN = Me.Food_Stamps_YN
        m_Dto.Rain_Check_YN = Me.Rain_Check_YN
        m_Dto.SubCategoryOverride_YN = Me.SubCategoryOverride_YN
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        ' The account set sent is the current field value, whether it came from LoadDefaults, a
        ' dto or a setter.
        m_Dto.Account_Set_ID = Me.Account_Set_ID
        m_Dto.Product_Group_TX = Me.Product_Group_TX
        m_Dto.Default_Tax_ID1 = Me.Default_Tax_ID1
        m_Dto.Default_Tax_ID2 = Me.Default_Tax_ID2
        m_Dto.Default_Tax_ID3 = Me.Default_Tax_ID3
        m_Dto.Default_Tax_ID4 = Me.Default_Tax_ID4
        m_Dto.Default_Tax_ID5 = Me.Default_Tax_ID5
        m_Dto.Default_Tax_ID6 = Me.Default_Tax_ID6
        m_Dto.Exclude_From_Report_YN = Me.Exclude_From_Report_YN
        m_Dto.StoreLiveCloud_Category_ID = Me.StoreLiveCloud_Category_ID
        m_Dto.StoreLiveCloud_LastLocalUpdate_DT = Me.StoreLiveCloud_LastLocalUpdate_DT
        m_Dto.Tax_Code_ID = Me.Tax_Code_ID
        m_Dto.Default_Target_Margin_NR = Me.Default_Target_Margin_NR

        ' This must stay after the scalar fields; it fills m_Dto.SubCategories with the changed
        ' subset.
        GetChildDtos()

        ' The returned instance is the one now held in m_Dto. A later GetDto or LoadDataFromDto
        ' replaces m_Dto but leaves this returned object alone.
        Return m_Dto

    End Function

    ''' <summary>
    ''' Copies the scalar values and gives the copy a new DtoGUID, but keeps the same Category_ID,
    ''' so both objects share a key. Subcategories, IsDeleted, the parent list, AccountSetRequired
    ''' and the Original* values are not copied. The values pass through the setters of a fresh
    ''' object, so a "" in the source becomes Nothing in the clone.
    ''' </summary>
    Public Function GetClone() As Category

        ' New Category() runs LoadNew, so the clone gets its own empty subcategory collection and
        ' no parent list. Each initializer goes through a setter on fields that are still Nothing,
        ' so every non-empty value raises a notification on the clone. Until ParentList is set,
        ' CancelEdit on the clone removes nothing from any list.
        Return New Category() With {.DtoGUID = System.Guid.NewGuid, .Category_ID = Category_ID, .Name_TX = Name_TX, .Dept_ID = Dept_ID, .Dept_Name_TX = Dept_Name_TX, .Ref_Item_CD = Ref_Item_CD, .Ref_Custom_ID = Ref_Custom_ID, .Fract_YN = Fract_YN, .Tax_YN = Tax_YN, .Prompt_For_Price_YN = Prompt_For_Price_YN, .POS_Discountable_YN = POS_Discountable_YN, .Variable_Weight_YN = Variable_Weight_YN, .Food_Stamps_YN = Food_Stamps_YN, .Rain_Check_YN = Rain_Check_YN, .SubCategoryOverride_YN = SubCategoryOverride_YN, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Account_Set_ID = Account_Set_ID, .Product_Group_TX = Product_Group_TX, .Default_Tax_ID1 = Default_Tax_ID1, .Default_Tax_ID2 = Default_Tax_ID2, .Default_Tax_ID3 = Default_Tax_ID3, .Default_Tax_ID4 = Default_Tax_ID4, .Default_Tax_ID5 = Default_Tax_ID5, .Default_Tax_ID6 = Default_Tax_ID6, .Exclude_From_Report_YN = Exclude_From_Report_YN, .StoreLiveCloud_Category_ID = StoreLiveCloud_Category_ID, .StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT, .Tax_Code_ID = Tax_Code_ID, .Default_Target_Margin_NR = Default_Target_Margin_NR}

    End Function

#End Region

End Class
