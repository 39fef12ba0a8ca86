' Holds one category row as an editable object that keeps three copies of every column: the live
' values behind the public properties, an edit snapshot taken by BeginEdit and restored by
' CancelEdit, and an accepted baseline set by AcceptChanges and read through the Original
' properties. Data comes in from a PosCommon.dtoV_Category through LoadDataFromDto, which passes
' each column through its property setter and can then accept the values. Data goes out through
' GetDto, which builds a fresh DTO with insert or change flags. Each setter stores a value and
' raises NotifyPropertyChanged only when it differs, and it treats null and empty strings as
' equal.
Imports GalriVik

''' <summary>
''' Category_ID is the key this object reports through PkId, and ParentList is the collection that
''' CancelEdit removes a new object from.
''' </summary>
Public Class V_Category
    Inherits BaseBizDataObject

#Region "Class Variables"
    ''' <summary>
    ''' Identity that travels with the DTO in both directions. It is not part of the Old or Org
    ''' snapshots, so BeginEdit, CancelEdit and AcceptChanges never change it, and GetClone gives
    ''' the copy a new one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The DTO most recently loaded or built. GetDto replaces it with a new instance on every call,
    ''' so a DTO it returned earlier is not changed by later calls.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_Category
    ''' <summary>
    ''' Live values, read and written by the properties, both constructors and LoadDataFromDto. The
    ''' Old and Org blocks below mirror this block field for field. Adding a column means adding a
    ''' field to all three blocks and a line in the constructor, AcceptChanges, BeginEdit,
    ''' CancelEdit, LoadDataFromDto, GetDto and GetClone, or that column drops out of undo, baseline
    ''' or transfer.
    ''' </summary>
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    Private m_Ref_Item_CD As String
    Private m_Ref_Custom_ID As Nullable(Of Decimal)
    Private m_Fract_YN As String
    Private m_Tax_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_SubCategoryOverride_YN As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Account_Set_ID As Nullable(Of Decimal)
    Private m_Product_Group_TX As String
    Private m_Default_Tax_ID1 As Nullable(Of Decimal)
    Private m_Default_Tax_ID2 As Nullable(Of Decimal)
    Private m_Default_Tax_ID3 As Nullable(Of Decimal)
    Private m_Default_Tax_ID4 As Nullable(Of Decimal)
    Private m_Default_Tax_ID5 As Nullable(Of Decimal)
    Private m_Default_Tax_ID6 As Nullable(Of Decimal)
    Private m_Exclude_From_Report_YN As String
    Private m_StoreLiveCloud_Category_ID As Nullable(Of Decimal)
    Private m_StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)
    Private m_Tax_Code_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Edit snapshot, written only by BeginEdit on the first call of an edit and read only by
    ''' CancelEdit. Outside an edit its contents are stale and are not used.
    ''' </summary>
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldDept_Name_TX As String
    Private m_OldRef_Item_CD As String
    Private m_OldRef_Custom_ID As Nullable(Of Decimal)
    Private m_OldFract_YN As String
    Private m_OldTax_YN As String
    Private m_OldPrompt_For_Price_YN As String
    Private m_OldPOS_Discountable_YN As String
    Private m_OldVariable_Weight_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldRain_Check_YN As String
    Private m_OldSubCategoryOverride_YN As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldAccount_Set_ID As Nullable(Of Decimal)
    Private m_OldProduct_Group_TX As String
    Private m_OldDefault_Tax_ID1 As Nullable(Of Decimal)
    Private m_OldDefault_Tax_ID2 As Nullable(Of Decimal)
    Private m_OldDefault_Tax_ID3 As Nullable(Of Decimal)
    Private m_OldDefault_Tax_ID4 As Nullable(Of Decimal)
    Private m_OldDefault_Tax_ID5 As Nullable(Of Decimal)
    Private m_OldDefault_Tax_ID6 As Nullable(Of Decimal)
    Private m_OldExclude_From_Report_YN As String
    Private m_OldStoreLiveCloud_Category_ID As Nullable(Of Decimal)
    Private m_OldStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)
    Private m_OldTax_Code_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Accepted baseline, written only by AcceptChanges and exposed through the read-only Original
    ''' properties. Until the first AcceptChanges these fields stay Nothing, even when the live
    ''' fields hold values, as they do after the parameterized constructor.
    ''' </summary>
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgDept_Name_TX As String
    Private m_OrgRef_Item_CD As String
    Private m_OrgRef_Custom_ID As Nullable(Of Decimal)
    Private m_OrgFract_YN As String
    Private m_OrgTax_YN As String
    Private m_OrgPrompt_For_Price_YN As String
    Private m_OrgPOS_Discountable_YN As String
    Private m_OrgVariable_Weight_YN As String
    Private m_OrgFood_Stamps_YN As String
    Private m_OrgRain_Check_YN As String
    Private m_OrgSubCategoryOverride_YN As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgAccount_Set_ID As Nullable(Of Decimal)
    Private m_OrgProduct_Group_TX As String
    Private m_OrgDefault_Tax_ID1 As Nullable(Of Decimal)
    Private m_OrgDefault_Tax_ID2 As Nullable(Of Decimal)
    Private m_OrgDefault_Tax_ID3 As Nullable(Of Decimal)
    Private m_OrgDefault_Tax_ID4 As Nullable(Of Decimal)
    Private m_OrgDefault_Tax_ID5 As Nullable(Of Decimal)
    Private m_OrgDefault_Tax_ID6 As Nullable(Of Decimal)
    Private m_OrgExclude_From_Report_YN As String
    Private m_OrgStoreLiveCloud_Category_ID As Nullable(Of Decimal)
    Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime)
    Private m_OrgTax_Code_ID As Nullable(Of Decimal)


#End Region

#Region "Class Constructors"
    ''' <summary>
    ''' The base constructor runs first, then LoadNew. GetClone relies on this constructor and
    ''' overwrites the fields through the setters afterwards, so any values LoadNew sets are the
    ''' starting point those setters compare against.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This sets the default values when created new 
        LoadNew()
    End Sub
    ''' <summary>
    ''' Takes one argument per column, in the same order as the fields.
    ''' </summary>
    Public Sub New(ByVal nCategory_ID As Nullable(Of Decimal), _
                    ByVal nName_TX As String, _
                    ByVal nDept_ID As Nullable(Of Decimal), _
                    ByVal nDept_Name_TX As String, _
                    ByVal nRef_Item_CD As String, _
                    ByVal nRef_Custom_ID As Nullable(Of Decimal), _
                    ByVal nFract_YN As String, _
                    ByVal nTax_YN As String, _
                    ByVal nPrompt_For_Price_YN As String, _
                    ByVal nPOS_Discountable_YN As String, _
                    ByVal nVariable_Weight_YN As String, _
                    ByVal nFood_Stamps_YN As String, _
                    ByVal nRain_Check_YN As String, _
                    ByVal nSubCategoryOverride_YN As String, _
                    ByVal nCreat_DT As Nullable(Of DateTime), _
                    ByVal nCreat_BY As String, _
                    ByVal nMod_DT As Nullable(Of DateTime), _
                    ByVal nMod_BY As String, _
                    ByVal nActiv_YN As String, _
                    ByVal nAccount_Set_ID As Nullable(Of Decimal), _
                    ByVal nProduct_Group_TX As String, _
                    ByVal nDefault_Tax_ID1 As Nullable(Of Decimal), _
                    ByVal nDefault_Tax_ID2 As Nullable(Of Decimal), _
                    ByVal nDefault_Tax_ID3 As Nullable(Of Decimal), _
                    ByVal nDefault_Tax_ID4 As Nullable(Of Decimal), _
                    ByVal nDefault_Tax_ID5 As Nullable(Of Decimal), _
                    ByVal nDefault_Tax_ID6 As Nullable(Of Decimal), _
                    ByVal nExclude_From_Report_YN As String, _
                    ByVal nStoreLiveCloud_Category_ID As Nullable(Of Decimal), _
                    ByVal nStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of DateTime), _
                    ByVal nTax_Code_ID As Nullable(Of Decimal))
        MyBase.New()
        ' These assignments go straight to the fields, so they raise no property-change
        ' notifications, skip the null-versus-empty check the setters apply, and leave the Old and
        ' Org copies unset. For example, passing "" for nName_TX stores "", whereas the Name_TX
        ' setter would leave a null field null.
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
        m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
        m_Tax_Code_ID = nTax_Code_ID
    End Sub

