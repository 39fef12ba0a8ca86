' Holds one row of an inventory amount per department and warehouse as a bindable business object
' derived from BaseBizDataObject. Values come in through LoadDataFromDto or the constructors and
' go out through GetDto or GetClone, passing the property setters, which notify only on a real
' change. BeginEdit and CancelEdit keep an edit snapshot in the Old fields, while AcceptChanges
' keeps an accepted snapshot in the Org fields behind the Original properties.
Imports GalriVik
Imports PosCommon

Public Class V_InventoryValueByWarehouseReport
    Inherits BaseBizDataObject

#Region "Private Variables"

    ''' <summary>
    ''' Identity copied to and from the dto; GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID                   As Guid
    ''' <summary>
    ''' Last dto loaded or built; GetDto replaces it with a fresh instance each call.
    ''' </summary>
    Private m_Dto                       As dtoV_InventoryValueByWarehouseReport
    Private m_Amnt_Nr                   As Decimal?
    Private m_Dept_ID                   As Decimal?
    Private m_Dept                      As String
    Private m_Warehouse_ID              As Decimal?
    Private m_Warehouse_Name_TX         As String

    ''' <summary>
    ''' Edit snapshot taken by BeginEdit and restored by CancelEdit.
    ''' </summary>
    Private m_OldAmnt_Nr                As Decimal?
    Private m_OldDept_ID                As Decimal?
    Private m_OldDept                   As String
    Private m_OldWarehouse_ID           As Decimal?
    Private m_OldWarehouse_Name_TX      As String

    ''' <summary>
    ''' Accepted snapshot filled only by AcceptChanges; Nothing until the first call.
    ''' </summary>
    Private m_OrgAmnt_Nr                As Decimal?
    Private m_OrgDept_ID                As Decimal?
    Private m_OrgDept                   As String
    Private m_OrgWarehouse_ID           As Decimal?
    Private m_OrgWarehouse_Name_TX      As String

    ''' <summary>
    ''' Collection from which CancelEdit removes this row while it is still new.
    ''' </summary>
    Friend m_ParentList                 As V_InventoryValueByWarehouseReportCollection

#End Region

#Region "Constructors"


    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so no notifications fire, DtoGUID stays unset and the Original
    ''' values stay Nothing until AcceptChanges.
    ''' </summary>
    Public Sub New(
                   ByVal nAmnt_Nr As Decimal?, _
                   ByVal nDept_ID As Decimal?, _
                   ByVal nDept As String, _
                   ByVal nWarehouse_ID As Decimal?, _
                   ByVal nWarehouse_Name_TX As String
                  )
        m_Amnt_Nr = nAmnt_Nr
        m_Dept_ID = nDept_ID
        m_Dept = nDept
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX

    End Sub

#End Region

