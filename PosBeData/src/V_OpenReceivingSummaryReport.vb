' Holds one record of ten tracked values: quantities, a cost, dates, IDs and names.
' LoadDataFromDto fills these values from a dto through the change-notifying setters. By default
' it then calls AcceptChanges, which records the loaded values as originals. GetDto copies the
' current values into a fresh dto and marks it as inserted or changed. Each value is kept three
' times: the current value, a snapshot taken by BeginEdit that CancelEdit restores, and a snapshot
' taken by AcceptChanges that the Original properties return. CancelEdit restores values only
' after a BeginEdit, but it also removes a new object from its parent list.
Imports GalriVik
Imports System.Data.SqlClient
Imports PosCommon
Imports System.ComponentModel

''' <exclude/>
Public Class V_OpenReceivingSummaryReport
    Inherits BaseBizDataObject

    ''' <summary>
    ''' LoadDataFromDto, GetDto and GetClone never read or write this value, and it has no Old or
    ''' Org copy, so it does not travel with the dto and is not restored by CancelEdit.
    ''' </summary>
    Public Property Amnt_NR as Decimal

#Region "Constructors"
    ''' <summary>
    ''' Calls LoadNew after the base constructor has run.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly instead of going through the setters, so no property-change
    ''' notification is raised. LoadNew is not called. Every Old and Org field stays Nothing until
    ''' BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nRcvd_Qty_NR As Nullable(Of System.Decimal), ByVal nCost_NR As Nullable(Of System.Decimal), ByVal nInvoiced_Qty As Nullable(Of System.Decimal), ByVal nInventory_Receive_DT As Nullable(Of System.DateTime), ByVal nWarehouse_ID As Nullable(Of System.Decimal), ByVal nWarehouse_Name_TX As System.String, ByVal nAccount_Set_ID As Nullable(Of System.Decimal), ByVal nAccount_Set_Name_TX As System.String, ByVal nComplete_DT As Nullable(Of System.DateTime), ByVal nInvoiced_DT As Nullable(Of System.DateTime))
        MyBase.New()
        Me.m_Rcvd_Qty_NR = nRcvd_Qty_NR
        Me.m_Cost_NR = nCost_NR
        Me.m_Invoiced_Qty = nInvoiced_Qty
        Me.m_Inventory_Receive_DT = nInventory_Receive_DT
        Me.m_Warehouse_ID = nWarehouse_ID
        Me.m_Warehouse_Name_TX = nWarehouse_Name_TX
        Me.m_Account_Set_ID = nAccount_Set_ID
        Me.m_Account_Set_Name_TX = nAccount_Set_Name_TX
        Me.m_Complete_DT = nComplete_DT
        Me.m_Invoiced_DT = nInvoiced_DT
    End Sub
#End Region

#Region "Fields"
    ''' <summary>
    ''' Identity that moves with the dto: it is set from the dto on load, copied into each dto that
    ''' GetDto builds, and replaced with a new Guid in clones.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The dto last loaded or built; GetDto replaces it on every call.
    ''' </summary>
    Private m_Dto As dtoV_OpenReceivingSummaryReport
    ''' <summary>
    ''' Current values, read and written by the public properties.
    ''' </summary>
    Private m_Rcvd_Qty_NR As Nullable(Of System.Decimal)
    Private m_Cost_NR As Nullable(Of System.Decimal)
    Private m_Invoiced_Qty As Nullable(Of System.Decimal)
    Private m_Inventory_Receive_DT As Nullable(Of System.DateTime)
    Private m_Warehouse_ID As Nullable(Of System.Decimal)
    Private m_Warehouse_Name_TX As System.String
    Private m_Account_Set_ID As Nullable(Of System.Decimal)
    Private m_Account_Set_Name_TX As System.String
    Private m_Complete_DT As Nullable(Of System.DateTime)
    Private m_Invoiced_DT As Nullable(Of System.DateTime)

    ''' <summary>
    ''' Snapshot taken by BeginEdit, used only to roll back in CancelEdit.
    ''' </summary>
    Private m_OldRcvd_Qty_NR As Nullable(Of System.Decimal)
    Private m_OldCost_NR As Nullable(Of System.Decimal)
    Private m_OldInvoiced_Qty As Nullable(Of System.Decimal)
    Private m_OldInventory_Receive_DT As Nullable(Of System.DateTime)
    Private m_OldWarehouse_ID As Nullable(Of System.Decimal)
    Private m_OldWarehouse_Name_TX As System.String
    Private m_OldAccount_Set_ID As Nullable(Of System.Decimal)
    Private m_OldAccount_Set_Name_TX As System.String
    Private m_OldComplete_DT As Nullable(Of System.DateTime)
    Private m_OldInvoiced_DT As Nullable(Of System.DateTime)

    ''' <summary>
    ''' Snapshot taken by AcceptChanges and returned by the Original read-only properties.
    ''' </summary>
    Private m_OrgRcvd_Qty_NR As Nullable(Of System.Decimal)
    Private m_OrgCost_NR As Nullable(Of System.Decimal)
    Private m_OrgInvoiced_Qty As Nullable(Of System.Decimal)
    Private m_OrgInventory_Receive_DT As Nullable(Of System.DateTime)
    Private m_OrgWarehouse_ID As Nullable(Of System.Decimal)
    Private m_OrgWarehouse_Name_TX As System.String
    Private m_OrgAccount_Set_ID As Nullable(Of System.Decimal)
    Private m_OrgAccount_Set_Name_TX As System.String
    Private m_OrgComplete_DT As Nullable(Of System.DateTime)
    Private m_OrgInvoiced_DT As Nullable(Of System.DateTime)