#End Region

#Region "Class Properties"
    ''' <summary>
    ''' Declared Friend so that code in the same assembly, such as the collection, can attach itself
    ''' directly. CancelEdit uses it to drop new objects, and when it is Nothing that removal is
    ''' skipped.
    ''' </summary>
    Friend m_ParentList As V_CategoryCollection
    ''' <summary>
    ''' Plain pass-through to m_ParentList, with no notification and no check that the collection
    ''' actually contains this object.
    ''' </summary>
    Public Property ParentList() As V_CategoryCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_CategoryCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Changes made to property values after AcceptChanges is called will be lost when 
    ''' the record is saved. Before making changes to property values using business logic 
    ''' that may throw an error, call BeginEdit. This allows changes to be “undone” 
    ''' by calling CancelEdit.
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub AcceptChanges()
        'Set the member variables to be the same as the class properties so that 
        'the update function will save any changes
        m_OrgCategory_ID = m_Category_ID
        ' Every live column is copied into its Org field, so the Original properties report these
        ' values until the next AcceptChanges. The Old snapshot and m_Editing are left as they
        ' are.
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
        m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
        m_OrgTax_Code_ID = m_Tax_Code_ID

        ' Runs after all the Org copies so the baseline is complete before the inherited
        ' acceptance logic runs.
        MyBase.AcceptChanges()
    End Sub


    ''' <summary>
    ''' Call BeginEdit to update member variables with the values of their 
    ''' respective property values. This is done so that if CancelEdit is 
    ''' called, the original values will be restored. A row can be edited 
    ''' only once during a single edit.
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub BeginEdit()
        'Update the member variables with the property values to preserve the original values
        If Not m_Editing Then
            ' The snapshot is taken only when no edit is open, so repeated BeginEdit calls keep
            ' the first snapshot. For example: BeginEdit, Name_TX changes from "A" to "B",
            ' BeginEdit again, Name_TX set to "C", then CancelEdit restores "A", not "B".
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
            m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
            m_OldTax_Code_ID = m_Tax_Code_ID
        End If
        ' Set on every call, including repeated ones. This flag alone decides whether CancelEdit
        ' restores values.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Call CancelEdit following a call to BeginEdit to restore the values 
    ''' of the variables to the values before BeginEdit was called. A newly 
    ''' created object will also be removed from the ParentList 
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub CancelEdit()
        'Restore the member variable values to the property values
        If m_Editing Then
            ' Restores write the fields directly and bypass the setters, so no
            ' NotifyPropertyChanged is raised for the restored columns. The Org baseline is not
            ' touched, and neither is DtoGUID.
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
        End If
        'Remove newly inserted objects from the parent list
        'so they won't be inserted into the database
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' This runs whether or not an edit was open, because the check uses only m_NewObject
            ' and the parent reference. Both operands of And are evaluated.
            m_ParentList.Remove(Me)
        End If
        ' Closes the edit, so the next BeginEdit takes a fresh snapshot and a second CancelEdit
        ' restores nothing.
        m_Editing = False
    End Sub
    ''' <summary>
    ''' Carries no change tracking: setting it raises no notification and does not affect HasChanges
    ''' as far as this class is concerned.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' Used as the primary key through PkId, so changing it changes the identity the object
    ''' reports.
    ''' </summary>
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            ' With no value the getter returns an empty Nullable. Otherwise it builds a new
            ' Nullable with the same decimal value.
            If m_Category_ID Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(CType(m_Category_ID, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' There are three change cases: null to a value, a value to null, and one value to a
            ' different value. Null to null matches no branch, so nothing is stored and nothing is
            ' raised. Each property setter below follows this same pattern.
            If (Not Value Is Nothing) And (m_Category_ID Is Nothing) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Not m_Category_ID Is Nothing) And (Value Is Nothing) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Not Value Is Nothing) And (Not m_Category_ID Is Nothing) Then
                ' Decimal equality compares numeric value, not scale. If the field holds 5.0 and
                ' 5.00 is assigned, Equals is true, the field keeps 5.0 and no notification fires.
                If Not (Value.Equals(m_Category_ID)) Then
                    m_Category_ID = Value
                    NotifyPropertyChanged("Category_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' String columns are compared so that null and "" count as the same empty value.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' If the field is Nothing and "" is assigned, neither side counts as non-empty, so no
            ' branch runs and the field stays Nothing without a notification. The reverse also
            ' holds: assigning Nothing over "" changes nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Name_TX) Then
                ' String.Equals is ordinal and case-sensitive, so "abc" replacing "ABC" counts as
                ' a change and raises a notification, and so does " " (a single space) replacing
                ' an empty field, because a space is not empty.
                If Not (Value.Equals(m_Name_TX)) Then
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Decimal column with the same nullable pattern as Category_ID: assigning Nothing over 12
    ''' stores Nothing and raises "Dept_ID", while assigning 12 over 12 does nothing.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If m_Dept_ID Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(CType(m_Dept_ID, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Not Value Is Nothing) And (m_Dept_ID Is Nothing) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (Not m_Dept_ID Is Nothing) And (Value Is Nothing) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (Not Value Is Nothing) And (Not m_Dept_ID Is Nothing) Then
                If Not (Value.Equals(m_Dept_ID)) Then
                    m_Dept_ID = Value
                    NotifyPropertyChanged("Dept_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column. Only a transition between empty and non-empty, or between two different
    ''' non-empty strings, is stored and announced.
    ''' </summary>
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Example: the field holds "Produce" and Nothing is assigned. The second branch stores
            ' Nothing and raises "Dept_Name_TX". A later assignment of "" then matches no branch.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Dept_Name_TX) Then
                If Not (Value.Equals(m_Dept_Name_TX)) Then
                    m_Dept_Name_TX = Value
                    NotifyPropertyChanged("Dept_Name_TX")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column using the same null-equals-empty rule as Name_TX.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            ' When the DTO or a caller supplies "" for a field that is currently Nothing, the
            ' field keeps Nothing. GetDto therefore sends Nothing rather than "" for this column.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Item_CD) Then
                If Not (Value.Equals(m_Ref_Item_CD)) Then
                    m_Ref_Item_CD = Value
                    NotifyPropertyChanged("Ref_Item_CD")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable decimal with the standard three-case setter.
    ''' </summary>
    Public Property Ref_Custom_ID() As Nullable(Of Decimal)
        Get
            If m_Ref_Custom_ID Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(CType(m_Ref_Custom_ID, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Example: the field is Nothing and 0 is assigned. Because 0 is a value, the first
            ' branch stores it and raises "Ref_Custom_ID", so zero is kept distinct from null.
            If (Not Value Is Nothing) And (m_Ref_Custom_ID Is Nothing) Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf (Not m_Ref_Custom_ID Is Nothing) And (Value Is Nothing) Then
                m_Ref_Custom_ID = Value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf (Not Value Is Nothing) And (Not m_Ref_Custom_ID Is Nothing) Then
                If Not (Value.Equals(m_Ref_Custom_ID)) Then
                    m_Ref_Custom_ID = Value
                    NotifyPropertyChanged("Ref_Custom_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text flag column. Any string is accepted, because the setter does no validation of its
    ''' contents.
    ''' </summary>
    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal Value As String)
            ' Case matters when comparing: "n" over "N" is stored and announced as a change,
            ' because the third branch uses ordinal Equals.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fract_YN) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(Value) Then
                m_Fract_YN = Value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Fract_YN) Then
                If Not (Value.Equals(m_Fract_YN)) Then
                    m_Fract_YN = Value
                    NotifyPropertyChanged("Fract_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text flag column with the same null-equals-empty and case-sensitive comparison as Fract_YN.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As String)
            ' Assigning the same non-empty text again, for example "Y" over "Y", reaches the third
            ' branch, fails the inequality test and raises nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(Value) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Tax_YN) Then
                If Not (Value.Equals(m_Tax_YN)) Then
                    m_Tax_YN = Value
                    NotifyPropertyChanged("Tax_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text flag column. Notifications fire only on real transitions, so a handler that watches
    ''' this name is not re-triggered by reloading an unchanged DTO.
    ''' </summary>
    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal Value As String)
            ' Clearing the flag takes the second branch: a non-empty field with Nothing or ""
            ' assigned stores the assigned value as given, so clearing with "" leaves "" and
            ' clearing with Nothing leaves Nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(Value) Then
                m_Prompt_For_Price_YN = Value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                If Not (Value.Equals(m_Prompt_For_Price_YN)) Then
                    m_Prompt_For_Price_YN = Value
                    NotifyPropertyChanged("Prompt_For_Price_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text flag column with the shared setter rules: no validation, null equals empty, and ordinal
    ''' comparison otherwise.
    ''' </summary>
    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal Value As String)
            ' The first branch only covers a field that is null or "". Any non-empty value
            ' assigned there is stored without comparison.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(Value) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                If Not (Value.Equals(m_POS_Discountable_YN)) Then
                    m_POS_Discountable_YN = Value
                    NotifyPropertyChanged("POS_Discountable_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text flag column following the same three-branch setter.
    ''' </summary>
    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal Value As String)
            ' Example: the field holds "Y" and "N" is assigned. The first two branches fail, the
            ' third finds the strings unequal, then stores "N" and raises "Variable_Weight_YN".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(m_Variable_Weight_YN) And String.IsNullOrEmpty(Value) Then
                m_Variable_Weight_YN = Value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                If Not (Value.Equals(m_Variable_Weight_YN)) Then
                    m_Variable_Weight_YN = Value
                    NotifyPropertyChanged("Variable_Weight_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text flag column. As with every property here, a change made during LoadDataFromDto also
    ''' goes through this setter and its notification.
    ''' </summary>
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal Value As String)
            ' Both operands of each And are evaluated, which is harmless because
            ' String.IsNullOrEmpty accepts Nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(Value) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                If Not (Value.Equals(m_Food_Stamps_YN)) Then
                    m_Food_Stamps_YN = Value
                    NotifyPropertyChanged("Food_Stamps_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text flag column using the shared string setter pattern.
    ''' </summary>
    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal Value As String)
            ' When both the field and the assigned value are empty in any mix of null and "", no
            ' branch matches and the stored form is left as it was.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(m_Rain_Check_YN) And String.IsNullOrEmpty(Value) Then
                m_Rain_Check_YN = Value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Rain_Check_YN) Then
                If Not (Value.Equals(m_Rain_Check_YN)) Then
                    m_Rain_Check_YN = Value
                    NotifyPropertyChanged("Rain_Check_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text flag column with the shared rules. Its value is copied by AcceptChanges, BeginEdit,
    ''' CancelEdit, GetDto and GetClone like every other column.
    ''' </summary>
    Public Property SubCategoryOverride_YN() As String
        Get
            Return m_SubCategoryOverride_YN
        End Get
        Set(ByVal Value As String)
            ' A value change here raises a notification named after this property only. No other
            ' property is notified.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SubCategoryOverride_YN) Then
                m_SubCategoryOverride_YN = Value
                NotifyPropertyChanged("SubCategoryOverride_YN")
            ElseIf Not String.IsNullOrEmpty(m_SubCategoryOverride_YN) And String.IsNullOrEmpty(Value) Then
                m_SubCategoryOverride_YN = Value
                NotifyPropertyChanged("SubCategoryOverride_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_SubCategoryOverride_YN) Then
                If Not (Value.Equals(m_SubCategoryOverride_YN)) Then
                    m_SubCategoryOverride_YN = Value
                    NotifyPropertyChanged("SubCategoryOverride_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable date column. The getter returns an empty Nullable or a new Nullable carrying the
    ''' same date.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of DateTime)(CType(m_Creat_DT, DateTime))
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' The same three cases as the decimal columns: null to a value, a value to null, or
            ' two different values.
            If (Not Value Is Nothing) And (m_Creat_DT Is Nothing) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Not m_Creat_DT Is Nothing) And (Value Is Nothing) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Not Value Is Nothing) And (Not m_Creat_DT Is Nothing) Then
                ' DateTime equality compares ticks and ignores Kind, so the same clock time
                ' assigned as Utc over a Local value counts as equal and is not stored.
                If Not (Value.Equals(m_Creat_DT)) Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column with the null-equals-empty rule.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' The setter does not fill this column automatically; it stores only what the caller
            ' or the DTO supplies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                If Not (Value.Equals(m_Creat_BY)) Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable date column. Nothing in this class stamps it on change; callers set it explicitly.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of DateTime)(CType(m_Mod_DT, DateTime))
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Example: the field holds a date and Nothing is assigned. The second branch clears it
            ' and raises "Mod_DT".
            If (Not Value Is Nothing) And (m_Mod_DT Is Nothing) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Not m_Mod_DT Is Nothing) And (Value Is Nothing) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Not Value Is Nothing) And (Not m_Mod_DT Is Nothing) Then
                ' Two dates that differ by a single tick count as different and are stored.
                If Not (Value.Equals(m_Mod_DT)) Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column with the same setter rules as Creat_BY.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Assigning "" to a field that is currently Nothing is ignored, so the column stays
            ' Nothing in GetDto output.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not (Value.Equals(m_Mod_BY)) Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text flag column. The class does not consult it itself; it only stores, tracks and transfers
    ''' it.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Standard three-branch text setter. Only real transitions raise "Activ_YN".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not (Value.Equals(m_Activ_YN)) Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable decimal column with the standard setter.
    ''' </summary>
    Public Property Account_Set_ID() As Nullable(Of Decimal)
        Get
            If m_Account_Set_ID Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(CType(m_Account_Set_ID, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Example: the field holds 3 and 4 is assigned. The third branch finds them unequal,
            ' stores 4 and raises "Account_Set_ID".
            If (Not Value Is Nothing) And (m_Account_Set_ID Is Nothing) Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            ElseIf (Not m_Account_Set_ID Is Nothing) And (Value Is Nothing) Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            ElseIf (Not Value Is Nothing) And (Not m_Account_Set_ID Is Nothing) Then
                If Not (Value.Equals(m_Account_Set_ID)) Then
                    m_Account_Set_ID = Value
                    NotifyPropertyChanged("Account_Set_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text column with the null-equals-empty comparison.
    ''' </summary>
    Public Property Product_Group_TX() As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(ByVal Value As String)
            ' The comparison is ordinal, so a trailing space makes "Deli " different from "Deli".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Product_Group_TX) Then
                m_Product_Group_TX = Value
                NotifyPropertyChanged("Product_Group_TX")
            ElseIf Not String.IsNullOrEmpty(m_Product_Group_TX) And String.IsNullOrEmpty(Value) Then
                m_Product_Group_TX = Value
                NotifyPropertyChanged("Product_Group_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Product_Group_TX) Then
                If Not (Value.Equals(m_Product_Group_TX)) Then
                    m_Product_Group_TX = Value
                    NotifyPropertyChanged("Product_Group_TX")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The six Default_Tax_ID columns are independent nullable decimals with identical setters.
    ''' Each is snapshotted, restored, accepted and transferred separately.
    ''' </summary>
    Public Property Default_Tax_ID1() As Nullable(Of Decimal)
        Get
            If m_Default_Tax_ID1 Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(CType(m_Default_Tax_ID1, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Example: the field is Nothing and 7 is assigned. The first branch stores 7 and
            ' raises "Default_Tax_ID1". Assigning 7.00 afterwards is treated as equal and ignored.
            If (Not Value Is Nothing) And (m_Default_Tax_ID1 Is Nothing) Then
                m_Default_Tax_ID1 = Value
                NotifyPropertyChanged("Default_Tax_ID1")
            ElseIf (Not m_Default_Tax_ID1 Is Nothing) And (Value Is Nothing) Then
                m_Default_Tax_ID1 = Value
                NotifyPropertyChanged("Default_Tax_ID1")
            ElseIf (Not Value Is Nothing) And (Not m_Default_Tax_ID1 Is Nothing) Then
                If Not (Value.Equals(m_Default_Tax_ID1)) Then
                    m_Default_Tax_ID1 = Value
                    NotifyPropertyChanged("Default_Tax_ID1")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Independent of Default_Tax_ID1. Setting one slot never clears or shifts another.
    ''' </summary>
    Public Property Default_Tax_ID2() As Nullable(Of Decimal)
        Get
            If m_Default_Tax_ID2 Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(CType(m_Default_Tax_ID2, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Standard nullable setter: only null-to-value, value-to-null or a different value is
            ' stored and announced.
            If (Not Value Is Nothing) And (m_Default_Tax_ID2 Is Nothing) Then
                m_Default_Tax_ID2 = Value
                NotifyPropertyChanged("Default_Tax_ID2")
            ElseIf (Not m_Default_Tax_ID2 Is Nothing) And (Value Is Nothing) Then
                m_Default_Tax_ID2 = Value
                NotifyPropertyChanged("Default_Tax_ID2")
            ElseIf (Not Value Is Nothing) And (Not m_Default_Tax_ID2 Is Nothing) Then
                If Not (Value.Equals(m_Default_Tax_ID2)) Then
                    m_Default_Tax_ID2 = Value
                    NotifyPropertyChanged("Default_Tax_ID2")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable decimal slot with the same setter as the other Default_Tax_ID columns.
    ''' </summary>
    Public Property Default_Tax_ID3() As Nullable(Of Decimal)
        Get
            If m_Default_Tax_ID3 Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(CType(m_Default_Tax_ID3, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Null to null is ignored, so clearing an already empty slot raises nothing.
            If (Not Value Is Nothing) And (m_Default_Tax_ID3 Is Nothing) Then
                m_Default_Tax_ID3 = Value
                NotifyPropertyChanged("Default_Tax_ID3")
            ElseIf (Not m_Default_Tax_ID3 Is Nothing) And (Value Is Nothing) Then
                m_Default_Tax_ID3 = Value
                NotifyPropertyChanged("Default_Tax_ID3")
            ElseIf (Not Value Is Nothing) And (Not m_Default_Tax_ID3 Is Nothing) Then
                If Not (Value.Equals(m_Default_Tax_ID3)) Then
                    m_Default_Tax_ID3 = Value
                    NotifyPropertyChanged("Default_Tax_ID3")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable decimal slot with the standard setter.
    ''' </summary>
    Public Property Default_Tax_ID4() As Nullable(Of Decimal)
        Get
            If m_Default_Tax_ID4 Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(CType(m_Default_Tax_ID4, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Assigning a negative or zero value is accepted as-is, because no range check is
            ' made.
            If (Not Value Is Nothing) And (m_Default_Tax_ID4 Is Nothing) Then
                m_Default_Tax_ID4 = Value
                NotifyPropertyChanged("Default_Tax_ID4")
            ElseIf (Not m_Default_Tax_ID4 Is Nothing) And (Value Is Nothing) Then
                m_Default_Tax_ID4 = Value
                NotifyPropertyChanged("Default_Tax_ID4")
            ElseIf (Not Value Is Nothing) And (Not m_Default_Tax_ID4 Is Nothing) Then
                If Not (Value.Equals(m_Default_Tax_ID4)) Then
                    m_Default_Tax_ID4 = Value
                    NotifyPropertyChanged("Default_Tax_ID4")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable decimal slot with the standard setter.
    ''' </summary>
    Public Property Default_Tax_ID5() As Nullable(Of Decimal)
        Get
            If m_Default_Tax_ID5 Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(CType(m_Default_Tax_ID5, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The notification names this slot only, so handlers can tell the six slots apart.
            If (Not Value Is Nothing) And (m_Default_Tax_ID5 Is Nothing) Then
                m_Default_Tax_ID5 = Value
                NotifyPropertyChanged("Default_Tax_ID5")
            ElseIf (Not m_Default_Tax_ID5 Is Nothing) And (Value Is Nothing) Then
                m_Default_Tax_ID5 = Value
                NotifyPropertyChanged("Default_Tax_ID5")
            ElseIf (Not Value Is Nothing) And (Not m_Default_Tax_ID5 Is Nothing) Then
                If Not (Value.Equals(m_Default_Tax_ID5)) Then
                    m_Default_Tax_ID5 = Value
                    NotifyPropertyChanged("Default_Tax_ID5")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Last of the six slots, with the same setter behavior.
    ''' </summary>
    Public Property Default_Tax_ID6() As Nullable(Of Decimal)
        Get
            If m_Default_Tax_ID6 Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(CType(m_Default_Tax_ID6, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Standard nullable setter: same value, including the same value at a different
            ' decimal scale, raises nothing.
            If (Not Value Is Nothing) And (m_Default_Tax_ID6 Is Nothing) Then
                m_Default_Tax_ID6 = Value
                NotifyPropertyChanged("Default_Tax_ID6")
            ElseIf (Not m_Default_Tax_ID6 Is Nothing) And (Value Is Nothing) Then
                m_Default_Tax_ID6 = Value
                NotifyPropertyChanged("Default_Tax_ID6")
            ElseIf (Not Value Is Nothing) And (Not m_Default_Tax_ID6 Is Nothing) Then
                If Not (Value.Equals(m_Default_Tax_ID6)) Then
                    m_Default_Tax_ID6 = Value
                    NotifyPropertyChanged("Default_Tax_ID6")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text flag column following the shared string setter rules.
    ''' </summary>
    Public Property Exclude_From_Report_YN() As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(ByVal Value As String)
            ' Example: the field holds "N" and Nothing is assigned. The second branch stores
            ' Nothing and raises "Exclude_From_Report_YN".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Exclude_From_Report_YN) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) And String.IsNullOrEmpty(Value) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Exclude_From_Report_YN) Then
                If Not (Value.Equals(m_Exclude_From_Report_YN)) Then
                    m_Exclude_From_Report_YN = Value
                    NotifyPropertyChanged("Exclude_From_Report_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable decimal column with the standard setter. Its value is carried through the DTO like
    ''' the others.
    ''' </summary>
    Public Property StoreLiveCloud_Category_ID() As Nullable(Of Decimal)
        Get
            If m_StoreLiveCloud_Category_ID Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(CType(m_StoreLiveCloud_Category_ID, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Assigning the same value again has no effect, so reloading an unchanged row does not
            ' raise this notification.
            If (Not Value Is Nothing) And (m_StoreLiveCloud_Category_ID Is Nothing) Then
                m_StoreLiveCloud_Category_ID = Value
                NotifyPropertyChanged("StoreLiveCloud_Category_ID")
            ElseIf (Not m_StoreLiveCloud_Category_ID Is Nothing) And (Value Is Nothing) Then
                m_StoreLiveCloud_Category_ID = Value
                NotifyPropertyChanged("StoreLiveCloud_Category_ID")
            ElseIf (Not Value Is Nothing) And (Not m_StoreLiveCloud_Category_ID Is Nothing) Then
                If Not (Value.Equals(m_StoreLiveCloud_Category_ID)) Then
                    m_StoreLiveCloud_Category_ID = Value
                    NotifyPropertyChanged("StoreLiveCloud_Category_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable date column. Nothing in this class updates it automatically.
    ''' </summary>
    Public Property StoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of DateTime)
        Get
            If m_StoreLiveCloud_LastLocalUpdate_DT Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of DateTime)(CType(m_StoreLiveCloud_LastLocalUpdate_DT, DateTime))
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' The same three-case nullable pattern as Creat_DT, with equality that compares ticks
            ' and ignores Kind.
            If (Not Value Is Nothing) And (m_StoreLiveCloud_LastLocalUpdate_DT Is Nothing) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = Value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf (Not m_StoreLiveCloud_LastLocalUpdate_DT Is Nothing) And (Value Is Nothing) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = Value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf (Not Value Is Nothing) And (Not m_StoreLiveCloud_LastLocalUpdate_DT Is Nothing) Then
                If Not (Value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT)) Then
                    m_StoreLiveCloud_LastLocalUpdate_DT = Value
                    NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable decimal column with the standard setter.
    ''' </summary>
    Public Property Tax_Code_ID() As Nullable(Of Decimal)
        Get
            If m_Tax_Code_ID Is Nothing Then
                Return Nothing
            End If
            Return New Nullable(Of Decimal)(CType(m_Tax_Code_ID, Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Example: the field holds 2 and Nothing is assigned. The second branch clears it and
            ' raises "Tax_Code_ID".
            If (Not Value Is Nothing) And (m_Tax_Code_ID Is Nothing) Then
                m_Tax_Code_ID = Value
                NotifyPropertyChanged("Tax_Code_ID")
            ElseIf (Not m_Tax_Code_ID Is Nothing) And (Value Is Nothing) Then
                m_Tax_Code_ID = Value
                NotifyPropertyChanged("Tax_Code_ID")
            ElseIf (Not Value Is Nothing) And (Not m_Tax_Code_ID Is Nothing) Then
                If Not (Value.Equals(m_Tax_Code_ID)) Then
                    m_Tax_Code_ID = Value
                    NotifyPropertyChanged("Tax_Code_ID")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The Original properties return the Org baseline written by AcceptChanges, not the values
    ''' held before the current edit. Those sit in the Old fields and are not exposed. Each one
    ''' returns Nothing until the first AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    ''' <summary>
    ''' Returns the string exactly as accepted, which may be Nothing or "" depending on how the live
    ''' field ended up after the setter rules.
    ''' </summary>
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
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
    Public ReadOnly Property OriginalRef_Custom_ID() As Nullable(Of Decimal)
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
    ''' <summary>
    ''' The date is returned as stored by AcceptChanges, with no copy or conversion.
    ''' </summary>
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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
    Public ReadOnly Property OriginalAccount_Set_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgAccount_Set_ID
        End Get
    End Property
    Public ReadOnly Property OriginalProduct_Group_TX() As String
        Get
            Return m_OrgProduct_Group_TX
        End Get
    End Property
    ''' <summary>
    ''' Each of the six original tax slots maps to its own Org field, in the same order as the live
    ''' slots.
    ''' </summary>
    Public ReadOnly Property OriginalDefault_Tax_ID1() As Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID1
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID2() As Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID2
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID3() As Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID3
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID4() As Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID4
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID5() As Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID5
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Tax_ID6() As Nullable(Of Decimal)
        Get
            Return m_OrgDefault_Tax_ID6
        End Get
    End Property
    Public ReadOnly Property OriginalExclude_From_Report_YN() As String
        Get
            Return m_OrgExclude_From_Report_YN
        End Get
    End Property
    Public ReadOnly Property OriginalStoreLiveCloud_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStoreLiveCloud_Category_ID
        End Get
    End Property
    Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
        End Get
    End Property
    ''' <summary>
    ''' Last of the Original properties. The list covers every column in the live block.
    ''' </summary>
    Public ReadOnly Property OriginalTax_Code_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax_Code_ID
        End Get
    End Property

    ''' <summary>
    ''' Return the primary key of the object
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Boxes the live Category_ID, so a row without a key returns Nothing and an edit to
            ' Category_ID changes the reported key at once.
            Return Category_ID
        End Get
    End Property

#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Loads and accepts in one call by passing True for Accept, so the loaded values become the
    ''' Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_Category)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Sets the Category class members based on the DTO properties
    ''' </summary>
    ''' <param name="dto">An dtoV_Category that contains a row of data from 
    ''' the Category table</param>
    ''' <remarks></remarks>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_Category, ByVal Accept As Boolean)
        ' The DTO must not be Nothing, because it is read member by member without a check.
        StartDataLoad()
        m_Dto = dto
        ' DtoGUID and IsDeleted are copied before the columns, and only DtoGUID is excluded from
        ' the snapshots.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Columns go through the property setters, so reloading a DTO onto an existing object
        ' notifies only the columns that differ. A "" in the DTO is not stored over a field that
        ' is currently Nothing.
        Category_ID = dto.Category_ID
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
        Tax_Code_ID = dto.Tax_Code_ID

        ' Closes the load bracket opened above before any acceptance, so AcceptChanges runs after
        ' the data load has ended.
        EndDataLoad()
        ' With Accept set to False the loaded values stay live but are not copied into the Org
        ' baseline, so the Original properties keep their earlier values.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs last, after the columns and the optional acceptance, so child loading sees this
        ' object's final state.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Create a dtoV_Category object based on the property values of
    ''' the Category class
    ''' </summary>
    ''' <returns>dtoV_Category</returns>
    ''' <remarks></remarks>
    Public Function GetDto() As PosCommon.dtoV_Category
        ' A new DTO is built on each call and stored in m_Dto, replacing the one kept by
        ' LoadDataFromDto.
        m_Dto = New PosCommon.dtoV_Category
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object never gets HasChanges set on the DTO,
        ' even if it was changed afterwards. When neither holds, both DTO flags are left at their
        ' defaults.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, so nullable columns arrive as new Nullables with
        ' the same value and strings arrive exactly as stored.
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
        m_Dto.Tax_Code_ID = Tax_Code_ID
        ' Called after every column is filled, so child handling can rely on a complete m_Dto.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the values of a V_Category object into a newly created 
    ''' V_Category object
    ''' </summary>
    ''' <returns>V_Category</returns>
    ''' <remarks></remarks>
    Public Function GetClone() As V_Category
        ' The default constructor runs LoadNew first, and each initializer then goes through a
        ' setter that compares against what LoadNew left. The copy gets a new DtoGUID; IsDeleted,
        ' ParentList and the Org baseline are not copied, and AcceptChanges is not called, so the
        ' clone's Original properties stay Nothing.
        Return New V_Category() With _
            {.DtoGUID = Guid.NewGuid,
            .Category_ID = Category_ID,
            .Name_TX = Name_TX,
            .Dept_ID = Dept_ID,
            .Dept_Name_TX = Dept_Name_TX,
            .Ref_Item_CD = Ref_Item_CD,
            .Ref_Custom_ID = Ref_Custom_ID,
            .Fract_YN = Fract_YN,
            .Tax_YN = Tax_YN,
            .Prompt_For_Price_YN = Prompt_For_Price_YN,
            .POS_Discountable_YN = POS_Discountable_YN,
            .Variable_Weight_YN = Variable_Weight_YN,
            .Food_Stamps_YN = Food_Stamps_YN,
            .Rain_Check_YN = Rain_Check_YN,
            .SubCategoryOverride_YN = SubCategoryOverride_YN,
            .Creat_DT = Creat_DT,
            .Creat_BY = Creat_BY,
            .Mod_DT = Mod_DT,
            .Mod_BY = Mod_BY,
            .Activ_YN = Activ_YN,
            .Account_Set_ID = Account_Set_ID,
            .Product_Group_TX = Product_Group_TX,
            .Default_Tax_ID1 = Default_Tax_ID1,
            .Default_Tax_ID2 = Default_Tax_ID2,
            .Default_Tax_ID3 = Default_Tax_ID3,
            .Default_Tax_ID4 = Default_Tax_ID4,
            .Default_Tax_ID5 = Default_Tax_ID5,
            .Default_Tax_ID6 = Default_Tax_ID6,
            .Exclude_From_Report_YN = Exclude_From_Report_YN,
            .StoreLiveCloud_Category_ID = StoreLiveCloud_Category_ID,
            .StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT,
            .Tax_Code_ID = Tax_Code_ID}
    End Function

#End Region

End Class
