Imports System
Imports System.Collections.Generic
Imports System.Linq
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Partial Public Class V_MinMaxMassChange
    Inherits BaseBizDataObject


    ''' <summary>
    ''' TotalSold This Week
    ''' </summary>
    Public Property ThisWeekSales As Decimal = 0

    ''' <summary>
    ''' TotalSold Last Week
    ''' </summary>
    Public Property LastWeekSales As Decimal = 0
    ''' <summary>
    ''' TotalSold Last Month
    ''' </summary>
    Public Property LastMonthSales As Decimal = 0
    ''' <summary>
    ''' TotalSold Last Year Month
    ''' </summary>
    Public Property LastYearMonthSales As Decimal = 0

    ''' <summary>
    ''' Use when implimenting multi select property
    ''' </summary>
    Public Property Selected As Boolean



#Region "Loaded Defaults, Validation Code"
    ''' <summary>
    ''' Sets the starting values for a new row: zero for the three quantities, "Y" for the active
    ''' flag, and a fixed start and end date. Order_Multiplier_NR is left untouched here, so a new
    ''' row carries no multiplier until one is loaded or assigned.
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        ' The base defaults run first, so for any of these properties the assignments below are
        ' the ones that remain.
        MyBase.LoadDefaults()
        Min_Order_Qty_NR = 0
        Min_Qty_NR = 0
        Max_Qty_NR = 0
        Activ_YN = "Y"
        ' CDate parses these literal strings under the current culture, so both results depend on
        ' the machine's date settings. The assignments go through the property setters, so each
        ' one raises a change notification when it differs from the current value.
        Start_DT = CDate("1/1/2000")
        End_DT = CDate("12/31/2000")

    End Sub

    ''' <summary>
    ''' Registers the required columns on the first call and runs the item lookup only when UPC_TX
    ''' is reported. Every call, whatever the property, ends by passing the name on to the base
    ''' validation.
    ''' </summary>
    Protected Overrides Sub Validate(prop As String)
        '   This sub is called when a property changes value so that you can apply
        '   business rules and validation rules for the property.  The prop parameter
        '   is the name of the property that changed.  This sub is also called multiple
        '   times during the loading of data from the data store.  In that scenario the
        '   prop parameter is an empty string, meaning that all properties have changed.
        '   During validate you should:
        '       1. call the SetPropertyError function for any field that has a validation error
        '       2. call the ClearPropertyError function for any fiels that doesn't have a validation error
        '       3. set the value of properties that are read-only

        If Me.m_RequiredFieldsInitiallized = False Then '	Run this code only once.  On the first call to the validate sub.
            ' Six column names are registered. Item_ID, the descriptive names, the multiplier, the
            ' active flag and the audit columns are not in the list.
            Me.m_RequiredFields.Add("Warehouse_ID")
            Me.m_RequiredFields.Add("Min_Order_Qty_NR")
            Me.m_RequiredFields.Add("Min_Qty_NR")
            Me.m_RequiredFields.Add("Max_Qty_NR")
            Me.m_RequiredFields.Add("Start_DT")
            Me.m_RequiredFields.Add("End_DT")
            ' The flag is set only after all the adds, so later calls never add the same names
            ' again, including the repeated calls made during a data load.
            Me.m_RequiredFieldsInitiallized = True
        End If

        ' Only a change reported under the name UPC_TX starts the lookup. A load call with an
        ' empty property name skips it.
        If prop = "UPC_TX" Then
            '   Load View for UPC List
            Dim oItemColl As New V_ItemCollection(ParentList.DataManager)
            ' The filter is built from the current Item_ID: its value is turned into text and
            ' matched against the UPC column. Item_ID must hold a value here, because reading
            ' Value from an empty Nullable throws InvalidOperationException. ParentList must also
            ' be set, since its DataManager backs the collection.
            oItemColl.Query.SetWhere_UPC_Equals(CStr(Item_ID.Value))
            oItemColl.LoadDataUsingQuery()

            ' If several rows match, the first one is used. If none match, Item_ID and both names
            ' keep their current values.
            If oItemColl.Count > 0 Then
                ' These writes go through the property setters, so each value that actually
                ' differs raises its own change notification, and values equal to the current ones
                ' are skipped.
                Item_ID = oItemColl(0).Item_ID
                Category_Name_TX = oItemColl(0).Category
                Item_Name_TX = oItemColl(0).Name_TX
            End If
        End If

        ' The base call comes last, so it sees the values the lookup just wrote.
        MyBase.Validate(prop)

    End Sub