#End Region

#Region "Intrinsic Change Tracking"



    ''' <summary>
    ''' Copies every current value into the Org snapshot before handing off to the base class. A
    ''' later change can then be compared against the values that were accepted last.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        Me.m_OrgRcvd_Qty_NR = Me.m_Rcvd_Qty_NR
        Me.m_OrgCost_NR = Me.m_Cost_NR
        Me.m_OrgInvoiced_Qty = Me.m_Invoiced_Qty
        Me.m_OrgInventory_Receive_DT = Me.m_Inventory_Receive_DT
        Me.m_OrgWarehouse_ID = Me.m_Warehouse_ID
        Me.m_OrgWarehouse_Name_TX = Me.m_Warehouse_Name_TX
        Me.m_OrgAccount_Set_ID = Me.m_Account_Set_ID
        Me.m_OrgAccount_Set_Name_TX = Me.m_Account_Set_Name_TX
        Me.m_OrgComplete_DT = Me.m_Complete_DT
        Me.m_OrgInvoiced_DT = Me.m_Invoiced_DT
        MyBase.AcceptChanges()

    End Sub
    ''' <summary>
    ''' Snapshots only on the first call of an edit, so calling BeginEdit again before CancelEdit
    ''' keeps the earlier values as the rollback point.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If m_Editing = False Then
            Me.m_OldRcvd_Qty_NR = Me.m_Rcvd_Qty_NR
            Me.m_OldCost_NR = Me.m_Cost_NR
            Me.m_OldInvoiced_Qty = Me.m_Invoiced_Qty
            Me.m_OldInventory_Receive_DT = Me.m_Inventory_Receive_DT
            Me.m_OldWarehouse_ID = Me.m_Warehouse_ID
            Me.m_OldWarehouse_Name_TX = Me.m_Warehouse_Name_TX
            Me.m_OldAccount_Set_ID = Me.m_Account_Set_ID
            Me.m_OldAccount_Set_Name_TX = Me.m_Account_Set_Name_TX
            Me.m_OldComplete_DT = Me.m_Complete_DT
            Me.m_OldInvoiced_DT = Me.m_Invoiced_DT
        End If
        m_Editing = True


    End Sub
    ''' <summary>
    ''' Rollback happens only if BeginEdit ran; without it the values stay as they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            Me.m_Rcvd_Qty_NR = Me.m_OldRcvd_Qty_NR
            Me.m_Cost_NR = Me.m_OldCost_NR
            Me.m_Invoiced_Qty = Me.m_OldInvoiced_Qty
            Me.m_Inventory_Receive_DT = Me.m_OldInventory_Receive_DT
            Me.m_Warehouse_ID = Me.m_OldWarehouse_ID
            Me.m_Warehouse_Name_TX = Me.m_OldWarehouse_Name_TX
            Me.m_Account_Set_ID = Me.m_OldAccount_Set_ID
            Me.m_Account_Set_Name_TX = Me.m_OldAccount_Set_Name_TX
            Me.m_Complete_DT = Me.m_OldComplete_DT
            Me.m_Invoiced_DT = Me.m_OldInvoiced_DT
        End If
        ' This check runs whether or not an edit was in progress: a new object that is cancelled
        ' takes itself out of its parent collection, if it has one.
        If Me.m_NewObject Then
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Clears the flag, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

