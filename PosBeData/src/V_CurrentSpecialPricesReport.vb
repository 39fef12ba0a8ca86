''' <summary>
''' Holds one record of fifteen item, department, category, price and promotion-time values as a
''' bindable object, with a parent collection link and a DTO identity. Three parallel field sets
''' hold each value: the current fields, the Org fields captured by AcceptChanges and exposed as
''' Original* properties, and the Old fields captured by BeginEdit and restored by CancelEdit. Data
''' arrives from a PosCommon DTO through LoadDataFromDto, which assigns every value through its
''' property setter and then by default accepts the result. GetDto sends the current values back out
''' in a new DTO flagged as inserted or changed. Each setter raises NotifyPropertyChanged only when
''' the stored value really differs.
''' </summary>
Public Class V_CurrentSpecialPricesReport
    Inherits GalriVik.BaseBizDataObject
    ''' <summary>
    ''' Carries the DTO identity across a LoadDataFromDto and GetDto round trip. GetClone gives the
    ''' copy a new Guid instead of this one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO last loaded by LoadDataFromDto. GetDto replaces it with the new DTO it builds.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_CurrentSpecialPricesReport
    ''' <summary>
    ''' Current values for the fifteen columns. The nullable ones use HasValue to mean the column
    ''' has data.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_DeptnameTx As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_CatNameTx As String
    Private m_UPC_TX As String
    Private m_ItemNameTx As String
    Private m_Size_TX As String
    Private m_Unit_Name_TX As String
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Start_Time_DT As Nullable(Of Date)
    Private m_End_Time_DT As Nullable(Of Date)
    Private m_RegPrice As Nullable(Of Decimal)
    Private m_promoname As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Lets LoadNew prepare a fresh object. The fifteen value fields keep their defaults (Nothing).
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Writes the fields directly and skips the setters, so no change notifications are raised.
    ''' LoadNew is not called, and the Org and Old snapshots stay at Nothing until AcceptChanges or
    ''' BeginEdit runs.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nDept_ID As Nullable(Of Decimal), ByVal nDeptnameTx As String, ByVal nCategory_ID As Nullable(Of Decimal), ByVal nCatNameTx As String, ByVal nUPC_TX As String, ByVal nItemNameTx As String, ByVal nSize_TX As String, ByVal nUnit_Name_TX As String, ByVal nAmnt_NR As Nullable(Of Decimal), ByVal nStart_Time_DT As Nullable(Of Date), ByVal nEnd_Time_DT As Nullable(Of Date), ByVal nRegPrice As Nullable(Of Decimal), ByVal npromoname As String, ByVal nName_TX As String)
        m_Item_ID = nItem_ID
        m_Dept_ID = nDept_ID
        m_DeptnameTx = nDeptnameTx
        m_Category_ID = nCategory_ID
        m_CatNameTx = nCatNameTx
        m_UPC_TX = nUPC_TX
        m_ItemNameTx = nItemNameTx
        m_Size_TX = nSize_TX
        m_Unit_Name_TX = nUnit_Name_TX
        m_Amnt_NR = nAmnt_NR
        m_Start_Time_DT = nStart_Time_DT
        m_End_Time_DT = nEnd_Time_DT
        m_RegPrice = nRegPrice
        m_promoname = npromoname
        m_Name_TX = nName_TX
    End Sub 
   
    ''' <summary>
    ''' Points to the collection that holds this object. CancelEdit uses it to drop a new object
    ''' that was cancelled, and GetClone does not copy it.
    ''' </summary>
    Friend m_ParentList As V_CurrentSpecialPricesReportCollection
    Public Property ParentList() As V_CurrentSpecialPricesReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_CurrentSpecialPricesReportCollection)
            m_ParentList = Value
        End Set
    End Property
    ''' <summary>
    ''' Accepted values, filled only by AcceptChanges and read back through the Original*
    ''' properties. For example, after LoadDataFromDto with Accept True and dto.RegPrice = 4.99,
    ''' both RegPrice and OriginalRegPrice return 4.99.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgDeptnameTx As String
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgCatNameTx As String
    Private m_OrgUPC_TX As String
    Private m_OrgItemNameTx As String
    Private m_OrgSize_TX As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgAmnt_NR As Nullable(Of Decimal)
    Private m_OrgStart_Time_DT As Nullable(Of Date)
    Private m_OrgEnd_Time_DT As Nullable(Of Date)
    Private m_OrgRegPrice As Nullable(Of Decimal)
    Private m_Orgpromoname As String
    Private m_OrgName_TX As String
    ''' <summary>
    ''' Makes the current values the new baseline by copying all fifteen into the Org fields. The
    ''' copies happen before the base call, so the base class already sees the snapshot in place
    ''' when it runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgDept_ID = m_Dept_ID
        m_OrgDeptnameTx = m_DeptnameTx
        m_OrgCategory_ID = m_Category_ID
        m_OrgCatNameTx = m_CatNameTx
        m_OrgUPC_TX = m_UPC_TX
        m_OrgItemNameTx = m_ItemNameTx
        m_OrgSize_TX = m_Size_TX
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgStart_Time_DT = m_Start_Time_DT
        m_OrgEnd_Time_DT = m_End_Time_DT
        m_OrgRegPrice = m_RegPrice
        m_Orgpromoname = m_promoname
        m_OrgName_TX = m_Name_TX
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Edit-session backup taken by BeginEdit. CancelEdit copies it back into the current fields.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldDeptnameTx As String
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldCatNameTx As String
    Private m_OldUPC_TX As String
    Private m_OldItemNameTx As String
    Private m_OldSize_TX As String
    Private m_OldUnit_Name_TX As String
    Private m_OldAmnt_NR As Nullable(Of Decimal)
    Private m_OldStart_Time_DT As Nullable(Of Date)
    Private m_OldEnd_Time_DT As Nullable(Of Date)
    Private m_OldRegPrice As Nullable(Of Decimal)
    Private m_Oldpromoname As String
    Private m_OldName_TX As String
    ''' <summary>
    ''' The snapshot is taken only when no edit is open, so a second BeginEdit keeps the earliest
    ''' values. For example, BeginEdit while Amnt_NR is 2, then Amnt_NR = 3, then BeginEdit again,
    ''' then CancelEdit restores 2.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldItem_ID = m_Item_ID
            m_OldDept_ID = m_Dept_ID
            m_OldDeptnameTx = m_DeptnameTx
            m_OldCategory_ID = m_Category_ID
            m_OldCatNameTx = m_CatNameTx
            m_OldUPC_TX = m_UPC_TX
            m_OldItemNameTx = m_ItemNameTx
            m_OldSize_TX = m_Size_TX
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldAmnt_NR = m_Amnt_NR
            m_OldStart_Time_DT = m_Start_Time_DT
            m_OldEnd_Time_DT = m_End_Time_DT
            m_OldRegPrice = m_RegPrice
            m_Oldpromoname = m_promoname
            m_OldName_TX = m_Name_TX
        End If
        ' Set after the snapshot, so a later CancelEdit knows the Old fields are filled.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Restores the Old values only if an edit is open. The fields are written directly, so binding
    ''' consumers get no property-change events for the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Item_ID = m_OldItem_ID
            m_Dept_ID = m_OldDept_ID
            m_DeptnameTx = m_OldDeptnameTx
            m_Category_ID = m_OldCategory_ID
            m_CatNameTx = m_OldCatNameTx
            m_UPC_TX = m_OldUPC_TX
            m_ItemNameTx = m_OldItemNameTx
            m_Size_TX = m_OldSize_TX
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Amnt_NR = m_OldAmnt_NR
            m_Start_Time_DT = m_OldStart_Time_DT
            m_End_Time_DT = m_OldEnd_Time_DT
            m_RegPrice = m_OldRegPrice
            m_promoname = m_Oldpromoname
            m_Name_TX = m_OldName_TX
        End If
        ' This check runs whether or not an edit was open. A new object that is still in a parent
        ' list is taken out of it, so cancelling a just-added row discards the row. Both operands
        ' of And are evaluated.
        If m_NewObject = True And Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
        m_Editing = False
    End Sub
    ''' <summary>
    ''' Plain field access with no change notification, unlike the value properties.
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
    ''' Returns Nothing when there is no value. Otherwise it returns the stored value wrapped in a
    ''' fresh Nullable, which is equal to the field.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then Return Nothing
            Return CType(m_Item_ID.Value, Nullable(Of Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The three branches cover gaining a value, losing a value and changing between two
            ' values. Setting the same value, or Nothing over Nothing, matches no branch, so no
            ' event fires. For example, 5 to 5 is silent, Nothing to 5 takes the first branch and
            ' 5 to 7 takes the third.
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same gain, loss and change logic as Item_ID, applied to the department identifier.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If Not m_Dept_ID.HasValue Then Return Nothing
            Return CType(m_Dept_ID.Value, Nullable(Of Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not Value.HasValue Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' String properties treat Nothing and the empty string alike. Changing from "" to Nothing, or
    ''' back, matches no branch, so the field keeps whichever of the two it already had.
    ''' </summary>
    Public Property DeptnameTx() As String
        Get
            Return m_DeptnameTx
        End Get
        Set(ByVal Value As String)
            ' Going from empty to non-empty stores the value and notifies. Going from non-empty to
            ' empty (second branch) stores the new empty or Nothing value as given.
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_DeptnameTx)) Then
                m_DeptnameTx = Value
                NotifyPropertyChanged("DeptnameTx")
            ElseIf ((Not String.IsNullOrEmpty(m_DeptnameTx)) And String.IsNullOrEmpty(Value)) Then
                m_DeptnameTx = Value
                NotifyPropertyChanged("DeptnameTx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_DeptnameTx) AndAlso Not Value.Equals(m_DeptnameTx) Then
                m_DeptnameTx = Value
                NotifyPropertyChanged("DeptnameTx")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable-decimal change detection as Item_ID.
    ''' </summary>
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If Not m_Category_ID.HasValue Then Return Nothing
            Return CType(m_Category_ID.Value, Nullable(Of Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not Value.HasValue Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    Public Property CatNameTx() As String
        Get
            Return m_CatNameTx
        End Get
        Set(ByVal Value As String)
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_CatNameTx)) Then
                m_CatNameTx = Value
                NotifyPropertyChanged("CatNameTx")
            ElseIf ((Not String.IsNullOrEmpty(m_CatNameTx)) And String.IsNullOrEmpty(Value)) Then
                m_CatNameTx = Value
                NotifyPropertyChanged("CatNameTx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_CatNameTx) AndAlso Not Value.Equals(m_CatNameTx) Then
                m_CatNameTx = Value
                NotifyPropertyChanged("CatNameTx")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Kept as text, so it goes through the same empty-versus-Nothing rules as the other string
    ''' properties.
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_UPC_TX)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf ((Not String.IsNullOrEmpty(m_UPC_TX)) And String.IsNullOrEmpty(Value)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property
    Public Property ItemNameTx() As String
        Get
            Return m_ItemNameTx
        End Get
        Set(ByVal Value As String)
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_ItemNameTx)) Then
                m_ItemNameTx = Value
                NotifyPropertyChanged("ItemNameTx")
            ElseIf ((Not String.IsNullOrEmpty(m_ItemNameTx)) And String.IsNullOrEmpty(Value)) Then
                m_ItemNameTx = Value
                NotifyPropertyChanged("ItemNameTx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemNameTx) AndAlso Not Value.Equals(m_ItemNameTx) Then
                m_ItemNameTx = Value
                NotifyPropertyChanged("ItemNameTx")
            End If
        End Set
    End Property
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Size_TX)) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf ((Not String.IsNullOrEmpty(m_Size_TX)) And String.IsNullOrEmpty(Value)) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf ((Not String.IsNullOrEmpty(m_Unit_Name_TX)) And String.IsNullOrEmpty(Value)) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not Value.Equals(m_Unit_Name_TX) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The amount follows the nullable rules too. For example, Nothing to 1.50 notifies, while 1.50
    ''' to 1.50 does nothing. Decimal equality ignores trailing zeros, so 1.5 to 1.50 is also
    ''' silent.
    ''' </summary>
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            If Not m_Amnt_NR.HasValue Then Return Nothing
            Return CType(m_Amnt_NR.Value, Nullable(Of Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not Value.HasValue Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not Value.Equals(m_Amnt_NR) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable Date equality compares the full date and time value. A start time that differs only
    ''' in seconds still counts as a change.
    ''' </summary>
    Public Property Start_Time_DT() As Nullable(Of Date)
        Get
            If Not m_Start_Time_DT.HasValue Then Return Nothing
            Return CType(m_Start_Time_DT.Value, Nullable(Of Date))
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue And Not m_Start_Time_DT.HasValue Then
                m_Start_Time_DT = Value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf m_Start_Time_DT.HasValue And Not Value.HasValue Then
                m_Start_Time_DT = Value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf Value.HasValue AndAlso m_Start_Time_DT.HasValue AndAlso Not Value.Equals(m_Start_Time_DT) Then
                m_Start_Time_DT = Value
                NotifyPropertyChanged("Start_Time_DT")
            End If
        End Set
    End Property
    Public Property End_Time_DT() As Nullable(Of Date)
        Get
            If Not m_End_Time_DT.HasValue Then Return Nothing
            Return CType(m_End_Time_DT.Value, Nullable(Of Date))
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue And Not m_End_Time_DT.HasValue Then
                m_End_Time_DT = Value
                NotifyPropertyChanged("End_Time_DT")
            ElseIf m_End_Time_DT.HasValue And Not Value.HasValue Then
                m_End_Time_DT = Value
                NotifyPropertyChanged("End_Time_DT")
            ElseIf Value.HasValue AndAlso m_End_Time_DT.HasValue AndAlso Not Value.Equals(m_End_Time_DT) Then
                m_End_Time_DT = Value
                NotifyPropertyChanged("End_Time_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored apart from Amnt_NR, and no code here relates or checks the two values against each
    ''' other.
    ''' </summary>
    Public Property RegPrice() As Nullable(Of Decimal)
        Get
            If Not m_RegPrice.HasValue Then Return Nothing
            Return CType(m_RegPrice.Value, Nullable(Of Decimal))
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_RegPrice.HasValue Then
                m_RegPrice = Value
                NotifyPropertyChanged("RegPrice")
            ElseIf m_RegPrice.HasValue And Not Value.HasValue Then
                m_RegPrice = Value
                NotifyPropertyChanged("RegPrice")
            ElseIf Value.HasValue AndAlso m_RegPrice.HasValue AndAlso Not Value.Equals(m_RegPrice) Then
                m_RegPrice = Value
                NotifyPropertyChanged("RegPrice")
            End If
        End Set
    End Property
    Public Property promoname() As String
        Get
            Return m_promoname
        End Get
        Set(ByVal Value As String)
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_promoname)) Then
                m_promoname = Value
                NotifyPropertyChanged("promoname")
            ElseIf ((Not String.IsNullOrEmpty(m_promoname)) And String.IsNullOrEmpty(Value)) Then
                m_promoname = Value
                NotifyPropertyChanged("promoname")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_promoname) AndAlso Not Value.Equals(m_promoname) Then
                m_promoname = Value
                NotifyPropertyChanged("promoname")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string change rules as DeptnameTx.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf ((Not String.IsNullOrEmpty(m_Name_TX)) And String.IsNullOrEmpty(Value)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The Original* getters return the Org fields as they are. Before any AcceptChanges they are
    ''' Nothing, whatever the current values hold.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDeptnameTx() As String
        Get
            Return m_OrgDeptnameTx
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCatNameTx() As String
        Get
            Return m_OrgCatNameTx
        End Get
    End Property
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property
    Public ReadOnly Property OriginalItemNameTx() As String
        Get
            Return m_OrgItemNameTx
        End Get
    End Property
    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property
    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property
    Public ReadOnly Property OriginalStart_Time_DT() As Nullable(Of Date)
        Get
            Return m_OrgStart_Time_DT
        End Get
    End Property
    Public ReadOnly Property OriginalEnd_Time_DT() As Nullable(Of Date)
        Get
            Return m_OrgEnd_Time_DT
        End Get
    End Property
    Public ReadOnly Property OriginalRegPrice() As Nullable(Of Decimal)
        Get
            Return m_OrgRegPrice
        End Get
    End Property
    Public ReadOnly Property Originalpromoname() As String
        Get
            Return m_Orgpromoname
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    ''' <summary>
    ''' Always returns Nothing, so no single key value identifies this object.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing 
        End Get
    End Property
    ''' <summary>
    ''' Convenience overload that accepts the loaded values straight away.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_CurrentSpecialPricesReport)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Pass Accept False to keep the previous Original* baseline, so the loaded values still differ
    ''' from it afterwards. For example, an object never accepted that loads Amnt_NR = 2 keeps
    ''' OriginalAmnt_NR Nothing.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_CurrentSpecialPricesReport, ByVal Accept As Boolean)
        ' Every value goes through its setter between StartDataLoad and EndDataLoad. The setters
        ' only store and notify when the incoming value differs from the current one.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' IsDeleted is copied from the DTO before the values, so it matches the DTO's flag.
        IsDeleted = dto.IsDeleted
        Item_ID = dto.Item_ID
        Dept_ID = dto.Dept_ID
        DeptnameTx = dto.DeptnameTx
        Category_ID = dto.Category_ID
        CatNameTx = dto.CatNameTx
        UPC_TX = dto.UPC_TX
        ItemNameTx = dto.ItemNameTx
        Size_TX = dto.Size_TX
        Unit_Name_TX = dto.Unit_Name_TX
        Amnt_NR = dto.Amnt_NR
        Start_Time_DT = dto.Start_Time_DT
        End_Time_DT = dto.End_Time_DT
        RegPrice = dto.RegPrice
        promoname = dto.promoname
        Name_TX = dto.Name_TX
        EndDataLoad()
        ' Runs after EndDataLoad, so the snapshot holds the fully loaded state and not a partly
        ' loaded one.
        If Accept Then AcceptChanges()
        ' Child DTO loading runs last, after this object's own values and optional accept are
        ' done.
        LoadDataInChildDtos()

    End Sub
    ''' <summary>
    ''' Builds a new DTO on every call and replaces m_Dto. Earlier returned DTOs are not changed
    ''' afterwards.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_CurrentSpecialPricesReport
        m_Dto = New PosCommon.dtoV_CurrentSpecialPricesReport()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted wins over HasChanges, so an inserted object that was also edited sets only
        ' IsInserted. If neither holds, both DTO flags keep the values the new DTO started with.
        If IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf HasChanges = True Then
            m_Dto.HasChanges = True
        End If
        ' Reads go through the getters, so an empty nullable column reaches the DTO as Nothing.
        m_Dto.Item_ID = Item_ID
        m_Dto.Dept_ID = Dept_ID
        m_Dto.DeptnameTx = DeptnameTx
        m_Dto.Category_ID = Category_ID
        m_Dto.CatNameTx = CatNameTx
        m_Dto.UPC_TX = UPC_TX
        m_Dto.ItemNameTx = ItemNameTx
        m_Dto.Size_TX = Size_TX
        m_Dto.Unit_Name_TX = Unit_Name_TX
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.Start_Time_DT = Start_Time_DT
        m_Dto.End_Time_DT = End_Time_DT
        m_Dto.RegPrice = RegPrice
        m_Dto.promoname = promoname
        m_Dto.Name_TX = Name_TX
        ' Called after the scalar values are set and before the DTO is returned.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Builds the copy through the parameterless constructor and the setters, so it starts from
    ''' LoadNew state and raises change events on itself. The copy gets no ParentList and no
    ''' IsDeleted value, and its Original* values stay unset unless its own AcceptChanges runs.
    ''' </summary>
    Public Function GetClone() As V_CurrentSpecialPricesReport
        Dim b As V_CurrentSpecialPricesReport = New V_CurrentSpecialPricesReport()
        ' A new Guid keeps the copy from being taken for this object when DTOs are matched by
        ' DtoGUID.
        b.DtoGUID = Guid.NewGuid()
        ' The values are copied through the getters. Strings share the same instances, which
        ' cannot be changed in place.
        b.Item_ID = Item_ID
        b.Dept_ID = Dept_ID
        b.DeptnameTx = DeptnameTx
        b.Category_ID = Category_ID
        b.CatNameTx = CatNameTx
        b.UPC_TX = UPC_TX
        b.ItemNameTx = ItemNameTx
        b.Size_TX = Size_TX
        b.Unit_Name_TX = Unit_Name_TX
        b.Amnt_NR = Amnt_NR
        b.Start_Time_DT = Start_Time_DT
        b.End_Time_DT = End_Time_DT
        b.RegPrice = RegPrice
        b.promoname = promoname
        b.Name_TX = Name_TX
        Return b
    End Function
End Class