#End Region


#Region "    Constructors"

    ''' <summary>
    ''' Creates an empty row and has the base prepare it through LoadNew. GetClone depends on this
    ''' constructor before it copies the column values in.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Builds a fully populated row from column values by writing the backing fields directly, so
    ''' no setter change tests, notifications or validation run. The Original and Old copies stay
    ''' empty until AcceptChanges or BeginEdit is called, and unlike the parameterless constructor
    ''' this one does not call LoadNew.
    ''' </summary>
    Public Sub New(ByVal nMin_Max_ID As System.Nullable(Of Decimal),
    ByVal nWarehouse_ID As System.Nullable(Of Decimal),
    ByVal nWarehouse_Name_TX As String,
    ByVal nItem_ID As System.Nullable(Of Decimal),
    ByVal nItem_Name_TX As String,
    ByVal nCategory_ID As System.Nullable(Of Decimal),
    ByVal nCategory_Name_TX As String,
    ByVal nDept_ID As System.Nullable(Of Decimal),
    ByVal nDept_Name_TX As String,
    ByVal nStart_DT As System.Nullable(Of DateTime),
    ByVal nEnd_DT As System.Nullable(Of DateTime),
    ByVal nMin_Qty_NR As System.Nullable(Of Decimal),
    ByVal nMax_Qty_NR As System.Nullable(Of Decimal),
    ByVal nMin_Order_Qty_NR As System.Nullable(Of Decimal),
    ByVal nOrder_Multiplier_NR As System.Nullable(Of Decimal),
    ByVal nActiv_YN As String,
    ByVal nCreat_BY As String,
    ByVal nCreat_DT As System.Nullable(Of DateTime),
    ByVal nMod_BY As String,
    ByVal nMod_DT As System.Nullable(Of DateTime))

        MyBase.New()

        ' The parameters line up one-to-one with the live fields, in the same order as the field
        ' declarations.
        m_Min_Max_ID = nMin_Max_ID
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Item_ID = nItem_ID
        m_Item_Name_TX = nItem_Name_TX
        m_Category_ID = nCategory_ID
        m_Category_Name_TX = nCategory_Name_TX
        m_Dept_ID = nDept_ID
        m_Dept_Name_TX = nDept_Name_TX
        m_Start_DT = nStart_DT
        m_End_DT = nEnd_DT
        m_Min_Qty_NR = nMin_Qty_NR
        m_Max_Qty_NR = nMax_Qty_NR
        m_Min_Order_Qty_NR = nMin_Order_Qty_NR
        m_Order_Multiplier_NR = nOrder_Multiplier_NR
        m_Activ_YN = nActiv_YN
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT

    End Sub


#End Region


#Region "      Properties and Methods"

    ''' <summary>
    ''' The collection that owns this row. It is Friend so code in the same assembly can set it
    ''' directly. Validate reads its DataManager, and CancelEdit removes a new row from it.
    ''' </summary>
    Friend m_ParentList As V_MinMaxMassChangeCollection

    Public Property ParentList() As V_MinMaxMassChangeCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(value As V_MinMaxMassChangeCollection)
            Me.m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline by copying every column into its Org field before
    ''' the base acceptance runs. For example, load Max_Qty_NR 40 with acceptance and then set it to
    ''' 60: OriginalMax_Qty_NR still reads 40 until the next AcceptChanges, after which it reads 60.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgMin_Max_ID = m_Min_Max_ID
        Me.m_OrgWarehouse_ID = m_Warehouse_ID
        Me.m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        Me.m_OrgItem_ID = m_Item_ID
        Me.m_OrgItem_Name_TX = m_Item_Name_TX
        Me.m_OrgCategory_ID = m_Category_ID
        Me.m_OrgCategory_Name_TX = m_Category_Name_TX
        Me.m_OrgDept_ID = m_Dept_ID
        Me.m_OrgDept_Name_TX = m_Dept_Name_TX
        Me.m_OrgStart_DT = m_Start_DT
        Me.m_OrgEnd_DT = m_End_DT
        Me.m_OrgMin_Qty_NR = m_Min_Qty_NR
        Me.m_OrgMax_Qty_NR = m_Max_Qty_NR
        Me.m_OrgMin_Order_Qty_NR = m_Min_Order_Qty_NR
        Me.m_OrgOrder_Multiplier_NR = m_Order_Multiplier_NR
        Me.m_OrgActiv_YN = m_Activ_YN
        Me.m_OrgCreat_BY = m_Creat_BY
        Me.m_OrgCreat_DT = m_Creat_DT
        Me.m_OrgMod_BY = m_Mod_BY
        Me.m_OrgMod_DT = m_Mod_DT

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Saves a restore point for CancelEdit. Only the first call of an edit saves values; while
    ''' m_Editing is set, later calls leave the Old copies alone, so a cancel returns to the state
    ''' from before the first BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not Me.m_Editing Then
            Me.m_OldMin_Max_ID = m_Min_Max_ID
            Me.m_OldWarehouse_ID = m_Warehouse_ID
            Me.m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            Me.m_OldItem_ID = m_Item_ID
            Me.m_OldItem_Name_TX = m_Item_Name_TX
            Me.m_OldCategory_ID = m_Category_ID
            Me.m_OldCategory_Name_TX = m_Category_Name_TX
            Me.m_OldDept_ID = m_Dept_ID
            Me.m_OldDept_Name_TX = m_Dept_Name_TX
            Me.m_OldStart_DT = m_Start_DT
            Me.m_OldEnd_DT = m_End_DT
            Me.m_OldMin_Qty_NR = m_Min_Qty_NR
            Me.m_OldMax_Qty_NR = m_Max_Qty_NR
            Me.m_OldMin_Order_Qty_NR = m_Min_Order_Qty_NR
            Me.m_OldOrder_Multiplier_NR = m_Order_Multiplier_NR
            Me.m_OldActiv_YN = m_Activ_YN
            Me.m_OldCreat_BY = m_Creat_BY
            Me.m_OldCreat_DT = m_Creat_DT
            Me.m_OldMod_BY = m_Mod_BY
            Me.m_OldMod_DT = m_Mod_DT

        End If

        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back to the values saved by BeginEdit by writing the backing fields directly, so no
    ''' change notifications fire for the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without a prior BeginEdit the Old copies are not used, so the live values stay as they
        ' are.
        If Me.m_Editing = True Then
            m_Min_Max_ID = Me.m_OldMin_Max_ID
            m_Warehouse_ID = Me.m_OldWarehouse_ID
            m_Warehouse_Name_TX = Me.m_OldWarehouse_Name_TX
            m_Item_ID = Me.m_OldItem_ID
            m_Item_Name_TX = Me.m_OldItem_Name_TX
            m_Category_ID = Me.m_OldCategory_ID
            m_Category_Name_TX = Me.m_OldCategory_Name_TX
            m_Dept_ID = Me.m_OldDept_ID
            m_Dept_Name_TX = Me.m_OldDept_Name_TX
            m_Start_DT = Me.m_OldStart_DT
            m_End_DT = Me.m_OldEnd_DT
            m_Min_Qty_NR = Me.m_OldMin_Qty_NR
            m_Max_Qty_NR = Me.m_OldMax_Qty_NR
            m_Min_Order_Qty_NR = Me.m_OldMin_Order_Qty_NR
            m_Order_Multiplier_NR = Me.m_OldOrder_Multiplier_NR
            m_Activ_YN = Me.m_OldActiv_YN
            m_Creat_BY = Me.m_OldCreat_BY
            m_Creat_DT = Me.m_OldCreat_DT
            m_Mod_BY = Me.m_OldMod_BY
            m_Mod_DT = Me.m_OldMod_DT

        End If

        ' This check does not depend on m_Editing, so a row still marked new is taken out of its
        ' parent list on every cancel. Because of operator precedence the test reads as
        ' m_NewObject And (Not (m_ParentList Is Nothing)), and And evaluates both sides.
        If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
            Me.m_ParentList.Remove(Me)

        End If

        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        Me.m_Editing = False
    End Sub