#Region "Public Properties"

    Public Property ParentList As V_InventoryValueByWarehouseReportCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_InventoryValueByWarehouseReportCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region "Overrides"

    ''' <summary>
    ''' The Org fields are filled before the base accept step runs, so they already hold the
    ''' accepted values while it runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgAmnt_Nr = m_Amnt_Nr
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept = m_Dept
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' A snapshot is taken only when no edit is open, so repeated BeginEdit calls keep the first
    ''' one.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldAmnt_Nr = m_Amnt_Nr
            m_OldDept_ID = m_Dept_ID
            m_OldDept = m_Dept
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
        End If

        m_Editing = True
    End Sub

    ''' <summary>
    ''' The restore writes fields directly, without notifications, and happens only if BeginEdit
    ''' ran.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Amnt_Nr = m_OldAmnt_Nr
            m_Dept_ID = m_OldDept_ID
            m_Dept = m_OldDept
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
        End If

        ' Runs even without an open edit: a new row with a parent is removed from it on any
        ' cancel.
        If Me.m_NewObject = True AndAlso m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False
    End Sub

#End Region

#Region "Business Properties and Methods"

   Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
   ''' <summary>
   ''' The setter stores and notifies only on a real change; both Nothing is no change, and 12.50
   ''' over a stored 12.5 is equal under Decimal equality, so the stored scale is kept.
   ''' </summary>
   Public Property Amnt_Nr() As Decimal?
        Get
            If Not (m_Amnt_Nr.HasValue) Then
                Return Nothing
            Else
                Return m_Amnt_Nr.Value
            End If
        End Get

        Set(value As Decimal?)
            ' One side empty counts as a change; two values are compared with Equals.
            If Not value.HasValue And Not m_Amnt_Nr.HasValue Then
                ' no change
            ElseIf value.HasValue AndAlso Not m_Amnt_Nr.HasValue Then
                m_Amnt_Nr = value
                NotifyPropertyChanged("Amnt_Nr")
            ElseIf Not value.HasValue AndAlso m_Amnt_Nr.HasValue Then
                m_Amnt_Nr = value
                NotifyPropertyChanged("Amnt_Nr")
            ElseIf Not value.Equals(m_Amnt_Nr) Then
                m_Amnt_Nr = value
                NotifyPropertyChanged("Amnt_Nr")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Same nullable rule as Amnt_Nr.
   ''' </summary>
   Public Property Dept_ID() As Decimal?
        Get
            If Not (m_Dept_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get

        Set(value As Decimal?)
            If Not value.HasValue And Not m_Dept_ID.HasValue Then
                ' no change
            ElseIf value.HasValue AndAlso Not m_Dept_ID.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Not value.HasValue AndAlso m_Dept_ID.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Not value.Equals(m_Dept_ID) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Nothing and an empty string count as the same empty state, so switching between them stores
   ''' nothing; non-empty values are compared ordinally and case sensitively.
   ''' </summary>
   Public Property Dept() As String
        Get
            Return m_Dept
        End Get

        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not value.Equals(m_Dept) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Same nullable rule as Amnt_Nr.
   ''' </summary>
   Public Property Warehouse_ID() As Decimal?
        Get
            If Not (m_Warehouse_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Warehouse_ID.Value
            End If
        End Get

        Set(value As Decimal?)
            If Not value.HasValue And Not m_Warehouse_ID.HasValue Then
                ' no change
            ElseIf value.HasValue AndAlso Not m_Warehouse_ID.HasValue Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Not value.HasValue AndAlso m_Warehouse_ID.HasValue Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Not value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Same empty-string rule as Dept.
   ''' </summary>
   Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get

        Set(value As String)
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

    ''' <summary>
    ''' The Original properties reflect the last AcceptChanges, not the edit snapshot.
    ''' </summary>
    Public ReadOnly Property OriginalAmnt_Nr As Decimal?
        Get
            Return m_OrgAmnt_Nr
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID As Decimal?
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDept As String
        Get
            Return m_OrgDept
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_ID As Decimal?
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Name_TX As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property


#End Region

#Region "Object Interface"

    ''' <summary>
    ''' Returns Nothing, so the row offers no primary key through this member.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region "DTO Functionality"

    Public Sub LoadDataFromDto(dto As dtoV_InventoryValueByWarehouseReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing. Values go through the setters between StartDataLoad and
    ''' EndDataLoad, so an empty string loaded over Nothing leaves Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_InventoryValueByWarehouseReport, Accept As Boolean)
        StartDataLoad()

        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

            Amnt_Nr = dto.Amnt_Nr
            Dept_ID = dto.Dept_ID
            Dept = dto.Dept
            Warehouse_ID = dto.Warehouse_ID
            Warehouse_Name_TX = dto.Warehouse_Name_TX


        EndDataLoad()
        ' With Accept False the Original values keep their earlier snapshot.
        If Accept = True Then AcceptChanges()

        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a separate dto on each call from the current property values.
    ''' </summary>
    Public Function GetDto() As dtoV_InventoryValueByWarehouseReport
        m_Dto = New dtoV_InventoryValueByWarehouseReport
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence, so at most one of the two flags is set here.
        If IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf HasChanges = True Then
            m_Dto.HasChanges = True
        End If


            m_Dto.Amnt_Nr = Amnt_Nr
            m_Dto.Dept_ID = Dept_ID
            m_Dto.Dept = Dept
            m_Dto.Warehouse_ID = Warehouse_ID
            m_Dto.Warehouse_Name_TX = Warehouse_Name_TX

        GetChildDtos()

        Return m_Dto
    End Function

#End Region

#Region "Cloning"

    ''' <summary>
    ''' Copies the values through the setters with a fresh DtoGUID; parent, deletion flag and
    ''' snapshots are not copied.
    ''' </summary>
    Public Function GetClone() As V_InventoryValueByWarehouseReport
        Return New V_InventoryValueByWarehouseReport With {
            .DtoGUID = Guid.NewGuid,
            .Amnt_Nr = Amnt_Nr,
            .Dept_ID = Dept_ID,
            .Dept = Dept,
            .Warehouse_ID = Warehouse_ID,
            .Warehouse_Name_TX = Warehouse_Name_TX
}
    End Function

#End Region

End Class
