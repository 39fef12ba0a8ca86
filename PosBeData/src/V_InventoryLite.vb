' Holds one inventory row (quantity, cost, receive and expiry dates, and location, warehouse,
' department, category and sub-category ids and names) as a bindable object that keeps three
' copies of every value: current, an edit snapshot and an accepted baseline. Data comes in through
' LoadDataFromDto, which writes each value through its property setter and, by default, then calls
' AcceptChanges so the baseline matches what was loaded. GetDto goes the other way and packs the
' current values, IsDeleted and an insert or change flag into a fresh dto. Edits are bracketed by
' BeginEdit, which snapshots the current values once, and CancelEdit, which copies them back. Each
' data property setter notifies only on a real change, so reloading identical data raises nothing.
Imports GalriVik
Imports PosCommon

Public Class V_InventoryLite
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Guid copied in from a dto by LoadDataFromDto and back out by GetDto; GetClone gives the copy
    ''' a fresh one, so a clone and its source never share it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The last dto this object loaded from or built; GetDto replaces it on every call rather than
    ''' updating the one that was loaded.
    ''' </summary>
    Private m_Dto As dtoV_InventoryLite
    ''' <summary>
    ''' Current values, read and written by the public properties; the constructors and CancelEdit
    ''' write these fields directly, which bypasses change notification.
    ''' </summary>
    Private m_Qty_Available_NR As System.Nullable(Of System.Decimal)
    Private m_Location_ID As System.Nullable(Of System.Decimal)
    Private m_Item_ID As System.Nullable(Of System.Decimal)
    Private m_Total_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_First_Receive_DT As System.Nullable(Of System.DateTime)
    Private m_Last_Receive_DT As System.Nullable(Of System.DateTime)
    Private m_Product_Exp_DT As System.Nullable(Of System.DateTime)
    Private m_Location_Name_TX As String
    Private m_Warehouse_ID As System.Nullable(Of System.Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Dept_ID As System.Nullable(Of System.Decimal)
    Private m_Dept_Name_TX As String
    Private m_Category_ID As System.Nullable(Of System.Decimal)
    Private m_Category_Name_TX As String
    Private m_Sub_Category_ID As System.Nullable(Of System.Decimal)
    Private m_Sub_Category_Name_TX As String
    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and restored by CancelEdit; they
    ''' keep their values after the session ends, but CancelEdit only reads them while m_Editing is
    ''' True.
    ''' </summary>
    Private m_OldQty_Available_NR As System.Nullable(Of System.Decimal)
    Private m_OldLocation_ID As System.Nullable(Of System.Decimal)
    Private m_OldItem_ID As System.Nullable(Of System.Decimal)
    Private m_OldTotal_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_OldFirst_Receive_DT As System.Nullable(Of System.DateTime)
    Private m_OldLast_Receive_DT As System.Nullable(Of System.DateTime)
    Private m_OldProduct_Exp_DT As System.Nullable(Of System.DateTime)
    Private m_OldLocation_Name_TX As String
    Private m_OldWarehouse_ID As System.Nullable(Of System.Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldDept_ID As System.Nullable(Of System.Decimal)
    Private m_OldDept_Name_TX As String
    Private m_OldCategory_ID As System.Nullable(Of System.Decimal)
    Private m_OldCategory_Name_TX As String
    Private m_OldSub_Category_ID As System.Nullable(Of System.Decimal)
    Private m_OldSub_Category_Name_TX As String
    ''' <summary>
    ''' Baseline set by AcceptChanges and exposed read-only through the Original properties; an
    ''' object built with the parameterized constructor leaves these at Nothing until AcceptChanges
    ''' runs.
    ''' </summary>
    Private m_OrgQty_Available_NR As System.Nullable(Of System.Decimal)
    Private m_OrgLocation_ID As System.Nullable(Of System.Decimal)
    Private m_OrgItem_ID As System.Nullable(Of System.Decimal)
    Private m_OrgTotal_Cost_NR As System.Nullable(Of System.Decimal)
    Private m_OrgFirst_Receive_DT As System.Nullable(Of System.DateTime)
    Private m_OrgLast_Receive_DT As System.Nullable(Of System.DateTime)
    Private m_OrgProduct_Exp_DT As System.Nullable(Of System.DateTime)
    Private m_OrgLocation_Name_TX As String
    Private m_OrgWarehouse_ID As System.Nullable(Of System.Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgDept_ID As System.Nullable(Of System.Decimal)
    Private m_OrgDept_Name_TX As String
    Private m_OrgCategory_ID As System.Nullable(Of System.Decimal)
    Private m_OrgCategory_Name_TX As String
    Private m_OrgSub_Category_ID As System.Nullable(Of System.Decimal)
    Private m_OrgSub_Category_Name_TX As String
    ''' <summary>
    ''' Collection this object sits in, if any; CancelEdit uses it to take a new object out of the
    ''' list. Being Friend, it can also be set directly from within this assembly.
    ''' </summary>
    Friend m_ParentList As V_InventoryLiteCollection

    ''' <summary>
    ''' Runs the base constructor, then hands further setup to LoadNew.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Fills the current values straight from the arguments without calling LoadNew or going
    ''' through the setters, so no change notifications fire and the Old and Org snapshots stay at
    ''' Nothing until BeginEdit or AcceptChanges is called.
    ''' </summary>
    Public Sub New( _
         ByVal nQty_Available_NR As System.Nullable(Of System.Decimal), _
         ByVal nLocation_ID As System.Nullable(Of System.Decimal), _
         ByVal nItem_ID As System.Nullable(Of System.Decimal), _
         ByVal nTotal_Cost_NR As System.Nullable(Of System.Decimal), _
         ByVal nFirst_Receive_DT As System.Nullable(Of System.DateTime), _
         ByVal nLast_Receive_DT As System.Nullable(Of System.DateTime), _
         ByVal nProduct_Exp_DT As System.Nullable(Of System.DateTime), _
         ByVal nLocation_Name_TX As String, _
         ByVal nWarehouse_ID As System.Nullable(Of System.Decimal), _
         ByVal nWarehouse_Name_TX As String, _
         ByVal nDept_ID As System.Nullable(Of System.Decimal), _
         ByVal nDept_Name_TX As String, _
         ByVal nCategory_ID As System.Nullable(Of System.Decimal), _
         ByVal nCategory_Name_TX As String, _
         ByVal nSub_Category_ID As System.Nullable(Of System.Decimal), _
         ByVal nSub_Category_Name_TX As String)
        m_Qty_Available_NR = nQty_Available_NR
        m_Location_ID = nLocation_ID
        m_Item_ID = nItem_ID
        m_Total_Cost_NR = nTotal_Cost_NR
        m_First_Receive_DT = nFirst_Receive_DT
        m_Last_Receive_DT = nLast_Receive_DT
        m_Product_Exp_DT = nProduct_Exp_DT
        m_Location_Name_TX = nLocation_Name_TX
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Dept_ID = nDept_ID
        m_Dept_Name_TX = nDept_Name_TX
        m_Category_ID = nCategory_ID
        m_Category_Name_TX = nCategory_Name_TX
        m_Sub_Category_ID = nSub_Category_ID
        m_Sub_Category_Name_TX = nSub_Category_Name_TX
    End Sub
    ''' <summary>
    ''' Exposes the same field CancelEdit reads; leaving it at Nothing means a cancelled new object
    ''' has no list to remove itself from.
    ''' </summary>
    Public Property ParentList() As V_InventoryLiteCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_InventoryLiteCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline for the Original properties, field by field,
    ''' before handing over to the base class; a field added to the class must be copied here too or
    ''' its Original value will lag behind.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgQty_Available_NR = m_Qty_Available_NR
        m_OrgLocation_ID = m_Location_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgTotal_Cost_NR = m_Total_Cost_NR
        m_OrgFirst_Receive_DT = m_First_Receive_DT
        m_OrgLast_Receive_DT = m_Last_Receive_DT
        m_OrgProduct_Exp_DT = m_Product_Exp_DT
        m_OrgLocation_Name_TX = m_Location_Name_TX
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgCategory_ID = m_Category_ID
        m_OrgCategory_Name_TX = m_Category_Name_TX
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgSub_Category_Name_TX = m_Sub_Category_Name_TX

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Opens an edit session by copying the current values into the Old fields. A second call while
    ''' editing keeps the first snapshot, so a CancelEdit after two BeginEdit calls restores the
    ''' values from before the first one.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Do not allow a "nested" BeginEdit which would wipe out the original values
        If Not m_Editing Then
            m_OldQty_Available_NR = m_Qty_Available_NR
            m_OldLocation_ID = m_Location_ID
            m_OldItem_ID = m_Item_ID
            m_OldTotal_Cost_NR = m_Total_Cost_NR
            m_OldFirst_Receive_DT = m_First_Receive_DT
            m_OldLast_Receive_DT = m_Last_Receive_DT
            m_OldProduct_Exp_DT = m_Product_Exp_DT
            m_OldLocation_Name_TX = m_Location_Name_TX
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldDept_ID = m_Dept_ID
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldCategory_ID = m_Category_ID
            m_OldCategory_Name_TX = m_Category_Name_TX
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldSub_Category_Name_TX = m_Sub_Category_Name_TX
        End If
        m_Editing = True

    End Sub
     ''' <summary>
     ''' Ends an edit session. Values are restored only if BeginEdit was called; outside a session
     ''' the current values are left as they are.
     ''' </summary>
     Public Overrides Sub CancelEdit()
        If m_Editing Then 
             ' Restores through the fields, not the properties, so listeners receive no change
             ' notification for the rolled-back values.
             m_Qty_Available_NR = m_OldQty_Available_NR
             m_Location_ID = m_OldLocation_ID
             m_Item_ID = m_OldItem_ID
             m_Total_Cost_NR = m_OldTotal_Cost_NR
             m_First_Receive_DT = m_OldFirst_Receive_DT
             m_Last_Receive_DT = m_OldLast_Receive_DT
             m_Product_Exp_DT = m_OldProduct_Exp_DT
             m_Location_Name_TX = m_OldLocation_Name_TX
             m_Warehouse_ID = m_OldWarehouse_ID
             m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
             m_Dept_ID = m_OldDept_ID
             m_Dept_Name_TX = m_OldDept_Name_TX
             m_Category_ID = m_OldCategory_ID
             m_Category_Name_TX = m_OldCategory_Name_TX
             m_Sub_Category_ID = m_OldSub_Category_ID
             m_Sub_Category_Name_TX = m_OldSub_Category_Name_TX
        End If
        ' This check sits outside the m_Editing test, so it runs on every CancelEdit call: a new
        ' object in a list leaves that list even if no edit session was open.
        If m_NewObject AndAlso m_ParentList IsNot Nothing Then
             m_ParentList.Remove(Me)
        End If
        ' Cleared last so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

''' <summary>
''' Plain passthrough with no change notification, unlike the data properties.
''' </summary>
Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property Qty_Available_NR() As System.Nullable(Of Decimal)
        Get
            ' Both branches return the field as it is: an empty Nullable comes back as Nothing, a
            ' filled one as its value.
            If m_Qty_Available_NR.HasValue = False Then
                 Return Nothing
            Else
                 Return m_Qty_Available_NR.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Stores and notifies only on a real change. The first two branches catch a value
            ' appearing or disappearing; the last catches two differing values. Nothing over
            ' Nothing matches no branch, since Nullable equality treats two empty values as equal.
            ' Example: with 5 stored, setting 5 does nothing, setting 7 stores and notifies,
            ' setting Nothing stores and notifies.
            If value.HasValue = True AndAlso m_Qty_Available_NR.HasValue = False Then
                m_Qty_Available_NR = value
                NotifyPropertyChanged("Qty_Available_NR")
            ElseIf value.HasValue = False AndAlso m_Qty_Available_NR.HasValue = True Then
                m_Qty_Available_NR = value
                NotifyPropertyChanged("Qty_Available_NR")
            ElseIf Not value.Equals(m_Qty_Available_NR) Then
                m_Qty_Available_NR = value
                NotifyPropertyChanged("Qty_Available_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same change test as Qty_Available_NR; the name string passed to NotifyPropertyChanged has to
    ''' be kept in step with the property name if either is renamed.
    ''' </summary>
    Public Property Location_ID() As System.Nullable(Of Decimal)
        Get
            If m_Location_ID.HasValue = False Then
                 Return Nothing
            Else
                 Return m_Location_ID.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue = True AndAlso m_Location_ID.HasValue = False Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            ElseIf value.HasValue = False AndAlso m_Location_ID.HasValue = True Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            ElseIf Not value.Equals(m_Location_ID) Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same pattern; assigning the id that is already stored raises nothing.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If m_Item_ID.HasValue = False Then
                 Return Nothing
            Else
                 Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue = True AndAlso m_Item_ID.HasValue = False Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue = False AndAlso m_Item_ID.HasValue = True Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same test; as with the quantity, a change only in scale, such as 12.5 to 12.50, is not
    ''' stored.
    ''' </summary>
    Public Property Total_Cost_NR() As System.Nullable(Of Decimal)
        Get
            If m_Total_Cost_NR.HasValue = False Then
                 Return Nothing
            Else
                 Return m_Total_Cost_NR.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue = True AndAlso m_Total_Cost_NR.HasValue = False Then
                m_Total_Cost_NR = value
                NotifyPropertyChanged("Total_Cost_NR")
            ElseIf value.HasValue = False AndAlso m_Total_Cost_NR.HasValue = True Then
                m_Total_Cost_NR = value
                NotifyPropertyChanged("Total_Cost_NR")
            ElseIf Not value.Equals(m_Total_Cost_NR) Then
                m_Total_Cost_NR = value
                NotifyPropertyChanged("Total_Cost_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' DateTime equality compares ticks only, so a value that differs from the stored one only in
    ''' its Kind (local versus UTC with identical ticks) counts as unchanged and is not stored.
    ''' </summary>
    Public Property First_Receive_DT() As System.Nullable(Of DateTime)
        Get
            If m_First_Receive_DT.HasValue = False Then
                 Return Nothing
            Else
                 Return m_First_Receive_DT.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            If value.HasValue = True AndAlso m_First_Receive_DT.HasValue = False Then
                m_First_Receive_DT = value
                NotifyPropertyChanged("First_Receive_DT")
            ElseIf value.HasValue = False AndAlso m_First_Receive_DT.HasValue = True Then
                m_First_Receive_DT = value
                NotifyPropertyChanged("First_Receive_DT")
            ElseIf Not value.Equals(m_First_Receive_DT) Then
                m_First_Receive_DT = value
                NotifyPropertyChanged("First_Receive_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same rule as First_Receive_DT; this class does not compare the two dates, so either may be
    ''' set to anything.
    ''' </summary>
    Public Property Last_Receive_DT() As System.Nullable(Of DateTime)
        Get
            If m_Last_Receive_DT.HasValue = False Then
                 Return Nothing
            Else
                 Return m_Last_Receive_DT.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            If value.HasValue = True AndAlso m_Last_Receive_DT.HasValue = False Then
                m_Last_Receive_DT = value
                NotifyPropertyChanged("Last_Receive_DT")
            ElseIf value.HasValue = False AndAlso m_Last_Receive_DT.HasValue = True Then
                m_Last_Receive_DT = value
                NotifyPropertyChanged("Last_Receive_DT")
            ElseIf Not value.Equals(m_Last_Receive_DT) Then
                m_Last_Receive_DT = value
                NotifyPropertyChanged("Last_Receive_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same rule; assigning Nothing clears the date and notifies if one was stored.
    ''' </summary>
    Public Property Product_Exp_DT() As System.Nullable(Of DateTime)
        Get
            If m_Product_Exp_DT.HasValue = False Then
                 Return Nothing
            Else
                 Return m_Product_Exp_DT.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of DateTime))
            If value.HasValue = True AndAlso m_Product_Exp_DT.HasValue = False Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf value.HasValue = False AndAlso m_Product_Exp_DT.HasValue = True Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf Not value.Equals(m_Product_Exp_DT) Then
                m_Product_Exp_DT = value
                NotifyPropertyChanged("Product_Exp_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' String setters treat Nothing and the empty string as one empty state: going from Nothing to
    ''' "" matches no branch, so Nothing stays stored and nothing is raised. Otherwise the last
    ''' branch compares ordinally and case-sensitively, so "abc" to "ABC" counts as a change.
    ''' </summary>
    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Location_Name_TX) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso Not value.Equals(m_Location_Name_TX) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable change test as for Location_ID.
    ''' </summary>
    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            If m_Warehouse_ID.HasValue = False Then
                 Return Nothing
            Else
                 Return m_Warehouse_ID.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue = True AndAlso m_Warehouse_ID.HasValue = False Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf value.HasValue = False AndAlso m_Warehouse_ID.HasValue = True Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Not value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Empty-state rules as for Location_Name_TX.
    ''' </summary>
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not value.Equals(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored independently of Dept_Name_TX; nothing in this class keeps an id and its name in
    ''' step.
    ''' </summary>
    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            If m_Dept_ID.HasValue = False Then
                 Return Nothing
            Else
                 Return m_Dept_ID.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue = True AndAlso m_Dept_ID.HasValue = False Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue = False AndAlso m_Dept_ID.HasValue = True Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Not value.Equals(m_Dept_ID) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-state rules; whitespace such as " " is not empty to IsNullOrEmpty and is stored
    ''' as a value.
    ''' </summary>
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Dept_Name_TX) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not value.Equals(m_Dept_Name_TX) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Category_ID and Sub_Category_ID are not checked against each other; each setter looks only
    ''' at its own field.
    ''' </summary>
    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            If m_Category_ID.HasValue = False Then
                 Return Nothing
            Else
                 Return m_Category_ID.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue = True AndAlso m_Category_ID.HasValue = False Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf value.HasValue = False AndAlso m_Category_ID.HasValue = True Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf Not value.Equals(m_Category_ID) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Example: with "abc" stored, setting "abc" does nothing, setting "" stores "" and notifies,
    ''' and setting Nothing after that does nothing because both count as empty.
    ''' </summary>
    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Category_Name_TX) Then
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Category_Name_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_TX) AndAlso Not value.Equals(m_Category_Name_TX) Then
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable change test as the other ids.
    ''' </summary>
    Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
        Get
            If m_Sub_Category_ID.HasValue = False Then
                 Return Nothing
            Else
                 Return m_Sub_Category_ID.Value
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue = True AndAlso m_Sub_Category_ID.HasValue = False Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf value.HasValue = False AndAlso m_Sub_Category_ID.HasValue = True Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Not value.Equals(m_Sub_Category_ID) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Last of the data properties; a new one needs matching entries in the constructor, BeginEdit,
    ''' CancelEdit, AcceptChanges, LoadDataFromDto, GetDto and GetClone.
    ''' </summary>
    Public Property Sub_Category_Name_TX() As String
        Get
            Return m_Sub_Category_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Sub_Category_Name_TX) Then
                m_Sub_Category_Name_TX = value
                NotifyPropertyChanged("Sub_Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Sub_Category_Name_TX) AndAlso String.IsNullOrEmpty(value) Then
                m_Sub_Category_Name_TX = value
                NotifyPropertyChanged("Sub_Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sub_Category_Name_TX) AndAlso Not value.Equals(m_Sub_Category_Name_TX) Then
                m_Sub_Category_Name_TX = value
                NotifyPropertyChanged("Sub_Category_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read-only views of the AcceptChanges baseline; comparing one with its current property shows
    ''' what changed since the last accept, for example an original of 10 and a current 7 mean the
    ''' quantity fell by 3.
    ''' </summary>
    Public ReadOnly Property OriginalQty_Available_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty_Available_NR
        End Get
    End Property
    Public ReadOnly Property OriginalLocation_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgLocation_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTotal_Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTotal_Cost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalFirst_Receive_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgFirst_Receive_DT
        End Get
    End Property
    Public ReadOnly Property OriginalLast_Receive_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgLast_Receive_DT
        End Get
    End Property
    Public ReadOnly Property OriginalProduct_Exp_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgProduct_Exp_DT
        End Get
    End Property
    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            Return m_OrgLocation_Name_TX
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
    Public ReadOnly Property OriginalSub_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Category_Name_TX() As String
        Get
            Return m_OrgSub_Category_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing, so this object offers no key; Item_ID and Location_ID are not used for one.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the Original values match the dto afterwards.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_InventoryLite)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing, since its members are read straight away. Values go through the
    ''' property setters between StartDataLoad and EndDataLoad, so each is subject to the setter
    ''' change tests. With Accept False the baseline keeps its previous values, so the Original
    ''' properties differ wherever the dto brought new values.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_InventoryLite, Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Qty_Available_NR = dto.Qty_Available_NR
        Location_ID = dto.Location_ID
        Item_ID = dto.Item_ID
        Total_Cost_NR = dto.Total_Cost_NR
        First_Receive_DT = dto.First_Receive_DT
        Last_Receive_DT = dto.Last_Receive_DT
        Product_Exp_DT = dto.Product_Exp_DT
        Location_Name_TX = dto.Location_Name_TX
        Warehouse_ID = dto.Warehouse_ID
        Warehouse_Name_TX = dto.Warehouse_Name_TX
        Dept_ID = dto.Dept_ID
        Dept_Name_TX = dto.Dept_Name_TX
        Category_ID = dto.Category_ID
        Category_Name_TX = dto.Category_Name_TX
        Sub_Category_ID = dto.Sub_Category_ID
        Sub_Category_Name_TX = dto.Sub_Category_Name_TX
        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If
        ' Runs after the accept step on every call, whatever Accept was.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new dto on each call from the current values, not from the baseline.
    ''' </summary>
    Public Function GetDto() As dtoV_InventoryLite
        m_Dto = New dtoV_InventoryLite
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Only one flag is set: IsInserted takes precedence, so an inserted object's dto never
        ' carries HasChanges as well.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Qty_Available_NR = Qty_Available_NR
        m_Dto.Location_ID = Location_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Total_Cost_NR = Total_Cost_NR
        m_Dto.First_Receive_DT = First_Receive_DT
        m_Dto.Last_Receive_DT = Last_Receive_DT
        m_Dto.Product_Exp_DT = Product_Exp_DT
        m_Dto.Location_Name_TX = Location_Name_TX
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Dept_Name_TX = Dept_Name_TX
        m_Dto.Category_ID = Category_ID
        m_Dto.Category_Name_TX = Category_Name_TX
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Sub_Category_Name_TX = Sub_Category_Name_TX
        ' m_Dto already points at the new dto when GetChildDtos runs, and that same dto is
        ' returned.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Creates a separate object through the default constructor with a new DtoGUID. Values pass
    ''' through the clone's setters, so the clone raises its own notifications; IsDeleted,
    ''' ParentList, the dto and the Old and Org snapshots are not copied.
    ''' </summary>
    Public Function GetClone() As V_InventoryLite
        Dim CopyDto As New V_InventoryLite
        With CopyDto
            .DtoGUID = Guid.NewGuid
            .Qty_Available_NR = Qty_Available_NR
            .Location_ID = Location_ID
            .Item_ID = Item_ID
            .Total_Cost_NR = Total_Cost_NR
            .First_Receive_DT = First_Receive_DT
            .Last_Receive_DT = Last_Receive_DT
            .Product_Exp_DT = Product_Exp_DT
            .Location_Name_TX = Location_Name_TX
            .Warehouse_ID = Warehouse_ID
            .Warehouse_Name_TX = Warehouse_Name_TX
            .Dept_ID = Dept_ID
            .Dept_Name_TX = Dept_Name_TX
            .Category_ID = Category_ID
            .Category_Name_TX = Category_Name_TX
            .Sub_Category_ID = Sub_Category_ID
            .Sub_Category_Name_TX = Sub_Category_Name_TX
        End With
        Return CopyDto
    End Function
End Class
