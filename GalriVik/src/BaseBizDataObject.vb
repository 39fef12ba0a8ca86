' Base class for business objects that track edits, validation errors and child lists for data
' binding. Changes reported through the protected NotifyPropertyChanged mark the object changed,
' rerun validation into m_ErrorList and raise PropertyChanged. Between StartDataLoad and
' EndDataLoad that whole path is silenced. HasChanges and IsValid combine this object's own state
' with every entry of ChildCollections, and the connection and load/update methods pass each call
' on to those children. AcceptChanges marks the object as coming from the database and clears its
' change flag and errors.
Imports System.ComponentModel

Public MustInherit Class BaseBizDataObject
    Implements INotifyPropertyChanged, IHasChanges, IEditableObject, IDataErrorInfo, IState

    ''' <summary>
    ''' While True, both notify methods do nothing at all: no change flag, no validation and no
    ''' event. The flag does not nest, so one EndDataLoad ends any number of StartDataLoad calls.
    ''' </summary>
    Protected m_IsDataLoading As Boolean = False
    Protected m_Editing As Boolean

    ''' <summary>
    ''' Gets or sets whether this is a new object (not from the Db)
    ''' </summary>
    Protected m_NewObject As Boolean = True

    ''' <summary>
    ''' Set only by NotifyPropertyChanged and cleared only by AcceptChanges.
    ''' </summary>
    Private m_HasChanges As Boolean = False
    ''' <summary>
    ''' Stays False until AcceptChanges runs. IsInserted returns its inverse, so a freshly built
    ''' object counts as inserted.
    ''' </summary>
    Private m_IsFromDb As Boolean = False
    ''' <summary>
    ''' Maps a property name to its error text. IsValid is False while this table holds any entry,
    ''' and the IDataErrorInfo indexer reads from it.
    ''' </summary>
    Protected m_ErrorList As New Hashtable
    ''' <summary>
    ''' Names of properties that must not be Nothing or an empty string. Each name must match a
    ''' property that TypeDescriptor reports for this object, because RequiredFieldCheck looks it up
    ''' there.
    ''' </summary>
    Protected m_RequiredFields As New List(Of String)
    Protected m_RequiredFieldsInitiallized As Boolean = False
    Protected Const m_RequiredFieldErrorMsg As String = "Value Is Required"

    Public MustOverride Sub BeginEdit() Implements System.ComponentModel.IEditableObject.BeginEdit
    Public MustOverride Sub CancelEdit() Implements System.ComponentModel.IEditableObject.CancelEdit

    Public MustOverride ReadOnly Property PkId As Object

    Public Event PropertyChanged(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Validate runs before the event, so a handler that reads Item(info) already sees the updated
    ''' error. Validation can also raise PropertyChanged for other required fields first.
    ''' </summary>
    Protected Sub NotifyPropertyChanged(ByVal info As String)
        If m_IsDataLoading = False Then
            m_HasChanges = True
            Validate(info)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End If
    End Sub

    ''' <summary>
    ''' Raises only the event. Bindings refresh, but m_HasChanges and m_ErrorList are left
    ''' untouched. The event is still suppressed during a data load.
    ''' </summary>
    Protected Sub NotifyPropertyChangedNoValidateNoHasChangeNotify(ByVal info As String)
        If m_IsDataLoading = False Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(info))
        End If
    End Sub

    ''' <summary>
    ''' EndDataLoad does not validate, so values loaded inside the bracket get no errors until
    ''' ValidateAll or a later notification runs.
    ''' </summary>
    Public Sub StartDataLoad()
        m_IsDataLoading = True
    End Sub
    Public Sub EndDataLoad()
        m_IsDataLoading = False
    End Sub

    ''' <summary>
    ''' True when this object is flagged or when any child reports changes. The loop stops at the
    ''' first changed child.
    ''' </summary>
    Public Overridable ReadOnly Property HasChanges() As Boolean Implements IHasChanges.HasChanges
        Get
            Dim result As Boolean = False
            If m_HasChanges = True Then
                result = True
            Else
                For Each langSup As IHasChanges In ChildCollections
                    If langSup.HasChanges = True Then
                        result = True
                        Exit For
                    End If
                Next
            End If

            Return result
        End Get
    End Property

    ''' <summary>
    ''' Resets only this object. Children keep their own state, so HasChanges can still be True
    ''' afterwards. All errors are dropped, including those not from the required-field check.
    ''' </summary>
    Public Overridable Sub AcceptChanges()
        m_IsFromDb = True
        m_HasChanges = False
        m_ErrorList.Clear()
    End Sub

    Public Overridable ReadOnly Property IsInserted As Boolean Implements IState.IsInserted
        Get
            If m_IsFromDb = False Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Clears only the edit flags. m_HasChanges is not touched, so ending an edit does not accept
    ''' the changes.
    ''' </summary>
    Public Sub EndEdit() Implements System.ComponentModel.IEditableObject.EndEdit
        m_Editing = False
        m_NewObject = False
    End Sub

    ''' <summary>
    ''' Always empty, so errors are reported only per property through Item.
    ''' </summary>
    Public ReadOnly Property [Error]() As String Implements System.ComponentModel.IDataErrorInfo.Error
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Item(ByVal columnName As String) As String Implements System.ComponentModel.IDataErrorInfo.Item
        Get
            ' A property without an entry gives Nothing, because CStr(Nothing) returns Nothing.
            Return CStr(m_ErrorList.Item(columnName))
        End Get
    End Property

    ''' <summary>
    ''' The base version ignores prop and rechecks every required field. Overrides can add
    ''' property-specific rules.
    ''' </summary>
    Protected Overridable Sub Validate(ByVal prop As String)
        RequiredFieldCheck()
    End Sub

    ''' <summary>
    ''' False on the first own error or the first invalid child. With no errors and no children it
    ''' is True.
    ''' </summary>
    Public Overridable ReadOnly Property IsValid() As Boolean Implements IHasChanges.IsValid
        Get
            Dim result As Boolean = True

            If m_ErrorList.Count > 0 Then
                result = False
            Else
                For Each langSup As IHasChanges In ChildCollections
                    If langSup.IsValid = False Then
                        result = False
                        Exit For
                    End If
                Next
            End If

            Return result
        End Get
    End Property

    ''' <summary>
    ''' In the base class this runs RequiredFieldCheck once per property. The outcome is the same as
    ''' a single run, just repeated.
    ''' </summary>
    Public Overridable Sub ValidateAll()
        Dim props As PropertyDescriptorCollection = TypeDescriptor.GetProperties(Me)
        For Each prop As PropertyDescriptor In props
            Validate(prop.Name)
        Next
    End Sub

    Protected Overridable Sub RequiredFieldCheck()
        If m_RequiredFields.Count > 0 Then
            Dim props As PropertyDescriptorCollection = TypeDescriptor.GetProperties(Me)
            For Each RequiredItem As String In m_RequiredFields
                ' A value fails when it is Nothing or a String equal to String.Empty. For example,
                ' "" fails, while " " and a numeric 0 both pass.
                If props.Item(RequiredItem).GetValue(Me) Is Nothing OrElse (TypeOf (props.Item(RequiredItem).GetValue(Me)) Is String AndAlso props.Item(RequiredItem).GetValue(Me) = String.Empty) Then
                    ' The error is added once only. PropertyChanged for that field lets bindings
                    ' ask Item again.
                    If Not m_ErrorList.Contains(RequiredItem) Then
                        m_ErrorList.Add(RequiredItem, m_RequiredFieldErrorMsg)
                        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(RequiredItem))
                    End If
                Else
                    ' An entry is removed only if it holds the required-field message, so an error
                    ' set by another rule for the same property stays.
                    If m_ErrorList.Contains(RequiredItem) AndAlso m_ErrorList.Item(RequiredItem).Equals(m_RequiredFieldErrorMsg) Then
                        m_ErrorList.Remove(RequiredItem)
                        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(RequiredItem))
                    End If
                End If
            Next
        End If
    End Sub

    Public Overridable Sub LoadDefaults()

    End Sub

    Private m_ChildCollections As New List(Of IHasChanges)
    Protected m_IsChildCollectionsInit As Boolean = False

    ''' <summary>
    ''' The children used by HasChanges, IsValid, the connection setters and the update/load
    ''' methods. The setter replaces the whole list.
    ''' </summary>
    Public Property ChildCollections() As List(Of IHasChanges)
        Get
            Return m_ChildCollections
        End Get
        Set(ByVal value As List(Of IHasChanges))
            m_ChildCollections = value
        End Set
    End Property

    ''' <summary>
    ''' Children are late-bound as Object, so each one must expose a DBConn property. Only children
    ''' without a connection get this one.
    ''' </summary>
    Public Overridable Sub SetDBConn(ByVal conn As IDBConn)
        For Each child As Object In ChildCollections
            If child.DBConn Is Nothing Then
                child.DBConn = conn
            End If
        Next
    End Sub

    ''' <summary>
    ''' Unlike SetDBConn, this overwrites every child's LocalDBConn, even one already set.
    ''' </summary>
    Public Overridable Sub LocalSetDBConn(ByVal conn As IDBConn)
        For Each child As Object In ChildCollections
            child.LocalDBConn = conn
        Next
    End Sub

    ''' <summary>
    ''' The getter always returns Nothing and the setter discards its value, so the object itself
    ''' holds no connection.
    ''' </summary>
    Public Property DBConn() As IDBConn
        Get
            Return Nothing
        End Get
        Set(ByVal value As IDBConn)

        End Set
    End Property

    Public Property LocalDBConn() As IDBConn
        Get
            Return Nothing
        End Get
        Set(ByVal value As IDBConn)

        End Set
    End Property

    ''' <summary>
    ''' Each child must implement IBizList, or the For Each cast throws InvalidCastException.
    ''' BindingListView.Update(String) turns the id into a Decimal.
    ''' </summary>
    Public Overridable Sub UpdateChildCollections(ByVal id As String)

        For Each child As IBizList In ChildCollections
            child.Update(id)
        Next

    End Sub

    Public Overridable Sub ForceUpdateChildCollections(ByVal id As String)

        For Each child As IBizList In ChildCollections
            child.ForceUpdate(id)
        Next

    End Sub

    Public Overridable Sub LoadDataInChildCollections(ByVal id As String)

        For Each child As IBizList In ChildCollections
            child.LoadDataWithDetails(id)
        Next

    End Sub

    Public Overridable Sub LocalUpdateChildCollections(ByVal id As String)

        For Each child As IBizList In ChildCollections
            child.UpdateLocal(id)
        Next

    End Sub

    Public Overridable Sub LocalForceUpdateChildCollections(ByVal id As String)

        For Each child As IBizList In ChildCollections
            child.ForceUpdateLocal(id)
        Next

    End Sub

    Public Overridable Sub LocalLoadDataInChildCollections(ByVal id As String)

        For Each child As IBizList In ChildCollections
            child.LoadLocalDataWithDetails(id)
        Next

    End Sub

    Public Overridable Sub GetChildDtos()

    End Sub

    Public Overridable Sub LoadDataInChildDtos()

    End Sub

    Private m_IsDeleted As Boolean = False
    ''' <summary>
    ''' BindingListView.RemoveItem sets this when it removes an item whose IsInserted is False.
    ''' </summary>
    Public Property IsDeleted() As Boolean Implements IState.IsDeleted
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Overridable Sub LoadNew()

    End Sub
End Class
