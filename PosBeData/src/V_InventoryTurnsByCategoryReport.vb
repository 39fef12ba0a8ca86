Imports GalriVik
Imports PosCommon

'This file is meant for code that applies to the entire class.
Public Class V_InventoryTurnsByCategoryReport
    Inherits BaseBizDataObject


    'private data
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last dto loaded or built. GetDto replaces it with a new instance on every call, so
    ''' a dto passed to LoadDataFromDto is not reused for output.
    ''' </summary>
    Private m_Dto As dtoV_InventoryTurnsByCategoryReport

    'fields

    Private m_Value_Nr As Nullable(Of Decimal)
    Private m_COGS As Nullable(Of Decimal)
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Category As String
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Dept As String
    Private m_Turns As Nullable(Of Decimal)

    'original values fields
    Private m_OldValue_Nr As Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot written only by BeginEdit, and only when no edit is already open. CancelEdit
    ''' restores the fields from these values.
    ''' </summary>
    Private m_OldCOGS As Nullable(Of Decimal)
    Private m_OldWarehouse_ID As Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldCategory As String
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldDept As String
    Private m_OldTurns As Nullable(Of Decimal)

    'accept changes fields
    Private m_OrgValue_Nr As Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted values, written only by AcceptChanges and returned unchanged by the Original
    ''' properties.
    ''' </summary>
    Private m_OrgCOGS As Nullable(Of Decimal)
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgCategory As String
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgDept As String
    Private m_OrgTurns As Nullable(Of Decimal)

    'private data for the parent list (if any) for this object
    Friend m_ParentList As V_InventoryTurnsByCategoryReportCollection

    'constructors
    'default constructor
    Public Sub New()

        ' Only this constructor calls LoadNew. The parameterized constructor below does not.
        LoadNew()

    End Sub

    'Parameterized Constructor
    Public Sub New(ByVal nValue_Nr As Nullable(Of Decimal), ByVal nCOGS As Nullable(Of Decimal), ByVal nWarehouse_ID As Nullable(Of Decimal), ByVal nWarehouse_Name_TX As String, ByVal nCategory_ID As Nullable(Of Decimal), ByVal nCategory As String, ByVal nDept_ID As Nullable(Of Decimal), ByVal nDept As String, ByVal nTurns As Nullable(Of Decimal))

        ' Fields are assigned directly, so no PropertyChanged is raised and LoadNew is not called.
        ' The m_Old and m_Org values are not set here.
        m_Value_Nr = nValue_Nr
        m_COGS = nCOGS
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Category_ID = nCategory_ID
        m_Category = nCategory
        m_Dept_ID = nDept_ID
        m_Dept = nDept
        m_Turns = nTurns

    End Sub

    Public Property ParentList As V_InventoryTurnsByCategoryReportCollection

        Get
            Return m_ParentList
        End Get

        Set(ByVal Value As V_InventoryTurnsByCategoryReportCollection)

            'set the private data
            m_ParentList = Value

        End Set

    End Property

    ''' <summary>
    ''' Copies every current value into the accepted set, then lets the base class run its own
    ''' AcceptChanges. The Original properties read these copies.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgValue_Nr = m_Value_Nr
        m_OrgCOGS = m_COGS
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgCategory_ID = m_Category_ID
        m_OrgCategory = m_Category
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept = m_Dept
        m_OrgTurns = m_Turns

        MyBase.AcceptChanges()

    End Sub

    Public Overrides Sub BeginEdit()

        ' Only the first BeginEdit of an edit takes the snapshot. Further calls while m_Editing is
        ' True keep the earliest values, so CancelEdit goes back to the state before the first
        ' BeginEdit.
        If m_Editing = False Then

            m_OldValue_Nr = m_Value_Nr
            m_OldCOGS = m_COGS
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldCategory_ID = m_Category_ID
            m_OldCategory = m_Category
            m_OldDept_ID = m_Dept_ID
            m_OldDept = m_Dept
            m_OldTurns = m_Turns

        End If
        'setting the edit mode to true
        m_Editing = True

    End Sub

    Public Overrides Sub CancelEdit()

        ' Restores by writing the fields directly, so no PropertyChanged is raised for the
        ' restored values. Without an open edit the m_Old values are not used.
        If m_Editing = True Then

            m_Value_Nr = m_OldValue_Nr
            m_COGS = m_OldCOGS
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Category_ID = m_OldCategory_ID
            m_Category = m_OldCategory
            m_Dept_ID = m_OldDept_ID
            m_Dept = m_OldDept
            m_Turns = m_OldTurns

        End If

        ' This check runs whether or not an edit was open. A new object that has a parent list is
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
    ''' The setter assigns and raises PropertyChanged only on a real change: Nothing to a value, a
    ''' value to Nothing, or two different values. Setting Nothing over Nothing does nothing.
    ''' </summary>
    Public Property Value_Nr() As Nullable(Of Decimal)

        Get
            If m_Value_Nr Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Value_Nr.Value)
            End If

        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            'if the current(new) value is not equal to the existing value
            If Value IsNot Nothing And m_Value_Nr Is Nothing Then

                'set the Value_Nr to the new value
                m_Value_Nr = Value

                'Notify any bound controls
                NotifyPropertyChanged("Value_Nr")

            ElseIf m_Value_Nr IsNot Nothing And Value Is Nothing Then

                'set the Value_Nr to the new value
                m_Value_Nr = Value

                'Notify any bound controls
                NotifyPropertyChanged("Value_Nr")

            ElseIf Value IsNot Nothing And m_Value_Nr IsNot Nothing Then

                ' Decimal equality ignores scale. With 1.0 stored, setting 1.00 counts as equal,
                ' so the field keeps 1.0 and no notification is raised.
                If Value.Equals(m_Value_Nr) = False Then
                    'set the Value_Nr to the new value
                    m_Value_Nr = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Value_Nr")

                End If

            End If

        End Set

    End Property

    ''' <summary>
    ''' Same change rule as Value_Nr, including that values differing only in scale count as equal.
    ''' </summary>
    Public Property COGS() As Nullable(Of Decimal)

        Get
            If m_COGS Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_COGS.Value)
            End If

        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            'if the current(new) value is not equal to the existing value
            If Value IsNot Nothing And m_COGS Is Nothing Then

                'set the COGS to the new value
                m_COGS = Value

                'Notify any bound controls
                NotifyPropertyChanged("COGS")

            ElseIf m_COGS IsNot Nothing And Value Is Nothing Then

                'set the COGS to the new value
                m_COGS = Value

                'Notify any bound controls
                NotifyPropertyChanged("COGS")

            ElseIf Value IsNot Nothing And m_COGS IsNot Nothing Then

                If Value.Equals(m_COGS) = False Then
                    'set the COGS to the new value
                    m_COGS = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("COGS")

                End If

            End If

        End Set

    End Property

    ''' <summary>
    ''' Same change rule as Value_Nr.
    ''' </summary>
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
    ''' Nothing and the empty string count as the same value. Setting "" over Nothing, or Nothing
    ''' over "", assigns nothing and raises no notification, so the field keeps whichever of the two
    ''' it had.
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

                ' String.Equals compares ordinally and is case-sensitive. Replacing "north" with
                ' "North" counts as a change and notifies.
                If Value.Equals(m_Warehouse_Name_TX) = False Then
                    'set the Warehouse_Name_TX to the new value
                    m_Warehouse_Name_TX = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Warehouse_Name_TX")

                End If

            End If

        End Set
    End Property

    ''' <summary>
    ''' Same change rule as Value_Nr.
    ''' </summary>
    Public Property Category_ID() As Nullable(Of Decimal)

        Get
            If m_Category_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Category_ID.Value)
            End If

        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            'if the current(new) value is not equal to the existing value
            If Value IsNot Nothing And m_Category_ID Is Nothing Then

                'set the Category_ID to the new value
                m_Category_ID = Value

                'Notify any bound controls
                NotifyPropertyChanged("Category_ID")

            ElseIf m_Category_ID IsNot Nothing And Value Is Nothing Then

                'set the Category_ID to the new value
                m_Category_ID = Value

                'Notify any bound controls
                NotifyPropertyChanged("Category_ID")

            ElseIf Value IsNot Nothing And m_Category_ID IsNot Nothing Then

                If Value.Equals(m_Category_ID) = False Then
                    'set the Category_ID to the new value
                    m_Category_ID = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Category_ID")

                End If

            End If

        End Set

    End Property

    ''' <summary>
    ''' Same Nothing and empty rule, and the same case-sensitive comparison, as Warehouse_Name_TX.
    ''' </summary>
    Public Property Category() As String

        Get
            Return m_Category
        End Get

        Set(ByVal Value As String)

            'if the current(new) value is not equal to the existing value
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Category) Then

                'set the Category to the new value
                m_Category = Value

                'Notify any bound controls
                NotifyPropertyChanged("Category")

            ElseIf String.IsNullOrEmpty(m_Category) = False And String.IsNullOrEmpty(Value) Then

                'set the Category to the new value
                m_Category = Value

                'Notify any bound controls
                NotifyPropertyChanged("Category")

            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Category) = False Then

                If Value.Equals(m_Category) = False Then
                    'set the Category to the new value
                    m_Category = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Category")

                End If

            End If

        End Set
    End Property

    ''' <summary>
    ''' Same change rule as Value_Nr.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)

        Get
            If m_Dept_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Dept_ID.Value)
            End If

        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            'if the current(new) value is not equal to the existing value
            If Value IsNot Nothing And m_Dept_ID Is Nothing Then

                'set the Dept_ID to the new value
                m_Dept_ID = Value

                'Notify any bound controls
                NotifyPropertyChanged("Dept_ID")

            ElseIf m_Dept_ID IsNot Nothing And Value Is Nothing Then

                'set the Dept_ID to the new value
                m_Dept_ID = Value

                'Notify any bound controls
                NotifyPropertyChanged("Dept_ID")

            ElseIf Value IsNot Nothing And m_Dept_ID IsNot Nothing Then

                If Value.Equals(m_Dept_ID) = False Then
                    'set the Dept_ID to the new value
                    m_Dept_ID = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Dept_ID")

                End If

            End If

        End Set

    End Property

    ''' <summary>
    ''' Same Nothing and empty rule, and the same case-sensitive comparison, as Warehouse_Name_TX.
    ''' </summary>
    Public Property Dept() As String

        Get
            Return m_Dept
        End Get

        Set(ByVal Value As String)

            'if the current(new) value is not equal to the existing value
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Dept) Then

                'set the Dept to the new value
                m_Dept = Value

                'Notify any bound controls
                NotifyPropertyChanged("Dept")

            ElseIf String.IsNullOrEmpty(m_Dept) = False And String.IsNullOrEmpty(Value) Then

                'set the Dept to the new value
                m_Dept = Value

                'Notify any bound controls
                NotifyPropertyChanged("Dept")

            ElseIf String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Dept) = False Then

                If Value.Equals(m_Dept) = False Then
                    'set the Dept to the new value
                    m_Dept = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Dept")

                End If

            End If

        End Set
    End Property

    ''' <summary>
    ''' Same change rule as Value_Nr.
    ''' </summary>
    Public Property Turns() As Nullable(Of Decimal)

        Get
            If m_Turns Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Turns.Value)
            End If

        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            'if the current(new) value is not equal to the existing value
            If Value IsNot Nothing And m_Turns Is Nothing Then

                'set the Turns to the new value
                m_Turns = Value

                'Notify any bound controls
                NotifyPropertyChanged("Turns")

            ElseIf m_Turns IsNot Nothing And Value Is Nothing Then

                'set the Turns to the new value
                m_Turns = Value

                'Notify any bound controls
                NotifyPropertyChanged("Turns")

            ElseIf Value IsNot Nothing And m_Turns IsNot Nothing Then

                If Value.Equals(m_Turns) = False Then
                    'set the Turns to the new value
                    m_Turns = Value

                    'Notify any bound controls
                    NotifyPropertyChanged("Turns")

                End If

            End If

        End Set

    End Property

    ''' <summary>
    ''' Returns the value captured by the last AcceptChanges, not the BeginEdit snapshot.
    ''' </summary>
    Public ReadOnly Property OriginalValue_Nr() As Nullable(Of Decimal)
        Get
            Return m_OrgValue_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalCOGS() As Nullable(Of Decimal)
        Get
            Return m_OrgCOGS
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

    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory() As String
        Get
            Return m_OrgCategory
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDept() As String
        Get
            Return m_OrgDept
        End Get
    End Property

    Public ReadOnly Property OriginalTurns() As Nullable(Of Decimal)
        Get
            Return m_OrgTurns
        End Get
    End Property

    ''' <summary>
    ''' PkId is always Nothing for this class, so it cannot be used to tell two rows apart.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values also become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_InventoryTurnsByCategoryReport)

        LoadDataFromDto(dto, True)

    End Sub

    ''' <summary>
    ''' dto must not be Nothing. The first read of it would throw after StartDataLoad has run, and
    ''' EndDataLoad would then not be reached.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_InventoryTurnsByCategoryReport, Accept As Boolean)

        StartDataLoad()

        'set the local Dto to our passed in dto
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.m_Value_Nr = dto.Value_Nr
        Me.m_COGS = dto.COGS
        Me.m_Warehouse_ID = dto.Warehouse_ID
        Me.m_Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.m_Category_ID = dto.Category_ID
        ' All fields, Category and Dept included, are copied straight into their backing
        ' fields.
        Me.m_Category = dto.Category
        Me.m_Dept_ID = dto.Dept_ID
        Me.m_Dept = dto.Dept
        Me.m_Turns = dto.Turns
        EndDataLoad()

        ' AcceptChanges runs after EndDataLoad so that the accepted set captures the loaded
        ' values. With Accept False the Original values keep whatever was last accepted.
        If Accept Then AcceptChanges()

        'load the child collections
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and stores it in m_Dto.
    ''' </summary>
    Public Function GetDto() As dtoV_InventoryTurnsByCategoryReport

        'Create a new Dto
        m_Dto = New dtoV_InventoryTurnsByCategoryReport

        'load the local Dto
        m_Dto.DtoGUID = Me.DtoGUID

        m_Dto.IsDeleted = Me.IsDeleted

        ' IsInserted takes precedence: an inserted object sets only IsInserted on the dto, never
        ' HasChanges. Neither flag is set to False here, so each keeps the new dto's default when
        ' its condition fails.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then m_Dto.HasChanges = True
        End If

        m_Dto.Value_Nr = Me.Value_Nr
        m_Dto.COGS = Me.COGS
        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Category = Me.Category
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Dept = Me.Dept
        m_Dto.Turns = Me.Turns

        'add call to update the child dtos
        GetChildDtos()

        Return m_Dto


    End Function

    ''' <summary>
    ''' Copies only the data values, through the setters, and gives the clone a new DtoGUID so its
    ''' dto identity differs from the source's. ParentList, IsDeleted and the m_Old and m_Org values
    ''' are not copied.
    ''' </summary>
    Public Function GetClone() As V_InventoryTurnsByCategoryReport

        Dim clone As New V_InventoryTurnsByCategoryReport

        ' A fresh Guid per call means two clones of the same object never share a DtoGUID.
        clone.DtoGUID = Guid.NewGuid

        clone.Value_Nr = Me.Value_Nr
        clone.COGS = Me.COGS
        clone.Warehouse_ID = Me.Warehouse_ID
        clone.Warehouse_Name_TX = Me.Warehouse_Name_TX
        clone.Category_ID = Me.Category_ID
        clone.Category = Me.Category
        clone.Dept_ID = Me.Dept_ID
        clone.Dept = Me.Dept
        clone.Turns = Me.Turns

        Return clone

    End Function


End Class
