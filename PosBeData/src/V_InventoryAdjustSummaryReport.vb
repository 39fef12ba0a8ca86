' Holds one row of an inventory adjustment summary report as an editable, change-tracked object
' derived from BaseBizDataObject, and converts it to and from its PosCommon transfer object. Each
' of the six report values is kept three times: the live field, an edit snapshot, and an accepted
' baseline. BeginEdit takes the edit snapshot and CancelEdit restores it. AcceptChanges writes the
' baseline, which the Original properties expose. LoadDataFromDto fills the live fields through
' the property setters and by default then accepts them as the baseline; GetDto copies them back
' out with an insert or change flag, and GetClone yields a detached copy under a fresh GUID.
Imports System.Runtime.CompilerServices
Imports System.ComponentModel
Imports GalriVik

Public Class V_InventoryAdjustSummaryReport
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity carried to and from the transfer object; GetClone gives its copy a new one, so the
    ''' copy never shares this object's GUID.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' Last transfer object loaded or built; GetDto replaces it with a new instance on every call.
    ''' </summary>
    Dim m_Dto As PosCommon.dtoV_InventoryAdjustSummaryReport
    ''' <summary>
    ''' Live values, read and written through the public properties.
    ''' </summary>
    Dim m_Adjust_Cost_Nr As Decimal?
    Dim m_Ref_Adjust_CD As String
    Dim m_Name_TX As String
    Dim m_Warehouse_Name_TX As String
    Dim m_Inventory_Adjust_DT As Date?
    Dim m_Warehouse_ID As Decimal?

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and copied back by CancelEdit;
    ''' AcceptChanges does not touch it.
    ''' </summary>
    Dim m_OldAdjust_Cost_Nr As Decimal?
    Dim m_OldRef_Adjust_CD As String
    Dim m_OldName_TX As String
    Dim m_OldWarehouse_Name_TX As String
    Dim m_OldInventory_Adjust_DT As Date?
    Dim m_OldWarehouse_ID As Decimal?

    ''' <summary>
    ''' Accepted baseline, written only by AcceptChanges and read through the Original properties;
    ''' it stays Nothing until AcceptChanges first runs.
    ''' </summary>
    Dim m_OrgAdjust_Cost_Nr As Decimal?
    Dim m_OrgRef_Adjust_CD As String
    Dim m_OrgName_TX As String
    Dim m_OrgWarehouse_Name_TX As String
    Dim m_OrgInventory_Adjust_DT As Date?
    Dim m_OrgWarehouse_ID As Decimal?


    ''' <summary>
    ''' Calls the base LoadNew; GetClone also builds its copy through this constructor.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no change notifications are raised, LoadNew is not called
    ''' and the Original values stay Nothing until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nAdjust_Cost_Nr As Nullable(Of Decimal), ByVal nRef_Adjust_CD As String, ByVal nName_TX As String, ByVal nWarehouse_Name_TX As String, ByVal nInventory_Adjust_DT As Nullable(Of Date), ByVal nWarehouse_ID As Nullable(Of Decimal))
        m_Adjust_Cost_Nr = nAdjust_Cost_Nr
        m_Ref_Adjust_CD = nRef_Adjust_CD
        m_Name_TX = nName_TX
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Inventory_Adjust_DT = nInventory_Adjust_DT
        m_Warehouse_ID = nWarehouse_ID

    End Sub

    ''' <summary>
    ''' CancelEdit removes this object from this list when the object is new.
    ''' </summary>
    Friend m_ParentList As V_InventoryAdjustSummaryReportCollection
    Public Property ParentList() As V_InventoryAdjustSummaryReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_InventoryAdjustSummaryReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the live values into the baseline before the base class runs its own accept step, so
    ''' afterwards each Original property equals its live property.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgAdjust_Cost_Nr = m_Adjust_Cost_Nr
        m_OrgRef_Adjust_CD = m_Ref_Adjust_CD
        m_OrgName_TX = m_Name_TX
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgInventory_Adjust_DT = m_Inventory_Adjust_DT
        m_OrgWarehouse_ID = m_Warehouse_ID

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is in progress, so calling BeginEdit twice keeps the
    ''' values from the first call, and a later CancelEdit rolls back to those.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldAdjust_Cost_Nr = m_Adjust_Cost_Nr
            m_OldRef_Adjust_CD = m_Ref_Adjust_CD
            m_OldName_TX = m_Name_TX
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldInventory_Adjust_DT = m_Inventory_Adjust_DT
            m_OldWarehouse_ID = m_Warehouse_ID

        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' The snapshot is restored only if an edit was open, but the removal of a new object from its
    ''' parent list runs either way; m_Editing is cleared last so the next BeginEdit takes a fresh
    ''' snapshot.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Adjust_Cost_Nr = m_OldAdjust_Cost_Nr
            m_Ref_Adjust_CD = m_OldRef_Adjust_CD
            m_Name_TX = m_OldName_TX
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Inventory_Adjust_DT = m_OldInventory_Adjust_DT
            m_Warehouse_ID = m_OldWarehouse_ID

        End If
        'if this was a new record then remove it from the parent
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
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
    ''' <summary>
    ''' The getter returns the field in both branches; the setter assigns and raises a change
    ''' notification only when the value goes from null to set, from set to null, or between two
    ''' unequal values.
    ''' </summary>
    Public Property Adjust_Cost_Nr() As Nullable(Of Decimal)
        Get
            If m_Adjust_Cost_Nr Is Nothing Then
                Return Nothing
            Else
                Return m_Adjust_Cost_Nr
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Adjust_Cost_Nr Is Nothing) Then
                m_Adjust_Cost_Nr = value
                NotifyPropertyChanged("Adjust_Cost_Nr")
            ElseIf (m_Adjust_Cost_Nr IsNot Nothing) And (value Is Nothing) Then
                m_Adjust_Cost_Nr = value
                NotifyPropertyChanged("Adjust_Cost_Nr")
            ElseIf (value IsNot Nothing) AndAlso (m_Adjust_Cost_Nr IsNot Nothing) AndAlso (Not value.Equals(m_Adjust_Cost_Nr)) Then
                m_Adjust_Cost_Nr = value
                NotifyPropertyChanged("Adjust_Cost_Nr")
            End If
        End Set
    End Property
    Public Property Ref_Adjust_CD() As String
        Get
            Return m_Ref_Adjust_CD
        End Get
        Set(ByVal value As String)
            ' Nothing and "" both count as no value: setting "" over Nothing matches no branch, so
            ' the field stays Nothing and nothing is raised, while setting "" over "A" stores ""
            ' and notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Adjust_CD) Then
                m_Ref_Adjust_CD = value
                NotifyPropertyChanged("Ref_Adjust_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Adjust_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Adjust_CD = value
                NotifyPropertyChanged("Ref_Adjust_CD")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Adjust_CD)) AndAlso (Not value.Equals(m_Ref_Adjust_CD)) Then
                m_Ref_Adjust_CD = value
                NotifyPropertyChanged("Ref_Adjust_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same rules as Ref_Adjust_CD; two non-empty values compare ordinally and case-sensitively
    ''' through String.Equals, so "abc" over "ABC" is stored and notifies.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) AndAlso (Not value.Equals(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Warehouse_Name_TX)) AndAlso (Not value.Equals(m_Warehouse_Name_TX)) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-transition rules as Adjust_Cost_Nr; DateTime.Equals compares ticks only, so a date
    ''' differing just in DateTimeKind is not stored.
    ''' </summary>
    Public Property Inventory_Adjust_DT() As Nullable(Of Date)
        Get
            If m_Inventory_Adjust_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Inventory_Adjust_DT
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If (value IsNot Nothing) And (m_Inventory_Adjust_DT Is Nothing) Then
                m_Inventory_Adjust_DT = value
                NotifyPropertyChanged("Inventory_Adjust_DT")
            ElseIf (m_Inventory_Adjust_DT IsNot Nothing) And (value Is Nothing) Then
                m_Inventory_Adjust_DT = value
                NotifyPropertyChanged("Inventory_Adjust_DT")
            ElseIf (value IsNot Nothing) AndAlso (m_Inventory_Adjust_DT IsNot Nothing) AndAlso (Not value.Equals(m_Inventory_Adjust_DT)) Then
                m_Inventory_Adjust_DT = value
                NotifyPropertyChanged("Inventory_Adjust_DT")
            End If
        End Set
    End Property
    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            If m_Warehouse_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Warehouse_ID
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Warehouse_ID Is Nothing) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (m_Warehouse_ID IsNot Nothing) And (value Is Nothing) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf (value IsNot Nothing) AndAlso (m_Warehouse_ID IsNot Nothing) AndAlso (Not value.Equals(m_Warehouse_ID)) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Baseline from the last AcceptChanges; comparing it with the live property shows what changed
    ''' since then.
    ''' </summary>
    Public ReadOnly Property OriginalAdjust_Cost_Nr() As Nullable(Of Decimal)
        Get
            Return m_OrgAdjust_Cost_Nr
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Adjust_CD() As String
        Get
            Return m_OrgRef_Adjust_CD
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_Adjust_DT() As Nullable(Of Date)
        Get
            Return m_OrgInventory_Adjust_DT
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property

#Region " Dto Functions "
    ''' <summary>
    ''' No primary key is exposed; this returns Nothing for every instance.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Same as passing Accept = True: loads the values and makes them the baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InventoryAdjustSummaryReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values pass through the property setters, not the fields, so the setter rules apply; for
    ''' example an empty string in the transfer object leaves a field that is Nothing unchanged. The
    ''' setters run between the base class's StartDataLoad and EndDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InventoryAdjustSummaryReport, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Adjust_Cost_Nr = dto.Adjust_Cost_Nr
        Ref_Adjust_CD = dto.Ref_Adjust_CD
        Name_TX = dto.Name_TX
        Warehouse_Name_TX = dto.Warehouse_Name_TX
        Inventory_Adjust_DT = dto.Inventory_Adjust_DT
        Warehouse_ID = dto.Warehouse_ID

        EndDataLoad()
        ' With Accept false the Original properties keep whatever baseline they had before this
        ' load.
        If Accept Then
            AcceptChanges()
        End If
        ' Called last, after the optional AcceptChanges.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a fresh transfer object on each call and stores it in m_Dto, replacing any object
    ''' loaded earlier.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_InventoryAdjustSummaryReport
        m_Dto = New PosCommon.dtoV_InventoryAdjustSummaryReport
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object that has also changed is sent with only
        ' IsInserted set, and HasChanges is set only when the object is not inserted.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Adjust_Cost_Nr = Adjust_Cost_Nr
        m_Dto.Ref_Adjust_CD = Ref_Adjust_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
        m_Dto.Inventory_Adjust_DT = Inventory_Adjust_DT
        m_Dto.Warehouse_ID = Warehouse_ID

        ' Runs once every value has been copied into m_Dto.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy comes from the parameterless constructor and gets its values through the setters;
    ''' IsDeleted, ParentList and the baseline are not copied, so the copy's Original properties
    ''' stay Nothing until AcceptChanges.
    ''' </summary>
    Public Function GetClone() As V_InventoryAdjustSummaryReport
        Dim retObj As New V_InventoryAdjustSummaryReport()
        retObj.DtoGUID = Guid.NewGuid
        retObj.Adjust_Cost_Nr = Adjust_Cost_Nr
        retObj.Ref_Adjust_CD = Ref_Adjust_CD
        retObj.Name_TX = Name_TX
        retObj.Warehouse_Name_TX = Warehouse_Name_TX
        retObj.Inventory_Adjust_DT = Inventory_Adjust_DT
        retObj.Warehouse_ID = Warehouse_ID

        Return retObj
    End Function

#End Region

End Class
