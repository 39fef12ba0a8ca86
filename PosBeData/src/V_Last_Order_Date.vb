' Holds three nullable values (a last order date, a vendor ID and a vendor catalog header ID) as
' an editable BaseBizDataObject and copies them to and from a dtoV_Last_Order_Date. Each value
' lives in three fields: the current one, an Old copy taken by BeginEdit so CancelEdit can roll
' back, and an Org copy taken by AcceptChanges and read through the Original properties.
' LoadDataFromDto fills the current values through the property setters and, by default, accepts
' them. GetDto builds a fresh DTO from the current values plus an insert or change flag.
' CancelEdit also takes a still-new object out of its ParentList.
Imports GalriVik
Imports PosCommon

Public Class V_Last_Order_Date
    Inherits BaseBizDataObject
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last DTO loaded or built; LoadDataFromDto stores the one it was given, and GetDto replaces
    ''' it with a new instance on every call.
    ''' </summary>
    Private m_Dto As dtoV_Last_Order_Date
    Private m_Last_Order_Dt As System.Nullable(Of Date)
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Private m_Vendor_Catalog_Header_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot written only by the first BeginEdit of an edit and copied back by CancelEdit;
    ''' nothing clears it when the edit ends.
    ''' </summary>
    Private m_OldLast_Order_Dt As System.Nullable(Of Date)
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_Catalog_Header_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Values as of the last AcceptChanges; on an object built with the three-argument constructor
    ''' they stay Nothing until AcceptChanges runs.
    ''' </summary>
    Private m_OrgLast_Order_Dt As System.Nullable(Of Date)
    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Private m_OrgVendor_Catalog_Header_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Friend, so the owning collection can set it without the property; CancelEdit relies on it to
    ''' remove a new object from that collection.
    ''' </summary>
    Friend m_ParentList As V_Last_Order_DateCollection
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Writes the fields directly, so no NotifyPropertyChanged is raised, LoadNew is not called and
    ''' the Original values are left unset.
    ''' </summary>
    Public Sub New(ByVal nLast_Order_Dt As System.Nullable(Of Date), _
                    ByVal nVendor_ID As System.Nullable(Of Decimal), _
                    ByVal nVendor_Catalog_Header_ID As System.Nullable(Of Decimal))
        MyBase.New()
        m_Last_Order_Dt = nLast_Order_Dt
        m_Vendor_ID = nVendor_ID
        m_Vendor_Catalog_Header_ID = nVendor_Catalog_Header_ID
    End Sub
    Public Property ParentList() As V_Last_Order_DateCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_Last_Order_DateCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' The Org copies are taken before the base class finishes accepting, so afterwards the
    ''' Original properties report exactly these values.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgLast_Order_Dt = m_Last_Order_Dt
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Catalog_Header_ID = m_Vendor_Catalog_Header_ID
        MyBase.AcceptChanges()
    End Sub
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes the snapshot; a second call before CancelEdit keeps the
        ' earlier values, so cancelling rolls back to the state before the first call.
        If Not m_Editing Then
            m_OldLast_Order_Dt = m_Last_Order_Dt
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Catalog_Header_ID = m_Vendor_Catalog_Header_ID
        End If
        m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
        ' Restores straight into the fields, bypassing the setters, so no change notification is
        ' raised for the rolled-back values.
        If m_Editing Then
            m_Last_Order_Dt = m_OldLast_Order_Dt
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Catalog_Header_ID = m_OldVendor_Catalog_Header_ID
        End If
        ' Checked even when no edit was in progress, so any cancel removes a new object that
        ' belongs to a list.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property Last_Order_Dt() As System.Nullable(Of Date)
        Get
            ' Same result as returning the field: an empty Nullable comes back as Nothing,
            ' otherwise a new Nullable holding the same date.
            If Not m_Last_Order_Dt.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Date)(m_Last_Order_Dt.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            ' Notification fires only on a real change: empty to set, set to empty, or two
            ' different dates; assigning Nothing over Nothing falls through every branch and does
            ' nothing.
            If Value.HasValue And Not m_Last_Order_Dt.HasValue Then
                m_Last_Order_Dt = Value
                NotifyPropertyChanged("Last_Order_Dt")
            ElseIf m_Last_Order_Dt.HasValue And Not Value.HasValue Then
                m_Last_Order_Dt = Value
                NotifyPropertyChanged("Last_Order_Dt")
            ElseIf Value.HasValue And m_Last_Order_Dt.HasValue Then
                ' Nullable Equals compares the wrapped dates, so assigning the date already held
                ' raises no notification.
                If Not Value.Equals(m_Last_Order_Dt) Then
                    m_Last_Order_Dt = Value
                    NotifyPropertyChanged("Last_Order_Dt")
                End If
            End If
        End Set
    End Property
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Vendor_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not Value.HasValue Then
                m_Vendor_ID = Value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Value.HasValue And m_Vendor_ID.HasValue Then
                If Not Value.Equals(m_Vendor_ID) Then
                    m_Vendor_ID = Value
                    NotifyPropertyChanged("Vendor_ID")
                End If
            End If
        End Set
    End Property
    Public Property Vendor_Catalog_Header_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Vendor_Catalog_Header_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Vendor_Catalog_Header_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Vendor_Catalog_Header_ID.HasValue Then
                m_Vendor_Catalog_Header_ID = Value
                NotifyPropertyChanged("Vendor_Catalog_Header_ID")
            ElseIf m_Vendor_Catalog_Header_ID.HasValue And Not Value.HasValue Then
                m_Vendor_Catalog_Header_ID = Value
                NotifyPropertyChanged("Vendor_Catalog_Header_ID")
            ElseIf Value.HasValue And m_Vendor_Catalog_Header_ID.HasValue Then
                If Not Value.Equals(m_Vendor_Catalog_Header_ID) Then
                    m_Vendor_Catalog_Header_ID = Value
                    NotifyPropertyChanged("Vendor_Catalog_Header_ID")
                End If
            End If
        End Set
    End Property
    Public ReadOnly Property OriginalLast_Order_Dt() As System.Nullable(Of Date)
        Get
            Return m_OrgLast_Order_Dt
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_Catalog_Header_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_Catalog_Header_ID
        End Get
    End Property
    ''' <summary>
    ''' This type exposes no key, so PkId is always Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_Last_Order_Date)
        ' Defaults Accept to True, so the loaded values also become the Original values.
        LoadDataFromDto(dto, True)
    End Sub
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_Last_Order_Date, ByVal Accept As Boolean)
        ' Values go through the property setters between StartDataLoad and EndDataLoad, so the
        ' same change checks apply during a load.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Last_Order_Dt = dto.Last_Order_Dt
        Vendor_ID = dto.Vendor_ID
        Vendor_Catalog_Header_ID = dto.Vendor_Catalog_Header_ID
        EndDataLoad()
        ' With Accept False the Org fields keep their earlier values, so the Original properties
        ' may no longer match the loaded data.
        If Accept Then
            AcceptChanges()
        End If
        ' Child DTOs are handled last, after this object's own values are set and, if asked,
        ' accepted.
        LoadDataInChildDtos()
    End Sub
    Public Function GetDto() As dtoV_Last_Order_Date
        m_Dto = New dtoV_Last_Order_Date
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority over HasChanges: at most one of the two flags is set to True,
        ' and neither is touched when the object is neither inserted nor changed.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Last_Order_Dt = Last_Order_Dt
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Vendor_Catalog_Header_ID = Vendor_Catalog_Header_ID
        ' Runs after m_Dto has been replaced and filled with this object's values.
        GetChildDtos()
        Return m_Dto
    End Function
    Public Function GetClone() As V_Last_Order_Date
        ' Built with the parameterless constructor, so LoadNew runs; it receives a new DtoGUID and
        ' the three values only, not ParentList, IsDeleted or the Original values.
        Dim tmp As New V_Last_Order_Date
        tmp.DtoGUID = System.Guid.NewGuid
        tmp.Last_Order_Dt = Last_Order_Dt
        tmp.Vendor_ID = Vendor_ID
        tmp.Vendor_Catalog_Header_ID = Vendor_Catalog_Header_ID
        Return tmp
    End Function
End Class
