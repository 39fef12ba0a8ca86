Imports PosCommon

''' <summary>
''' Holds one report row with three copies of each of its nine values: the current fields behind the
''' public properties, an Old snapshot that BeginEdit takes and CancelEdit restores, and an Org
''' snapshot that AcceptChanges takes and the Original properties return. Values come in through the
''' constructors, the setters or LoadDataFromDto, and go out through GetDto or GetClone.
''' </summary>
Public Class V_InventoryAdjustByAccountSetReport
    Inherits GalriVik.BaseBizDataObject

#Region " Declarations "

    ''' <summary>
    ''' Identity carried with the dto. LoadDataFromDto copies it in, GetDto copies it out, and
    ''' GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto. Each GetDto call
    ''' replaces it with a new instance, so this field keeps only the latest one.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_InventoryAdjustByAccountSetReport
    ''' <summary>
    ''' These current values are what the properties read and write, and what GetDto and GetClone
    ''' copy.
    ''' </summary>
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Inventory_Adjust_DT As System.Nullable(Of Date)
    Private m_Account_Set_ID As System.Nullable(Of Decimal)
    Private m_Account_Name_TX As String
    Private m_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_Accounting_Item_TX As String
    Private m_Ref_Accounting_Account_CD As String
    Private m_Amnt_Nr As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The Old snapshot is written only when BeginEdit starts an edit and is read only by
    ''' CancelEdit. Before any BeginEdit every field here is Nothing, but CancelEdit only restores
    ''' while an edit is open.
    ''' </summary>
    Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldInventory_Adjust_DT As System.Nullable(Of Date)
    Private m_OldAccount_Set_ID As System.Nullable(Of Decimal)
    Private m_OldAccount_Name_TX As String
    Private m_OldAccounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OldAccounting_Item_TX As String
    Private m_OldRef_Accounting_Account_CD As String
    Private m_OldAmnt_Nr As System.Nullable(Of Decimal)

    ''' <summary>
    ''' The Org snapshot is written only by AcceptChanges and is returned unchanged by the Original
    ''' properties. Until the first AcceptChanges each of these is Nothing, whatever the current
    ''' values are.
    ''' </summary>
    Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgInventory_Adjust_DT As System.Nullable(Of Date)
    Private m_OrgAccount_Set_ID As System.Nullable(Of Decimal)
    Private m_OrgAccount_Name_TX As String
    Private m_OrgAccounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OrgAccounting_Item_TX As String
    Private m_OrgRef_Accounting_Account_CD As String
    Private m_OrgAmnt_Nr As System.Nullable(Of Decimal)

    'link to parent list object
    Friend m_ParentList As V_InventoryAdjustByAccountSetReportCollection

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Leaves every value field Nothing and calls LoadNew from the base class. GetClone builds its
    ''' copy through this constructor.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' After this constructor the Org fields are still Nothing, so each Original property returns
    ''' Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New( _
         ByVal nWarehouse_ID As System.Nullable(Of Decimal), _
         ByVal nWarehouse_Name_TX As String, _
         ByVal nInventory_Adjust_DT As System.Nullable(Of Date), _
         ByVal nAccount_Set_ID As System.Nullable(Of Decimal), _
         ByVal nAccount_Name_TX As String, _
         ByVal nAccounting_Account_ID As System.Nullable(Of Decimal), _
         ByVal nAccounting_Item_TX As String, _
         ByVal nRef_Accounting_Account_CD As String, _
         ByVal nAmnt_Nr As System.Nullable(Of Decimal))

        ' Fields are written directly, so no notification is raised. Unlike the parameterless
        ' constructor, this one does not call LoadNew.
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Inventory_Adjust_DT = nInventory_Adjust_DT
        m_Account_Set_ID = nAccount_Set_ID
        m_Account_Name_TX = nAccount_Name_TX
        m_Accounting_Account_ID = nAccounting_Account_ID
        m_Accounting_Item_TX = nAccounting_Item_TX
        m_Ref_Accounting_Account_CD = nRef_Accounting_Account_CD
        m_Amnt_Nr = nAmnt_Nr

    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Writes the same field the collection can set directly. CancelEdit reads it to take a new row
    ''' back out of its list.
    ''' </summary>
    Public Property ParentList() As V_InventoryAdjustByAccountSetReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_InventoryAdjustByAccountSetReportCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Copies the current values into Org and then calls the base. Example: Amnt_Nr is 5, it is set
    ''' to 7, then AcceptChanges runs, and OriginalAmnt_Nr now returns 7.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'store original value 
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgInventory_Adjust_DT = m_Inventory_Adjust_DT
        m_OrgAccount_Set_ID = m_Account_Set_ID
        m_OrgAccount_Name_TX = m_Account_Name_TX
        m_OrgAccounting_Account_ID = m_Accounting_Account_ID
        m_OrgAccounting_Item_TX = m_Accounting_Item_TX
        m_OrgRef_Accounting_Account_CD = m_Ref_Accounting_Account_CD
        m_OrgAmnt_Nr = m_Amnt_Nr


        ' The base call comes after the Org copy, so the snapshot is already in place by the time
        ' the base call runs.
        MyBase.AcceptChanges()

    End Sub
    Public Overrides Sub BeginEdit()

        ' Only the first BeginEdit takes the snapshot. Nested calls keep it, so CancelEdit returns
        ' to the state before the outermost BeginEdit.
        If m_Editing = False Then
            'store current field value
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldInventory_Adjust_DT = m_Inventory_Adjust_DT
            m_OldAccount_Set_ID = m_Account_Set_ID
            m_OldAccount_Name_TX = m_Account_Name_TX
            m_OldAccounting_Account_ID = m_Accounting_Account_ID
            m_OldAccounting_Item_TX = m_Accounting_Item_TX
            m_OldRef_Accounting_Account_CD = m_Ref_Accounting_Account_CD
            m_OldAmnt_Nr = m_Amnt_Nr
        End If

        'set editing flag
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Restores the Old snapshot only while an edit is open. Calling it twice restores once,
    ''' because the flag is cleared at the end.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing = True Then
            'restore old value
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Inventory_Adjust_DT = m_OldInventory_Adjust_DT
            m_Account_Set_ID = m_OldAccount_Set_ID
            m_Account_Name_TX = m_OldAccount_Name_TX
            m_Accounting_Account_ID = m_OldAccounting_Account_ID
            m_Accounting_Item_TX = m_OldAccounting_Item_TX
            m_Ref_Accounting_Account_CD = m_OldRef_Accounting_Account_CD
            m_Amnt_Nr = m_OldAmnt_Nr
        End If

        'remove from parent list if new object 
        If m_NewObject = True And (Not m_ParentList Is Nothing) Then
            m_ParentList.Remove(Me)
        End If

        'reset editing flag
        m_Editing = False

    End Sub

    ''' <summary>
    ''' A plain field write with no change test and no notification, unlike the value properties.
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
    ''' The getter hands back the stored value, or Nothing when the field is empty.
    ''' </summary>
    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            If m_Warehouse_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Warehouse_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Setting Nothing over Nothing falls through all three branches, so clearing an
            ' already empty field never notifies.
            If Value.HasValue = True And m_Warehouse_ID.HasValue = False Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID.HasValue = True And Value.HasValue = False Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value.HasValue = True AndAlso m_Warehouse_ID.HasValue = True AndAlso Not Value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the field as stored, so callers can get either Nothing or an empty string, depending
    ''' on how the value first arrived.
    ''' </summary>
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and an empty string count as the same value here. Setting "" over Nothing,
            ' or Nothing over "", stores nothing and raises no notification, so the field keeps
            ' its earlier form.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf String.IsNullOrEmpty(m_Warehouse_Name_TX) = False And String.IsNullOrEmpty(Value) Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Warehouse_Name_TX) = False AndAlso Value.Equals(m_Warehouse_Name_TX) = False Then
                m_Warehouse_Name_TX = Value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The same three-branch rule as Warehouse_ID. Date equality compares ticks only, so two dates
    ''' that differ only in Kind count as equal and no notification is raised.
    ''' </summary>
    Public Property Inventory_Adjust_DT() As System.Nullable(Of Date)
        Get
            If m_Inventory_Adjust_DT.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Inventory_Adjust_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_Inventory_Adjust_DT.HasValue = False Then
                m_Inventory_Adjust_DT = Value
                NotifyPropertyChanged("Inventory_Adjust_DT")
            ElseIf m_Inventory_Adjust_DT.HasValue = True And Value.HasValue = False Then
                m_Inventory_Adjust_DT = Value
                NotifyPropertyChanged("Inventory_Adjust_DT")
            ElseIf Value.HasValue = True AndAlso m_Inventory_Adjust_DT.HasValue = True AndAlso Not Value.Equals(m_Inventory_Adjust_DT) Then
                m_Inventory_Adjust_DT = Value
                NotifyPropertyChanged("Inventory_Adjust_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The same empty-versus-value rule as Warehouse_ID. The event name passed to
    ''' NotifyPropertyChanged must match the property name.
    ''' </summary>
    Public Property Account_Set_ID() As System.Nullable(Of Decimal)
        Get
            If m_Account_Set_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Account_Set_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Account_Set_ID.HasValue = False Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            ElseIf m_Account_Set_ID.HasValue = True And Value.HasValue = False Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            ElseIf Value.HasValue = True AndAlso m_Account_Set_ID.HasValue = True AndAlso Not Value.Equals(m_Account_Set_ID) Then
                m_Account_Set_ID = Value
                NotifyPropertyChanged("Account_Set_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing and "" count as the same value here, as in Warehouse_Name_TX. A case-only change
    ''' still counts as a change.
    ''' </summary>
    Public Property Account_Name_TX() As String
        Get
            Return m_Account_Name_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Account_Name_TX) Then
                m_Account_Name_TX = Value
                NotifyPropertyChanged("Account_Name_TX")
            ElseIf String.IsNullOrEmpty(m_Account_Name_TX) = False And String.IsNullOrEmpty(Value) Then
                m_Account_Name_TX = Value
                NotifyPropertyChanged("Account_Name_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Account_Name_TX) = False AndAlso Value.Equals(m_Account_Name_TX) = False Then
                m_Account_Name_TX = Value
                NotifyPropertyChanged("Account_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A decimal with the same value but a different scale is not stored, so the earlier scale
    ''' stays.
    ''' </summary>
    Public Property Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            If m_Accounting_Account_ID.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Accounting_Account_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Accounting_Account_ID.HasValue = False Then
                m_Accounting_Account_ID = Value
                NotifyPropertyChanged("Accounting_Account_ID")
            ElseIf m_Accounting_Account_ID.HasValue = True And Value.HasValue = False Then
                m_Accounting_Account_ID = Value
                NotifyPropertyChanged("Accounting_Account_ID")
            ElseIf Value.HasValue = True AndAlso m_Accounting_Account_ID.HasValue = True AndAlso Not Value.Equals(m_Accounting_Account_ID) Then
                m_Accounting_Account_ID = Value
                NotifyPropertyChanged("Accounting_Account_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like the other text fields, it never notifies when one empty form replaces the other.
    ''' </summary>
    Public Property Accounting_Item_TX() As String
        Get
            Return m_Accounting_Item_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Accounting_Item_TX) Then
                m_Accounting_Item_TX = Value
                NotifyPropertyChanged("Accounting_Item_TX")
            ElseIf String.IsNullOrEmpty(m_Accounting_Item_TX) = False And String.IsNullOrEmpty(Value) Then
                m_Accounting_Item_TX = Value
                NotifyPropertyChanged("Accounting_Item_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Accounting_Item_TX) = False AndAlso Value.Equals(m_Accounting_Item_TX) = False Then
                m_Accounting_Item_TX = Value
                NotifyPropertyChanged("Accounting_Item_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The same three-branch string rule. The third branch runs only when both sides are non-empty
    ''' and they differ ordinally.
    ''' </summary>
    Public Property Ref_Accounting_Account_CD() As String
        Get
            Return m_Ref_Accounting_Account_CD
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Ref_Accounting_Account_CD) Then
                m_Ref_Accounting_Account_CD = Value
                NotifyPropertyChanged("Ref_Accounting_Account_CD")
            ElseIf String.IsNullOrEmpty(m_Ref_Accounting_Account_CD) = False And String.IsNullOrEmpty(Value) Then
                m_Ref_Accounting_Account_CD = Value
                NotifyPropertyChanged("Ref_Accounting_Account_CD")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Ref_Accounting_Account_CD) = False AndAlso Value.Equals(m_Ref_Accounting_Account_CD) = False Then
                m_Ref_Accounting_Account_CD = Value
                NotifyPropertyChanged("Ref_Accounting_Account_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' An amount whose value does not change is not stored, so 10.50 stays 10.50 when 10.5 is set.
    ''' </summary>
    Public Property Amnt_Nr() As System.Nullable(Of Decimal)
        Get
            If m_Amnt_Nr.HasValue = False Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Amnt_Nr.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Amnt_Nr.HasValue = False Then
                m_Amnt_Nr = Value
                NotifyPropertyChanged("Amnt_Nr")
            ElseIf m_Amnt_Nr.HasValue = True And Value.HasValue = False Then
                m_Amnt_Nr = Value
                NotifyPropertyChanged("Amnt_Nr")
            ElseIf Value.HasValue = True AndAlso m_Amnt_Nr.HasValue = True AndAlso Not Value.Equals(m_Amnt_Nr) Then
                m_Amnt_Nr = Value
                NotifyPropertyChanged("Amnt_Nr")
            End If
        End Set
    End Property


    ''' <summary>
    ''' The Original properties read only the Org snapshot. Neither the setters nor CancelEdit
    ''' change these values; only AcceptChanges does.
    ''' </summary>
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

    Public ReadOnly Property OriginalInventory_Adjust_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgInventory_Adjust_DT
        End Get
    End Property

    Public ReadOnly Property OriginalAccount_Set_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAccount_Set_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAccount_Name_TX() As String
        Get
            Return m_OrgAccount_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Account_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Item_TX() As String
        Get
            Return m_OrgAccounting_Item_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Accounting_Account_CD() As String
        Get
            Return m_OrgRef_Accounting_Account_CD
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_Nr() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_Nr
        End Get
    End Property


    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' This row has no key of its own, so callers always get Nothing.
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Always accepts, so after loading, the Original properties report the loaded values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryAdjustByAccountSetReport)
        LoadDataFromDto(dto, True)
    End Sub


    ''' <summary>
    ''' dto must not be Nothing. Its values go through the setters, so the Nothing/empty and
    ''' equal-value rules above decide which fields actually change and notify.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryAdjustByAccountSetReport, ByVal Accept As Boolean)

        ' All the property writes below happen between StartDataLoad and EndDataLoad, while
        ' AcceptChanges and the child load happen after EndDataLoad.
        Me.StartDataLoad()

        ' Keeps a reference to the caller's dto, not a copy. A later GetDto replaces it with a new
        ' one.
        m_Dto = dto

        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto before any value field is set.
        Me.IsDeleted = dto.IsDeleted
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Inventory_Adjust_DT = dto.Inventory_Adjust_DT
        Me.Account_Set_ID = dto.Account_Set_ID
        Me.Account_Name_TX = dto.Account_Name_TX
        Me.Accounting_Account_ID = dto.Accounting_Account_ID
        Me.Accounting_Item_TX = dto.Accounting_Item_TX
        Me.Ref_Accounting_Account_CD = dto.Ref_Accounting_Account_CD
        Me.Amnt_Nr = dto.Amnt_Nr

        Me.EndDataLoad()

        ' With Accept False, the Original properties still report the values from before this
        ' load.
        If Accept Then
            ' Running after EndDataLoad means the Org snapshot captures the values exactly as the
            ' setters stored them. That includes values kept because the equality rules skipped
            ' the dto's version.
            Me.AcceptChanges()
        End If

        ' Runs last and in both cases, after the accept step when there is one.
        Me.LoadDataInChildDtos()


    End Sub


    ''' <summary>
    ''' Builds a new dto on each call from the current properties. The Old and Org snapshots are
    ''' never sent.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_InventoryAdjustByAccountSetReport
        'create a new dto
        m_Dto = New PosCommon.dtoV_InventoryAdjustByAccountSetReport

        'load state 
        m_Dto.DtoGUID = DtoGUID
        ' The deleted flag goes out as it is, whatever the insert and change state is.
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence: an inserted row is sent with IsInserted only, and
        ' HasChanges is not set even if fields changed. Both flags are only ever set to True here.
        If Me.IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges = True Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the getters, so an empty Nullable goes out as Nothing. A string
        ' goes out exactly as stored, whether Nothing or empty.
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
        m_Dto.Inventory_Adjust_DT = Inventory_Adjust_DT
        m_Dto.Account_Set_ID = Account_Set_ID
        m_Dto.Account_Name_TX = Account_Name_TX
        m_Dto.Accounting_Account_ID = Accounting_Account_ID
        m_Dto.Accounting_Item_TX = Accounting_Item_TX
        m_Dto.Ref_Accounting_Account_CD = Ref_Accounting_Account_CD
        m_Dto.Amnt_Nr = Amnt_Nr

        ' The child dtos are gathered only after this row's values are set on m_Dto, and before it
        ' is returned.
        Me.GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' The copy starts from the parameterless constructor, so LoadNew runs on it before any value
    ''' is copied.
    ''' </summary>
    Public Function GetClone() As V_InventoryAdjustByAccountSetReport

        Dim newObj As New V_InventoryAdjustByAccountSetReport

        ' A fresh GUID keeps the clone distinct from this row. The deleted state, the change state
        ' and the Original values are not copied.
        newObj.DtoGUID = Guid.NewGuid()

        ' Values go through the clone's setters, so the same equality rules decide whether each
        ' one is stored and notified.
        newObj.Warehouse_ID = Warehouse_ID
        ' The clone's string fields start as Nothing, and setting "" over Nothing stores nothing.
        ' So a source value of "" shows up as Nothing on the clone.
        newObj.Warehouse_Name_TX = Warehouse_Name_TX
        newObj.Inventory_Adjust_DT = Inventory_Adjust_DT
        newObj.Account_Set_ID = Account_Set_ID
        newObj.Account_Name_TX = Account_Name_TX
        newObj.Accounting_Account_ID = Accounting_Account_ID
        newObj.Accounting_Item_TX = Accounting_Item_TX
        newObj.Ref_Accounting_Account_CD = Ref_Accounting_Account_CD
        newObj.Amnt_Nr = Amnt_Nr

        ' The clone gets no ParentList, so CancelEdit on it never removes anything from a list.
        Return newObj

    End Function
#End Region


End Class
