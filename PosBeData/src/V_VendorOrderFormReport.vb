' Holds one row of the vendor order form report: department, category, item, part and vendor keys
' and names, unit, size, style, UPC, quantity sold and inventory quantity. Rows are moved to and
' from the PosCommon dtoV_VendorOrderFormReport transfer object. Data comes in through
' LoadDataFromDto, which pushes each dto value through the property setters between StartDataLoad
' and EndDataLoad and then, by default, calls AcceptChanges; data goes out through GetDto, which
' builds a fresh dto from the current values. Each value is kept three times: the current value,
' an Old copy that BeginEdit takes and CancelEdit restores, and an Org copy that AcceptChanges
' takes and the Original properties read. A row may belong to a V_VendorOrderFormReportCollection
' through ParentList, and CancelEdit removes a new row from that collection.
Imports PosCommon

Public Class V_VendorOrderFormReport
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Identity carried to and from the dto. LoadDataFromDto copies it from the dto, GetDto writes
    ''' it back, and GetClone gives the copy a fresh Guid.NewGuid instead of this one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the last dto this row was loaded from or built into. LoadDataFromDto and GetDto both
    ''' overwrite it, so it reflects only the most recent of those two calls.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_VendorOrderFormReport
    ''' <summary>
    ''' Current values, read and written through the public properties. The constructor that takes
    ''' arguments and CancelEdit write these fields directly, so those paths raise no change
    ''' notifications.
    ''' </summary>
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Department_Name As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Part_ID As Nullable(Of Decimal)
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_VendorPartNo As String
    Private m_Vendor_Name_TX As String
    Private m_Category_Name As String
    Private m_Mfg As String
    Private m_Size_TX As String
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_QuantitySold As Nullable(Of Decimal)
    Private m_Unit_Name_TX As String
    Private m_Item_Name_TX As String
    Private m_Style_TX As String
    Private m_Upc_TX As String
    Private m_Inven_Qty As Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot that BeginEdit takes; only CancelEdit reads it, to roll the current values back.
    ''' </summary>
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldDepartment_Name As String
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldPart_ID As Nullable(Of Decimal)
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldVendorPartNo As String
    Private m_OldVendor_Name_TX As String
    Private m_OldCategory_Name As String
    Private m_OldMfg As String
    Private m_OldSize_TX As String
    Private m_OldRef_Unit_CD As Nullable(Of Decimal)
    Private m_OldQuantitySold As Nullable(Of Decimal)
    Private m_OldUnit_Name_TX As String
    Private m_OldItem_Name_TX As String
    Private m_OldStyle_TX As String
    Private m_OldUpc_TX As String
    Private m_OldInven_Qty As Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot that AcceptChanges takes, exposed read-only through the Original properties. Until
    ''' AcceptChanges first runs, every one of these fields is Nothing.
    ''' </summary>
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgDepartment_Name As String
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgPart_ID As Nullable(Of Decimal)
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Private m_OrgVendorPartNo As String
    Private m_OrgVendor_Name_TX As String
    Private m_OrgCategory_Name As String
    Private m_OrgMfg As String
    Private m_OrgSize_TX As String
    Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
    Private m_OrgQuantitySold As Nullable(Of Decimal)
    Private m_OrgUnit_Name_TX As String
    Private m_OrgItem_Name_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgUpc_TX As String
    Private m_OrgInven_Qty As Nullable(Of Decimal)

    ''' <summary>
    ''' Owning collection, if any; CancelEdit removes a new row from it. It is Friend, so the
    ''' collection can set it directly as well as through ParentList.
    ''' </summary>
    Friend m_ParentList As V_VendorOrderFormReportCollection

    ''' <summary>
    ''' GetClone uses this parameterless path. Unlike the constructor that takes arguments, it calls
    ''' LoadNew, so the two constructors do not start an object in the same state.
    ''' </summary>
    Public Sub New()
        MyBase.New
        LoadNew
    End Sub

    ''' <summary>
    ''' Stores the arguments straight into the fields and skips the setters. As a result no
    ''' NotifyPropertyChanged fires, and a "" argument is kept as "" rather than passing through the
    ''' setter's blank check. The Org snapshot stays empty, so the Original properties return
    ''' Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New( _
        ByVal nDept_ID As Nullable(Of Decimal), _
        ByVal nDepartment_Name As String, _
        ByVal nCategory_ID As Nullable(Of Decimal), _
        ByVal nItem_ID As Nullable(Of Decimal), _
        ByVal nPart_ID As Nullable(Of Decimal), _
        ByVal nVendor_ID As Nullable(Of Decimal), _
        ByVal nVendorPartNo As String, _
        ByVal nVendor_Name_TX As String, _
        ByVal nCategory_Name As String, _
        ByVal nMfg As String, _
        ByVal nSize_TX As String, _
        ByVal nRef_Unit_CD As Nullable(Of Decimal), _
        ByVal nQuantitySold As Nullable(Of Decimal), _
        ByVal nUnit_Name_TX As String, _
        ByVal nItem_Name_TX As String, _
        ByVal nStyle_TX As String, _
        ByVal nUpc_TX As String, _
        ByVal nInven_Qty As Nullable(Of Decimal))
        MyBase.New
        Me.m_Dept_ID = nDept_ID
        Me.m_Department_Name = nDepartment_Name
        Me.m_Category_ID = nCategory_ID
        Me.m_Item_ID = nItem_ID
        Me.m_Part_ID = nPart_ID
        Me.m_Vendor_ID = nVendor_ID
        Me.m_VendorPartNo = nVendorPartNo
        Me.m_Vendor_Name_TX = nVendor_Name_TX
        Me.m_Category_Name = nCategory_Name
        Me.m_Mfg = nMfg
        Me.m_Size_TX = nSize_TX
        Me.m_Ref_Unit_CD = nRef_Unit_CD
        Me.m_QuantitySold = nQuantitySold
        Me.m_Unit_Name_TX = nUnit_Name_TX
        Me.m_Item_Name_TX = nItem_Name_TX
        Me.m_Style_TX = nStyle_TX
        Me.m_Upc_TX = nUpc_TX
        Me.m_Inven_Qty = nInven_Qty
    End Sub

    Public Property ParentList() As V_VendorOrderFormReportCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal Value As V_VendorOrderFormReportCollection)
            Me.m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org fields, so afterwards the Original properties match
    ''' the current ones. For example, with Dept_ID 5, AcceptChanges makes OriginalDept_ID 5, and it
    ''' stays 5 until the next AcceptChanges, however Dept_ID changes in between.
    ''' </summary>
    Public Overloads Overrides Sub AcceptChanges()
        m_OrgDept_ID = m_Dept_ID
        m_OrgDepartment_Name = m_Department_Name
        m_OrgCategory_ID = m_Category_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgPart_ID = m_Part_ID
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendorPartNo = m_VendorPartNo
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgCategory_Name = m_Category_Name
        m_OrgMfg = m_Mfg
        m_OrgSize_TX = m_Size_TX
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgQuantitySold = m_QuantitySold
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgItem_Name_TX = m_Item_Name_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgUpc_TX = m_Upc_TX
        m_OrgInven_Qty = m_Inven_Qty
        ' The Org fields are already updated when the base AcceptChanges runs.
        MyBase.AcceptChanges
    End Sub

    ''' <summary>
    ''' Takes the snapshot only when no edit is in progress. A second BeginEdit during the same edit
    ''' keeps the values from the first call, so CancelEdit still returns to them.
    ''' </summary>
    Public Overloads Overrides Sub BeginEdit()
        If Not Me.m_Editing Then
            Me.m_OldDept_ID = Me.m_Dept_ID
            Me.m_OldDepartment_Name = Me.m_Department_Name
            Me.m_OldCategory_ID = Me.m_Category_ID
            Me.m_OldItem_ID = Me.m_Item_ID
            Me.m_OldPart_ID = Me.m_Part_ID
            Me.m_OldVendor_ID = Me.m_Vendor_ID
            Me.m_OldVendorPartNo = Me.m_VendorPartNo
            Me.m_OldVendor_Name_TX = Me.m_Vendor_Name_TX
            Me.m_OldCategory_Name = Me.m_Category_Name
            Me.m_OldMfg = Me.m_Mfg
            Me.m_OldSize_TX = Me.m_Size_TX
            Me.m_OldRef_Unit_CD = Me.m_Ref_Unit_CD
            Me.m_OldQuantitySold = Me.m_QuantitySold
            Me.m_OldUnit_Name_TX = Me.m_Unit_Name_TX
            Me.m_OldItem_Name_TX = Me.m_Item_Name_TX
            Me.m_OldStyle_TX = Me.m_Style_TX
            Me.m_OldUpc_TX = Me.m_Upc_TX
            Me.m_OldInven_Qty = Me.m_Inven_Qty
        End If
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Writes the Old values back into the fields directly, so bound listeners get no property
    ''' notifications for the restored values.
    ''' </summary>
    Public Overloads Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_Dept_ID = Me.m_OldDept_ID
            Me.m_Department_Name = Me.m_OldDepartment_Name
            Me.m_Category_ID = Me.m_OldCategory_ID
            Me.m_Item_ID = Me.m_OldItem_ID
            Me.m_Part_ID = Me.m_OldPart_ID
            Me.m_Vendor_ID = Me.m_OldVendor_ID
            Me.m_VendorPartNo = Me.m_OldVendorPartNo
            Me.m_Vendor_Name_TX = Me.m_OldVendor_Name_TX
            Me.m_Category_Name = Me.m_OldCategory_Name
            Me.m_Mfg = Me.m_OldMfg
            Me.m_Size_TX = Me.m_OldSize_TX
            Me.m_Ref_Unit_CD = Me.m_OldRef_Unit_CD
            Me.m_QuantitySold = Me.m_OldQuantitySold
            Me.m_Unit_Name_TX = Me.m_OldUnit_Name_TX
            Me.m_Item_Name_TX = Me.m_OldItem_Name_TX
            Me.m_Style_TX = Me.m_OldStyle_TX
            Me.m_Upc_TX = Me.m_OldUpc_TX
            Me.m_Inven_Qty = Me.m_OldInven_Qty
        End If
        ' This check does not depend on m_Editing. A row flagged new that has a parent collection
        ' is removed from that collection whenever CancelEdit is called, even if no edit was open.
        If Me.m_NewObject And Not (Me.m_ParentList Is Nothing) Then
            Me.m_ParentList.Remove(Me)
        End If
        Me.m_Editing = False
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' All the Decimal properties below follow this pattern. The getter returns Nothing for an
    ''' empty field, or a new Nullable holding the same Decimal. The setter assigns the field and
    ''' raises NotifyPropertyChanged only when the value really changes.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Dim ret As New Nullable(Of Decimal)
            If Not Me.m_Dept_ID.HasValue Then
                ret = Nothing
            Else
                ret = New Nullable(Of Decimal)(Me.m_Dept_ID.Value)
            End If
            Return ret
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Three cases count as a change: null to a value, a value to null, and one value to a
            ' different value. Null to null and equal values match no branch, so nothing is
            ' assigned and no event fires. Equality uses Nullable.Equals, which compares Decimal
            ' values, so 1.00 replacing 1.0 counts as equal and the stored 1.0 is kept.
            If value.HasValue And Not Me.m_Dept_ID.HasValue Then
                Me.m_Dept_ID = value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf Me.m_Dept_ID.HasValue And Not value.HasValue Then
                Me.m_Dept_ID = value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf (value.HasValue AndAlso Me.m_Dept_ID.HasValue AndAlso Not value.Equals(Me.m_Dept_ID)) Then
                Me.m_Dept_ID = value
                Me.NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' All the text properties below follow this pattern. The getter returns the field as stored,
    ''' and the setter treats Nothing and the empty string as one blank state.
    ''' </summary>
    Public Property Department_Name() As String
        Get
            Return Me.m_Department_Name
        End Get
        Set(ByVal value As String)
            ' Blank to text, text to blank, and text to different text are changes; blank to blank
            ' is not. With the field Nothing, assigning "" matches no branch, so the field stays
            ' Nothing and no event fires. With the field "A", assigning "" takes the second branch
            ' and stores "". The last test uses String.Equals, which is ordinal and
            ' case-sensitive, so changing "abc" to "ABC" notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Department_Name) Then
                Me.m_Department_Name = value
                Me.NotifyPropertyChanged("Department_Name")
            ElseIf Not String.IsNullOrEmpty(Me.m_Department_Name) And String.IsNullOrEmpty(value) Then
                Me.m_Department_Name = value
                Me.NotifyPropertyChanged("Department_Name")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Department_Name) AndAlso Not value.Equals(Me.m_Department_Name)) Then
                Me.m_Department_Name = value
                Me.NotifyPropertyChanged("Department_Name")
            End If
        End Set
    End Property

    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Dim ret As New Nullable(Of Decimal)
            If Not Me.m_Category_ID.HasValue Then
                ret = Nothing
            Else
                ret = New Nullable(Of Decimal)(Me.m_Category_ID.Value)
            End If
            Return ret
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Same three-case test as Dept_ID. Assigning Nothing when the category is already
            ' empty changes nothing and raises no event.
            If value.HasValue And Not Me.m_Category_ID.HasValue Then
                Me.m_Category_ID = value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf Me.m_Category_ID.HasValue And Not value.HasValue Then
                Me.m_Category_ID = value
                Me.NotifyPropertyChanged("Category_ID")
            ElseIf (value.HasValue AndAlso Me.m_Category_ID.HasValue AndAlso Not value.Equals(Me.m_Category_ID)) Then
                Me.m_Category_ID = value
                Me.NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Dim ret As New Nullable(Of Decimal)
            If Not Me.m_Item_ID.HasValue Then
                ret = Nothing
            Else
                ret = New Nullable(Of Decimal)(Me.m_Item_ID.Value)
            End If
            Return ret
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not Me.m_Item_ID.HasValue Then
                Me.m_Item_ID = value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf Me.m_Item_ID.HasValue And Not value.HasValue Then
                Me.m_Item_ID = value
                Me.NotifyPropertyChanged("Item_ID")
            ElseIf (value.HasValue AndAlso Me.m_Item_ID.HasValue AndAlso Not value.Equals(Me.m_Item_ID)) Then
                Me.m_Item_ID = value
                Me.NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Part_ID() As Nullable(Of Decimal)
        Get
            Dim ret As New Nullable(Of Decimal)
            If Not Me.m_Part_ID.HasValue Then
                ret = Nothing
            Else
                ret = New Nullable(Of Decimal)(Me.m_Part_ID.Value)
            End If
            Return ret
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Same three-case test. Replacing part 7 with 7.0 counts as equal because Decimal
            ' equality ignores scale, so no event fires.
            If value.HasValue And Not Me.m_Part_ID.HasValue Then
                Me.m_Part_ID = value
                Me.NotifyPropertyChanged("Part_ID")
            ElseIf Me.m_Part_ID.HasValue And Not value.HasValue Then
                Me.m_Part_ID = value
                Me.NotifyPropertyChanged("Part_ID")
            ElseIf (value.HasValue AndAlso Me.m_Part_ID.HasValue AndAlso Not value.Equals(Me.m_Part_ID)) Then
                Me.m_Part_ID = value
                Me.NotifyPropertyChanged("Part_ID")
            End If
        End Set
    End Property

    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Dim ret As New Nullable(Of Decimal)
            If Not Me.m_Vendor_ID.HasValue Then
                ret = Nothing
            Else
                ret = New Nullable(Of Decimal)(Me.m_Vendor_ID.Value)
            End If
            Return ret
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not Me.m_Vendor_ID.HasValue Then
                Me.m_Vendor_ID = value
                Me.NotifyPropertyChanged("Vendor_ID")
            ElseIf Me.m_Vendor_ID.HasValue And Not value.HasValue Then
                Me.m_Vendor_ID = value
                Me.NotifyPropertyChanged("Vendor_ID")
            ElseIf (value.HasValue AndAlso Me.m_Vendor_ID.HasValue AndAlso Not value.Equals(Me.m_Vendor_ID)) Then
                Me.m_Vendor_ID = value
                Me.NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    Public Property VendorPartNo() As String
        Get
            Return Me.m_VendorPartNo
        End Get
        Set(ByVal value As String)
            ' Same blank-aware, case-sensitive string test. A vendor part number that differs only
            ' in letter case counts as a change and raises an event.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_VendorPartNo) Then
                Me.m_VendorPartNo = value
                Me.NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(Me.m_VendorPartNo) And String.IsNullOrEmpty(value) Then
                Me.m_VendorPartNo = value
                Me.NotifyPropertyChanged("VendorPartNo")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_VendorPartNo) AndAlso Not value.Equals(Me.m_VendorPartNo)) Then
                Me.m_VendorPartNo = value
                Me.NotifyPropertyChanged("VendorPartNo")
            End If
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Vendor_Name_TX) Then
                Me.m_Vendor_Name_TX = value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Vendor_Name_TX = value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Vendor_Name_TX) AndAlso Not value.Equals(Me.m_Vendor_Name_TX)) Then
                Me.m_Vendor_Name_TX = value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    Public Property Category_Name() As String
        Get
            Return Me.m_Category_Name
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Category_Name) Then
                Me.m_Category_Name = value
                Me.NotifyPropertyChanged("Category_Name")
            ElseIf Not String.IsNullOrEmpty(Me.m_Category_Name) And String.IsNullOrEmpty(value) Then
                Me.m_Category_Name = value
                Me.NotifyPropertyChanged("Category_Name")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Category_Name) AndAlso Not value.Equals(Me.m_Category_Name)) Then
                Me.m_Category_Name = value
                Me.NotifyPropertyChanged("Category_Name")
            End If
        End Set
    End Property

    Public Property Mfg() As String
        Get
            Return Me.m_Mfg
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Mfg) Then
                Me.m_Mfg = value
                Me.NotifyPropertyChanged("Mfg")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mfg) And String.IsNullOrEmpty(value) Then
                Me.m_Mfg = value
                Me.NotifyPropertyChanged("Mfg")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Mfg) AndAlso Not value.Equals(Me.m_Mfg)) Then
                Me.m_Mfg = value
                Me.NotifyPropertyChanged("Mfg")
            End If
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Size_TX) Then
                Me.m_Size_TX = value
                Me.NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Size_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Size_TX = value
                Me.NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Size_TX) AndAlso Not value.Equals(Me.m_Size_TX)) Then
                Me.m_Size_TX = value
                Me.NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            Dim ret As New Nullable(Of Decimal)
            If Not Me.m_Ref_Unit_CD.HasValue Then
                ret = Nothing
            Else
                ret = New Nullable(Of Decimal)(Me.m_Ref_Unit_CD.Value)
            End If
            Return ret
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not Me.m_Ref_Unit_CD.HasValue Then
                Me.m_Ref_Unit_CD = value
                Me.NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Me.m_Ref_Unit_CD.HasValue And Not value.HasValue Then
                Me.m_Ref_Unit_CD = value
                Me.NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf (value.HasValue AndAlso Me.m_Ref_Unit_CD.HasValue AndAlso Not value.Equals(Me.m_Ref_Unit_CD)) Then
                Me.m_Ref_Unit_CD = value
                Me.NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property

    Public Property QuantitySold() As Nullable(Of Decimal)
        Get
            Dim ret As New Nullable(Of Decimal)
            If Not Me.m_QuantitySold.HasValue Then
                ret = Nothing
            Else
                ret = New Nullable(Of Decimal)(Me.m_QuantitySold.Value)
            End If
            Return ret
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Example: QuantitySold is 12. Assigning 12 again matches no branch and raises no
            ' event, while assigning Nothing takes the second branch, clears it and notifies.
            If value.HasValue And Not Me.m_QuantitySold.HasValue Then
                Me.m_QuantitySold = value
                Me.NotifyPropertyChanged("QuantitySold")
            ElseIf Me.m_QuantitySold.HasValue And Not value.HasValue Then
                Me.m_QuantitySold = value
                Me.NotifyPropertyChanged("QuantitySold")
            ElseIf (value.HasValue AndAlso Me.m_QuantitySold.HasValue AndAlso Not value.Equals(Me.m_QuantitySold)) Then
                Me.m_QuantitySold = value
                Me.NotifyPropertyChanged("QuantitySold")
            End If
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return Me.m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Unit_Name_TX) Then
                Me.m_Unit_Name_TX = value
                Me.NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Unit_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Unit_Name_TX = value
                Me.NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Unit_Name_TX) AndAlso Not value.Equals(Me.m_Unit_Name_TX)) Then
                Me.m_Unit_Name_TX = value
                Me.NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property

    Public Property Item_Name_TX() As String
        Get
            Return Me.m_Item_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Item_Name_TX) Then
                Me.m_Item_Name_TX = value
                Me.NotifyPropertyChanged("Item_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Item_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Item_Name_TX = value
                Me.NotifyPropertyChanged("Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Item_Name_TX) AndAlso Not value.Equals(Me.m_Item_Name_TX)) Then
                Me.m_Item_Name_TX = value
                Me.NotifyPropertyChanged("Item_Name_TX")
            End If
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return Me.m_Style_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Style_TX) Then
                Me.m_Style_TX = value
                Me.NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Style_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Style_TX = value
                Me.NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Style_TX) AndAlso Not value.Equals(Me.m_Style_TX)) Then
                Me.m_Style_TX = value
                Me.NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    Public Property Upc_TX() As String
        Get
            Return Me.m_Upc_TX
        End Get
        Set(ByVal value As String)
            ' The UPC is compared as text, not as a number, so "012345" replacing "12345" is a
            ' change and notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Upc_TX) Then
                Me.m_Upc_TX = value
                Me.NotifyPropertyChanged("Upc_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Upc_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Upc_TX = value
                Me.NotifyPropertyChanged("Upc_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Upc_TX) AndAlso Not value.Equals(Me.m_Upc_TX)) Then
                Me.m_Upc_TX = value
                Me.NotifyPropertyChanged("Upc_TX")
            End If
        End Set
    End Property

    Public Property Inven_Qty() As Nullable(Of Decimal)
        Get
            Dim ret As New Nullable(Of Decimal)
            If Not Me.m_Inven_Qty.HasValue Then
                ret = Nothing
            Else
                ret = New Nullable(Of Decimal)(Me.m_Inven_Qty.Value)
            End If
            Return ret
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Zero is a value, not blank. Going from Nothing to 0 takes the first branch and
            ' notifies, and going from 0 to Nothing takes the second.
            If value.HasValue And Not Me.m_Inven_Qty.HasValue Then
                Me.m_Inven_Qty = value
                Me.NotifyPropertyChanged("Inven_Qty")
            ElseIf Me.m_Inven_Qty.HasValue And Not value.HasValue Then
                Me.m_Inven_Qty = value
                Me.NotifyPropertyChanged("Inven_Qty")
            ElseIf (value.HasValue AndAlso Me.m_Inven_Qty.HasValue AndAlso Not value.Equals(Me.m_Inven_Qty)) Then
                Me.m_Inven_Qty = value
                Me.NotifyPropertyChanged("Inven_Qty")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the values recorded at the last AcceptChanges. After
    ''' LoadDataFromDto with the default Accept, they equal the loaded dto values.
    ''' </summary>
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDepartment_Name() As String
        Get
            Return Me.m_OrgDepartment_Name
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPart_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgPart_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgVendor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendorPartNo() As String
        Get
            Return Me.m_OrgVendorPartNo
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return Me.m_OrgVendor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_Name() As String
        Get
            Return Me.m_OrgCategory_Name
        End Get
    End Property

    Public ReadOnly Property OriginalMfg() As String
        Get
            Return Me.m_OrgMfg
        End Get
    End Property

    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return Me.m_OrgSize_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Unit_CD() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgRef_Unit_CD
        End Get
    End Property

    Public ReadOnly Property OriginalQuantitySold() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgQuantitySold
        End Get
    End Property

    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return Me.m_OrgUnit_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Name_TX() As String
        Get
            Return Me.m_OrgItem_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return Me.m_OrgStyle_TX
        End Get
    End Property

    Public ReadOnly Property OriginalUpc_TX() As String
        Get
            Return Me.m_OrgUpc_TX
        End Get
    End Property

    Public ReadOnly Property OriginalInven_Qty() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgInven_Qty
        End Get
    End Property

    ''' <summary>
    ''' Always returns Nothing, so code that reads PkId gets no key from any row of this type.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' This overload always accepts changes after loading, which sets the Original values to the
    ''' loaded ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_VendorOrderFormReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Steps run in this order: StartDataLoad, the dto reference and identity, IsDeleted, each
    ''' value through its setter, EndDataLoad, an optional AcceptChanges, then LoadDataInChildDtos.
    ''' Because the values pass through the setters, a "" from the dto stays Nothing when the field
    ''' was Nothing, and values equal to the current ones raise no event.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_VendorOrderFormReport, ByVal Accept As Boolean)
        Me.StartDataLoad()
        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Dept_ID = dto.Dept_ID
        Me.Department_Name = dto.Department_Name
        Me.Category_ID = dto.Category_ID
        Me.Item_ID = dto.Item_ID
        Me.Part_ID = dto.Part_ID
        Me.Vendor_ID = dto.Vendor_ID
        Me.VendorPartNo = dto.VendorPartNo
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Category_Name = dto.Category_Name
        Me.Mfg = dto.Mfg
        Me.Size_TX = dto.Size_TX
        Me.Ref_Unit_CD = dto.Ref_Unit_CD
        Me.QuantitySold = dto.QuantitySold
        Me.Unit_Name_TX = dto.Unit_Name_TX
        Me.Item_Name_TX = dto.Item_Name_TX
        Me.Style_TX = dto.Style_TX
        Me.Upc_TX = dto.Upc_TX
        Me.Inven_Qty = dto.Inven_Qty
        Me.EndDataLoad()
        ' With Accept False, the Org snapshot keeps its earlier values, so the Original properties
        ' still show what the row held before this load.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Runs after AcceptChanges, so child loading happens once this row's own snapshot has been
        ' taken.
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Creates a new dto on every call and replaces m_Dto with it, so a dto returned by an earlier
    ''' call is not updated by later calls.
    ''' </summary>
    Public Function GetDto() As dtoV_VendorOrderFormReport

        Me.m_Dto = New dtoV_VendorOrderFormReport
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence. An inserted row is flagged only as inserted, and HasChanges
        ' is set to True only for a row that is not inserted and has changes; otherwise HasChanges
        ' keeps the dto's default.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                Me.m_Dto.HasChanges = True
            End If
        End If
        ' Values come from the current properties, not the Original ones, so the dto carries any
        ' pending edits.
        Me.m_Dto.Dept_ID = Me.Dept_ID
        Me.m_Dto.Department_Name = Me.Department_Name
        Me.m_Dto.Category_ID = Me.Category_ID
        Me.m_Dto.Item_ID = Me.Item_ID
        Me.m_Dto.Part_ID = Me.Part_ID
        Me.m_Dto.Vendor_ID = Me.Vendor_ID
        Me.m_Dto.VendorPartNo = Me.VendorPartNo
        Me.m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        Me.m_Dto.Category_Name = Me.Category_Name
        Me.m_Dto.Mfg = Me.Mfg
        Me.m_Dto.Size_TX = Me.Size_TX
        Me.m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
        Me.m_Dto.QuantitySold = Me.QuantitySold
        Me.m_Dto.Unit_Name_TX = Me.Unit_Name_TX
        Me.m_Dto.Item_Name_TX = Me.Item_Name_TX
        Me.m_Dto.Style_TX = Me.Style_TX
        Me.m_Dto.Upc_TX = Me.Upc_TX
        Me.m_Dto.Inven_Qty = Me.Inven_Qty
        ' Runs after all of this row's own values are in m_Dto and before m_Dto is returned.
        Me.GetChildDtos()
        Return Me.m_Dto
    End Function

    ''' <summary>
    ''' The copy gets a new identity and the current values only. The Old and Org snapshots,
    ''' ParentList, IsDeleted and the dto reference are not carried over. Values are assigned
    ''' through the new object's setters, so its property notifications fire wherever a value
    ''' differs from what LoadNew left.
    ''' </summary>
    Public Function GetClone() As V_VendorOrderFormReport
        Dim ret As V_VendorOrderFormReport
        ret = New V_VendorOrderFormReport
        ' A fresh Guid, so the clone's dto identity differs from this row's.
        ret.DtoGUID = Guid.NewGuid
        ret.Dept_ID = Me.Dept_ID
        ret.Department_Name = Me.Department_Name
        ret.Category_ID = Me.Category_ID
        ret.Item_ID = Me.Item_ID
        ret.Part_ID = Me.Part_ID
        ret.Vendor_ID = Me.Vendor_ID
        ret.VendorPartNo = Me.VendorPartNo
        ret.Vendor_Name_TX = Me.Vendor_Name_TX
        ret.Category_Name = Me.Category_Name
        ret.Mfg = Me.Mfg
        ret.Size_TX = Me.Size_TX
        ret.Ref_Unit_CD = Me.Ref_Unit_CD
        ret.QuantitySold = Me.QuantitySold
        ret.Unit_Name_TX = Me.Unit_Name_TX
        ret.Item_Name_TX = Me.Item_Name_TX
        ret.Style_TX = Me.Style_TX
        ret.Upc_TX = Me.Upc_TX
        ret.Inven_Qty = Me.Inven_Qty
        Return ret
    End Function

End Class