#End Region

#Region "Public Properties"
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' All nullable properties follow this pattern: the getter returns Nothing when there is no
    ''' value, which is the same as returning the field.
    ''' </summary>
    Public Property Rcvd_Qty_NR() As Nullable(Of System.Decimal)
        Get
            If m_Rcvd_Qty_NR.HasValue = False Then
                Return Nothing
            Else
                Return m_Rcvd_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of System.Decimal))
            ' Stores and notifies only on a real change: from Nothing to a value, from a value to
            ' a different value, or from a value to Nothing. Equality is decimal equality, so
            ' setting 5.00 over a stored 5.0 counts as equal. No notification is raised and 5.0
            ' stays stored.
            If Value.HasValue Then
                If Not m_Rcvd_Qty_NR.HasValue Then
                    m_Rcvd_Qty_NR = Value
                    NotifyPropertyChanged("Rcvd_Qty_NR")
                ElseIf m_Rcvd_Qty_NR.HasValue Then
                    If Not Value.Equals(m_Rcvd_Qty_NR) Then
                        m_Rcvd_Qty_NR = Value
                        NotifyPropertyChanged("Rcvd_Qty_NR")
                    End If
                End If
            ElseIf m_Rcvd_Qty_NR.HasValue Then
                m_Rcvd_Qty_NR = Value
                NotifyPropertyChanged("Rcvd_Qty_NR")
            End If
        End Set
    End Property
    Public Property Cost_NR() As Nullable(Of System.Decimal)
        Get
            If m_Cost_NR.HasValue = False Then
                Return Nothing
            Else
                Return m_Cost_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of System.Decimal))
            If Value.HasValue Then
                If Not m_Cost_NR.HasValue Then
                    m_Cost_NR = Value
                    NotifyPropertyChanged("Cost_NR")
                ElseIf m_Cost_NR.HasValue Then
                    If Not Value.Equals(m_Cost_NR) Then
                        m_Cost_NR = Value
                        NotifyPropertyChanged("Cost_NR")
                    End If
                End If
            ElseIf m_Cost_NR.HasValue Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property
    Public Property Invoiced_Qty() As Nullable(Of System.Decimal)
        Get
            If m_Invoiced_Qty.HasValue = False Then
                Return Nothing
            Else
                Return m_Invoiced_Qty.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of System.Decimal))
            If Value.HasValue Then
                If Not m_Invoiced_Qty.HasValue Then
                    m_Invoiced_Qty = Value
                    NotifyPropertyChanged("Invoiced_Qty")
                ElseIf m_Invoiced_Qty.HasValue Then
                    If Not Value.Equals(m_Invoiced_Qty) Then
                        m_Invoiced_Qty = Value
                        NotifyPropertyChanged("Invoiced_Qty")
                    End If
                End If
            ElseIf m_Invoiced_Qty.HasValue Then
                m_Invoiced_Qty = Value
                NotifyPropertyChanged("Invoiced_Qty")
            End If
        End Set
    End Property
    Public Property Inventory_Receive_DT() As Nullable(Of System.DateTime)
        Get
            If m_Inventory_Receive_DT.HasValue = False Then
                Return Nothing
            Else
                Return m_Inventory_Receive_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of System.DateTime))
            If Value.HasValue Then
                If Not m_Inventory_Receive_DT.HasValue Then
                    m_Inventory_Receive_DT = Value
                    NotifyPropertyChanged("Inventory_Receive_DT")
                ElseIf m_Inventory_Receive_DT.HasValue Then
                    If Not Value.Equals(m_Inventory_Receive_DT) Then
                        m_Inventory_Receive_DT = Value
                        NotifyPropertyChanged("Inventory_Receive_DT")
                    End If
                End If
            ElseIf m_Inventory_Receive_DT.HasValue Then
                m_Inventory_Receive_DT = Value
                NotifyPropertyChanged("Inventory_Receive_DT")
            End If
        End Set
    End Property
    Public Property Warehouse_ID() As Nullable(Of System.Decimal)
        Get
            If m_Warehouse_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Warehouse_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of System.Decimal))
            If Value.HasValue Then
                If Not m_Warehouse_ID.HasValue Then
                    m_Warehouse_ID = Value
                    NotifyPropertyChanged("Warehouse_ID")
                ElseIf m_Warehouse_ID.HasValue Then
                    If Not Value.Equals(m_Warehouse_ID) Then
                        m_Warehouse_ID = Value
                        NotifyPropertyChanged("Warehouse_ID")
                    End If
                End If
            ElseIf m_Warehouse_ID.HasValue Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Unlike the nullable properties, this returns the field as stored, so a caller may get either
    ''' Nothing or an empty string.
    ''' </summary>
    Public Property Warehouse_Name_TX() As System.String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As System.String)

            ' Nothing and an empty string count as the same here. With the field at Nothing,
            ' assigning an empty string changes nothing and raises no notice. With the field at
            ' "A", assigning an empty string stores it and notifies. The comparison is ordinal and
            ' case-sensitive, so "a" over "A" counts as a change.
            If Not String.IsNullOrEmpty(Value) Then
                If String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                    m_Warehouse_Name_TX = Value
                    NotifyPropertyChanged("Warehouse_Name_TX")
                Else
                    If Not Value.Equals(m_Warehouse_Name_TX) Then
                        m_Warehouse_Name_TX = Value
                        NotifyPropertyChanged("Warehouse_Name_TX")
                    End If
                End If
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property
    Public Property Account_Set_ID() As Nullable(Of System.Decimal)
        Get
            If m_Account_Set_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Account_Set_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of System.Decimal))
            If Value.HasValue Then
                If Not m_Account_Set_ID.HasValue Then
                    m_Account_Set_ID = Value
                    NotifyPropertyChanged("Account_Set_ID")
                ElseIf m_Account_Set_ID.HasValue Then
                    If Not Value.Equals(m_Account_Set_ID) Then
                        m_Account_Set_ID = Value
                        NotifyPropertyChanged("Account_Set_ID")
                    End If
                End If
            ElseIf m_Account_Set_ID.HasValue Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same rules as Warehouse_Name_TX: Nothing and an empty string are treated as
    ''' equal, and the comparison is case-sensitive.
    ''' </summary>
    Public Property Account_Set_Name_TX() As System.String
        Get
            Return m_Account_Set_Name_TX
        End Get
        Set(ByVal Value As System.String)

            If Not String.IsNullOrEmpty(Value) Then
                If String.IsNullOrEmpty(m_Account_Set_Name_TX) Then
                    m_Account_Set_Name_TX = Value
                    NotifyPropertyChanged("Account_Set_Name_TX")
                Else
                    If Not Value.Equals(m_Account_Set_Name_TX) Then
                        m_Account_Set_Name_TX = Value
                        NotifyPropertyChanged("Account_Set_Name_TX")
                    End If
                End If
            ElseIf Not String.IsNullOrEmpty(m_Account_Set_Name_TX) Then
                m_Account_Set_Name_TX = Value
                NotifyPropertyChanged("Account_Set_Name_TX")
            End If
        End Set
    End Property
    Public Property Complete_DT() As Nullable(Of System.DateTime)
        Get
            If m_Complete_DT.HasValue = False Then
                Return Nothing
            Else
                Return m_Complete_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of System.DateTime))
            If Value.HasValue Then
                If Not m_Complete_DT.HasValue Then
                    m_Complete_DT = Value
                    NotifyPropertyChanged("Complete_DT")
                ElseIf m_Complete_DT.HasValue Then
                    If Not Value.Equals(m_Complete_DT) Then
                        m_Complete_DT = Value
                        NotifyPropertyChanged("Complete_DT")
                    End If
                End If
            ElseIf m_Complete_DT.HasValue Then
                m_Complete_DT = Value
                NotifyPropertyChanged("Complete_DT")
            End If
        End Set
    End Property
    Public Property Invoiced_DT() As Nullable(Of System.DateTime)
        Get
            If m_Invoiced_DT.HasValue = False Then
                Return Nothing
            Else
                Return m_Invoiced_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of System.DateTime))
            If Value.HasValue Then
                If Not m_Invoiced_DT.HasValue Then
                    m_Invoiced_DT = Value
                    NotifyPropertyChanged("Invoiced_DT")
                ElseIf m_Invoiced_DT.HasValue Then
                    If Not Value.Equals(m_Invoiced_DT) Then
                        m_Invoiced_DT = Value
                        NotifyPropertyChanged("Invoiced_DT")
                    End If
                End If
            ElseIf m_Invoiced_DT.HasValue Then
                m_Invoiced_DT = Value
                NotifyPropertyChanged("Invoiced_DT")
            End If
        End Set
    End Property
