Imports PosCommon

''' <summary>
''' Category record with three copies of every field: the current values, the m_Old* copies
''' taken by BeginEdit for undo, and the m_Org* copies taken by AcceptChanges for comparison. A
''' new field must be added to the constructor, all three copies, AcceptChanges, BeginEdit,
''' CancelEdit, LoadDataFromDto, GetDto and GetClone. If any one is left out, undo, accept,
''' transfer or cloning silently drops that field.
''' </summary>
Public Class HQCategory
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>Generic constructor</summary>
    Public Sub New()
        ' The base is constructed before LoadNew runs, so LoadNew can rely on base state.
        MyBase.New()

        ' Only the parameterless constructor calls LoadNew. GetClone builds on this
        ' constructor.
        LoadNew()
    End Sub

    ''' <summary>Populating constructor</summary>
    Public Sub New(ByVal nCategory_ID As System.Nullable(Of Decimal), ByVal nName_TX As String, ByVal nDept_ID As System.Nullable(Of Decimal), ByVal nDept_Name_TX As String, ByVal nRef_Item_CD As String, ByVal nRef_Custom_ID As System.Nullable(Of Decimal), ByVal nFract_YN As String, ByVal nTax_YN As String, ByVal nPrompt_For_Price_YN As String, ByVal nPOS_Discountable_YN As String, ByVal nVariable_Weight_YN As String, ByVal nFood_Stamps_YN As String, ByVal nRain_Check_YN As String, ByVal nSubCategoryOverride_YN As String, ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nAccount_Set_ID As System.Nullable(Of Decimal), ByVal nProduct_Group_TX As String, ByVal nDefault_Tax_ID1 As System.Nullable(Of Decimal), ByVal nDefault_Tax_ID2 As System.Nullable(Of Decimal), ByVal nDefault_Tax_ID3 As System.Nullable(Of Decimal), ByVal nDefault_Tax_ID4 As System.Nullable(Of Decimal), ByVal nDefault_Tax_ID5 As System.Nullable(Of Decimal), ByVal nDefault_Tax_ID6 As System.Nullable(Of Decimal), ByVal nExclude_From_Report_YN As String, ByVal nStoreLiveCloud_Category_ID As System.Nullable(Of Decimal), ByVal nStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime))
        ' Fields are written directly, so no notifications fire and the m_Org* copies stay
        ' empty. Every Original* property returns Nothing until AcceptChanges is called.
        ' Unlike the parameterless constructor, this one does not call LoadNew.
        MyBase.New()

        ' Arguments are matched by position, and many neighbours share a type, such as the six
        ' Nullable(Of Decimal) tax slots or the run of _YN strings. Swapping two of them at a call
        ' site compiles and silently stores the values in the wrong fields. The parameter list
        ' follows the same field order as AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto,
        ' GetDto and GetClone, so a new field fits most easily at the same position in each.
        m_Category_ID = nCategory_ID
        m_Name_TX = nName_TX
        m_Dept_ID = nDept_ID
        ' Dept_Name_TX is stored as given, next to Dept_ID, and nothing here links the two. A
        ' caller can pass an ID and a name that do not belong together, and both are kept as
        ' passed.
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
        ' No code in this class fills Creat_DT, Creat_BY, Mod_DT or Mod_BY on its own. Whatever
        ' the caller passes here, including Nothing, is what the object holds and what GetDto
        ' later sends out.
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Account_Set_ID = nAccount_Set_ID
        m_Product_Group_TX = nProduct_Group_TX
        m_Default_Tax_ID1 = nDefault_Tax_ID1
        m_Default_Tax_ID2 = nDefault_Tax_ID2
        m_Default_Tax_ID3 = nDefault_Tax_ID3
        m_Default_Tax_ID4 = nDefault_Tax_ID4
        m_Default_Tax_ID5 = nDefault_Tax_ID5
        m_Default_Tax_ID6 = nDefault_Tax_ID6
        m_Exclude_From_Report_YN = nExclude_From_Report_YN
        m_StoreLiveCloud_Category_ID = nStoreLiveCloud_Category_ID
        ' DtoGUID and ParentList are not among the arguments, so this constructor leaves both
        ' unset. The m_Old* snapshot is also unfilled, but CancelEdit reads it only while an edit
        ' is open.
        m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
    End Sub

    ''' <summary>
    ''' The snapshot taken by BeginEdit. It is meaningful only while m_Editing is True, and
    ''' CancelEdit restores from it.
    ''' </summary>
    Dim m_OldCategory_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Assigning a String copies only the reference. That is enough for a snapshot because .NET
    ''' strings are immutable: a later setter call points m_Name_TX at another string and leaves
    ''' this copy as it was.
    ''' </summary>
    Dim m_OldName_TX As String
    ''' <summary>
    ''' The Nullable(Of Decimal) and Nullable(Of DateTime) snapshots are value types. Each
    ''' assignment in BeginEdit therefore takes an independent copy of both the value and its
    ''' HasValue flag.
    ''' </summary>
    Dim m_OldDept_ID As System.Nullable(Of Decimal)
    Dim m_OldDept_Name_TX As String
    Dim m_OldRef_Item_CD As String
    Dim m_OldRef_Custom_ID As System.Nullable(Of Decimal)
    Dim m_OldFract_YN As String
    Dim m_OldTax_YN As String
    Dim m_OldPrompt_For_Price_YN As String
    Dim m_OldPOS_Discountable_YN As String
    Dim m_OldVariable_Weight_YN As String
    Dim m_OldFood_Stamps_YN As String
    Dim m_OldRain_Check_YN As String
    Dim m_OldSubCategoryOverride_YN As String
    Dim m_OldCreat_DT As System.Nullable(Of DateTime)
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As System.Nullable(Of DateTime)
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldAccount_Set_ID As System.Nullable(Of Decimal)
    Dim m_OldProduct_Group_TX As String
    ''' <summary>
    ''' The tax slot snapshots are restored one to one by CancelEdit, and slot numbers are not
    ''' shifted. An empty slot 2 next to a filled slot 3 comes back exactly that way.
    ''' </summary>
    Dim m_OldDefault_Tax_ID1 As System.Nullable(Of Decimal)
    Dim m_OldDefault_Tax_ID2 As System.Nullable(Of Decimal)
    Dim m_OldDefault_Tax_ID3 As System.Nullable(Of Decimal)
    Dim m_OldDefault_Tax_ID4 As System.Nullable(Of Decimal)
    Dim m_OldDefault_Tax_ID5 As System.Nullable(Of Decimal)
    Dim m_OldDefault_Tax_ID6 As System.Nullable(Of Decimal)
    Dim m_OldExclude_From_Report_YN As String
    Dim m_OldStoreLiveCloud_Category_ID As System.Nullable(Of Decimal)
    Dim m_OldStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' The values as of the last AcceptChanges. They back the Original* properties.
    ''' </summary>
    Dim m_OrgCategory_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' These fields are written only by AcceptChanges in this class. Every one of them is a String
    ''' or a Nullable, so each holds Nothing until the first accept copies the current values in.
    ''' </summary>
    Dim m_OrgName_TX As String
    Dim m_OrgDept_ID As System.Nullable(Of Decimal)
    Dim m_OrgDept_Name_TX As String
    Dim m_OrgRef_Item_CD As String
    Dim m_OrgRef_Custom_ID As System.Nullable(Of Decimal)
    Dim m_OrgFract_YN As String
    Dim m_OrgTax_YN As String
    Dim m_OrgPrompt_For_Price_YN As String
    Dim m_OrgPOS_Discountable_YN As String
    Dim m_OrgVariable_Weight_YN As String
    Dim m_OrgFood_Stamps_YN As String
    Dim m_OrgRain_Check_YN As String
    Dim m_OrgSubCategoryOverride_YN As String
    Dim m_OrgCreat_DT As System.Nullable(Of DateTime)
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_DT As System.Nullable(Of DateTime)
    Dim m_OrgMod_BY As String
    Dim m_OrgActiv_YN As String
    Dim m_OrgAccount_Set_ID As System.Nullable(Of Decimal)
    Dim m_OrgProduct_Group_TX As String
    ''' <summary>
    ''' Comparing OriginalDefault_Tax_IDn with Default_Tax_IDn slot by slot shows which tax slots
    ''' moved since the last accept. For example, accepted slot 1 = 3 and current slot 1 = 4 means
    ''' slot 1 differs, while slots that match compare equal.
    ''' </summary>
    Dim m_OrgDefault_Tax_ID1 As System.Nullable(Of Decimal)
    Dim m_OrgDefault_Tax_ID2 As System.Nullable(Of Decimal)
    Dim m_OrgDefault_Tax_ID3 As System.Nullable(Of Decimal)
    Dim m_OrgDefault_Tax_ID4 As System.Nullable(Of Decimal)
    Dim m_OrgDefault_Tax_ID5 As System.Nullable(Of Decimal)
    Dim m_OrgDefault_Tax_ID6 As System.Nullable(Of Decimal)
    Dim m_OrgExclude_From_Report_YN As String
    Dim m_OrgStoreLiveCloud_Category_ID As System.Nullable(Of Decimal)
    Dim m_OrgStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' Friend so the owning collection can set it directly. CancelEdit uses it to remove an
    ''' unsaved new object from that collection.
    ''' </summary>
    Friend m_ParentList As HQCategoryCollection

    ''' <summary>
    ''' The setter only records the reference. It does not add this object to the collection or take
    ''' it out of a previous one, so keeping the reference and the collection's contents in
    ''' agreement is left to the caller.
    ''' </summary>
    Public Property ParentList() As HQCategoryCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As HQCategoryCollection)
            ' Setting Nothing here takes the object out of reach of the removal in CancelEdit. A
            ' new object with no ParentList stays wherever it is when it is cancelled.
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current values into the m_Org* fields, making them the new baseline for the
    ''' Original* properties.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Load original values with current values
        m_OrgCategory_ID = m_Category_ID
        ' Each m_Org* field is a plain assignment from the matching current field. After this
        ' call, every Original* property returns the same value as its current property. For
        ' example, Name_TX "Dairy" edited to "Milk" gives OriginalName_TX "Milk" once accepted.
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
        ' This override itself neither clears m_Editing nor touches the m_Old* snapshot. If
        ' m_Editing is still True afterwards, a later CancelEdit restores the BeginEdit values,
        ' which can be older than the values just accepted.
        m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
        ' The base call comes after the copies, so the base sees the baseline already updated.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Snapshots the current values so CancelEdit can restore them.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes the snapshot. Nested calls keep it, so CancelEdit
        ' always rolls back to the state before the outermost edit.
        If Not m_Editing Then
            ' The copies run in the same field order as AcceptChanges and CancelEdit, so the three
            ' blocks can be read side by side to confirm that every field appears in each.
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
            ' m_DtoGUID, m_ParentList and IsDeleted are not part of this snapshot. Changes made to
            ' them during an edit are not undone by CancelEdit.
            m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
        End If
        ' Set after the snapshot, so a first call always captures the values before editing.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back to the BeginEdit snapshot, but only when an edit is open. Without an open
    ''' edit, the m_Old* fields may be stale or empty and are not used.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' With no edit open this block is skipped, so a CancelEdit without BeginEdit leaves every
        ' current value as it is. Only the new-object removal and the m_Editing reset below then
        ' take effect.
        If m_Editing Then
            ' The restore writes the fields directly, bypassing the setters. No
            ' property-change notifications are raised for the rolled-back values.
            m_Category_ID = m_OldCategory_ID
            ' The order of these restores does not matter. Each field is written on its own, with
            ' no setter logic and no notification in between.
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
            ' For example, BeginEdit with Tax_YN "Y", then Tax_YN set to "N" (one notification),
            ' then CancelEdit. m_Tax_YN is "Y" again, but listeners were last told about "N".
            m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
        End If
        ' The removal does not depend on m_Editing. Cancelling an unsaved new object always
        ' takes it out of its parent list, even if BeginEdit was never called.
        If m_NewObject And Not m_ParentList Is Nothing Then
            ' Values are restored before this removal, so the object leaves the collection holding
            ' its pre-edit values. m_ParentList is not cleared here, so the removed object still
            ' reports that collection as its ParentList.
            m_ParentList.Remove(Me)
        End If
        ' Cleared in every case, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' DtoGUID is outside the m_Old* and m_Org* copies. CancelEdit does not restore it and
    ''' AcceptChanges does not record it.
    ''' </summary>
    Dim m_DtoGUID As Guid

    ''' <summary>
    ''' Used to tie this object to its transfer object. Neither BeginEdit nor CancelEdit touches
    ''' it.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            ' Setting DtoGUID is a plain assignment. Unlike the data properties, it does not
            ' compare with the old value and raises no notification.
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns Category_ID as it was at the last AcceptChanges, or Nothing if AcceptChanges has
    ''' not run since construction by the populating constructor.
    ''' </summary>
    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            ' Compare with Category_ID to see whether the key moved since the last accept. Two
            ' empty values compare equal under Nullable equality, so Nothing against Nothing
            ' counts as unchanged.
            Return m_OrgCategory_ID
        End Get
    End Property

    ''' <summary>
    ''' Besides the setter, only the populating constructor and CancelEdit write this field, and
    ''' neither of them raises a notification.
    ''' </summary>
    Dim m_Category_ID As System.Nullable(Of Decimal)

    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns Nothing when empty. Otherwise it returns the same value re-wrapped,
            ' which matches the field.
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Category_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' A notification is raised only on a real change: null to value, value to null, or
            ' value to a different value. Nullable(Of Decimal) equality is numeric, so setting
            ' 5.00 while 5.0 is held counts as equal. Nothing is stored, no notification
            ' fires, and the field keeps the 5.0 scale.
            If Value.HasValue And Not m_Category_ID.HasValue Then
                ' The field is written before NotifyPropertyChanged, so a handler that reads
                ' Category_ID sees the new value. Trace: field Nothing and Value 12 takes the
                ' first branch; field 12 and Value Nothing takes the second; field 12 and Value 13
                ' takes the third.
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not Value.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Value.HasValue AndAlso m_Category_ID.HasValue) AndAlso (Not Value.Equals(m_Category_ID)) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' OriginalName_TX returns the string exactly as it was at the accept, which may be Nothing or
    ''' "". A caller comparing it with Name_TX through String.Equals sees those two as different,
    ''' although the setter treats them as the same.
    ''' </summary>
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    ''' <summary>
    ''' This field can hold Nothing or "" depending on how it was filled. The populating constructor
    ''' and CancelEdit store either one as given, while the setter keeps whichever one was already
    ''' there.
    ''' </summary>
    Dim m_Name_TX As String

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same value here. Switching between
            ' them stores nothing and raises no notification, so the field keeps whichever of
            ' the two it already held. Between non-empty strings the comparison is ordinal and
            ' case-sensitive, so changing "y" to "Y" does notify.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                ' Trace: field Nothing and Value "Bread" takes this branch. Field "Bread" and
                ' Value "" takes the next one, which stores "" rather than Nothing. Field "Bread"
                ' and Value "bread" takes the third, because the ordinal comparison differs.
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Name_TX) AndAlso
                        Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Dim m_Dept_ID As System.Nullable(Of Decimal)

    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            ' The HasValue test has to stay ahead of the CType, because converting an empty
            ' Nullable to Decimal throws InvalidOperationException. A stored 7.50 comes back as
            ' 7.50, with its scale kept.
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Dept_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Dept_ID and Dept_Name_TX have separate setters and neither updates the other.
            ' Changing the department ID leaves the stored department name as it was.
            If Value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not Value.HasValue Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (Value.HasValue AndAlso m_Dept_ID.HasValue) AndAlso (Not Value.Equals(m_Dept_ID)) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalDept_Name_TX() As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property

    Dim m_Dept_Name_TX As String

    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso
                        Not Value.Equals(m_Dept_Name_TX) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property

    Dim m_Ref_Item_CD As String

    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            ' Comparison is ordinal, so whitespace counts. Replacing "A1" with "A1 " takes the
            ' third branch, stores the trailing space and notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso
                        Not Value.Equals(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalRef_Custom_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRef_Custom_ID
        End Get
    End Property

    Dim m_Ref_Custom_ID As System.Nullable(Of Decimal)

    Public Property Ref_Custom_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Ref_Custom_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Ref_Custom_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Zero is a value, not an empty field. Setting 0 on an empty Ref_Custom_ID takes the
            ' first branch, stores 0 and notifies; setting Nothing afterwards takes the second.
            If Value.HasValue And Not m_Ref_Custom_ID.HasValue Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf m_Ref_Custom_ID.HasValue And Not Value.HasValue Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf (Value.HasValue AndAlso m_Ref_Custom_ID.HasValue) AndAlso (Not Value.Equals(m_Ref_Custom_ID)) Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalFract_YN() As String
        Get
            Return m_OrgFract_YN
        End Get
    End Property

    Dim m_Fract_YN As String

    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal Value As String)
            ' A string of spaces is not empty for IsNullOrEmpty, so " " counts as a real value. On
            ' an empty Fract_YN it is stored with a notification, and replacing it with ""
            ' notifies again.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fract_YN) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(Value) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Fract_YN) AndAlso
                        Not Value.Equals(m_Fract_YN) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property

    Dim m_Tax_YN As String

    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As String)
            ' The setter stores any non-empty string as it is. Tax_YN set to "Yes" is kept and
            ' sent by GetDto in the same way as "Y".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(Value) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Tax_YN) AndAlso
                        Not Value.Equals(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalPrompt_For_Price_YN() As String
        Get
            Return m_OrgPrompt_For_Price_YN
        End Get
    End Property

    Dim m_Prompt_For_Price_YN As String

    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal Value As String)
            ' The three branches exclude each other, so one assignment raises at most one
            ' notification for Prompt_For_Price_YN, and none when the value does not count as a
            ' change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(Value) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) AndAlso
                        Not Value.Equals(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalPOS_Discountable_YN() As String
        Get
            Return m_OrgPOS_Discountable_YN
        End Get
    End Property

    Dim m_POS_Discountable_YN As String

    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal Value As String)
            ' The property name is passed as a literal in all three branches. Renaming
            ' POS_Discountable_YN means changing these strings as well, because the compiler does
            ' not check them.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(Value) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso
                        Not Value.Equals(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalVariable_Weight_YN() As String
        Get
            Return m_OrgVariable_Weight_YN
        End Get
    End Property

    Dim m_Variable_Weight_YN As String

    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal Value As String)
            ' Trace: "Y" replaced by Nothing takes the second branch and stores Nothing. A
            ' following "" matches no branch, so the field stays Nothing and nothing is raised.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(m_Variable_Weight_YN) And String.IsNullOrEmpty(Value) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Variable_Weight_YN) AndAlso
                        Not Value.Equals(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalFood_Stamps_YN() As String
        Get
            Return m_OrgFood_Stamps_YN
        End Get
    End Property

    Dim m_Food_Stamps_YN As String

    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(Value) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso
                        Not Value.Equals(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalRain_Check_YN() As String
        Get
            Return m_OrgRain_Check_YN
        End Get
    End Property

    Dim m_Rain_Check_YN As String

    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(m_Rain_Check_YN) And String.IsNullOrEmpty(Value) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Rain_Check_YN) AndAlso
                        Not Value.Equals(m_Rain_Check_YN) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalSubCategoryOverride_YN() As String
        Get
            Return m_OrgSubCategoryOverride_YN
        End Get
    End Property

    Dim m_SubCategoryOverride_YN As String

    Public Property SubCategoryOverride_YN() As String
        Get
            Return m_SubCategoryOverride_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SubCategoryOverride_YN) Then
                m_SubCategoryOverride_YN = Value
                NotifyPropertyChanged("SubCategoryOverride_YN")
            ElseIf Not String.IsNullOrEmpty(m_SubCategoryOverride_YN) And String.IsNullOrEmpty(Value) Then
                m_SubCategoryOverride_YN = Value
                NotifyPropertyChanged("SubCategoryOverride_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_SubCategoryOverride_YN) AndAlso
                        Not Value.Equals(m_SubCategoryOverride_YN) Then
                m_SubCategoryOverride_YN = Value
                NotifyPropertyChanged("SubCategoryOverride_YN")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Dim m_Creat_DT As System.Nullable(Of DateTime)

    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Creat_DT, DateTime)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' DateTime equality compares ticks only and ignores Kind. A value with the same
            ' ticks but a different Kind is treated as unchanged and is not stored.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue AndAlso m_Creat_DT.HasValue) AndAlso (Not Value.Equals(m_Creat_DT)) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Dim m_Creat_BY As String

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Creat_BY) AndAlso
                        Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Dim m_Mod_DT As System.Nullable(Of DateTime)

    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Mod_DT, DateTime)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' No setter in this class stamps Mod_DT or Mod_BY when another field changes. They
            ' move only when set explicitly, loaded from a transfer object, restored by CancelEdit
            ' or copied by GetClone.
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue AndAlso m_Mod_DT.HasValue) AndAlso (Not Value.Equals(m_Mod_DT)) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Dim m_Mod_BY As String

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Mod_BY) AndAlso
                        Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Dim m_Activ_YN As String

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Activ_YN is an ordinary field with no link to IsDeleted. Setting it leaves IsDeleted
            ' untouched, and LoadDataFromDto and GetDto copy the two separately.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Activ_YN) AndAlso
                        Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalAccount_Set_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAccount_Set_ID
        End Get
    End Property

    Dim m_Account_Set_ID As System.Nullable(Of Decimal)

    Public Property Account_Set_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Account_Set_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Account_Set_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Account_Set_ID.HasValue Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            ElseIf m_Account_Set_ID.HasValue And Not Value.HasValue Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            ElseIf (Value.HasValue AndAlso m_Account_Set_ID.HasValue) AndAlso (Not Value.Equals(m_Account_Set_ID)) Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalProduct_Group_TX() As String
        Get
            Return m_OrgProduct_Group_TX
        End Get
    End Property

    Dim m_Product_Group_TX As String

    Public Property Product_Group_TX() As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Group_TX) Then
                m_Product_Group_TX = Value
                NotifyPropertyChanged("Product_Group_TX")
            ElseIf Not String.IsNullOrEmpty(m_Product_Group_TX) And String.IsNullOrEmpty(Value) Then
                m_Product_Group_TX = Value
                NotifyPropertyChanged("Product_Group_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Product_Group_TX) AndAlso
                        Not Value.Equals(m_Product_Group_TX) Then
                m_Product_Group_TX = Value
                NotifyPropertyChanged("Product_Group_TX")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalDefault_Tax_ID1() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID1
        End Get
    End Property

    Dim m_Default_Tax_ID1 As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Each of the six default tax slots is independently nullable. A slot left empty is passed
    ''' through to the transfer object as Nothing.
    ''' </summary>
    Public Property Default_Tax_ID1() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Tax_ID1.HasValue Then
                Return Nothing
            Else
                Return CType(m_Default_Tax_ID1, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Default_Tax_ID1.HasValue Then
                m_Default_Tax_ID1 = Value
                NotifyPropertyChanged("Default_Tax_ID1")
            ElseIf m_Default_Tax_ID1.HasValue And Not Value.HasValue Then
                m_Default_Tax_ID1 = Value
                NotifyPropertyChanged("Default_Tax_ID1")
            ElseIf (Value.HasValue AndAlso m_Default_Tax_ID1.HasValue) AndAlso (Not Value.Equals(m_Default_Tax_ID1)) Then
                m_Default_Tax_ID1 = Value
                NotifyPropertyChanged("Default_Tax_ID1")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalDefault_Tax_ID2() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID2
        End Get
    End Property

    Dim m_Default_Tax_ID2 As System.Nullable(Of Decimal)

    Public Property Default_Tax_ID2() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Tax_ID2.HasValue Then
                Return Nothing
            Else
                Return CType(m_Default_Tax_ID2, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Clearing a slot does not move later slots down. With slots 1 to 3 holding 10, 20 and
            ' 30, setting slot 2 to Nothing leaves 10, Nothing, 30, and only Default_Tax_ID2
            ' notifies.
            If Value.HasValue And Not m_Default_Tax_ID2.HasValue Then
                m_Default_Tax_ID2 = Value
                NotifyPropertyChanged("Default_Tax_ID2")
            ElseIf m_Default_Tax_ID2.HasValue And Not Value.HasValue Then
                m_Default_Tax_ID2 = Value
                NotifyPropertyChanged("Default_Tax_ID2")
            ElseIf (Value.HasValue AndAlso m_Default_Tax_ID2.HasValue) AndAlso (Not Value.Equals(m_Default_Tax_ID2)) Then
                m_Default_Tax_ID2 = Value
                NotifyPropertyChanged("Default_Tax_ID2")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalDefault_Tax_ID3() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID3
        End Get
    End Property

    Dim m_Default_Tax_ID3 As System.Nullable(Of Decimal)

    Public Property Default_Tax_ID3() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Tax_ID3.HasValue Then
                Return Nothing
            Else
                Return CType(m_Default_Tax_ID3, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Default_Tax_ID3.HasValue Then
                m_Default_Tax_ID3 = Value
                NotifyPropertyChanged("Default_Tax_ID3")
            ElseIf m_Default_Tax_ID3.HasValue And Not Value.HasValue Then
                m_Default_Tax_ID3 = Value
                NotifyPropertyChanged("Default_Tax_ID3")
            ElseIf (Value.HasValue AndAlso m_Default_Tax_ID3.HasValue) AndAlso (Not Value.Equals(m_Default_Tax_ID3)) Then
                m_Default_Tax_ID3 = Value
                NotifyPropertyChanged("Default_Tax_ID3")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalDefault_Tax_ID4() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID4
        End Get
    End Property

    Dim m_Default_Tax_ID4 As System.Nullable(Of Decimal)

    Public Property Default_Tax_ID4() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Tax_ID4.HasValue Then
                Return Nothing
            Else
                Return CType(m_Default_Tax_ID4, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Default_Tax_ID4.HasValue Then
                m_Default_Tax_ID4 = Value
                NotifyPropertyChanged("Default_Tax_ID4")
            ElseIf m_Default_Tax_ID4.HasValue And Not Value.HasValue Then
                m_Default_Tax_ID4 = Value
                NotifyPropertyChanged("Default_Tax_ID4")
            ElseIf (Value.HasValue AndAlso m_Default_Tax_ID4.HasValue) AndAlso (Not Value.Equals(m_Default_Tax_ID4)) Then
                m_Default_Tax_ID4 = Value
                NotifyPropertyChanged("Default_Tax_ID4")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalDefault_Tax_ID5() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID5
        End Get
    End Property

    Dim m_Default_Tax_ID5 As System.Nullable(Of Decimal)

    Public Property Default_Tax_ID5() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Tax_ID5.HasValue Then
                Return Nothing
            Else
                Return CType(m_Default_Tax_ID5, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Default_Tax_ID5.HasValue Then
                m_Default_Tax_ID5 = Value
                NotifyPropertyChanged("Default_Tax_ID5")
            ElseIf m_Default_Tax_ID5.HasValue And Not Value.HasValue Then
                m_Default_Tax_ID5 = Value
                NotifyPropertyChanged("Default_Tax_ID5")
            ElseIf (Value.HasValue AndAlso m_Default_Tax_ID5.HasValue) AndAlso (Not Value.Equals(m_Default_Tax_ID5)) Then
                m_Default_Tax_ID5 = Value
                NotifyPropertyChanged("Default_Tax_ID5")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalDefault_Tax_ID6() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID6
        End Get
    End Property

    Dim m_Default_Tax_ID6 As System.Nullable(Of Decimal)

    Public Property Default_Tax_ID6() As System.Nullable(Of Decimal)
        Get
            If Not m_Default_Tax_ID6.HasValue Then
                Return Nothing
            Else
                Return CType(m_Default_Tax_ID6, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Default_Tax_ID6.HasValue Then
                m_Default_Tax_ID6 = Value
                NotifyPropertyChanged("Default_Tax_ID6")
            ElseIf m_Default_Tax_ID6.HasValue And Not Value.HasValue Then
                m_Default_Tax_ID6 = Value
                NotifyPropertyChanged("Default_Tax_ID6")
            ElseIf (Value.HasValue AndAlso m_Default_Tax_ID6.HasValue) AndAlso (Not Value.Equals(m_Default_Tax_ID6)) Then
                m_Default_Tax_ID6 = Value
                NotifyPropertyChanged("Default_Tax_ID6")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalExclude_From_Report_YN() As String
        Get
            Return m_OrgExclude_From_Report_YN
        End Get
    End Property

    Dim m_Exclude_From_Report_YN As String

    Public Property Exclude_From_Report_YN() As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Exclude_From_Report_YN) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) And String.IsNullOrEmpty(Value) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                        Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) AndAlso
                        Not Value.Equals(m_Exclude_From_Report_YN) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalStoreLiveCloud_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStoreLiveCloud_Category_ID
        End Get
    End Property

    Dim m_StoreLiveCloud_Category_ID As System.Nullable(Of Decimal)

    Public Property StoreLiveCloud_Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_StoreLiveCloud_Category_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_StoreLiveCloud_Category_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' This ID is separate from Category_ID. PkId reads only Category_ID, so two categories
            ' with equal values here still report different keys when their Category_ID values
            ' differ.
            If Value.HasValue And Not m_StoreLiveCloud_Category_ID.HasValue Then
                m_StoreLiveCloud_Category_ID = Value
                NotifyPropertyChanged("StoreLiveCloud_Category_ID")
            ElseIf m_StoreLiveCloud_Category_ID.HasValue And Not Value.HasValue Then
                m_StoreLiveCloud_Category_ID = Value
                NotifyPropertyChanged("StoreLiveCloud_Category_ID")
            ElseIf (Value.HasValue AndAlso m_StoreLiveCloud_Category_ID.HasValue) AndAlso (Not Value.Equals(m_StoreLiveCloud_Category_ID)) Then
                m_StoreLiveCloud_Category_ID = Value
                NotifyPropertyChanged("StoreLiveCloud_Category_ID")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
        End Get
    End Property

    Dim m_StoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of DateTime)

    Public Property StoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_StoreLiveCloud_LastLocalUpdate_DT, DateTime)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' No code in this class refreshes this stamp when other fields change. It moves only
            ' through this setter or the direct writes in the populating constructor and
            ' CancelEdit.
            If Value.HasValue And Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
                m_StoreLiveCloud_LastLocalUpdate_DT = Value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf m_StoreLiveCloud_LastLocalUpdate_DT.HasValue And Not Value.HasValue Then
                m_StoreLiveCloud_LastLocalUpdate_DT = Value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf (Value.HasValue AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue) AndAlso (Not Value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT)) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = Value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            End If
        End Set
    End Property

#Region "  Public Properties  "

    ''' <summary>
    ''' The key is Category_ID, so a category not yet given an ID has a key of Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The Nullable is boxed on its way out as Object. An empty Category_ID gives a Nothing
            ' reference and a value of 42 gives a boxed Decimal 42, so callers see a Decimal or
            ' Nothing, never a boxed Nullable.
            Return Category_ID
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Loads and then accepts, so the loaded values become the baseline for the Original*
    ''' properties.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoHQCategory)
        ' Callers that want to load without moving the Original* baseline use the two-argument
        ' overload with Accept set to False.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, because its members are read unconditionally.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoHQCategory, ByVal Accept As Boolean)
        ' Every setter call below runs between StartDataLoad and EndDataLoad. A new field
        ' assignment added to this method belongs inside the same span.
        StartDataLoad()

        ' The transfer object is kept before any field is set. GetDto later replaces it with a
        ' new instance.
        m_Dto = dto

        ' DtoGUID and IsDeleted come across along with the fields, so a round trip keeps the
        ' same identity.
        DtoGUID = dto.DtoGUID
        ' IsDeleted is copied even when True, so loading a transfer object marked deleted marks
        ' this object deleted before any of its fields are set.
        IsDeleted = dto.IsDeleted

        ' These go through the property setters, so only fields that actually differ raise
        ' notifications. Under the setters' empty-string rule, a Nothing from the transfer
        ' object does not replace a stored empty string, and the reverse also holds.
        Category_ID = dto.Category_ID
        ' Each setter compares with the value already held, so loading the same transfer object
        ' twice in a row raises notifications on the first load only.
        Name_TX = dto.Name_TX
        Dept_ID = dto.Dept_ID
        Dept_Name_TX = dto.Dept_Name_TX
        Ref_Item_CD = dto.Ref_Item_CD
        Ref_Custom_ID = dto.Ref_Custom_ID
        Fract_YN = dto.Fract_YN
        Tax_YN = dto.Tax_YN
        Prompt_For_Price_YN = dto.Prompt_For_Price_YN
        POS_Discountable_YN = dto.POS_Discountable_YN
        Variable_Weight_YN = dto.Variable_Weight_YN
        Food_Stamps_YN = dto.Food_Stamps_YN
        Rain_Check_YN = dto.Rain_Check_YN
        SubCategoryOverride_YN = dto.SubCategoryOverride_YN
        ' Because the load goes through the setter, a Creat_DT with the same ticks but a different
        ' Kind is not stored. The object keeps the Kind it held before the load.
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Account_Set_ID = dto.Account_Set_ID
        Product_Group_TX = dto.Product_Group_TX
        Default_Tax_ID1 = dto.Default_Tax_ID1
        Default_Tax_ID2 = dto.Default_Tax_ID2
        Default_Tax_ID3 = dto.Default_Tax_ID3
        Default_Tax_ID4 = dto.Default_Tax_ID4
        Default_Tax_ID5 = dto.Default_Tax_ID5
        Default_Tax_ID6 = dto.Default_Tax_ID6
        Exclude_From_Report_YN = dto.Exclude_From_Report_YN
        StoreLiveCloud_Category_ID = dto.StoreLiveCloud_Category_ID
        StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT

        ' Data loading ends before AcceptChanges, so the accept sees a completed load.
        EndDataLoad()
        ' When Accept is False, the m_Org* copies keep the snapshot from before this load. The
        ' loaded values then remain pending changes against it.
        If Accept Then
            ' For example, loading Name_TX "Bakery" into an object whose baseline was "Deli"
            ' leaves OriginalName_TX at "Bakery" when Accept is True. When Accept is False, it
            ' still reads "Deli".
            AcceptChanges()
        End If
        ' Child transfer objects are loaded last, after this object's own fields and the
        ' optional accept.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Holds either the last transfer object loaded or the last one produced by GetDto.
    ''' </summary>
    Dim m_Dto As dtoHQCategory

    ''' <summary>
    ''' Builds a transfer object from the current values, not the accepted ones. The change
    ''' flags tell the receiver what kind of write is needed.
    ''' </summary>
    Public Function GetDto() As dtoHQCategory
        ' A new instance on every call, so transfer objects returned earlier are not changed
        ' by later calls.
        m_Dto = New dtoHQCategory

        ' This is the same GUID that LoadDataFromDto takes from an incoming transfer object, so a
        ' transfer object produced here carries this object's identity back when it is loaded
        ' again.
        m_Dto.DtoGUID = DtoGUID
        ' IsDeleted is copied regardless of the insert and change flags, so a row can be both
        ' inserted and deleted.
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence over HasChanges. An inserted row never has HasChanges
        ' set on the transfer object, and an unchanged row has neither flag set.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the getters, which return the stored values unchanged. Nothing
        ' and "" reach the transfer object as stored, with no conversion between them.
        m_Dto.Category_ID = Category_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Dept_Name_TX = Dept_Name_TX
        m_Dto.Ref_Item_CD = Ref_Item_CD
        m_Dto.Ref_Custom_ID = Ref_Custom_ID
        m_Dto.Fract_YN = Fract_YN
        m_Dto.Tax_YN = Tax_YN
        m_Dto.Prompt_For_Price_YN = Prompt_For_Price_YN
        m_Dto.POS_Discountable_YN = POS_Discountable_YN
        m_Dto.Variable_Weight_YN = Variable_Weight_YN
        m_Dto.Food_Stamps_YN = Food_Stamps_YN
        m_Dto.Rain_Check_YN = Rain_Check_YN
        m_Dto.SubCategoryOverride_YN = SubCategoryOverride_YN
        ' Creat_DT and Mod_DT go out exactly as stored. GetDto stamps no time or user, so any
        ' audit values must be set before this call.
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Account_Set_ID = Account_Set_ID
        m_Dto.Product_Group_TX = Product_Group_TX
        m_Dto.Default_Tax_ID1 = Default_Tax_ID1
        m_Dto.Default_Tax_ID2 = Default_Tax_ID2
        m_Dto.Default_Tax_ID3 = Default_Tax_ID3
        m_Dto.Default_Tax_ID4 = Default_Tax_ID4
        m_Dto.Default_Tax_ID5 = Default_Tax_ID5
        m_Dto.Default_Tax_ID6 = Default_Tax_ID6
        m_Dto.Exclude_From_Report_YN = Exclude_From_Report_YN
        m_Dto.StoreLiveCloud_Category_ID = StoreLiveCloud_Category_ID
        m_Dto.StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT

        ' Child transfer objects are gathered after m_Dto holds this call's instance and its
        ' fields.
        GetChildDtos()

        ' m_Dto now refers to the object being returned and replaces whatever an earlier load or
        ' GetDto left there.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Field copy into a new object. It reads the backing fields, so the current values are
    ''' copied, not the accepted ones.
    ''' </summary>
    Public Function GetClone() As HQCategory

        ' New HQCategory runs the parameterless constructor, and therefore LoadNew, before the
        ' copies below. Each copy then passes through a setter that stores only on a change, so a
        ' string field that already holds "" keeps "" when the source holds Nothing.
        Dim nClone As New HQCategory
        ' A new GUID, so the clone is not mistaken for the source when transfer objects are
        ' matched by DtoGUID.
        nClone.DtoGUID = Guid.NewGuid
        ' Category_ID is copied even though the GUID is new. The clone and the source
        ' therefore report the same PkId.
        nClone.Category_ID = m_Category_ID
        ' The source's backing fields are read directly, so the clone receives the current values
        ' even while the source has an edit open. The source's BeginEdit snapshot is not copied.
        nClone.Name_TX = m_Name_TX
        nClone.Dept_ID = m_Dept_ID
        nClone.Dept_Name_TX = m_Dept_Name_TX
        nClone.Ref_Item_CD = m_Ref_Item_CD
        nClone.Ref_Custom_ID = m_Ref_Custom_ID
        nClone.Fract_YN = m_Fract_YN
        nClone.Tax_YN = m_Tax_YN
        nClone.Prompt_For_Price_YN = m_Prompt_For_Price_YN
        nClone.POS_Discountable_YN = m_POS_Discountable_YN
        nClone.Variable_Weight_YN = m_Variable_Weight_YN
        nClone.Food_Stamps_YN = m_Food_Stamps_YN
        nClone.Rain_Check_YN = m_Rain_Check_YN
        nClone.SubCategoryOverride_YN = m_SubCategoryOverride_YN
        ' This copy passes through the ticks-only comparison in Creat_DT's setter. If the new
        ' object already holds a date with the same ticks, the source's Kind is not carried over.
        nClone.Creat_DT = m_Creat_DT
        nClone.Creat_BY = m_Creat_BY
        nClone.Mod_DT = m_Mod_DT
        nClone.Mod_BY = m_Mod_BY
        nClone.Activ_YN = m_Activ_YN
        nClone.Account_Set_ID = m_Account_Set_ID
        nClone.Product_Group_TX = m_Product_Group_TX
        ' Tax slots are copied slot for slot, so empty slots stay at the same positions in the
        ' clone as in the source.
        nClone.Default_Tax_ID1 = m_Default_Tax_ID1
        nClone.Default_Tax_ID2 = m_Default_Tax_ID2
        nClone.Default_Tax_ID3 = m_Default_Tax_ID3
        nClone.Default_Tax_ID4 = m_Default_Tax_ID4
        nClone.Default_Tax_ID5 = m_Default_Tax_ID5
        nClone.Default_Tax_ID6 = m_Default_Tax_ID6
        nClone.Exclude_From_Report_YN = m_Exclude_From_Report_YN
        nClone.StoreLiveCloud_Category_ID = m_StoreLiveCloud_Category_ID
        ' Every copied field is a String or a Nullable value, so a later change to a data field on
        ' either object leaves the other object's field unchanged.
        nClone.StoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT

        ' The clone gets no ParentList, no IsDeleted and no m_Org* or m_Old* copies, and
        ' AcceptChanges is not called on it. Its values were all set through setters, so it
        ' may report them as changes.
        Return nClone

    End Function

End Class
