' Holds one row of a web item joined with its sales figures as an editable object that raises a
' change notification per column. Data comes in through LoadDataFromDto, which pushes each dto
' value through the property setters and then, by default, records those values as the accepted
' baseline. GetDto goes the other way and builds a fresh dto carrying insert or change flags. Each
' column keeps three values: the current one, an Old copy that BeginEdit takes and CancelEdit
' restores, and an Org copy that AcceptChanges takes and the Original properties report. The
' ParentList link lets a cancelled new row remove itself from its collection.
Imports PosCommon

Public Class V_WebItemsWithSales
    Inherits GalriVik.BaseBizDataObject
    ''' <summary>
    ''' Identity shared between this object and its dto; LoadDataFromDto takes it from the dto and
    ''' GetDto writes it back, so a returned dto can be matched to the one it came from, while
    ''' GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The dto most recently loaded or built; GetDto overwrites it on every call, so it does not
    ''' stay tied to the loaded dto after a GetDto.
    ''' </summary>
    Private m_Dto As dtoV_WebItemsWithSales

    ''' <summary>
    ''' Parameterless path used by GetClone; LoadNew runs before any property is assigned, so
    ''' initializer values are applied after it.
    ''' </summary>
    Public Sub New()
        LoadNew()

    End Sub

    ''' <summary>
    ''' Assigns the backing fields directly rather than through the setters, so no change
    ''' notification is raised and LoadNew is not called; the Old and Org snapshots stay Nothing
    ''' until BeginEdit or AcceptChanges runs, and the Original properties return Nothing until
    ''' then.
    ''' </summary>
    Sub New(ByVal nItem_ID As Decimal?, _
    ByVal nUPC_TX As String, _
    ByVal nName_TX As String, _
    ByVal nTax_YN As String, _
    ByVal nDept_Name_TX As String, _
    ByVal nSize_TX As String, _
    ByVal nUnit_Name_TX As String, _
    ByVal nStore_ID As Decimal?, _
    ByVal nDeposit_Item_Price_NR As Decimal?, _
    ByVal nTax_Rate_NR As Decimal?, _
    ByVal nUnit_Price_NR As Decimal?, _
    ByVal nSale_Price_NR As Decimal?, _
    ByVal nLast_Sale_DT As Date?, _
    ByVal nPast_1_Day_Sales_NR As Decimal?, _
    ByVal nPast_7_Day_Sales_NR As Decimal?, _
    ByVal nPast_30_Day_Sales_NR As Decimal?, _
    ByVal nPast_60_Day_Sales_NR As Decimal?, _
    ByVal nOn_Sale_YN As String, _
    ByVal nStart_Time_DT As Date?, _
    ByVal nEnd_Time_DT As Date?, _
    ByVal nWeb_Item_YN As String, _
    ByVal nIngredients_TX As String, _
    ByVal nDept_ID As Decimal?)
        m_Item_ID = nItem_ID
        m_UPC_TX = nUPC_TX
        m_Name_TX = nName_TX
        m_Tax_YN = nTax_YN
        m_Dept_Name_TX = nDept_Name_TX
        m_Size_TX = nSize_TX
        m_Unit_Name_TX = nUnit_Name_TX
        m_Store_ID = nStore_ID
        m_Deposit_Item_Price_NR = nDeposit_Item_Price_NR
        m_Tax_Rate_NR = nTax_Rate_NR
        m_Unit_Price_NR = nUnit_Price_NR
        m_Sale_Price_NR = nSale_Price_NR
        m_Last_Sale_DT = nLast_Sale_DT
        m_Past_1_Day_Sales_NR = nPast_1_Day_Sales_NR
        m_Past_7_Day_Sales_NR = nPast_7_Day_Sales_NR
        m_Past_30_Day_Sales_NR = nPast_30_Day_Sales_NR
        m_Past_60_Day_Sales_NR = nPast_60_Day_Sales_NR
        m_On_Sale_YN = nOn_Sale_YN
        m_Start_Time_DT = nStart_Time_DT
        m_End_Time_DT = nEnd_Time_DT
        m_Web_Item_YN = nWeb_Item_YN
        m_Ingredients_TX = nIngredients_TX
        m_Dept_ID = nDept_ID

    End Sub

    ''' <summary>
    ''' Collection that holds this row, or Nothing; CancelEdit uses it to take a new row back out.
    ''' Declared Friend so code elsewhere in the assembly can set it without going through the
    ''' property.
    ''' </summary>
    Friend m_ParentList As V_WebItemsWithSalesCollection
    Public Property ParentList() As V_WebItemsWithSalesCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_WebItemsWithSalesCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the baseline: every Org field takes its current value, which the
    ''' Original properties then report, and only after all 23 copies does the base AcceptChanges
    ''' run.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgUPC_TX = m_UPC_TX
        m_OrgName_TX = m_Name_TX
        m_OrgTax_YN = m_Tax_YN
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgDeposit_Item_Price_NR = m_Deposit_Item_Price_NR
        m_OrgTax_Rate_NR = m_Tax_Rate_NR
        m_OrgUnit_Price_NR = m_Unit_Price_NR
        m_OrgSale_Price_NR = m_Sale_Price_NR
        m_OrgLast_Sale_DT = m_Last_Sale_DT
        m_OrgPast_1_Day_Sales_NR = m_Past_1_Day_Sales_NR
        m_OrgPast_7_Day_Sales_NR = m_Past_7_Day_Sales_NR
        m_OrgPast_30_Day_Sales_NR = m_Past_30_Day_Sales_NR
        m_OrgPast_60_Day_Sales_NR = m_Past_60_Day_Sales_NR
        m_OrgOn_Sale_YN = m_On_Sale_YN
        m_OrgStart_Time_DT = m_Start_Time_DT
        m_OrgEnd_Time_DT = m_End_Time_DT
        m_OrgWeb_Item_YN = m_Web_Item_YN
        m_OrgIngredients_TX = m_Ingredients_TX
        m_OrgDept_ID = m_Dept_ID
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Takes a snapshot only when no edit is in progress; a second BeginEdit while m_Editing is
    ''' True keeps the first snapshot, so CancelEdit rolls back to the state before the first call,
    ''' not the latest one.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldUPC_TX = m_UPC_TX
            m_OldName_TX = m_Name_TX
            m_OldTax_YN = m_Tax_YN
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldSize_TX = m_Size_TX
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldStore_ID = m_Store_ID
            m_OldDeposit_Item_Price_NR = m_Deposit_Item_Price_NR
            m_OldTax_Rate_NR = m_Tax_Rate_NR
            m_OldUnit_Price_NR = m_Unit_Price_NR
            m_OldSale_Price_NR = m_Sale_Price_NR
            m_OldLast_Sale_DT = m_Last_Sale_DT
            m_OldPast_1_Day_Sales_NR = m_Past_1_Day_Sales_NR
            m_OldPast_7_Day_Sales_NR = m_Past_7_Day_Sales_NR
            m_OldPast_30_Day_Sales_NR = m_Past_30_Day_Sales_NR
            m_OldPast_60_Day_Sales_NR = m_Past_60_Day_Sales_NR
            m_OldOn_Sale_YN = m_On_Sale_YN
            m_OldStart_Time_DT = m_Start_Time_DT
            m_OldEnd_Time_DT = m_End_Time_DT
            m_OldWeb_Item_YN = m_Web_Item_YN
            m_OldIngredients_TX = m_Ingredients_TX
            m_OldDept_ID = m_Dept_ID
        End If

        ' Set after the snapshot so that the guard above skips the copy on repeated calls.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot by assigning the fields directly, so the rollback raises no
    ''' change notifications for the restored columns.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If (m_Editing) Then
            m_Item_ID = m_OldItem_ID
            m_UPC_TX = m_OldUPC_TX
            m_Name_TX = m_OldName_TX
            m_Tax_YN = m_OldTax_YN
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Size_TX = m_OldSize_TX
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Store_ID = m_OldStore_ID
            m_Deposit_Item_Price_NR = m_OldDeposit_Item_Price_NR
            m_Tax_Rate_NR = m_OldTax_Rate_NR
            m_Unit_Price_NR = m_OldUnit_Price_NR
            m_Sale_Price_NR = m_OldSale_Price_NR
            m_Last_Sale_DT = m_OldLast_Sale_DT
            m_Past_1_Day_Sales_NR = m_OldPast_1_Day_Sales_NR
            m_Past_7_Day_Sales_NR = m_OldPast_7_Day_Sales_NR
            m_Past_30_Day_Sales_NR = m_OldPast_30_Day_Sales_NR
            m_Past_60_Day_Sales_NR = m_OldPast_60_Day_Sales_NR
            m_On_Sale_YN = m_OldOn_Sale_YN
            m_Start_Time_DT = m_OldStart_Time_DT
            m_End_Time_DT = m_OldEnd_Time_DT
            m_Web_Item_YN = m_OldWeb_Item_YN
            m_Ingredients_TX = m_OldIngredients_TX
            m_Dept_ID = m_OldDept_ID
        End If
        ' Checked whether or not an edit was in progress: a new object that is cancelled removes
        ' itself from its parent list; with no parent list nothing is removed.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Private m_Item_ID As Decimal?
    Public Property Item_ID() As Decimal?
        Get
            ' The getter returns the field unchanged; the HasValue test only spells out the
            ' Nothing case, and every nullable getter below follows the same shape.
            If (Not m_Item_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            ' Notifies only on a real change. Nothing to 5 takes the first branch, 5 to Nothing
            ' the second, 5 to 7 the third; 5 to 5 and Nothing to Nothing match no branch, so no
            ' event fires and the field is not rewritten.
            If (value.HasValue And Not m_Item_ID.HasValue) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue And Not value.HasValue) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf (value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID)) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Private m_UPC_TX As String
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(value As String)
            ' Nothing and the empty string count as the same empty state: setting "" over Nothing,
            ' or Nothing over "", matches no branch, fires no event and leaves the stored value as
            ' it was.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX)) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value)) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not value.Equals(m_UPC_TX)) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            ' Clearing "Milk" with "" takes the second branch and stores the empty string, so a
            ' cleared field may hold either Nothing or "" depending on what it was cleared with.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Private m_Tax_YN As String
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(value As String)
            ' The third branch uses String.Equals, which is ordinal and case-sensitive, so "y"
            ' replacing "Y" counts as a change and notifies.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN)) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value)) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not value.Equals(m_Tax_YN)) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property

    Private m_Dept_Name_TX As String
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept_Name_TX)) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not value.Equals(m_Dept_Name_TX)) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property

    Private m_Size_TX As String
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            ' Only Nothing and "" count as empty; a single space replacing Nothing takes the first
            ' branch, is stored and notifies.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX)) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value)) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not value.Equals(m_Size_TX)) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    Private m_Unit_Name_TX As String
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)
            ' The property-name literal is repeated in all three branches, so renaming the
            ' property means changing all three strings.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not value.Equals(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property

    Private m_Store_ID As Decimal?
    Public Property Store_ID() As Decimal?
        Get
            If (Not m_Store_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            ' The first two branches use And, which evaluates both sides, but both sides are plain
            ' HasValue reads with no side effects.
            If (value.HasValue And Not m_Store_ID.HasValue) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf (m_Store_ID.HasValue And Not value.HasValue) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf (value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID)) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Private m_Deposit_Item_Price_NR As Decimal?
    Public Property Deposit_Item_Price_NR() As Decimal?
        Get
            If (Not m_Deposit_Item_Price_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Deposit_Item_Price_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            ' Zero is a value: setting 0 over Nothing takes the first branch and notifies, so an
            ' absent deposit and a zero deposit stay distinct.
            If (value.HasValue And Not m_Deposit_Item_Price_NR.HasValue) Then
                m_Deposit_Item_Price_NR = value
                NotifyPropertyChanged("Deposit_Item_Price_NR")
            ElseIf (m_Deposit_Item_Price_NR.HasValue And Not value.HasValue) Then
                m_Deposit_Item_Price_NR = value
                NotifyPropertyChanged("Deposit_Item_Price_NR")
            ElseIf (value.HasValue AndAlso m_Deposit_Item_Price_NR.HasValue AndAlso Not value.Equals(m_Deposit_Item_Price_NR)) Then
                m_Deposit_Item_Price_NR = value
                NotifyPropertyChanged("Deposit_Item_Price_NR")
            End If
        End Set
    End Property

    Private m_Tax_Rate_NR As Decimal?
    Public Property Tax_Rate_NR() As Decimal?
        Get
            If (Not m_Tax_Rate_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Tax_Rate_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            ' As with other decimals, 0.0800 replacing 0.08 compares equal and fires nothing.
            If (value.HasValue And Not m_Tax_Rate_NR.HasValue) Then
                m_Tax_Rate_NR = value
                NotifyPropertyChanged("Tax_Rate_NR")
            ElseIf (m_Tax_Rate_NR.HasValue And Not value.HasValue) Then
                m_Tax_Rate_NR = value
                NotifyPropertyChanged("Tax_Rate_NR")
            ElseIf (value.HasValue AndAlso m_Tax_Rate_NR.HasValue AndAlso Not value.Equals(m_Tax_Rate_NR)) Then
                m_Tax_Rate_NR = value
                NotifyPropertyChanged("Tax_Rate_NR")
            End If
        End Set
    End Property

    Private m_Unit_Price_NR As Decimal?
    Public Property Unit_Price_NR() As Decimal?
        Get
            If (Not m_Unit_Price_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Unit_Price_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            ' The setter keeps no range, so a negative or zero price is stored and notified like
            ' any other change.
            If (value.HasValue And Not m_Unit_Price_NR.HasValue) Then
                m_Unit_Price_NR = value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf (m_Unit_Price_NR.HasValue And Not value.HasValue) Then
                m_Unit_Price_NR = value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf (value.HasValue AndAlso m_Unit_Price_NR.HasValue AndAlso Not value.Equals(m_Unit_Price_NR)) Then
                m_Unit_Price_NR = value
                NotifyPropertyChanged("Unit_Price_NR")
            End If
        End Set
    End Property

    Private m_Sale_Price_NR As Decimal?
    Public Property Sale_Price_NR() As Decimal?
        Get
            If (Not m_Sale_Price_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Sale_Price_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            ' Set independently of Unit_Price_NR and On_Sale_YN; no setter here relates the two
            ' prices or the sale flag to each other.
            If (value.HasValue And Not m_Sale_Price_NR.HasValue) Then
                m_Sale_Price_NR = value
                NotifyPropertyChanged("Sale_Price_NR")
            ElseIf (m_Sale_Price_NR.HasValue And Not value.HasValue) Then
                m_Sale_Price_NR = value
                NotifyPropertyChanged("Sale_Price_NR")
            ElseIf (value.HasValue AndAlso m_Sale_Price_NR.HasValue AndAlso Not value.Equals(m_Sale_Price_NR)) Then
                m_Sale_Price_NR = value
                NotifyPropertyChanged("Sale_Price_NR")
            End If
        End Set
    End Property

    Private m_Last_Sale_DT As Date?
    Public Property Last_Sale_DT() As Date?
        Get
            If (Not m_Last_Sale_DT.HasValue) Then
                Return Nothing
            Else
                Return m_Last_Sale_DT.Value
            End If
        End Get
        Set(value As Date?)
            ' Date equality compares ticks and ignores Kind, so the same tick count with a
            ' different Kind matches no branch, while a time one tick later counts as a change.
            If (value.HasValue And Not m_Last_Sale_DT.HasValue) Then
                m_Last_Sale_DT = value
                NotifyPropertyChanged("Last_Sale_DT")
            ElseIf (m_Last_Sale_DT.HasValue And Not value.HasValue) Then
                m_Last_Sale_DT = value
                NotifyPropertyChanged("Last_Sale_DT")
            ElseIf (value.HasValue AndAlso m_Last_Sale_DT.HasValue AndAlso Not value.Equals(m_Last_Sale_DT)) Then
                m_Last_Sale_DT = value
                NotifyPropertyChanged("Last_Sale_DT")
            End If
        End Set
    End Property

    Private m_Past_1_Day_Sales_NR As Decimal?
    Public Property Past_1_Day_Sales_NR() As Decimal?
        Get
            If (Not m_Past_1_Day_Sales_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Past_1_Day_Sales_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            ' A count of 0 and Nothing are distinct: 3 to 0 notifies through the third branch and
            ' 0 to Nothing through the second.
            If (value.HasValue And Not m_Past_1_Day_Sales_NR.HasValue) Then
                m_Past_1_Day_Sales_NR = value
                NotifyPropertyChanged("Past_1_Day_Sales_NR")
            ElseIf (m_Past_1_Day_Sales_NR.HasValue And Not value.HasValue) Then
                m_Past_1_Day_Sales_NR = value
                NotifyPropertyChanged("Past_1_Day_Sales_NR")
            ElseIf (value.HasValue AndAlso m_Past_1_Day_Sales_NR.HasValue AndAlso Not value.Equals(m_Past_1_Day_Sales_NR)) Then
                m_Past_1_Day_Sales_NR = value
                NotifyPropertyChanged("Past_1_Day_Sales_NR")
            End If
        End Set
    End Property

    Private m_Past_7_Day_Sales_NR As Decimal?
    Public Property Past_7_Day_Sales_NR() As Decimal?
        Get
            If (Not m_Past_7_Day_Sales_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Past_7_Day_Sales_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            ' Stored as given; nothing here checks it against the 1-, 30- or 60-day figures.
            If (value.HasValue And Not m_Past_7_Day_Sales_NR.HasValue) Then
                m_Past_7_Day_Sales_NR = value
                NotifyPropertyChanged("Past_7_Day_Sales_NR")
            ElseIf (m_Past_7_Day_Sales_NR.HasValue And Not value.HasValue) Then
                m_Past_7_Day_Sales_NR = value
                NotifyPropertyChanged("Past_7_Day_Sales_NR")
            ElseIf (value.HasValue AndAlso m_Past_7_Day_Sales_NR.HasValue AndAlso Not value.Equals(m_Past_7_Day_Sales_NR)) Then
                m_Past_7_Day_Sales_NR = value
                NotifyPropertyChanged("Past_7_Day_Sales_NR")
            End If
        End Set
    End Property

    Private m_Past_30_Day_Sales_NR As Decimal?
    Public Property Past_30_Day_Sales_NR() As Decimal?
        Get
            If (Not m_Past_30_Day_Sales_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Past_30_Day_Sales_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            ' Same three-branch rule: only a move between Nothing and a value, or between two
            ' unequal values, stores and notifies.
            If (value.HasValue And Not m_Past_30_Day_Sales_NR.HasValue) Then
                m_Past_30_Day_Sales_NR = value
                NotifyPropertyChanged("Past_30_Day_Sales_NR")
            ElseIf (m_Past_30_Day_Sales_NR.HasValue And Not value.HasValue) Then
                m_Past_30_Day_Sales_NR = value
                NotifyPropertyChanged("Past_30_Day_Sales_NR")
            ElseIf (value.HasValue AndAlso m_Past_30_Day_Sales_NR.HasValue AndAlso Not value.Equals(m_Past_30_Day_Sales_NR)) Then
                m_Past_30_Day_Sales_NR = value
                NotifyPropertyChanged("Past_30_Day_Sales_NR")
            End If
        End Set
    End Property

    Private m_Past_60_Day_Sales_NR As Decimal?
    Public Property Past_60_Day_Sales_NR() As Decimal?
        Get
            If (Not m_Past_60_Day_Sales_NR.HasValue) Then
                Return Nothing
            Else
                Return m_Past_60_Day_Sales_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            ' Loading the same dto twice leaves the value unchanged on the second load and raises
            ' no event for this column.
            If (value.HasValue And Not m_Past_60_Day_Sales_NR.HasValue) Then
                m_Past_60_Day_Sales_NR = value
                NotifyPropertyChanged("Past_60_Day_Sales_NR")
            ElseIf (m_Past_60_Day_Sales_NR.HasValue And Not value.HasValue) Then
                m_Past_60_Day_Sales_NR = value
                NotifyPropertyChanged("Past_60_Day_Sales_NR")
            ElseIf (value.HasValue AndAlso m_Past_60_Day_Sales_NR.HasValue AndAlso Not value.Equals(m_Past_60_Day_Sales_NR)) Then
                m_Past_60_Day_Sales_NR = value
                NotifyPropertyChanged("Past_60_Day_Sales_NR")
            End If
        End Set
    End Property

    Private m_On_Sale_YN As String
    Public Property On_Sale_YN() As String
        Get
            Return m_On_Sale_YN
        End Get
        Set(value As String)
            ' Any text is accepted; the setter does not limit it to Y or N, and "Yes" replacing
            ' "Y" notifies as a change.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_On_Sale_YN)) Then
                m_On_Sale_YN = value
                NotifyPropertyChanged("On_Sale_YN")
            ElseIf (Not String.IsNullOrEmpty(m_On_Sale_YN) And String.IsNullOrEmpty(value)) Then
                m_On_Sale_YN = value
                NotifyPropertyChanged("On_Sale_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_On_Sale_YN) AndAlso Not value.Equals(m_On_Sale_YN)) Then
                m_On_Sale_YN = value
                NotifyPropertyChanged("On_Sale_YN")
            End If
        End Set
    End Property

    Private m_Start_Time_DT As Date?
    Public Property Start_Time_DT() As Date?
        Get
            If (Not m_Start_Time_DT.HasValue) Then
                Return Nothing
            Else
                Return m_Start_Time_DT.Value
            End If
        End Get
        Set(value As Date?)
            ' Not compared with End_Time_DT, so a start later than the end is stored as given.
            If (value.HasValue And Not m_Start_Time_DT.HasValue) Then
                m_Start_Time_DT = value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf (m_Start_Time_DT.HasValue And Not value.HasValue) Then
                m_Start_Time_DT = value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf (value.HasValue AndAlso m_Start_Time_DT.HasValue AndAlso Not value.Equals(m_Start_Time_DT)) Then
                m_Start_Time_DT = value
                NotifyPropertyChanged("Start_Time_DT")
            End If
        End Set
    End Property

    Private m_End_Time_DT As Date?
    Public Property End_Time_DT() As Date?
        Get
            If (Not m_End_Time_DT.HasValue) Then
                Return Nothing
            Else
                Return m_End_Time_DT.Value
            End If
        End Get
        Set(value As Date?)
            ' Setting Nothing over a set end time takes the second branch, clears the field and
            ' notifies.
            If (value.HasValue And Not m_End_Time_DT.HasValue) Then
                m_End_Time_DT = value
                NotifyPropertyChanged("End_Time_DT")
            ElseIf (m_End_Time_DT.HasValue And Not value.HasValue) Then
                m_End_Time_DT = value
                NotifyPropertyChanged("End_Time_DT")
            ElseIf (value.HasValue AndAlso m_End_Time_DT.HasValue AndAlso Not value.Equals(m_End_Time_DT)) Then
                m_End_Time_DT = value
                NotifyPropertyChanged("End_Time_DT")
            End If
        End Set
    End Property

    Private m_Web_Item_YN As String
    Public Property Web_Item_YN() As String
        Get
            Return m_Web_Item_YN
        End Get
        Set(value As String)
            ' Whitespace and letter case matter here too: " Y" and "Y" are different non-empty
            ' strings, so either replacing the other notifies.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Item_YN)) Then
                m_Web_Item_YN = value
                NotifyPropertyChanged("Web_Item_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Web_Item_YN) And String.IsNullOrEmpty(value)) Then
                m_Web_Item_YN = value
                NotifyPropertyChanged("Web_Item_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Web_Item_YN) AndAlso Not value.Equals(m_Web_Item_YN)) Then
                m_Web_Item_YN = value
                NotifyPropertyChanged("Web_Item_YN")
            End If
        End Set
    End Property

    Private m_Ingredients_TX As String
    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(value As String)
            ' The full text is compared only when both the old and the new text are non-empty; a
            ' switch between empty and non-empty is decided by the first two branches alone.
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ingredients_TX)) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(value)) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_TX) AndAlso Not value.Equals(m_Ingredients_TX)) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            End If
        End Set
    End Property

    Private m_Dept_ID As Decimal?
    Public Property Dept_ID() As Decimal?
        Get
            If (Not m_Dept_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            ' Stored independently of Dept_Name_TX; changing one does not update the other.
            If (value.HasValue And Not m_Dept_ID.HasValue) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (m_Dept_ID.HasValue And Not value.HasValue) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not value.Equals(m_Dept_ID)) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Snapshot written by BeginEdit and read by CancelEdit; these fields are not cleared after a
    ''' cancel, so they keep the last snapshot until the next BeginEdit.
    ''' </summary>
    Private m_OldItem_ID As Decimal?
    Private m_OldUPC_TX As String
    Private m_OldName_TX As String
    Private m_OldTax_YN As String
    Private m_OldDept_Name_TX As String
    Private m_OldSize_TX As String
    Private m_OldUnit_Name_TX As String
    Private m_OldStore_ID As Decimal?
    Private m_OldDeposit_Item_Price_NR As Decimal?
    Private m_OldTax_Rate_NR As Decimal?
    Private m_OldUnit_Price_NR As Decimal?
    Private m_OldSale_Price_NR As Decimal?
    Private m_OldLast_Sale_DT As Date?
    Private m_OldPast_1_Day_Sales_NR As Decimal?
    Private m_OldPast_7_Day_Sales_NR As Decimal?
    Private m_OldPast_30_Day_Sales_NR As Decimal?
    Private m_OldPast_60_Day_Sales_NR As Decimal?
    Private m_OldOn_Sale_YN As String
    Private m_OldStart_Time_DT As Date?
    Private m_OldEnd_Time_DT As Date?
    Private m_OldWeb_Item_YN As String
    Private m_OldIngredients_TX As String
    Private m_OldDept_ID As Decimal?

    ''' <summary>
    ''' Baseline written only by AcceptChanges, which LoadDataFromDto calls when Accept is True;
    ''' these fields stay Nothing until that happens.
    ''' </summary>
    Private m_OrgItem_ID As Decimal?
    Private m_OrgUPC_TX As String
    Private m_OrgName_TX As String
    Private m_OrgTax_YN As String
    Private m_OrgDept_Name_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgStore_ID As Decimal?
    Private m_OrgDeposit_Item_Price_NR As Decimal?
    Private m_OrgTax_Rate_NR As Decimal?
    Private m_OrgUnit_Price_NR As Decimal?
    Private m_OrgSale_Price_NR As Decimal?
    Private m_OrgLast_Sale_DT As Date?
    Private m_OrgPast_1_Day_Sales_NR As Decimal?
    Private m_OrgPast_7_Day_Sales_NR As Decimal?
    Private m_OrgPast_30_Day_Sales_NR As Decimal?
    Private m_OrgPast_60_Day_Sales_NR As Decimal?
    Private m_OrgOn_Sale_YN As String
    Private m_OrgStart_Time_DT As Date?
    Private m_OrgEnd_Time_DT As Date?
    Private m_OrgWeb_Item_YN As String
    Private m_OrgIngredients_TX As String
    Private m_OrgDept_ID As Decimal?

    ''' <summary>
    ''' Original properties report the accepted baseline, not the BeginEdit snapshot, so an edit
    ''' followed by CancelEdit never changes what they return.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property
    Public ReadOnly Property OriginalDept_Name_TX() As String
        Get
            Return m_OrgDept_Name_TX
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
    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDeposit_Item_Price_NR() As Decimal?
        Get
            Return m_OrgDeposit_Item_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalTax_Rate_NR() As Decimal?
        Get
            Return m_OrgTax_Rate_NR
        End Get
    End Property
    Public ReadOnly Property OriginalUnit_Price_NR() As Decimal?
        Get
            Return m_OrgUnit_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalSale_Price_NR() As Decimal?
        Get
            Return m_OrgSale_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalLast_Sale_DT() As Date?
        Get
            Return m_OrgLast_Sale_DT
        End Get
    End Property
    Public ReadOnly Property OriginalPast_1_Day_Sales_NR() As Decimal?
        Get
            Return m_OrgPast_1_Day_Sales_NR
        End Get
    End Property
    Public ReadOnly Property OriginalPast_7_Day_Sales_NR() As Decimal?
        Get
            Return m_OrgPast_7_Day_Sales_NR
        End Get
    End Property
    Public ReadOnly Property OriginalPast_30_Day_Sales_NR() As Decimal?
        Get
            Return m_OrgPast_30_Day_Sales_NR
        End Get
    End Property
    Public ReadOnly Property OriginalPast_60_Day_Sales_NR() As Decimal?
        Get
            Return m_OrgPast_60_Day_Sales_NR
        End Get
    End Property
    Public ReadOnly Property OriginalOn_Sale_YN() As String
        Get
            Return m_OrgOn_Sale_YN
        End Get
    End Property
    Public ReadOnly Property OriginalStart_Time_DT() As Date?
        Get
            Return m_OrgStart_Time_DT
        End Get
    End Property
    Public ReadOnly Property OriginalEnd_Time_DT() As Date?
        Get
            Return m_OrgEnd_Time_DT
        End Get
    End Property
    Public ReadOnly Property OriginalWeb_Item_YN() As String
        Get
            Return m_OrgWeb_Item_YN
        End Get
    End Property
    Public ReadOnly Property OriginalIngredients_TX() As String
        Get
            Return m_OrgIngredients_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID() As Decimal?
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing, so this object exposes no key value through PkId.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values also become the Original baseline.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_WebItemsWithSales)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values go through the property setters, not the fields, so each column that differs from its
    ''' current value raises a change notification between StartDataLoad and EndDataLoad.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_WebItemsWithSales, ByVal Accept As Boolean)
        StartDataLoad()

        ' Keeps the source dto until the next GetDto replaces it.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' Deletion state comes from the dto, so loading a dto marked deleted marks this object
        ' deleted as well.
        IsDeleted = dto.IsDeleted
        Item_ID = dto.Item_ID
        ' Because the string setters treat Nothing and "" alike, loading "" into a column that
        ' holds Nothing leaves Nothing stored, and a later GetDto sends Nothing back.
        UPC_TX = dto.UPC_TX
        Name_TX = dto.Name_TX
        Tax_YN = dto.Tax_YN
        Dept_Name_TX = dto.Dept_Name_TX
        Size_TX = dto.Size_TX
        Unit_Name_TX = dto.Unit_Name_TX
        Store_ID = dto.Store_ID
        Deposit_Item_Price_NR = dto.Deposit_Item_Price_NR
        Tax_Rate_NR = dto.Tax_Rate_NR
        Unit_Price_NR = dto.Unit_Price_NR
        Sale_Price_NR = dto.Sale_Price_NR
        Last_Sale_DT = dto.Last_Sale_DT
        Past_1_Day_Sales_NR = dto.Past_1_Day_Sales_NR
        Past_7_Day_Sales_NR = dto.Past_7_Day_Sales_NR
        Past_30_Day_Sales_NR = dto.Past_30_Day_Sales_NR
        Past_60_Day_Sales_NR = dto.Past_60_Day_Sales_NR
        On_Sale_YN = dto.On_Sale_YN
        Start_Time_DT = dto.Start_Time_DT
        End_Time_DT = dto.End_Time_DT
        Web_Item_YN = dto.Web_Item_YN
        Ingredients_TX = dto.Ingredients_TX
        Dept_ID = dto.Dept_ID

        EndDataLoad()
        ' With Accept False the Org baseline keeps its earlier values, so the Original properties
        ' can then differ from the loaded values.
        If Accept Then
            AcceptChanges()
        End If
        ' Called last, after the accept step, whichever value Accept had.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_WebItemsWithSales

        ' Builds a new dto on every call, so a dto returned earlier is a separate object and does
        ' not see later changes.
        m_Dto = New dtoV_WebItemsWithSales
        m_Dto.DtoGUID = DtoGUID ' Keep track of the original Dto
        m_Dto.IsDeleted = IsDeleted

        ' Only one flag is set: an inserted object reports IsInserted even if it also has changes,
        ' and HasChanges is set only on an object that is not inserted; with neither, both flags
        ' keep the dto's defaults.
        If (IsInserted) Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, which return the stored fields as they are,
        ' including an empty string where one was stored.
        m_Dto.Item_ID = Item_ID
        m_Dto.UPC_TX = UPC_TX
        m_Dto.Name_TX = Name_TX
        m_Dto.Tax_YN = Tax_YN
        m_Dto.Dept_Name_TX = Dept_Name_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Unit_Name_TX = Unit_Name_TX
        m_Dto.Store_ID = Store_ID
        m_Dto.Deposit_Item_Price_NR = Deposit_Item_Price_NR
        m_Dto.Tax_Rate_NR = Tax_Rate_NR
        m_Dto.Unit_Price_NR = Unit_Price_NR
        m_Dto.Sale_Price_NR = Sale_Price_NR
        m_Dto.Last_Sale_DT = Last_Sale_DT
        m_Dto.Past_1_Day_Sales_NR = Past_1_Day_Sales_NR
        m_Dto.Past_7_Day_Sales_NR = Past_7_Day_Sales_NR
        m_Dto.Past_30_Day_Sales_NR = Past_30_Day_Sales_NR
        m_Dto.Past_60_Day_Sales_NR = Past_60_Day_Sales_NR
        m_Dto.On_Sale_YN = On_Sale_YN
        m_Dto.Start_Time_DT = Start_Time_DT
        m_Dto.End_Time_DT = End_Time_DT
        m_Dto.Web_Item_YN = Web_Item_YN
        m_Dto.Ingredients_TX = Ingredients_TX
        m_Dto.Dept_ID = Dept_ID


        ' Called after every column is copied, while m_Dto already holds the new dto.
        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Copies only the column values: the copy gets a new DtoGUID, no ParentList, no IsDeleted, and
    ''' empty Old and Org snapshots, and its values pass through the setters after LoadNew has run
    ''' in the parameterless constructor.
    ''' </summary>
    Public Function GetClone() As V_WebItemsWithSales
        Return New V_WebItemsWithSales With
        {.DtoGUID = System.Guid.NewGuid(),
        .Item_ID = Item_ID,
        .UPC_TX = UPC_TX,
        .Name_TX = Name_TX,
        .Tax_YN = Tax_YN,
        .Dept_Name_TX = Dept_Name_TX,
        .Size_TX = Size_TX,
        .Unit_Name_TX = Unit_Name_TX,
        .Store_ID = Store_ID,
        .Deposit_Item_Price_NR = Deposit_Item_Price_NR,
        .Tax_Rate_NR = Tax_Rate_NR,
        .Unit_Price_NR = Unit_Price_NR,
        .Sale_Price_NR = Sale_Price_NR,
        .Last_Sale_DT = Last_Sale_DT,
        .Past_1_Day_Sales_NR = Past_1_Day_Sales_NR,
        .Past_7_Day_Sales_NR = Past_7_Day_Sales_NR,
        .Past_30_Day_Sales_NR = Past_30_Day_Sales_NR,
        .Past_60_Day_Sales_NR = Past_60_Day_Sales_NR,
        .On_Sale_YN = On_Sale_YN,
        .Start_Time_DT = Start_Time_DT,
        .End_Time_DT = End_Time_DT,
        .Web_Item_YN = Web_Item_YN,
        .Ingredients_TX = Ingredients_TX,
        .Dept_ID = Dept_ID
    }
    End Function


End Class