#End Region

#Region "Public ReadOnly Properties"
    ''' <summary>
    ''' The Original properties return the values captured at the last AcceptChanges. They return
    ''' Nothing for every field if this class has never accepted changes, for example after loading
    ''' with Accept set to False.
    ''' </summary>
    Public ReadOnly Property OriginalRcvd_Qty_NR() As Nullable(Of System.Decimal)
        Get
            Return m_OrgRcvd_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCost_NR() As Nullable(Of System.Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalInvoiced_Qty() As Nullable(Of System.Decimal)
        Get
            Return m_OrgInvoiced_Qty
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_Receive_DT() As Nullable(Of System.DateTime)
        Get
            Return m_OrgInventory_Receive_DT
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of System.Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Name_TX() As System.String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalAccount_Set_ID() As Nullable(Of System.Decimal)
        Get
            Return m_OrgAccount_Set_ID
        End Get
    End Property
    Public ReadOnly Property OriginalAccount_Set_Name_TX() As System.String
        Get
            Return m_OrgAccount_Set_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalComplete_DT() As Nullable(Of System.DateTime)
        Get
            Return m_OrgComplete_DT
        End Get
    End Property
    Public ReadOnly Property OriginalInvoiced_DT() As Nullable(Of System.DateTime)
        Get
            Return m_OrgInvoiced_DT
        End Get
    End Property
#End Region

#Region "Children"

#End Region

#Region "Parent"
    ''' <summary>
    ''' Declared Friend so code in the same assembly can set the list directly. CancelEdit reads it
    ''' to remove a cancelled new object.
    ''' </summary>
    Friend m_ParentList As V_OpenReceivingSummaryReportCollection
    Public Property ParentList() As V_OpenReceivingSummaryReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_OpenReceivingSummaryReportCollection)
            m_ParentList = Value
        End Set
    End Property
#End Region

#Region "Public  Methods"
    ''' <summary>
    ''' Same as calling the two-argument overload with Accept True, so the loaded values become the
    ''' originals.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_OpenReceivingSummaryReport)
        Me.LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' A dto of Nothing throws at the first member access. The values go through the setters, so
    ''' only fields whose values actually differ raise a change notice.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_OpenReceivingSummaryReport, ByVal Accept As Boolean)

        ' The field assignments are wrapped between StartDataLoad and EndDataLoad, and
        ' AcceptChanges and the child load run only after EndDataLoad.
        StartDataLoad()
        Me.m_Dto = dto
        ' Assigned to the field directly, with no change check, so the dto's identity always
        ' replaces the current one.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Rcvd_Qty_NR = dto.Rcvd_Qty_NR
        Me.Cost_NR = dto.Cost_NR
        Me.Invoiced_Qty = dto.Invoiced_Qty
        Me.Inventory_Receive_DT = dto.Inventory_Receive_DT
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Account_Set_ID = dto.Account_Set_ID
        Me.Account_Set_Name_TX = dto.Account_Set_Name_TX
        Me.Complete_DT = dto.Complete_DT
        Me.Invoiced_DT = dto.Invoiced_DT
        EndDataLoad()
        ' When Accept is False, the Org snapshot keeps its earlier values, so the loaded data
        ' reads as changes compared with the Original properties.
        If Accept Then
            AcceptChanges()
        End If

        ' Runs after the dto has been stored in m_Dto and any AcceptChanges has run.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on each call, so the dto returned by an earlier call is no longer the one
    ''' held in m_Dto.
    ''' </summary>
    Public Function GetDto() As dtoV_OpenReceivingSummaryReport

        Me.m_Dto = New dtoV_OpenReceivingSummaryReport
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' Insert takes precedence over change: an object that is both inserted and changed sets
        ' only IsInserted. An object that is neither leaves both flags at their defaults.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If

        Me.m_Dto.Rcvd_Qty_NR = Me.Rcvd_Qty_NR
        Me.m_Dto.Cost_NR = Me.Cost_NR
        Me.m_Dto.Invoiced_Qty = Me.Invoiced_Qty
        Me.m_Dto.Inventory_Receive_DT = Me.Inventory_Receive_DT
        Me.m_Dto.Warehouse_ID = Me.Warehouse_ID
        Me.m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        Me.m_Dto.Account_Set_ID = Me.Account_Set_ID
        Me.m_Dto.Account_Set_Name_TX = Me.Account_Set_Name_TX
        Me.m_Dto.Complete_DT = Me.Complete_DT
        Me.m_Dto.Invoiced_DT = Me.Invoiced_DT

        ' Called after every field has been copied into m_Dto.
        GetChildDtos()

        Return Me.m_Dto

    End Function

    ''' <summary>
    ''' Makes a detached copy of the ten tracked values. IsDeleted, the parent list, Amnt_NR and the
    ''' Original snapshot are not carried over.
    ''' </summary>
    Public Function GetClone() As V_OpenReceivingSummaryReport

        Dim cloneItem As V_OpenReceivingSummaryReport = New V_OpenReceivingSummaryReport()
        ' A new identity keeps the clone from being matched with the source object's dto.
        cloneItem.DtoGUID = Guid.NewGuid
        ' The values are assigned through the setters, so each non-empty value raises a change
        ' notice on the clone.
        cloneItem.Rcvd_Qty_NR = Rcvd_Qty_NR
        cloneItem.Cost_NR = Cost_NR
        cloneItem.Invoiced_Qty = Invoiced_Qty
        cloneItem.Inventory_Receive_DT = Inventory_Receive_DT
        cloneItem.Warehouse_ID = Warehouse_ID
        cloneItem.Warehouse_Name_TX = Warehouse_Name_TX
        cloneItem.Account_Set_ID = Account_Set_ID
        cloneItem.Account_Set_Name_TX = Account_Set_Name_TX
        cloneItem.Complete_DT = Complete_DT
        cloneItem.Invoiced_DT = Invoiced_DT
        Return cloneItem

    End Function

#End Region

#Region "Public ReadOnly Properties"
    ''' <summary>
    ''' No key is exposed: every instance returns Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
#End Region


End Class
