' Holds one min/max quantity record as an editable object that keeps three copies of every column:
' the working values, a snapshot taken when an edit starts, and a baseline fixed by AcceptChanges.
' Column properties update the working copy and raise a change notification only when the value
' really differs. BeginEdit and CancelEdit copy values into and back out of the snapshot, and
' AcceptChanges copies them into the baseline that the Original properties expose. Data comes in
' through LoadDataFromDto, which assigns every column between StartDataLoad and EndDataLoad and
' then accepts by default, and goes out through GetDto, which builds a new dtoMinMax with the
' status flags. A new column must be added to the fields, constructor, AcceptChanges, BeginEdit,
' CancelEdit, both dto methods and GetClone, or one of these paths will silently drop it.
Imports PosCommon
Imports System.ComponentModel
Imports GalriVik.GlobalHelper

Partial Public Class MinMax
    Inherits GalriVik.BaseBizDataObject

#Region " Public Class Methods "

    ''' <summary>
    ''' Identity used for data transfer; it is copied to and from the dto's DtoGUID, and GetClone
    ''' gives each clone a newly generated one instead of copying it.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' The last dto this object was loaded from or built into; LoadDataFromDto keeps the caller's
    ''' instance, while GetDto replaces it with a newly created one before filling it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoMinMax

    ''' <summary>
    ''' Working copy of each column, from here down to m_Warehouse_Name_TX; the property setters
    ''' write these fields, and GetDto and GetClone read them back through the getters.
    ''' </summary>
    Private m_Min_Max_ID As Nullable(Of Decimal)

    Private m_Warehouse_ID As Nullable(Of Decimal)

    Private m_Item_ID As Nullable(Of Decimal)

    Private m_Start_DT As Nullable(Of Date)

    Private m_End_DT As Nullable(Of Date)

    Private m_Min_Qty_NR As Nullable(Of Decimal)

    Private m_Max_Qty_NR As Nullable(Of Decimal)

    Private m_Creat_BY As String

    Private m_Creat_DT As Nullable(Of Date)

    Private m_Mod_DT As Nullable(Of Date)

    Private m_Mod_BY As String

    Private m_Activ_YN As String

    Private m_Min_Order_Qty_NR As Nullable(Of Decimal)

    Private m_Order_Multiplier_NR As Nullable(Of Decimal)

    Private m_Current_Start_DT As Nullable(Of Date)

    Private m_Current_End_DT As Nullable(Of Date)

    Private m_Warehouse_Name_TX As String

    ''' <summary>
    ''' Snapshot fields written by BeginEdit and copied back by CancelEdit; they are written only
    ''' when an edit starts while none is open, so they can hold values from an earlier edit.
    ''' </summary>
    Private m_OldMin_Max_ID As Nullable(Of Decimal)

    Private m_OldWarehouse_ID As Nullable(Of Decimal)

    Private m_OldItem_ID As Nullable(Of Decimal)

    Private m_OldStart_DT As Nullable(Of Date)

    Private m_OldEnd_DT As Nullable(Of Date)

    Private m_OldMin_Qty_NR As Nullable(Of Decimal)

    Private m_OldMax_Qty_NR As Nullable(Of Decimal)

    Private m_OldCreat_BY As String

    Private m_OldCreat_DT As Nullable(Of Date)

    Private m_OldMod_DT As Nullable(Of Date)

    Private m_OldMod_BY As String

    Private m_OldActiv_YN As String

    Private m_OldMin_Order_Qty_NR As Nullable(Of Decimal)

    Private m_OldOrder_Multiplier_NR As Nullable(Of Decimal)

    Private m_OldCurrent_Start_DT As Nullable(Of Date)

    Private m_OldCurrent_End_DT As Nullable(Of Date)

    Private m_OldWarehouse_Name_TX As String

    ''' <summary>
    ''' Baseline fields exposed read-only by the Original properties; in this class only
    ''' AcceptChanges writes them, so they keep whatever they held until it runs.
    ''' </summary>
    Private m_OrgMin_Max_ID As Nullable(Of Decimal)

    Private m_OrgWarehouse_ID As Nullable(Of Decimal)

    Private m_OrgItem_ID As Nullable(Of Decimal)

    Private m_OrgStart_DT As Nullable(Of Date)

    Private m_OrgEnd_DT As Nullable(Of Date)

    Private m_OrgMin_Qty_NR As Nullable(Of Decimal)

    Private m_OrgMax_Qty_NR As Nullable(Of Decimal)

    Private m_OrgCreat_BY As String

    Private m_OrgCreat_DT As Nullable(Of Date)

    Private m_OrgMod_DT As Nullable(Of Date)

    Private m_OrgMod_BY As String

    Private m_OrgActiv_YN As String

    Private m_OrgMin_Order_Qty_NR As Nullable(Of Decimal)

    Private m_OrgOrder_Multiplier_NR As Nullable(Of Decimal)

    Private m_OrgCurrent_Start_DT As Nullable(Of Date)

    Private m_OrgCurrent_End_DT As Nullable(Of Date)

    Private m_OrgWarehouse_Name_TX As String


    ''' <summary>
    ''' Default for a new record: active flag "Y". It goes through the Activ_YN setter, so an empty
    ''' field takes the value and raises a notification, while a field already holding "Y" is left
    ''' alone.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Me.Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' All setup for a blank object is left to LoadNew; GetClone builds on this constructor before
    ''' overwriting the properties.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the working copy by writing the fields directly, so no setter comparison or
    ''' notification runs, LoadNew is not called, and the snapshot and baseline stay unset until
    ''' BeginEdit or AcceptChanges. Parameters follow the field order, and many share a type, so
    ''' swapping two Decimal or Date arguments still compiles.
    ''' </summary>
    Public Sub New(ByVal nMin_Max_ID As Nullable(Of Decimal), ByVal nWarehouse_ID As Nullable(Of Decimal), ByVal nItem_ID As Nullable(Of Decimal), ByVal nStart_DT As Nullable(Of Date), ByVal nEnd_DT As Nullable(Of Date), ByVal nMin_Qty_NR As Nullable(Of Decimal), ByVal nMax_Qty_NR As Nullable(Of Decimal), ByVal nCreat_BY As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nMin_Order_Qty_NR As Nullable(Of Decimal), ByVal nOrder_Multiplier_NR As Nullable(Of Decimal), ByVal nCurrent_Start_DT As Nullable(Of Date), ByVal nCurrent_End_DT As Nullable(Of Date), ByVal nWarehouse_Name_TX As String)

        Me.m_Min_Max_ID = nMin_Max_ID

        Me.m_Warehouse_ID = nWarehouse_ID

        Me.m_Item_ID = nItem_ID

        Me.m_Start_DT = nStart_DT

        Me.m_End_DT = nEnd_DT

        Me.m_Min_Qty_NR = nMin_Qty_NR

        Me.m_Max_Qty_NR = nMax_Qty_NR

        Me.m_Creat_BY = nCreat_BY

        Me.m_Creat_DT = nCreat_DT

        Me.m_Mod_DT = nMod_DT

        Me.m_Mod_BY = nMod_BY

        Me.m_Activ_YN = nActiv_YN

        Me.m_Min_Order_Qty_NR = nMin_Order_Qty_NR

        Me.m_Order_Multiplier_NR = nOrder_Multiplier_NR

        Me.m_Current_Start_DT = nCurrent_Start_DT

        Me.m_Current_End_DT = nCurrent_End_DT

        Me.m_Warehouse_Name_TX = nWarehouse_Name_TX


    End Sub

    ''' <summary>
    ''' The collection holding this object, if any; CancelEdit uses it to remove a new object.
    ''' Friend access lets code in the same assembly assign it without going through ParentList.
    ''' </summary>
    Friend m_ParentList As MinMaxCollection

    Public Property ParentList() As MinMaxCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As MinMaxCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Makes the working values the new baseline, after which each Original property reports the
    ''' value current at this call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgMin_Max_ID = Me.m_Min_Max_ID

        Me.m_OrgWarehouse_ID = Me.m_Warehouse_ID

        Me.m_OrgItem_ID = Me.m_Item_ID

        Me.m_OrgStart_DT = Me.m_Start_DT

        Me.m_OrgEnd_DT = Me.m_End_DT

        Me.m_OrgMin_Qty_NR = Me.m_Min_Qty_NR

        Me.m_OrgMax_Qty_NR = Me.m_Max_Qty_NR

        Me.m_OrgCreat_BY = Me.m_Creat_BY

        Me.m_OrgCreat_DT = Me.m_Creat_DT

        Me.m_OrgMod_DT = Me.m_Mod_DT

        Me.m_OrgMod_BY = Me.m_Mod_BY

        Me.m_OrgActiv_YN = Me.m_Activ_YN

        Me.m_OrgMin_Order_Qty_NR = Me.m_Min_Order_Qty_NR

        Me.m_OrgOrder_Multiplier_NR = Me.m_Order_Multiplier_NR

        Me.m_OrgCurrent_Start_DT = Me.m_Current_Start_DT

        Me.m_OrgCurrent_End_DT = Me.m_Current_End_DT

        Me.m_OrgWarehouse_Name_TX = Me.m_Warehouse_Name_TX


        ' The base call runs only after every baseline field is updated, so anything it does sees
        ' the new baseline.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Opens an edit by copying the working values into the snapshot. Repeated calls during one
    ''' open edit keep the first snapshot: with Min_Qty_NR at 5, BeginEdit, set 8, BeginEdit again,
    ''' set 9, then CancelEdit restores 5, not 8.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If (Not Me.m_Editing) Then
            Me.m_OldMin_Max_ID = Me.m_Min_Max_ID

            Me.m_OldWarehouse_ID = Me.m_Warehouse_ID

            Me.m_OldItem_ID = Me.m_Item_ID

            Me.m_OldStart_DT = Me.m_Start_DT

            Me.m_OldEnd_DT = Me.m_End_DT

            Me.m_OldMin_Qty_NR = Me.m_Min_Qty_NR

            Me.m_OldMax_Qty_NR = Me.m_Max_Qty_NR

            Me.m_OldCreat_BY = Me.m_Creat_BY

            Me.m_OldCreat_DT = Me.m_Creat_DT

            Me.m_OldMod_DT = Me.m_Mod_DT

            Me.m_OldMod_BY = Me.m_Mod_BY

            Me.m_OldActiv_YN = Me.m_Activ_YN

            Me.m_OldMin_Order_Qty_NR = Me.m_Min_Order_Qty_NR

            Me.m_OldOrder_Multiplier_NR = Me.m_Order_Multiplier_NR

            Me.m_OldCurrent_Start_DT = Me.m_Current_Start_DT

            Me.m_OldCurrent_End_DT = Me.m_Current_End_DT

            Me.m_OldWarehouse_Name_TX = Me.m_Warehouse_Name_TX

        End If

        ' Set in every case, so a second call while editing changes nothing else.
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back to the snapshot, but only while an edit is open, because outside an edit the
    ''' snapshot fields may be stale or never set.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If (Me.m_Editing) Then
            ' Values are restored by writing the fields directly, so no change notifications fire
            ' for the rolled-back columns.
            Me.m_Min_Max_ID = Me.m_OldMin_Max_ID

            Me.m_Warehouse_ID = Me.m_OldWarehouse_ID

            Me.m_Item_ID = Me.m_OldItem_ID

            Me.m_Start_DT = Me.m_OldStart_DT

            Me.m_End_DT = Me.m_OldEnd_DT

            Me.m_Min_Qty_NR = Me.m_OldMin_Qty_NR

            Me.m_Max_Qty_NR = Me.m_OldMax_Qty_NR

            Me.m_Creat_BY = Me.m_OldCreat_BY

            Me.m_Creat_DT = Me.m_OldCreat_DT

            Me.m_Mod_DT = Me.m_OldMod_DT

            Me.m_Mod_BY = Me.m_OldMod_BY

            Me.m_Activ_YN = Me.m_OldActiv_YN

            Me.m_Min_Order_Qty_NR = Me.m_OldMin_Order_Qty_NR

            Me.m_Order_Multiplier_NR = Me.m_OldOrder_Multiplier_NR

            Me.m_Current_Start_DT = Me.m_OldCurrent_Start_DT

            Me.m_Current_End_DT = Me.m_OldCurrent_End_DT

            Me.m_Warehouse_Name_TX = Me.m_OldWarehouse_Name_TX

        End If
        ' This removal does not depend on m_Editing: an object flagged by m_NewObject that has a
        ' parent list is removed on any CancelEdit call. And evaluates both sides, which is
        ' harmless here because neither side has an effect.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Closes the edit so the next BeginEdit takes a fresh snapshot.
        Me.m_Editing = False
    End Sub

    ''' <summary>
    ''' Plain accessor with no comparison or notification, unlike the column properties below.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns a new Nullable holding the same value, or Nothing with HasValue False
    ''' when the field is empty; for a value type this gives the same result as returning the field.
    ''' </summary>
    Public Property Min_Max_ID() As Nullable(Of Decimal)
        Get
            If (Me.m_Min_Max_ID.HasValue) Then
                Return New Nullable(Of Decimal)(Me.m_Min_Max_ID.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The setter stores and notifies only on a real change, split into three cases: empty
            ' to value, value to empty, or two different values. With the field at 10, setting 10
            ' does nothing, setting Nothing stores and notifies, and setting 12 afterwards stores
            ' and notifies again; setting Nothing on an empty field matches no case.
            If (value.HasValue And (Not Me.m_Min_Max_ID.HasValue)) Then
                'value has changed
                Me.m_Min_Max_ID = value
                Me.NotifyPropertyChanged("Min_Max_ID")
                Return
            End If

            ' And rather than AndAlso is used in the first two checks; HasValue cannot throw, so
            ' evaluating both sides changes nothing.
            If (Me.m_Min_Max_ID.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_Min_Max_ID = value
                Me.NotifyPropertyChanged("Min_Max_ID")
                Return
            End If

            ' AndAlso keeps Equals from running unless both sides have values. Decimal equality is
            ' numeric, so setting 5.00 over 5.0 counts as no change and the stored scale stays
            ' 5.0.
            If (value.HasValue AndAlso Me.m_Min_Max_ID.HasValue AndAlso (Not value.Equals(Me.m_Min_Max_ID))) Then
                'value has changed
                Me.m_Min_Max_ID = value
                Me.NotifyPropertyChanged("Min_Max_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Warehouse_ID uses the same three-case pattern; changing it leaves Warehouse_Name_TX as it
    ''' was, since the two columns are set independently.
    ''' </summary>
    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            If (Me.m_Warehouse_ID.HasValue) Then
                Return New Nullable(Of Decimal)(Me.m_Warehouse_ID.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue And (Not Me.m_Warehouse_ID.HasValue)) Then
                'value has changed
                Me.m_Warehouse_ID = value
                Me.NotifyPropertyChanged("Warehouse_ID")
                Return
            End If

            If (Me.m_Warehouse_ID.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_Warehouse_ID = value
                Me.NotifyPropertyChanged("Warehouse_ID")
                Return
            End If

            If (value.HasValue AndAlso Me.m_Warehouse_ID.HasValue AndAlso (Not value.Equals(Me.m_Warehouse_ID))) Then
                'value has changed
                Me.m_Warehouse_ID = value
                Me.NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If (Me.m_Item_ID.HasValue) Then
                Return New Nullable(Of Decimal)(Me.m_Item_ID.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue And (Not Me.m_Item_ID.HasValue)) Then
                'value has changed
                Me.m_Item_ID = value
                ' The notification name is a string literal; if the property is renamed without
                ' changing this text, listeners are told about the old name.
                Me.NotifyPropertyChanged("Item_ID")
                Return
            End If

            If (Me.m_Item_ID.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_Item_ID = value
                Me.NotifyPropertyChanged("Item_ID")
                Return
            End If

            If (value.HasValue AndAlso Me.m_Item_ID.HasValue AndAlso (Not value.Equals(Me.m_Item_ID))) Then
                'value has changed
                Me.m_Item_ID = value
                Me.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date columns use the same pattern as the decimal ones; only the comparison in the third case
    ''' differs.
    ''' </summary>
    Public Property Start_DT() As Nullable(Of Date)
        Get
            If (Me.m_Start_DT.HasValue) Then
                Return New Nullable(Of Date)(Me.m_Start_DT.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Date))
            If (value.HasValue And (Not Me.m_Start_DT.HasValue)) Then
                'value has changed
                Me.m_Start_DT = value
                Me.NotifyPropertyChanged("Start_DT")
                Return
            End If

            If (Me.m_Start_DT.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_Start_DT = value
                Me.NotifyPropertyChanged("Start_DT")
                Return
            End If

            ' DateTime equality compares ticks and ignores Kind, so a local and a UTC value with
            ' the same ticks count as unchanged and the old Kind is kept.
            If (value.HasValue AndAlso Me.m_Start_DT.HasValue AndAlso (Not value.Equals(Me.m_Start_DT))) Then
                'value has changed
                Me.m_Start_DT = value
                Me.NotifyPropertyChanged("Start_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter checks nothing against Start_DT; any date, or Nothing, is stored as given.
    ''' </summary>
    Public Property End_DT() As Nullable(Of Date)
        Get
            If (Me.m_End_DT.HasValue) Then
                Return New Nullable(Of Date)(Me.m_End_DT.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Date))
            If (value.HasValue And (Not Me.m_End_DT.HasValue)) Then
                'value has changed
                Me.m_End_DT = value
                Me.NotifyPropertyChanged("End_DT")
                Return
            End If

            If (Me.m_End_DT.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_End_DT = value
                Me.NotifyPropertyChanged("End_DT")
                Return
            End If

            If (value.HasValue AndAlso Me.m_End_DT.HasValue AndAlso (Not value.Equals(Me.m_End_DT))) Then
                'value has changed
                Me.m_End_DT = value
                Me.NotifyPropertyChanged("End_DT")
            End If
        End Set
    End Property

    Public Property Min_Qty_NR() As Nullable(Of Decimal)
        Get
            If (Me.m_Min_Qty_NR.HasValue) Then
                Return New Nullable(Of Decimal)(Me.m_Min_Qty_NR.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The test is HasValue, not a nonzero check: setting 0 on an empty field is a change
            ' and raises a notification, and zero or negative quantities take the same path as any
            ' other value.
            If (value.HasValue And (Not Me.m_Min_Qty_NR.HasValue)) Then
                'value has changed
                Me.m_Min_Qty_NR = value
                Me.NotifyPropertyChanged("Min_Qty_NR")
                Return
            End If

            If (Me.m_Min_Qty_NR.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_Min_Qty_NR = value
                Me.NotifyPropertyChanged("Min_Qty_NR")
                Return
            End If

            If (value.HasValue AndAlso Me.m_Min_Qty_NR.HasValue AndAlso (Not value.Equals(Me.m_Min_Qty_NR))) Then
                'value has changed
                Me.m_Min_Qty_NR = value
                Me.NotifyPropertyChanged("Min_Qty_NR")
            End If
        End Set
    End Property

    Public Property Max_Qty_NR() As Nullable(Of Decimal)
        Get
            If (Me.m_Max_Qty_NR.HasValue) Then
                Return New Nullable(Of Decimal)(Me.m_Max_Qty_NR.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue And (Not Me.m_Max_Qty_NR.HasValue)) Then
                'value has changed
                Me.m_Max_Qty_NR = value
                Me.NotifyPropertyChanged("Max_Qty_NR")
                Return
            End If

            If (Me.m_Max_Qty_NR.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_Max_Qty_NR = value
                Me.NotifyPropertyChanged("Max_Qty_NR")
                Return
            End If

            If (value.HasValue AndAlso Me.m_Max_Qty_NR.HasValue AndAlso (Not value.Equals(Me.m_Max_Qty_NR))) Then
                'value has changed
                Me.m_Max_Qty_NR = value
                Me.NotifyPropertyChanged("Max_Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String columns follow the same three cases but treat Nothing and "" alike through
    ''' String.IsNullOrEmpty.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' Setting "" over Nothing, or Nothing over "", matches none of the three cases, so the
            ' field keeps its old empty form and nothing is raised.
            If ((Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(Me.m_Creat_BY))) Then
                'value has changed
                Me.m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
                Return
            End If

            ' Going from text to empty stores the given value unchanged, so either Nothing or ""
            ' can end up in the field depending on the caller.
            If ((Not String.IsNullOrEmpty(Me.m_Creat_BY)) And (String.IsNullOrEmpty(value))) Then
                'value has changed
                Me.m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
                Return
            End If

            ' String.Equals with a string argument is ordinal and case-sensitive, so changing
            ' "abc" to "ABC" counts as a change.
            If ((Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(Me.m_Creat_BY)) AndAlso (Not value.Equals(Me.m_Creat_BY))) Then
                'value has changed
                Me.m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If (Me.m_Creat_DT.HasValue) Then
                Return New Nullable(Of Date)(Me.m_Creat_DT.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Date))
            If (value.HasValue And (Not Me.m_Creat_DT.HasValue)) Then
                'value has changed
                Me.m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
                Return
            End If

            If (Me.m_Creat_DT.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
                Return
            End If

            If (value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso (Not value.Equals(Me.m_Creat_DT))) Then
                'value has changed
                Me.m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If (Me.m_Mod_DT.HasValue) Then
                Return New Nullable(Of Date)(Me.m_Mod_DT.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Date))
            If (value.HasValue And (Not Me.m_Mod_DT.HasValue)) Then
                'value has changed
                Me.m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
                Return
            End If

            If (Me.m_Mod_DT.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
                Return
            End If

            If (value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso (Not value.Equals(Me.m_Mod_DT))) Then
                'value has changed
                Me.m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal value As String)
            If ((Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(Me.m_Mod_BY))) Then
                'value has changed
                Me.m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
                Return
            End If

            If ((Not String.IsNullOrEmpty(Me.m_Mod_BY)) And (String.IsNullOrEmpty(value))) Then
                'value has changed
                Me.m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
                Return
            End If

            If ((Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(Me.m_Mod_BY)) AndAlso (Not value.Equals(Me.m_Mod_BY))) Then
                'value has changed
                Me.m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' Any non-empty text is accepted here; the only value this class assigns itself is "Y"
            ' in LoadDefaults.
            If ((Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(Me.m_Activ_YN))) Then
                'value has changed
                Me.m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
                Return
            End If

            If ((Not String.IsNullOrEmpty(Me.m_Activ_YN)) And (String.IsNullOrEmpty(value))) Then
                'value has changed
                Me.m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
                Return
            End If

            If ((Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(Me.m_Activ_YN)) AndAlso (Not value.Equals(Me.m_Activ_YN))) Then
                'value has changed
                Me.m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Min_Order_Qty_NR() As Nullable(Of Decimal)
        Get
            If (Me.m_Min_Order_Qty_NR.HasValue) Then
                Return New Nullable(Of Decimal)(Me.m_Min_Order_Qty_NR.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue And (Not Me.m_Min_Order_Qty_NR.HasValue)) Then
                'value has changed
                Me.m_Min_Order_Qty_NR = value
                Me.NotifyPropertyChanged("Min_Order_Qty_NR")
                Return
            End If

            If (Me.m_Min_Order_Qty_NR.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_Min_Order_Qty_NR = value
                Me.NotifyPropertyChanged("Min_Order_Qty_NR")
                Return
            End If

            If (value.HasValue AndAlso Me.m_Min_Order_Qty_NR.HasValue AndAlso (Not value.Equals(Me.m_Min_Order_Qty_NR))) Then
                'value has changed
                Me.m_Min_Order_Qty_NR = value
                Me.NotifyPropertyChanged("Min_Order_Qty_NR")
            End If
        End Set
    End Property

    Public Property Order_Multiplier_NR() As Nullable(Of Decimal)
        Get
            If (Me.m_Order_Multiplier_NR.HasValue) Then
                Return New Nullable(Of Decimal)(Me.m_Order_Multiplier_NR.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The multiplier is only stored and compared in this class; no arithmetic uses it
            ' here, so zero or negative values pass through unchanged.
            If (value.HasValue And (Not Me.m_Order_Multiplier_NR.HasValue)) Then
                'value has changed
                Me.m_Order_Multiplier_NR = value
                Me.NotifyPropertyChanged("Order_Multiplier_NR")
                Return
            End If

            If (Me.m_Order_Multiplier_NR.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_Order_Multiplier_NR = value
                Me.NotifyPropertyChanged("Order_Multiplier_NR")
                Return
            End If

            If (value.HasValue AndAlso Me.m_Order_Multiplier_NR.HasValue AndAlso (Not value.Equals(Me.m_Order_Multiplier_NR))) Then
                'value has changed
                Me.m_Order_Multiplier_NR = value
                Me.NotifyPropertyChanged("Order_Multiplier_NR")
            End If
        End Set
    End Property

    Public Property Current_Start_DT() As Nullable(Of Date)
        Get
            If (Me.m_Current_Start_DT.HasValue) Then
                Return New Nullable(Of Date)(Me.m_Current_Start_DT.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Date))
            If (value.HasValue And (Not Me.m_Current_Start_DT.HasValue)) Then
                'value has changed
                Me.m_Current_Start_DT = value
                Me.NotifyPropertyChanged("Current_Start_DT")
                Return
            End If

            If (Me.m_Current_Start_DT.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_Current_Start_DT = value
                Me.NotifyPropertyChanged("Current_Start_DT")
                Return
            End If

            If (value.HasValue AndAlso Me.m_Current_Start_DT.HasValue AndAlso (Not value.Equals(Me.m_Current_Start_DT))) Then
                'value has changed
                Me.m_Current_Start_DT = value
                Me.NotifyPropertyChanged("Current_Start_DT")
            End If
        End Set
    End Property

    Public Property Current_End_DT() As Nullable(Of Date)
        Get
            If (Me.m_Current_End_DT.HasValue) Then
                Return New Nullable(Of Date)(Me.m_Current_End_DT.Value)
            End If

            Return Nothing

        End Get
        Set(ByVal value As Nullable(Of Date))
            If (value.HasValue And (Not Me.m_Current_End_DT.HasValue)) Then
                'value has changed
                Me.m_Current_End_DT = value
                Me.NotifyPropertyChanged("Current_End_DT")
                Return
            End If

            If (Me.m_Current_End_DT.HasValue And (Not value.HasValue)) Then
                'value has changed
                Me.m_Current_End_DT = value
                Me.NotifyPropertyChanged("Current_End_DT")
                Return
            End If

            If (value.HasValue AndAlso Me.m_Current_End_DT.HasValue AndAlso (Not value.Equals(Me.m_Current_End_DT))) Then
                'value has changed
                Me.m_Current_End_DT = value
                Me.NotifyPropertyChanged("Current_End_DT")
            End If
        End Set
    End Property

    Public Property Warehouse_Name_TX() As String
        Get
            Return Me.m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            ' The name column is copied, snapshotted and accepted like every other column, so
            ' editing it marks a change in the same way as editing a key.
            If ((Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(Me.m_Warehouse_Name_TX))) Then
                'value has changed
                Me.m_Warehouse_Name_TX = value
                Me.NotifyPropertyChanged("Warehouse_Name_TX")
                Return
            End If

            If ((Not String.IsNullOrEmpty(Me.m_Warehouse_Name_TX)) And (String.IsNullOrEmpty(value))) Then
                'value has changed
                Me.m_Warehouse_Name_TX = value
                Me.NotifyPropertyChanged("Warehouse_Name_TX")
                Return
            End If

            If ((Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(Me.m_Warehouse_Name_TX)) AndAlso (Not value.Equals(Me.m_Warehouse_Name_TX))) Then
                'value has changed
                Me.m_Warehouse_Name_TX = value
                Me.NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original properties read the AcceptChanges baseline, not the BeginEdit snapshot;
    ''' comparing Min_Max_ID with OriginalMin_Max_ID shows whether the key has changed since the
    ''' last accept.
    ''' </summary>
    Public ReadOnly Property OriginalMin_Max_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgMin_Max_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStart_DT() As Nullable(Of Date)
        Get
            Return Me.m_OrgStart_DT
        End Get
    End Property

    Public ReadOnly Property OriginalEnd_DT() As Nullable(Of Date)
        Get
            Return Me.m_OrgEnd_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMin_Qty_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgMin_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalMax_Qty_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgMax_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalMin_Order_Qty_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgMin_Order_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalOrder_Multiplier_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgOrder_Multiplier_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCurrent_Start_DT() As Nullable(Of Date)
        Get
            Return Me.m_OrgCurrent_Start_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCurrent_End_DT() As Nullable(Of Date)
        Get
            Return Me.m_OrgCurrent_End_DT
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return Me.m_OrgWarehouse_Name_TX
        End Get
    End Property


    ''' <summary>
    ''' The key is passed to the base class as Object. Boxing a Nullable(Of Decimal) with no value
    ''' gives Nothing, otherwise a boxed Decimal, so callers see Nothing for an empty key rather
    ''' than an empty Nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Min_Max_ID
        End Get
    End Property

#End Region

#Region " Data Transfer Methods "

    ''' <summary>
    ''' Shortcut that always accepts, so the loaded values become the baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoMinMax)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Copies every dto value in through the property setters, so each one is compared and notified
    ''' as if a caller had set it. StartDataLoad and EndDataLoad surround just those assignments;
    ''' the accept and the child load come after. With Accept False the baseline keeps its earlier
    ''' values, so the loaded values read as changes against it.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoMinMax, ByVal Accept As Boolean)
        Me.StartDataLoad()
        Me.m_Dto = dto

        ' Identity and the deleted flag come over before any column, so they are already in place
        ' when the first column setter runs.
        Me.DtoGUID = dto.DtoGUID

        Me.IsDeleted = dto.IsDeleted

        Me.Min_Max_ID = dto.Min_Max_ID

        Me.Warehouse_ID = dto.Warehouse_ID

        Me.Item_ID = dto.Item_ID

        Me.Start_DT = dto.Start_DT

        Me.End_DT = dto.End_DT

        Me.Min_Qty_NR = dto.Min_Qty_NR

        Me.Max_Qty_NR = dto.Max_Qty_NR

        Me.Creat_BY = dto.Creat_BY

        Me.Creat_DT = dto.Creat_DT

        Me.Mod_DT = dto.Mod_DT

        Me.Mod_BY = dto.Mod_BY

        Me.Activ_YN = dto.Activ_YN

        Me.Min_Order_Qty_NR = dto.Min_Order_Qty_NR

        Me.Order_Multiplier_NR = dto.Order_Multiplier_NR

        Me.Current_Start_DT = dto.Current_Start_DT

        Me.Current_End_DT = dto.Current_End_DT

        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX

        Me.EndDataLoad()
        ' Accepting here sets the baseline after EndDataLoad, so it captures the values just
        ' loaded rather than the values held before.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Child dtos load last, once this object holds its values and, if Accept was True, its
        ' baseline.
        Me.LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on each call, so a dto returned earlier is not changed by later edits or
    ''' calls.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoMinMax
        Me.m_Dto = New PosCommon.dtoMinMax

        Me.m_Dto.DtoGUID = Me.DtoGUID

        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence, and at most one of the two flags is set here: an inserted
        ' object that was also edited reports only IsInserted, and an object with neither state
        ' sets neither.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If


        ' Columns are read through the getters, so an empty nullable column reaches the dto as
        ' Nothing.
        Me.m_Dto.Min_Max_ID = Me.Min_Max_ID

        Me.m_Dto.Warehouse_ID = Me.Warehouse_ID

        Me.m_Dto.Item_ID = Me.Item_ID

        Me.m_Dto.Start_DT = Me.Start_DT

        Me.m_Dto.End_DT = Me.End_DT

        Me.m_Dto.Min_Qty_NR = Me.Min_Qty_NR

        Me.m_Dto.Max_Qty_NR = Me.Max_Qty_NR

        Me.m_Dto.Creat_BY = Me.Creat_BY

        Me.m_Dto.Creat_DT = Me.Creat_DT

        Me.m_Dto.Mod_DT = Me.Mod_DT

        Me.m_Dto.Mod_BY = Me.Mod_BY

        Me.m_Dto.Activ_YN = Me.Activ_YN

        Me.m_Dto.Min_Order_Qty_NR = Me.Min_Order_Qty_NR

        Me.m_Dto.Order_Multiplier_NR = Me.Order_Multiplier_NR

        Me.m_Dto.Current_Start_DT = Me.Current_Start_DT

        Me.m_Dto.Current_End_DT = Me.Current_End_DT

        Me.m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX

        ' Runs once every column of m_Dto is filled and before that same instance is returned.
        Me.GetChildDtos()

        Return Me.m_Dto

    End Function

#End Region

#Region " Optional User Code - Add whatever you like in here"

    ''' <summary>
    ''' The copy is built with the parameterless constructor and the property setters, so LoadNew
    ''' runs first and each value that differs from what LoadNew left raises a notification on the
    ''' clone. It gets a new DtoGUID but keeps Min_Max_ID, so the source and the clone share a key.
    ''' ParentList, IsDeleted, the snapshot and the baseline are not copied, and AcceptChanges is
    ''' not called, so the clone's Original properties do not report these values.
    ''' </summary>
    Public Function GetClone() As MinMax
        Return New MinMax() With {.DtoGUID = System.Guid.NewGuid, .Min_Max_ID = Min_Max_ID, .Warehouse_ID = Warehouse_ID, .Item_ID = Item_ID, .Start_DT = Start_DT, .End_DT = End_DT, .Min_Qty_NR = Min_Qty_NR, .Max_Qty_NR = Max_Qty_NR, .Creat_BY = Creat_BY, .Creat_DT = Creat_DT, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Min_Order_Qty_NR = Min_Order_Qty_NR, .Order_Multiplier_NR = Order_Multiplier_NR, .Current_Start_DT = Current_Start_DT, .Current_End_DT = Current_End_DT, .Warehouse_Name_TX = Warehouse_Name_TX}
    End Function

#End Region

End Class