#End Region


#Region "      "
    ''' <summary>
    ''' Identifies this object across DTO round trips: LoadDataFromDto copies it from the DTO,
    ''' GetDto writes it back, and GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the last DTO loaded into or built by this object. GetDto replaces it with a new
    ''' instance on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_MinMaxMassChange

    ''' <summary>
    ''' Live values read and written by the public properties. They are also assigned directly by
    ''' the column constructor and by CancelEdit.
    ''' </summary>
    Private m_Min_Max_ID As System.Nullable(Of Decimal)
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Item_Name_TX As String
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Category_Name_TX As String
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    Private m_Start_DT As System.Nullable(Of DateTime)
    Private m_End_DT As System.Nullable(Of DateTime)
    Private m_Min_Qty_NR As System.Nullable(Of Decimal)
    Private m_Max_Qty_NR As System.Nullable(Of Decimal)
    Private m_Min_Order_Qty_NR As System.Nullable(Of Decimal)
    Private m_Order_Multiplier_NR As System.Nullable(Of Decimal)
    Private m_Activ_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' The restore point written by BeginEdit and read back by CancelEdit.
    ''' </summary>
    Private m_OldMin_Max_ID As System.Nullable(Of Decimal)
    Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldItem_Name_TX As String
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldCategory_Name_TX As String
    Private m_OldDept_ID As System.Nullable(Of Decimal)
    Private m_OldDept_Name_TX As String
    Private m_OldStart_DT As System.Nullable(Of DateTime)
    Private m_OldEnd_DT As System.Nullable(Of DateTime)
    Private m_OldMin_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldMax_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldMin_Order_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldOrder_Multiplier_NR As System.Nullable(Of Decimal)
    Private m_OldActiv_YN As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' The baseline written by AcceptChanges and exposed through the Original properties.
    ''' </summary>
    Private m_OrgMin_Max_ID As System.Nullable(Of Decimal)
    Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgItem_Name_TX As String
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Private m_OrgCategory_Name_TX As String
    Private m_OrgDept_ID As System.Nullable(Of Decimal)
    Private m_OrgDept_Name_TX As String
    Private m_OrgStart_DT As System.Nullable(Of DateTime)
    Private m_OrgEnd_DT As System.Nullable(Of DateTime)
    Private m_OrgMin_Qty_NR As System.Nullable(Of Decimal)
    Private m_OrgMax_Qty_NR As System.Nullable(Of Decimal)
    Private m_OrgMin_Order_Qty_NR As System.Nullable(Of Decimal)
    Private m_OrgOrder_Multiplier_NR As System.Nullable(Of Decimal)
    Private m_OrgActiv_YN As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As System.Nullable(Of DateTime)

    Public Property Min_Max_ID() As System.Nullable(Of Decimal)
        Get
            ' Both branches return the stored value; an empty field passes through as Nothing.
            If m_Min_Max_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Min_Max_ID
            End If
        End Get
        Set
            ' The setter stores a value and raises a notification only on a real change. The first
            ' two tests catch a switch between empty and a value. The third uses VB's lifted
            ' comparison, which gives Nothing when either side is empty, and an If treats Nothing
            ' as False. For example, going from 5 to 7 reaches the third test and notifies, while
            ' 5 to 5, or empty to empty, matches no test and changes nothing.
            If value.HasValue And m_Min_Max_ID Is Nothing Then
                m_Min_Max_ID = value
                NotifyPropertyChanged("Min_Max_ID")
            ElseIf m_Min_Max_ID.HasValue And value Is Nothing Then
                m_Min_Max_ID = value
                NotifyPropertyChanged("Min_Max_ID")
            ElseIf Not value = m_Min_Max_ID Then
                m_Min_Max_ID = value
                NotifyPropertyChanged("Min_Max_ID")
            End If
        End Set
    End Property

    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            If m_Warehouse_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Warehouse_ID
            End If
        End Get
        Set
            ' Uses the same change test as Min_Max_ID. Warehouse_ID is one of the required columns
            ' registered in Validate.
            If value.HasValue And m_Warehouse_ID Is Nothing Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID.HasValue And value Is Nothing Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Not value = m_Warehouse_ID Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set
            ' String setters treat Nothing and an empty string as the same value. Going from
            ' Nothing to "" or back matches no test, so the stored value stays as it was and no
            ' notification fires. Non-empty values are compared with String.Equals, which is
            ' ordinal and case-sensitive, so "north" to "North" counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not value.Equals(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property

    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Item_ID
            End If
        End Get
        Set
            ' The UPC lookup in Validate writes through this setter, so a looked-up id equal to
            ' the current one raises no notification.
            If value.HasValue And m_Item_ID Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And value Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not value = m_Item_ID Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Item_Name_TX) Then
                m_Item_Name_TX = value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Item_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Item_Name_TX = value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Item_Name_TX) AndAlso Not value.Equals(m_Item_Name_TX) Then
                m_Item_Name_TX = value
                NotifyPropertyChanged("Item_Name_TX")
            End If
        End Set
    End Property

    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            If m_Category_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Category_ID
            End If
        End Get
        Set
            If value.HasValue And m_Category_ID Is Nothing Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And value Is Nothing Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf Not value = m_Category_ID Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set
            ' Follows the same empty-versus-text rules as Warehouse_Name_TX. The UPC lookup fills
            ' this from the matched item's Category.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category_Name_TX) Then
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Category_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_TX) AndAlso Not value.Equals(m_Category_Name_TX) Then
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            End If
        End Set
    End Property

    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            If m_Dept_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Dept_ID
            End If
        End Get
        Set
            If value.HasValue And m_Dept_ID Is Nothing Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And value Is Nothing Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Not value = m_Dept_ID Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not value.Equals(m_Dept_Name_TX) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property

    Public Property Start_DT() As System.Nullable(Of DateTime)
        Get
            If m_Start_DT Is Nothing Then
                Return Nothing
            Else
                ' The Nothing check above ensures the conversion to DateTime for the Nullable
                ' constructor has a value to read. The result equals the stored field.
                Return New System.Nullable(Of DateTime)(m_Start_DT)
            End If
        End Get
        Set
            ' DateTime equality compares ticks, so two values on the same day that differ only in
            ' time of day still count as a change.
            If value.HasValue And m_Start_DT Is Nothing Then
                m_Start_DT = value
                NotifyPropertyChanged("Start_DT")
            ElseIf m_Start_DT.HasValue And value Is Nothing Then
                m_Start_DT = value
                NotifyPropertyChanged("Start_DT")
            ElseIf Not value = m_Start_DT Then
                m_Start_DT = value
                NotifyPropertyChanged("Start_DT")
            End If
        End Set
    End Property

    Public Property End_DT() As System.Nullable(Of DateTime)
        Get
            If m_End_DT Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of DateTime)(m_End_DT)
            End If
        End Get
        Set
            ' Follows the same rules as Start_DT. No check here ties End_DT to Start_DT, so the
            ' two dates are stored independently.
            If value.HasValue And m_End_DT Is Nothing Then
                m_End_DT = value
                NotifyPropertyChanged("End_DT")
            ElseIf m_End_DT.HasValue And value Is Nothing Then
                m_End_DT = value
                NotifyPropertyChanged("End_DT")
            ElseIf Not value = m_End_DT Then
                m_End_DT = value
                NotifyPropertyChanged("End_DT")
            End If
        End Set
    End Property

    Public Property Min_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If m_Min_Qty_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Min_Qty_NR
            End If
        End Get
        Set
            ' No check here ties Min_Qty_NR to Max_Qty_NR or to Min_Order_Qty_NR; each quantity is
            ' stored as given once it passes the change test.
            If value.HasValue And m_Min_Qty_NR Is Nothing Then
                m_Min_Qty_NR = value
                NotifyPropertyChanged("Min_Qty_NR")
            ElseIf m_Min_Qty_NR.HasValue And value Is Nothing Then
                m_Min_Qty_NR = value
                NotifyPropertyChanged("Min_Qty_NR")
            ElseIf Not value = m_Min_Qty_NR Then
                m_Min_Qty_NR = value
                NotifyPropertyChanged("Min_Qty_NR")
            End If
        End Set
    End Property

    Public Property Max_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If m_Max_Qty_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Max_Qty_NR
            End If
        End Get
        Set
            If value.HasValue And m_Max_Qty_NR Is Nothing Then
                m_Max_Qty_NR = value
                NotifyPropertyChanged("Max_Qty_NR")
            ElseIf m_Max_Qty_NR.HasValue And value Is Nothing Then
                m_Max_Qty_NR = value
                NotifyPropertyChanged("Max_Qty_NR")
            ElseIf Not value = m_Max_Qty_NR Then
                m_Max_Qty_NR = value
                NotifyPropertyChanged("Max_Qty_NR")
            End If
        End Set
    End Property

    Public Property Min_Order_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If m_Min_Order_Qty_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Min_Order_Qty_NR
            End If
        End Get
        Set
            If value.HasValue And m_Min_Order_Qty_NR Is Nothing Then
                m_Min_Order_Qty_NR = value
                NotifyPropertyChanged("Min_Order_Qty_NR")
            ElseIf m_Min_Order_Qty_NR.HasValue And value Is Nothing Then
                m_Min_Order_Qty_NR = value
                NotifyPropertyChanged("Min_Order_Qty_NR")
            ElseIf Not value = m_Min_Order_Qty_NR Then
                m_Min_Order_Qty_NR = value
                NotifyPropertyChanged("Min_Order_Qty_NR")
            End If
        End Set
    End Property

    Public Property Order_Multiplier_NR() As System.Nullable(Of Decimal)
        Get
            If m_Order_Multiplier_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Order_Multiplier_NR
            End If
        End Get
        Set
            ' Order_Multiplier_NR is neither set by LoadDefaults nor listed as required, so it
            ' stays empty unless it is loaded or assigned.
            If value.HasValue And m_Order_Multiplier_NR Is Nothing Then
                m_Order_Multiplier_NR = value
                NotifyPropertyChanged("Order_Multiplier_NR")
            ElseIf m_Order_Multiplier_NR.HasValue And value Is Nothing Then
                m_Order_Multiplier_NR = value
                NotifyPropertyChanged("Order_Multiplier_NR")
            ElseIf Not value = m_Order_Multiplier_NR Then
                m_Order_Multiplier_NR = value
                NotifyPropertyChanged("Order_Multiplier_NR")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set
            ' LoadDefaults sets "Y", but the setter accepts any text; only the empty-versus-text
            ' and case-sensitive rules of the other string setters apply.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set
            ' The audit columns are only carried by this class: it copies them in and out but
            ' never fills them itself.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of DateTime)(m_Creat_DT)
            End If
        End Get
        Set
            If value.HasValue And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And value Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not value = m_Creat_DT Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of DateTime)(m_Mod_DT)
            End If
        End Get
        Set
            If value.HasValue And m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And value Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not value = m_Mod_DT Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Each Original property returns the value captured by the last AcceptChanges. Before any
    ''' acceptance, such as right after the column constructor, it returns Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalMin_Max_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMin_Max_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Name_TX() As String
        Get
            Return m_OrgItem_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_Name_TX() As String
        Get
            Return m_OrgCategory_Name_TX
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

    Public ReadOnly Property OriginalStart_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgStart_DT
        End Get
    End Property

    Public ReadOnly Property OriginalEnd_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgEnd_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMin_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMin_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalMax_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMax_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalMin_Order_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMin_Order_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalOrder_Multiplier_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgOrder_Multiplier_NR
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property


    ''' <summary>
    ''' The key reported to the base class is Min_Max_ID, boxed as Object. It is Nothing for a row
    ''' that has no id yet.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Me.Min_Max_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so a freshly loaded row reports its DTO values as its
    ''' Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As PosCommon.dtoV_MinMaxMassChange)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Passing Accept as False keeps the previous baseline, so the loaded values show up as changes
    ''' against it.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As PosCommon.dtoV_MinMaxMassChange, Accept As Boolean)
        ' Every column below is written through its setter inside this bracket, so the setters'
        ' change tests and notifications run for each value.
        Me.StartDataLoad()
        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' DtoGUID and IsDeleted come from the DTO as well, so a row marked deleted keeps that mark
        ' after a reload.
        Me.IsDeleted = dto.IsDeleted


        ' Because values pass through the setters, a DTO string that is Nothing where the current
        ' value is "" (or the reverse) leaves the current value in place, while a nullable number
        ' or date always follows the DTO.
        Me.Min_Max_ID = dto.Min_Max_ID
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Item_ID = dto.Item_ID
        Me.Item_Name_TX = dto.Item_Name_TX
        Me.Category_ID = dto.Category_ID
        Me.Category_Name_TX = dto.Category_Name_TX
        Me.Dept_ID = dto.Dept_ID
        Me.Dept_Name_TX = dto.Dept_Name_TX
        Me.Start_DT = dto.Start_DT
        Me.End_DT = dto.End_DT
        Me.Min_Qty_NR = dto.Min_Qty_NR
        Me.Max_Qty_NR = dto.Max_Qty_NR
        Me.Min_Order_Qty_NR = dto.Min_Order_Qty_NR
        Me.Order_Multiplier_NR = dto.Order_Multiplier_NR
        Me.Activ_YN = dto.Activ_YN
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT

        Me.EndDataLoad()
        ' Accepting after EndDataLoad makes the Org copies match exactly what was loaded.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Child DTOs are loaded last, once this row's own values and baseline are settled.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO from the current property values, replacing any DTO held from an earlier
    ''' load or call.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_MinMaxMassChange
        Me.m_Dto = New PosCommon.dtoV_MinMaxMassChange
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes priority over changed: a new row gets only IsInserted, and HasChanges is
        ' set only for an existing row with changes. A row with neither leaves both flags at the
        ' DTO's own defaults.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If

        ' Values are read through the getters, which return exactly the stored fields, including
        ' Nothing for empty columns.
        Me.m_Dto.Min_Max_ID = Me.Min_Max_ID
        Me.m_Dto.Warehouse_ID = Me.Warehouse_ID
        Me.m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        Me.m_Dto.Item_ID = Me.Item_ID
        Me.m_Dto.Item_Name_TX = Me.Item_Name_TX
        Me.m_Dto.Category_ID = Me.Category_ID
        Me.m_Dto.Category_Name_TX = Me.Category_Name_TX
        Me.m_Dto.Dept_ID = Me.Dept_ID
        Me.m_Dto.Dept_Name_TX = Me.Dept_Name_TX
        Me.m_Dto.Start_DT = Me.Start_DT
        Me.m_Dto.End_DT = Me.End_DT
        Me.m_Dto.Min_Qty_NR = Me.Min_Qty_NR
        Me.m_Dto.Max_Qty_NR = Me.Max_Qty_NR
        Me.m_Dto.Min_Order_Qty_NR = Me.Min_Order_Qty_NR
        Me.m_Dto.Order_Multiplier_NR = Me.Order_Multiplier_NR
        Me.m_Dto.Activ_YN = Me.Activ_YN
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT

        ' Called only after m_Dto has been created and filled, so the child DTO step works on the
        ' same instance that is returned.
        Me.GetChildDtos()

        Return Me.m_Dto
    End Function

    ''' <summary>
    ''' Copies all twenty column values into a new row that gets a fresh DtoGUID, so the copy is not
    ''' linked to this row's DTO identity. IsDeleted, ParentList, the Old and Original copies, the
    ''' sales totals and Selected are not carried over. The values arrive through the setters after
    ''' the parameterless constructor has run, so each non-empty column raises a change notification
    ''' on the copy.
    ''' </summary>
    Public Function GetClone() As V_MinMaxMassChange
        Return New V_MinMaxMassChange() With {
            .DtoGUID = System.Guid.NewGuid,
            .Min_Max_ID = Me.Min_Max_ID,
            .Warehouse_ID = Me.Warehouse_ID,
            .Warehouse_Name_TX = Me.Warehouse_Name_TX,
            .Item_ID = Me.Item_ID,
            .Item_Name_TX = Me.Item_Name_TX,
            .Category_ID = Me.Category_ID,
            .Category_Name_TX = Me.Category_Name_TX,
            .Dept_ID = Me.Dept_ID,
            .Dept_Name_TX = Me.Dept_Name_TX,
            .Start_DT = Me.Start_DT,
            .End_DT = Me.End_DT,
            .Min_Qty_NR = Me.Min_Qty_NR,
            .Max_Qty_NR = Me.Max_Qty_NR,
            .Min_Order_Qty_NR = Me.Min_Order_Qty_NR,
            .Order_Multiplier_NR = Me.Order_Multiplier_NR,
            .Activ_YN = Me.Activ_YN,
            .Creat_BY = Me.Creat_BY,
            .Creat_DT = Me.Creat_DT,
            .Mod_BY = Me.Mod_BY,
            .Mod_DT = Me.Mod_DT
        }
    End Function

#End Region


End Class
