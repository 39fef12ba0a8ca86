Imports GalriVik
Imports PosCommon

'This file is meant for code that applies to the entire class.
Public Class V_InventoryValuationByAccountReport
    Inherits BaseBizDataObject


    'private data
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last dto loaded or built. GetDto replaces it with a new instance on every call.
    ''' </summary>
    Private m_Dto As dtoV_InventoryValuationByAccountReport

    'fields

    Private m_Value As Nullable(Of Decimal)
    Private m_Account_Set_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Inventory_In_DT As Nullable(Of Date)

    'original values fields
    Private m_OldValue As Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot written only by BeginEdit, and only when no edit is already open. CancelEdit
    ''' restores the fields from these values.
    ''' </summary>
    Private m_OldAccount_Set_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldWarehouse_ID As Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldInventory_In_DT As Nullable(Of Date)

    'accept changes fields
    Private m_OrgValue As Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted values, written only by AcceptChanges and returned by the Original properties.
    ''' </summary>
    Private m_OrgAccount_Set_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgInventory_In_DT As Nullable(Of Date)

    'private data for the parent list (if any) for this object
    Friend m_ParentList As V_InventoryValuationByAccountReportCollection

    'constructors
    'default constructor
    Public Sub New()

        ' Only this constructor calls LoadNew. The parameterized constructor below does not.
        LoadNew()

    End Sub

    'Parameterized Constructor
    Public Sub New(ByVal nValue As Nullable(Of Decimal), ByVal nAccount_Set_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nWarehouse_ID As Nullable(Of Decimal), ByVal nWarehouse_Name_TX As String, ByVal nInventory_In_DT As Nullable(Of Date))

        ' Fields are assigned directly, so no PropertyChanged is raised and LoadNew is not called.
        ' The m_Old and m_Org values are not set here.
        m_Value = nValue
        m_Account_Set_ID = nAccount_Set_ID
        m_Name_TX = nName_TX
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Inventory_In_DT = nInventory_In_DT

    End Sub

    Public Property ParentList As V_InventoryValuationByAccountReportCollection

        Get
            Return m_ParentList
        End Get

        Set(ByVal Value As V_InventoryValuationByAccountReportCollection)

            'set the private data
            m_ParentList = Value

        End Set

    End Property

    ''' <summary>
    ''' Copies every current value into the accepted set, then lets the base class run its own
    ''' AcceptChanges.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgValue = m_Value
        m_OrgAccount_Set_ID = m_Account_Set_ID
        m_OrgName_TX = m_Name_TX
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgInventory_In_DT = m_Inventory_In_DT

        MyBase.AcceptChanges()

    End Sub

    Public Overrides Sub BeginEdit()

        ' Only the first BeginEdit of an edit takes the snapshot. Repeated calls keep the earliest
        ' values.
        If m_Editing = False Then

            m_OldValue = m_Value
            m_OldAccount_Set_ID = m_Account_Set_ID
            m_OldName_TX = m_Name_TX
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldInventory_In_DT = m_Inventory_In_DT

        End If
        'setting the edit mode to true
        m_Editing = True

    End Sub

    Public Overrides Sub CancelEdit()

        ' Restores by writing the fields directly, so no PropertyChanged is raised for the
        ' restored values.
        If m_Editing = True Then

            m_Value = m_OldValue
            m_Account_Set_ID = m_OldAccount_Set_ID
            m_Name_TX = m_OldName_TX
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Inventory_In_DT = m_OldInventory_In_DT

        End If

        ' This check runs whether or not an edit was open. A new object with a parent list is
        ' removed from it on any CancelEdit.
        If m_NewObject = True And m_ParentList IsNot Nothing Then
            'if this is a new object and we have parent then remove from parent list
            m_ParentList.Remove(Me)
        End If

        'set the edit mode to false
        m_Editing = False

    End Sub

    Public Property DtoGUID() As Guid

        Get
            Return m_DtoGUID
        End Get

        Set(ByVal Value As Guid)

            m_DtoGUID = Value

        End Set

    End Property

    ''' <summary>
    ''' The setter assigns and notifies only on a real change. Setting Nothing over Nothing does
    ''' nothing.
    ''' </summary>
    Public Property Value() As Nullable(Of Decimal)

        Get
            If m_Value Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Value.Value)
            End If

        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            'if the current(new) value is not equal to the existing value
            If Value IsNot Nothing And m_Value Is Nothing Then

                'set the Value to the new value
                m_Value = Value

                'Notify any bound controls
                NotifyPropertyChanged("Value")

            ElseIf m_Value IsNot Nothing And Value Is Nothing Then

                'set the Value to the new value
                m_Value = Value

                'Notify any bound controls
                NotifyPropertyChanged("Value")

            ElseIf Value IsNot Nothing And m_Value IsNot Nothing Then

                ' Decimal equality ignores scale. With 1.0 stored, setting 1.00 counts as equal,
                ' so the field keeps 1.0 and no notification is raised.
                If Value.Equals(m_Value) = False Then
                    'set the Value to the new value
                    m_Value = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Value")

                End If

            End If

        End Set

    End Property

    Public Property Account_Set_ID() As Nullable(Of Decimal)

        Get
            If m_Account_Set_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Account_Set_ID.Value)
            End If

        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            'if the current(new) value is not equal to the existing value
            If Value IsNot Nothing And m_Account_Set_ID Is Nothing Then

                'set the Account_Set_ID to the new value
                m_Account_Set_ID = Value

                'Notify any bound controls
                NotifyPropertyChanged("Account_Set_ID")

            ElseIf m_Account_Set_ID IsNot Nothing And Value Is Nothing Then

                'set the Account_Set_ID to the new value
                m_Account_Set_ID = Value

                'Notify any bound controls
                NotifyPropertyChanged("Account_Set_ID")

            ElseIf Value IsNot Nothing And m_Account_Set_ID IsNot Nothing Then

                If Value.Equals(m_Account_Set_ID) = False Then
                    'set the Account_Set_ID to the new value
                    m_Account_Set_ID = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Account_Set_ID")

                End If

            End If

        End Set

    End Property

    ''' <summary>
    ''' Nothing and the empty string count as the same value, so switching between them assigns
    ''' nothing and raises no notification.
    ''' </summary>
    Public Property Name_TX() As String

        Get
            Return m_Name_TX
        End Get

        Set(ByVal Value As String)

            'if the current(new) value is not equal to the existing value
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Name_TX) Then

                'set the Name_TX to the new value
                m_Name_TX = Value

                'Notify any bound controls
                NotifyPropertyChanged("Name_TX")

            ElseIf String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(Value) Then

                'set the Name_TX to the new value
                m_Name_TX = Value

                'Notify any bound controls
                NotifyPropertyChanged("Name_TX")

            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Name_TX) = False Then

                ' Ordinal, case-sensitive comparison. A change of letter case alone counts as a
                ' change.
                If Value.Equals(m_Name_TX) = False Then
                    'set the Name_TX to the new value
                    m_Name_TX = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Name_TX")

                End If

            End If

        End Set
    End Property

    Public Property Warehouse_ID() As Nullable(Of Decimal)

        Get
            If m_Warehouse_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Warehouse_ID.Value)
            End If

        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            'if the current(new) value is not equal to the existing value
            If Value IsNot Nothing And m_Warehouse_ID Is Nothing Then

                'set the Warehouse_ID to the new value
                m_Warehouse_ID = Value

                'Notify any bound controls
                NotifyPropertyChanged("Warehouse_ID")

            ElseIf m_Warehouse_ID IsNot Nothing And Value Is Nothing Then

                'set the Warehouse_ID to the new value
                m_Warehouse_ID = Value

                'Notify any bound controls
                NotifyPropertyChanged("Warehouse_ID")

            ElseIf Value IsNot Nothing And m_Warehouse_ID IsNot Nothing Then

                If Value.Equals(m_Warehouse_ID) = False Then
                    'set the Warehouse_ID to the new value
                    m_Warehouse_ID = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Warehouse_ID")

                End If

            End If

        End Set

    End Property

    ''' <summary>
    ''' Same Nothing and empty rule as Name_TX.
    ''' </summary>
    Public Property Warehouse_Name_TX() As String

        Get
            Return m_Warehouse_Name_TX
        End Get

        Set(ByVal Value As String)

            'if the current(new) value is not equal to the existing value
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then

                'set the Warehouse_Name_TX to the new value
                m_Warehouse_Name_TX = Value

                'Notify any bound controls
                NotifyPropertyChanged("Warehouse_Name_TX")

            ElseIf String.IsNullOrEmpty(m_Warehouse_Name_TX) = False And String.IsNullOrEmpty(Value) Then

                'set the Warehouse_Name_TX to the new value
                m_Warehouse_Name_TX = Value

                'Notify any bound controls
                NotifyPropertyChanged("Warehouse_Name_TX")

            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Warehouse_Name_TX) = False Then

                If Value.Equals(m_Warehouse_Name_TX) = False Then
                    'set the Warehouse_Name_TX to the new value
                    m_Warehouse_Name_TX = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Warehouse_Name_TX")

                End If

            End If

        End Set
    End Property

    Public Property Inventory_In_DT() As Nullable(Of Date)

        Get
            If m_Inventory_In_DT Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Inventory_In_DT.Value)
            End If

        End Get

        Set(ByVal Value As Nullable(Of Date))

            'if the current(new) value is not equal to the existing value
            If Value IsNot Nothing And m_Inventory_In_DT Is Nothing Then

                'set the Inventory_In_DT to the new value
                m_Inventory_In_DT = Value

                'Notify any bound controls
                NotifyPropertyChanged("Inventory_In_DT")

            ElseIf m_Inventory_In_DT IsNot Nothing And Value Is Nothing Then

                'set the Inventory_In_DT to the new value
                m_Inventory_In_DT = Value

                'Notify any bound controls
                NotifyPropertyChanged("Inventory_In_DT")

            ElseIf Value IsNot Nothing And m_Inventory_In_DT IsNot Nothing Then

                ' DateTime equality compares ticks only. A value that differs only in Kind counts
                ' as equal, so the stored Kind is kept and nothing is raised.
                If Value.Equals(m_Inventory_In_DT) = False Then
                    'set the Inventory_In_DT to the new value
                    m_Inventory_In_DT = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Inventory_In_DT")

                End If

            End If

        End Set

    End Property

    Public ReadOnly Property OriginalValue() As Nullable(Of Decimal)
        Get
            Return m_OrgValue
        End Get
    End Property

    Public ReadOnly Property OriginalAccount_Set_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgAccount_Set_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_In_DT() As Nullable(Of Date)
        Get
            Return m_OrgInventory_In_DT
        End Get
    End Property

    ''' <summary>
    ''' PkId is always Nothing for this class, so it cannot identify a row.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

    Public Sub LoadDataFromDto(dto As dtoV_InventoryValuationByAccountReport)

        ' Loads and accepts in one step, so the loaded values also become the Original values.
        LoadDataFromDto(dto, True)

    End Sub

    ''' <summary>
    ''' dto must not be Nothing. Reading it would throw after StartDataLoad, and EndDataLoad would
    ''' then not be reached.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_InventoryValuationByAccountReport, Accept As Boolean)

        StartDataLoad()

        'set the local Dto to our passed in dto
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' Every field goes through its setter. The Nothing and empty rule and the equality rules
        ' apply, and PropertyChanged may be raised for each changed value.
        Me.Value = dto.Value
        Me.Account_Set_ID = dto.Account_Set_ID
        Me.Name_TX = dto.Name_TX
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Inventory_In_DT = dto.Inventory_In_DT
        EndDataLoad()

        ' AcceptChanges runs after EndDataLoad so that the accepted set holds the loaded values.
        ' With Accept False the Original values are left as they were.
        If Accept Then AcceptChanges()

        'load the child collections
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and stores it in m_Dto.
    ''' </summary>
    Public Function GetDto() As dtoV_InventoryValuationByAccountReport

        'Create a new Dto
        m_Dto = New dtoV_InventoryValuationByAccountReport

        'load the local Dto
        m_Dto.DtoGUID = Me.DtoGUID

        m_Dto.IsDeleted = Me.IsDeleted

        ' IsInserted takes precedence: an inserted object never sets HasChanges on the dto.
        ' Neither flag is set to False here.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then m_Dto.HasChanges = True
        End If

        m_Dto.Value = Me.Value
        m_Dto.Account_Set_ID = Me.Account_Set_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        m_Dto.Inventory_In_DT = Me.Inventory_In_DT

        'add call to update the child dtos
        GetChildDtos()

        Return m_Dto


    End Function

    ''' <summary>
    ''' Copies only the data values, through the setters, under a new DtoGUID. ParentList, IsDeleted
    ''' and the m_Old and m_Org values are not copied.
    ''' </summary>
    Public Function GetClone() As V_InventoryValuationByAccountReport

        Dim clone As New V_InventoryValuationByAccountReport

        clone.DtoGUID = Guid.NewGuid

        clone.Value = Me.Value
        clone.Account_Set_ID = Me.Account_Set_ID
        clone.Name_TX = Me.Name_TX
        clone.Warehouse_ID = Me.Warehouse_ID
        clone.Warehouse_Name_TX = Me.Warehouse_Name_TX
        clone.Inventory_In_DT = Me.Inventory_In_DT

        Return clone

    End Function


End Class
