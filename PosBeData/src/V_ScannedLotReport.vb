' Holds one row of a scanned-lot report as a change-tracking business object that keeps three
' parallel copies of every column: the current values, a backup taken when an edit begins, and an
' accepted baseline exposed through the Original properties. Data arrives from a
' dtoV_ScannedLotReport through LoadDataFromDto, which assigns each public property between
' StartDataLoad and EndDataLoad and then, by default, calls AcceptChanges to copy the current
' values into the baseline. GetDto goes the other way, building a fresh dto that carries the
' insert or change flag and the current values. BeginEdit and CancelEdit form an edit transaction
' over the backup copy, and CancelEdit also detaches an unsaved new row from ParentList. Every
' property setter writes its field and calls NotifyPropertyChanged only when the incoming value
' differs from the stored one under the rules described on the setters.
Imports System.Xml.Serialization
Imports GalriVik
Imports PosCommon

Public Class V_ScannedLotReport
    Inherits BaseBizDataObject

#Region "Fields"

    ''' <summary>
    ''' Identity of the dto this object was loaded from; GetDto writes it back, and GetClone gives
    ''' the copy a new one so the two are not matched to the same dto.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto passed to LoadDataFromDto or built by GetDto; GetDto replaces it with a new
    ''' instance on every call.
    ''' </summary>
    Private m_Dto As dtoV_ScannedLotReport

    ''' <summary>
    ''' Current values, one per report column; the public properties read and write these, and the
    ''' Old and Org groups below mirror them field for field, so adding a column means touching all
    ''' three groups plus both constructors, AcceptChanges, BeginEdit, CancelEdit, the dto load and
    ''' save, and GetClone.
    ''' </summary>
    Private m_Lot_ID As Nullable(Of Decimal)
    Private m_Lot_Dtl_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Scan_TX As String
    Private m_Amount_NR As Nullable(Of Decimal)
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_ExtPrice As Nullable(Of Decimal)
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Activ_YN As String
    Private m_Lot_Name_TX As String
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Receipt_DT As Nullable(Of DateTime)
    Private m_Lot_Cost_NR As Nullable(Of Decimal)
    Private m_Lot_Completed_YN As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Name_TX As String
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Category_Name_TX As String

    ''' <summary>
    ''' Backup copy filled by BeginEdit and read back by CancelEdit; nothing else reads these
    ''' fields.
    ''' </summary>
    Private m_OldLot_ID As Nullable(Of Decimal)
    Private m_OldLot_Dtl_ID As Nullable(Of Decimal)
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldScan_TX As String
    Private m_OldAmount_NR As Nullable(Of Decimal)
    Private m_OldQty_NR As Nullable(Of Decimal)
    Private m_OldExtPrice As Nullable(Of Decimal)
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldActiv_YN As String
    Private m_OldLot_Name_TX As String
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldReceipt_DT As Nullable(Of DateTime)
    Private m_OldLot_Cost_NR As Nullable(Of Decimal)
    Private m_OldLot_Completed_YN As String
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String
    Private m_OldName_TX As String
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldCategory_Name_TX As String

    ''' <summary>
    ''' Accepted baseline filled by AcceptChanges and exposed read-only through the Original
    ''' properties; these stay Nothing until AcceptChanges runs for the first time.
    ''' </summary>
    Private m_OrgLot_ID As Nullable(Of Decimal)
    Private m_OrgLot_Dtl_ID As Nullable(Of Decimal)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgScan_TX As String
    Private m_OrgAmount_NR As Nullable(Of Decimal)
    Private m_OrgQty_NR As Nullable(Of Decimal)
    Private m_OrgExtPrice As Nullable(Of Decimal)
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgActiv_YN As String
    Private m_OrgLot_Name_TX As String
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Private m_OrgReceipt_DT As Nullable(Of DateTime)
    Private m_OrgLot_Cost_NR As Nullable(Of Decimal)
    Private m_OrgLot_Completed_YN As String
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgVendor_Name_TX As String
    Private m_OrgName_TX As String
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgCategory_Name_TX As String

#End Region

#Region "   Parent Object"

    ''' <summary>
    ''' Collection that holds this row; CancelEdit removes a new row from it, and the field is
    ''' Friend so code in the same assembly can assign it without going through the property.
    ''' </summary>
    Friend m_ParentList As V_ScannedLotReportCollection
    Public Property ParentList As V_ScannedLotReportCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_ScannedLotReportCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Parameterless constructor used by GetClone; it defers setup to the base LoadNew and leaves
    ''' every column at Nothing.
    ''' </summary>
    Sub New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly instead of going through the properties, so no property-change
    ''' notification is raised, LoadNew is not called, and the Original values stay Nothing until
    ''' AcceptChanges is called.
    ''' </summary>
    Sub New _
          ( _
            ByVal nLot_ID As Nullable(Of Decimal), _
            ByVal nLot_Dtl_ID As Nullable(Of Decimal), _
            ByVal nItem_ID As Nullable(Of Decimal), _
            ByVal nScan_TX As String, _
            ByVal nAmount_NR As Nullable(Of Decimal), _
            ByVal nQty_NR As Nullable(Of Decimal), _
            ByVal nExtPrice As Nullable(Of Decimal), _
            ByVal nCreat_BY As String, _
            ByVal nCreat_DT As Nullable(Of DateTime), _
            ByVal nMod_BY As String, _
            ByVal nMod_DT As Nullable(Of DateTime), _
            ByVal nActiv_YN As String, _
            ByVal nLot_Name_TX As String, _
            ByVal nVendor_ID As Nullable(Of Decimal), _
            ByVal nReceipt_DT As Nullable(Of DateTime), _
            ByVal nLot_Cost_NR As Nullable(Of Decimal), _
            ByVal nLot_Completed_YN As String, _
            ByVal nStore_ID As Nullable(Of Decimal), _
            ByVal nVendor_Name_TX As String, _
            ByVal nName_TX As String, _
            ByVal nCategory_ID As Nullable(Of Decimal), _
            ByVal nCategory_Name_TX As String _
          )

        m_Lot_ID = nLot_ID
        m_Lot_Dtl_ID = nLot_Dtl_ID
        m_Item_ID = nItem_ID
        m_Scan_TX = nScan_TX
        m_Amount_NR = nAmount_NR
        m_Qty_NR = nQty_NR
        m_ExtPrice = nExtPrice
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_Lot_Name_TX = nLot_Name_TX
        m_Vendor_ID = nVendor_ID
        m_Receipt_DT = nReceipt_DT
        m_Lot_Cost_NR = nLot_Cost_NR
        m_Lot_Completed_YN = nLot_Completed_YN
        m_Store_ID = nStore_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Name_TX = nName_TX
        m_Category_ID = nCategory_ID
        m_Category_Name_TX = nCategory_Name_TX

    End Sub

    ''' <summary>
    ''' Copies every current value into the Org baseline before the base class handles its own
    ''' state, so the Original properties show what was last accepted; for example, after a load
    ''' with Qty_NR 5, a set to 7 and AcceptChanges, OriginalQty_NR reads 7.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgLot_ID = m_Lot_ID
        m_OrgLot_Dtl_ID = m_Lot_Dtl_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgScan_TX = m_Scan_TX
        m_OrgAmount_NR = m_Amount_NR
        m_OrgQty_NR = m_Qty_NR
        m_OrgExtPrice = m_ExtPrice
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgLot_Name_TX = m_Lot_Name_TX
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgReceipt_DT = m_Receipt_DT
        m_OrgLot_Cost_NR = m_Lot_Cost_NR
        m_OrgLot_Completed_YN = m_Lot_Completed_YN
        m_OrgStore_ID = m_Store_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgName_TX = m_Name_TX
        m_OrgCategory_ID = m_Category_ID
        m_OrgCategory_Name_TX = m_Category_Name_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Starts an edit by saving the current values so that CancelEdit can roll back to them.
    ''' </summary>
    Public Overrides sub BeginEdit()

        ' The backup is taken only on the first call of an edit; a second BeginEdit leaves it
        ' alone, so with Qty_NR 5, BeginEdit, a set to 7, BeginEdit again and CancelEdit, Qty_NR
        ' returns to 5 and not 7.
        If Not m_Editing Then

            'create a backup for changes (CancelEdit)
            m_OldLot_ID = m_Lot_ID
            m_OldLot_Dtl_ID = m_Lot_Dtl_ID
            m_OldItem_ID = m_Item_ID
            m_OldScan_TX = m_Scan_TX
            m_OldAmount_NR = m_Amount_NR
            m_OldQty_NR = m_Qty_NR
            m_OldExtPrice = m_ExtPrice
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldLot_Name_TX = m_Lot_Name_TX
            m_OldVendor_ID = m_Vendor_ID
            m_OldReceipt_DT = m_Receipt_DT
            m_OldLot_Cost_NR = m_Lot_Cost_NR
            m_OldLot_Completed_YN = m_Lot_Completed_YN
            m_OldStore_ID = m_Store_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldName_TX = m_Name_TX
            m_OldCategory_ID = m_Category_ID
            m_OldCategory_Name_TX = m_Category_Name_TX
        End If
        ' Set on every call, so later BeginEdit calls skip the snapshot until CancelEdit clears
        ' the flag.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back to the BeginEdit snapshot and, for a row that is still new, drops it from its
    ''' parent collection.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        ' Without an active edit the Old fields may hold nothing or a stale snapshot, so they are
        ' restored only while editing.
        IF m_Editing Then

      'restore from backup
            m_Lot_ID = m_OldLot_ID
            m_Lot_Dtl_ID = m_OldLot_Dtl_ID
            m_Item_ID = m_OldItem_ID
            m_Scan_TX = m_OldScan_TX
            m_Amount_NR = m_OldAmount_NR
            m_Qty_NR = m_OldQty_NR
            m_ExtPrice = m_OldExtPrice
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_Lot_Name_TX = m_OldLot_Name_TX
            m_Vendor_ID = m_OldVendor_ID
            m_Receipt_DT = m_OldReceipt_DT
            m_Lot_Cost_NR = m_OldLot_Cost_NR
            m_Lot_Completed_YN = m_OldLot_Completed_YN
            m_Store_ID = m_OldStore_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Name_TX = m_OldName_TX
            m_Category_ID = m_OldCategory_ID
            m_Category_Name_TX = m_OldCategory_Name_TX
        End If

        ' This check sits outside the editing check, so a new row with a parent is removed even
        ' when CancelEdit is called without a matching BeginEdit.
        IF m_NewObject And m_ParentList IsNot Nothing Then

            'if the item is a new one and has been canceled we should remove it from it parents list
            m_Parentlist.Remove(me)
        End If

        ' Ends the edit so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End sub

#Region "Public Properties"

''' <summary>
''' Plain accessor with no change notification, unlike the column properties.
''' </summary>
Public Property DtoGUID As guid
  Get
    return m_DtoGUID
  End Get
  Set(value As guid)
    m_DtoGUID = value
  End Set
End Property

''' <summary>
''' Nullable numeric column; the getter and setter here set the pattern that every Nullable(Of
''' Decimal) and Nullable(Of DateTime) property below repeats.
''' </summary>
Public Property Lot_ID As Nullable(Of Decimal)
  Get
    ' An empty field returns Nothing and a filled one returns a new Nullable holding the same
    ' value, so callers get exactly what the field holds.
    IF NOT m_Lot_ID.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of Decimal)(m_Lot_ID.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of Decimal))

    ' The three branches cover empty to filled, filled to empty, and filled to a different value;
    ' setting Nothing over Nothing or an equal value over a filled field writes nothing and raises
    ' no notification. Decimal equality ignores scale, so storing 1.00 over 1.0 is treated as no
    ' change and the field keeps 1.0.
    IF value.HasValue And NOT m_Lot_ID.HasValue Then

      m_Lot_ID = value
      NotifyPropertyChanged("Lot_ID")

    Elseif m_Lot_ID.HasValue And NOT value.HasValue Then

      m_Lot_ID = value
      NotifyPropertyChanged("Lot_ID")
    
    Elseif value.HasValue AndAlso m_Lot_ID.HasValue AndAlso NOT value.Equals(m_Lot_ID) then

      m_Lot_ID = value
      NotifyPropertyChanged("Lot_ID")

    End If

  End Set
End Property

''' <summary>
''' Serves as the row key through PkId, so changing it changes the key the base class sees.
''' </summary>
Public Property Lot_Dtl_ID As Nullable(Of Decimal)
  Get
    IF NOT m_Lot_Dtl_ID.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of Decimal)(m_Lot_Dtl_ID.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of Decimal))

    IF value.HasValue And NOT m_Lot_Dtl_ID.HasValue Then

      m_Lot_Dtl_ID = value
      NotifyPropertyChanged("Lot_Dtl_ID")

    Elseif m_Lot_Dtl_ID.HasValue And NOT value.HasValue Then

      m_Lot_Dtl_ID = value
      NotifyPropertyChanged("Lot_Dtl_ID")
    
    Elseif value.HasValue AndAlso m_Lot_Dtl_ID.HasValue AndAlso NOT value.Equals(m_Lot_Dtl_ID) then

      m_Lot_Dtl_ID = value
      NotifyPropertyChanged("Lot_Dtl_ID")

    End If

  End Set
End Property

Public Property Item_ID As Nullable(Of Decimal)
  Get
    IF NOT m_Item_ID.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of Decimal)(m_Item_ID.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of Decimal))

    IF value.HasValue And NOT m_Item_ID.HasValue Then

      m_Item_ID = value
      NotifyPropertyChanged("Item_ID")

    Elseif m_Item_ID.HasValue And NOT value.HasValue Then

      m_Item_ID = value
      NotifyPropertyChanged("Item_ID")
    
    Elseif value.HasValue AndAlso m_Item_ID.HasValue AndAlso NOT value.Equals(m_Item_ID) then

      m_Item_ID = value
      NotifyPropertyChanged("Item_ID")

    End If

  End Set
End Property

''' <summary>
''' String column; its setter is the pattern that every String property below repeats.
''' </summary>
Public Property Scan_TX As String
  Get
        Return m_Scan_TX
  End Get
    Set (ByVal value As String)

    ' Nothing and an empty string both count as empty, so switching between them is ignored:
    ' assigning an empty string over Nothing leaves Nothing, and assigning Nothing over an empty
    ' string leaves the empty string. Between two non-empty strings the comparison is ordinal and
    ' case-sensitive, so "abc" replaced by "ABC" is stored and notified.
    IF NOT String.ISNullOrEmpty(value) And String.ISNullOrEmpty(m_Scan_TX) Then

      m_Scan_TX = value
      NotifyPropertyChanged("Scan_TX")

    Elseif NOT String.ISNullOrEmpty(m_Scan_TX) And String.ISNullOrEmpty(value) then

      m_Scan_TX = value
      NotifyPropertyChanged("Scan_TX")
    
    Elseif NOT String.ISNullOrEmpty(value) AndAlso NOT String.ISNullOrEmpty(m_Scan_TX) AndAlso NOT value.Equals(m_Scan_TX) then

      m_Scan_TX = value
      NotifyPropertyChanged("Scan_TX")

    End If

  End Set
End Property

Public Property Amount_NR As Nullable(Of Decimal)
  Get
    IF NOT m_Amount_NR.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of Decimal)(m_Amount_NR.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of Decimal))

    IF value.HasValue And NOT m_Amount_NR.HasValue Then

      m_Amount_NR = value
      NotifyPropertyChanged("Amount_NR")

    Elseif m_Amount_NR.HasValue And NOT value.HasValue Then

      m_Amount_NR = value
      NotifyPropertyChanged("Amount_NR")
    
    Elseif value.HasValue AndAlso m_Amount_NR.HasValue AndAlso NOT value.Equals(m_Amount_NR) then

      m_Amount_NR = value
      NotifyPropertyChanged("Amount_NR")

    End If

  End Set
End Property

Public Property Qty_NR As Nullable(Of Decimal)
  Get
    IF NOT m_Qty_NR.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of Decimal)(m_Qty_NR.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of Decimal))

    IF value.HasValue And NOT m_Qty_NR.HasValue Then

      m_Qty_NR = value
      NotifyPropertyChanged("Qty_NR")

    Elseif m_Qty_NR.HasValue And NOT value.HasValue Then

      m_Qty_NR = value
      NotifyPropertyChanged("Qty_NR")
    
    Elseif value.HasValue AndAlso m_Qty_NR.HasValue AndAlso NOT value.Equals(m_Qty_NR) then

      m_Qty_NR = value
      NotifyPropertyChanged("Qty_NR")

    End If

  End Set
End Property

Public Property ExtPrice As Nullable(Of Decimal)
  Get
    IF NOT m_ExtPrice.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of Decimal)(m_ExtPrice.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of Decimal))

    IF value.HasValue And NOT m_ExtPrice.HasValue Then

      m_ExtPrice = value
      NotifyPropertyChanged("ExtPrice")

    Elseif m_ExtPrice.HasValue And NOT value.HasValue Then

      m_ExtPrice = value
      NotifyPropertyChanged("ExtPrice")
    
    Elseif value.HasValue AndAlso m_ExtPrice.HasValue AndAlso NOT value.Equals(m_ExtPrice) then

      m_ExtPrice = value
      NotifyPropertyChanged("ExtPrice")

    End If

  End Set
End Property

Public Property Creat_BY As String
  Get
        Return m_Creat_BY
  End Get
    Set (ByVal value As String)

    IF NOT String.ISNullOrEmpty(value) And String.ISNullOrEmpty(m_Creat_BY) Then

      m_Creat_BY = value
      NotifyPropertyChanged("Creat_BY")

    Elseif NOT String.ISNullOrEmpty(m_Creat_BY) And String.ISNullOrEmpty(value) then

      m_Creat_BY = value
      NotifyPropertyChanged("Creat_BY")
    
    Elseif NOT String.ISNullOrEmpty(value) AndAlso NOT String.ISNullOrEmpty(m_Creat_BY) AndAlso NOT value.Equals(m_Creat_BY) then

      m_Creat_BY = value
      NotifyPropertyChanged("Creat_BY")

    End If

  End Set
End Property

''' <summary>
''' Date column following the same three-branch rule as the numeric properties.
''' </summary>
Public Property Creat_DT As Nullable(Of DateTime)
  Get
    IF NOT m_Creat_DT.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of DateTime)(m_Creat_DT.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of DateTime))

    ' DateTime equality compares ticks only, so a new value with the same ticks but a different
    ' Kind counts as unchanged and the stored Kind is kept.
    IF value.HasValue And NOT m_Creat_DT.HasValue Then

      m_Creat_DT = value
      NotifyPropertyChanged("Creat_DT")

    Elseif m_Creat_DT.HasValue And NOT value.HasValue Then

      m_Creat_DT = value
      NotifyPropertyChanged("Creat_DT")
    
    Elseif value.HasValue AndAlso m_Creat_DT.HasValue AndAlso NOT value.Equals(m_Creat_DT) then

      m_Creat_DT = value
      NotifyPropertyChanged("Creat_DT")

    End If

  End Set
End Property

Public Property Mod_BY As String
  Get
        Return m_Mod_BY
  End Get
    Set (ByVal value As String)

    IF NOT String.ISNullOrEmpty(value) And String.ISNullOrEmpty(m_Mod_BY) Then

      m_Mod_BY = value
      NotifyPropertyChanged("Mod_BY")

    Elseif NOT String.ISNullOrEmpty(m_Mod_BY) And String.ISNullOrEmpty(value) then

      m_Mod_BY = value
      NotifyPropertyChanged("Mod_BY")
    
    Elseif NOT String.ISNullOrEmpty(value) AndAlso NOT String.ISNullOrEmpty(m_Mod_BY) AndAlso NOT value.Equals(m_Mod_BY) then

      m_Mod_BY = value
      NotifyPropertyChanged("Mod_BY")

    End If

  End Set
End Property

Public Property Mod_DT As Nullable(Of DateTime)
  Get
    IF NOT m_Mod_DT.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of DateTime)(m_Mod_DT.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of DateTime))

    IF value.HasValue And NOT m_Mod_DT.HasValue Then

      m_Mod_DT = value
      NotifyPropertyChanged("Mod_DT")

    Elseif m_Mod_DT.HasValue And NOT value.HasValue Then

      m_Mod_DT = value
      NotifyPropertyChanged("Mod_DT")
    
    Elseif value.HasValue AndAlso m_Mod_DT.HasValue AndAlso NOT value.Equals(m_Mod_DT) then

      m_Mod_DT = value
      NotifyPropertyChanged("Mod_DT")

    End If

  End Set
End Property

''' <summary>
''' The comparison is case-sensitive, so replacing "Y" with "y" counts as a change and raises a
''' notification.
''' </summary>
Public Property Activ_YN As String
  Get
        Return m_Activ_YN
  End Get
    Set (ByVal value As String)

    IF NOT String.ISNullOrEmpty(value) And String.ISNullOrEmpty(m_Activ_YN) Then

      m_Activ_YN = value
      NotifyPropertyChanged("Activ_YN")

    Elseif NOT String.ISNullOrEmpty(m_Activ_YN) And String.ISNullOrEmpty(value) then

      m_Activ_YN = value
      NotifyPropertyChanged("Activ_YN")
    
    Elseif NOT String.ISNullOrEmpty(value) AndAlso NOT String.ISNullOrEmpty(m_Activ_YN) AndAlso NOT value.Equals(m_Activ_YN) then

      m_Activ_YN = value
      NotifyPropertyChanged("Activ_YN")

    End If

  End Set
End Property

Public Property Lot_Name_TX As String
  Get
        Return m_Lot_Name_TX
  End Get
    Set (ByVal value As String)

    IF NOT String.ISNullOrEmpty(value) And String.ISNullOrEmpty(m_Lot_Name_TX) Then

      m_Lot_Name_TX = value
      NotifyPropertyChanged("Lot_Name_TX")

    Elseif NOT String.ISNullOrEmpty(m_Lot_Name_TX) And String.ISNullOrEmpty(value) then

      m_Lot_Name_TX = value
      NotifyPropertyChanged("Lot_Name_TX")
    
    Elseif NOT String.ISNullOrEmpty(value) AndAlso NOT String.ISNullOrEmpty(m_Lot_Name_TX) AndAlso NOT value.Equals(m_Lot_Name_TX) then

      m_Lot_Name_TX = value
      NotifyPropertyChanged("Lot_Name_TX")

    End If

  End Set
End Property

Public Property Vendor_ID As Nullable(Of Decimal)
  Get
    IF NOT m_Vendor_ID.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of Decimal)(m_Vendor_ID.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of Decimal))

    IF value.HasValue And NOT m_Vendor_ID.HasValue Then

      m_Vendor_ID = value
      NotifyPropertyChanged("Vendor_ID")

    Elseif m_Vendor_ID.HasValue And NOT value.HasValue Then

      m_Vendor_ID = value
      NotifyPropertyChanged("Vendor_ID")
    
    Elseif value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso NOT value.Equals(m_Vendor_ID) then

      m_Vendor_ID = value
      NotifyPropertyChanged("Vendor_ID")

    End If

  End Set
End Property

Public Property Receipt_DT As Nullable(Of DateTime)
  Get
    IF NOT m_Receipt_DT.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of DateTime)(m_Receipt_DT.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of DateTime))

    IF value.HasValue And NOT m_Receipt_DT.HasValue Then

      m_Receipt_DT = value
      NotifyPropertyChanged("Receipt_DT")

    Elseif m_Receipt_DT.HasValue And NOT value.HasValue Then

      m_Receipt_DT = value
      NotifyPropertyChanged("Receipt_DT")
    
    Elseif value.HasValue AndAlso m_Receipt_DT.HasValue AndAlso NOT value.Equals(m_Receipt_DT) then

      m_Receipt_DT = value
      NotifyPropertyChanged("Receipt_DT")

    End If

  End Set
End Property

Public Property Lot_Cost_NR As Nullable(Of Decimal)
  Get
    IF NOT m_Lot_Cost_NR.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of Decimal)(m_Lot_Cost_NR.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of Decimal))

    IF value.HasValue And NOT m_Lot_Cost_NR.HasValue Then

      m_Lot_Cost_NR = value
      NotifyPropertyChanged("Lot_Cost_NR")

    Elseif m_Lot_Cost_NR.HasValue And NOT value.HasValue Then

      m_Lot_Cost_NR = value
      NotifyPropertyChanged("Lot_Cost_NR")
    
    Elseif value.HasValue AndAlso m_Lot_Cost_NR.HasValue AndAlso NOT value.Equals(m_Lot_Cost_NR) then

      m_Lot_Cost_NR = value
      NotifyPropertyChanged("Lot_Cost_NR")

    End If

  End Set
End Property

Public Property Lot_Completed_YN As String
  Get
        Return m_Lot_Completed_YN
  End Get
    Set (ByVal value As String)

    IF NOT String.ISNullOrEmpty(value) And String.ISNullOrEmpty(m_Lot_Completed_YN) Then

      m_Lot_Completed_YN = value
      NotifyPropertyChanged("Lot_Completed_YN")

    Elseif NOT String.ISNullOrEmpty(m_Lot_Completed_YN) And String.ISNullOrEmpty(value) then

      m_Lot_Completed_YN = value
      NotifyPropertyChanged("Lot_Completed_YN")
    
    Elseif NOT String.ISNullOrEmpty(value) AndAlso NOT String.ISNullOrEmpty(m_Lot_Completed_YN) AndAlso NOT value.Equals(m_Lot_Completed_YN) then

      m_Lot_Completed_YN = value
      NotifyPropertyChanged("Lot_Completed_YN")

    End If

  End Set
End Property

Public Property Store_ID As Nullable(Of Decimal)
  Get
    IF NOT m_Store_ID.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of Decimal)(m_Store_ID.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of Decimal))

    IF value.HasValue And NOT m_Store_ID.HasValue Then

      m_Store_ID = value
      NotifyPropertyChanged("Store_ID")

    Elseif m_Store_ID.HasValue And NOT value.HasValue Then

      m_Store_ID = value
      NotifyPropertyChanged("Store_ID")
    
    Elseif value.HasValue AndAlso m_Store_ID.HasValue AndAlso NOT value.Equals(m_Store_ID) then

      m_Store_ID = value
      NotifyPropertyChanged("Store_ID")

    End If

  End Set
End Property

Public Property Vendor_Name_TX As String
  Get
        Return m_Vendor_Name_TX
  End Get
    Set (ByVal value As String)

    IF NOT String.ISNullOrEmpty(value) And String.ISNullOrEmpty(m_Vendor_Name_TX) Then

      m_Vendor_Name_TX = value
      NotifyPropertyChanged("Vendor_Name_TX")

    Elseif NOT String.ISNullOrEmpty(m_Vendor_Name_TX) And String.ISNullOrEmpty(value) then

      m_Vendor_Name_TX = value
      NotifyPropertyChanged("Vendor_Name_TX")
    
    Elseif NOT String.ISNullOrEmpty(value) AndAlso NOT String.ISNullOrEmpty(m_Vendor_Name_TX) AndAlso NOT value.Equals(m_Vendor_Name_TX) then

      m_Vendor_Name_TX = value
      NotifyPropertyChanged("Vendor_Name_TX")

    End If

  End Set
End Property

Public Property Name_TX As String
  Get
        Return m_Name_TX
  End Get
    Set (ByVal value As String)

    IF NOT String.ISNullOrEmpty(value) And String.ISNullOrEmpty(m_Name_TX) Then

      m_Name_TX = value
      NotifyPropertyChanged("Name_TX")

    Elseif NOT String.ISNullOrEmpty(m_Name_TX) And String.ISNullOrEmpty(value) then

      m_Name_TX = value
      NotifyPropertyChanged("Name_TX")
    
    Elseif NOT String.ISNullOrEmpty(value) AndAlso NOT String.ISNullOrEmpty(m_Name_TX) AndAlso NOT value.Equals(m_Name_TX) then

      m_Name_TX = value
      NotifyPropertyChanged("Name_TX")

    End If

  End Set
End Property

Public Property Category_ID As Nullable(Of Decimal)
  Get
    IF NOT m_Category_ID.HasValue Then
      Return Nothing
    Else  
      Return New Nullable(Of Decimal)(m_Category_ID.Value)
    End IF
  End Get
  Set (ByVal value As Nullable(Of Decimal))

    IF value.HasValue And NOT m_Category_ID.HasValue Then

      m_Category_ID = value
      NotifyPropertyChanged("Category_ID")

    Elseif m_Category_ID.HasValue And NOT value.HasValue Then

      m_Category_ID = value
      NotifyPropertyChanged("Category_ID")
    
    Elseif value.HasValue AndAlso m_Category_ID.HasValue AndAlso NOT value.Equals(m_Category_ID) then

      m_Category_ID = value
      NotifyPropertyChanged("Category_ID")

    End If

  End Set
End Property

Public Property Category_Name_TX As String
  Get
        Return m_Category_Name_TX
  End Get
    Set (ByVal value As String)

    IF NOT String.ISNullOrEmpty(value) And String.ISNullOrEmpty(m_Category_Name_TX) Then

      m_Category_Name_TX = value
      NotifyPropertyChanged("Category_Name_TX")

    Elseif NOT String.ISNullOrEmpty(m_Category_Name_TX) And String.ISNullOrEmpty(value) then

      m_Category_Name_TX = value
      NotifyPropertyChanged("Category_Name_TX")
    
    Elseif NOT String.ISNullOrEmpty(value) AndAlso NOT String.ISNullOrEmpty(m_Category_Name_TX) AndAlso NOT value.Equals(m_Category_Name_TX) then

      m_Category_Name_TX = value
      NotifyPropertyChanged("Category_Name_TX")

    End If

  End Set
End Property

#End Region

#Region "Original Properties"

''' <summary>
''' Each Original property returns the baseline captured by the last AcceptChanges, or Nothing if
''' AcceptChanges has never run on this object.
''' </summary>
Public ReadOnly Property OriginalLot_ID As Nullable(Of Decimal)
  Get
    Return m_OrgLot_ID
  End Get
End Property

Public ReadOnly Property OriginalLot_Dtl_ID As Nullable(Of Decimal)
  Get
    Return m_OrgLot_Dtl_ID
  End Get
End Property

Public ReadOnly Property OriginalItem_ID As Nullable(Of Decimal)
  Get
    Return m_OrgItem_ID
  End Get
End Property

Public ReadOnly Property OriginalScan_TX As String
  Get
    Return m_OrgScan_TX
  End Get
End Property

Public ReadOnly Property OriginalAmount_NR As Nullable(Of Decimal)
  Get
    Return m_OrgAmount_NR
  End Get
End Property

Public ReadOnly Property OriginalQty_NR As Nullable(Of Decimal)
  Get
    Return m_OrgQty_NR
  End Get
End Property

Public ReadOnly Property OriginalExtPrice As Nullable(Of Decimal)
  Get
    Return m_OrgExtPrice
  End Get
End Property

Public ReadOnly Property OriginalCreat_BY As String
  Get
    Return m_OrgCreat_BY
  End Get
End Property

Public ReadOnly Property OriginalCreat_DT As Nullable(Of DateTime)
  Get
    Return m_OrgCreat_DT
  End Get
End Property

Public ReadOnly Property OriginalMod_BY As String
  Get
    Return m_OrgMod_BY
  End Get
End Property

Public ReadOnly Property OriginalMod_DT As Nullable(Of DateTime)
  Get
    Return m_OrgMod_DT
  End Get
End Property

Public ReadOnly Property OriginalActiv_YN As String
  Get
    Return m_OrgActiv_YN
  End Get
End Property

Public ReadOnly Property OriginalLot_Name_TX As String
  Get
    Return m_OrgLot_Name_TX
  End Get
End Property

Public ReadOnly Property OriginalVendor_ID As Nullable(Of Decimal)
  Get
    Return m_OrgVendor_ID
  End Get
End Property

Public ReadOnly Property OriginalReceipt_DT As Nullable(Of DateTime)
  Get
    Return m_OrgReceipt_DT
  End Get
End Property

Public ReadOnly Property OriginalLot_Cost_NR As Nullable(Of Decimal)
  Get
    Return m_OrgLot_Cost_NR
  End Get
End Property

Public ReadOnly Property OriginalLot_Completed_YN As String
  Get
    Return m_OrgLot_Completed_YN
  End Get
End Property

Public ReadOnly Property OriginalStore_ID As Nullable(Of Decimal)
  Get
    Return m_OrgStore_ID
  End Get
End Property

Public ReadOnly Property OriginalVendor_Name_TX As String
  Get
    Return m_OrgVendor_Name_TX
  End Get
End Property

Public ReadOnly Property OriginalName_TX As String
  Get
    Return m_OrgName_TX
  End Get
End Property

Public ReadOnly Property OriginalCategory_ID As Nullable(Of Decimal)
  Get
    Return m_OrgCategory_ID
  End Get
End Property

Public ReadOnly Property OriginalCategory_Name_TX As String
  Get
    Return m_OrgCategory_Name_TX
  End Get
End Property


#End Region

#Region "Pk and Data Load"

    ''' <summary>
    ''' The key is Lot_Dtl_ID; when it holds no value, boxing the empty Nullable into Object yields
    ''' Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Lot_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads the dto and accepts it as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_ScannedLotReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Fills this object from a dto and, when Accept is True, records the loaded values as the
    ''' baseline; a null dto fails at the first property read.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_ScannedLotReport, Accept As Boolean)

        ' The column assignments below run inside the StartDataLoad and EndDataLoad pair of the
        ' base class.
        StartDataLoad()

        ' The reference is kept, not copied, so later changes to the dto object are visible
        ' through m_Dto.
        m_Dto = dto

        ' The identity and deleted flag are taken from the dto before the columns are set.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        ' Assigning through the public setters applies the change rules, so a nullable column that
        ' is empty in the dto clears a filled field, while a string column holding Nothing keeps
        ' an empty string that the dto supplies, and the reverse.
        Lot_ID = dto.Lot_ID
        Lot_Dtl_ID = dto.Lot_Dtl_ID
        Item_ID = dto.Item_ID
        Scan_TX = dto.Scan_TX
        Amount_NR = dto.Amount_NR
        Qty_NR = dto.Qty_NR
        ExtPrice = dto.ExtPrice
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        Activ_YN = dto.Activ_YN
        Lot_Name_TX = dto.Lot_Name_TX
        Vendor_ID = dto.Vendor_ID
        Receipt_DT = dto.Receipt_DT
        Lot_Cost_NR = dto.Lot_Cost_NR
        Lot_Completed_YN = dto.Lot_Completed_YN
        Store_ID = dto.Store_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        Name_TX = dto.Name_TX
        Category_ID = dto.Category_ID
        Category_Name_TX = dto.Category_Name_TX

        ' Closes the load before any baseline is taken.
        EndDataLoad()
        ' Runs after EndDataLoad so the baseline captures every loaded column; with Accept False
        ' the Original values keep whatever they held before.
        If Accept Then AcceptChanges()
        ' Runs after the optional accept, so the child data loads whether or not the baseline was
        ' updated.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto snapshot of the current values and the pending-change state for sending
    ''' back.
    ''' </summary>
    Public Function GetDto() As dtoV_ScannedLotReport
        ' A new instance each time, so the dto returned by an earlier call is not changed by this
        ' one.
        m_Dto = New dtoV_ScannedLotReport

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Inserted takes precedence: a row that is both inserted and changed is marked only
        ' IsInserted, and a row that is neither leaves both flags at their dto defaults.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the getters, so Nullable columns arrive as Nothing or their
        ' stored value and strings keep the exact empty or Nothing form described on the setters.
        m_Dto.Lot_ID = Lot_ID
        m_Dto.Lot_Dtl_ID = Lot_Dtl_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Scan_TX = Scan_TX
        m_Dto.Amount_NR = Amount_NR
        m_Dto.Qty_NR = Qty_NR
        m_Dto.ExtPrice = ExtPrice
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Lot_Name_TX = Lot_Name_TX
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Receipt_DT = Receipt_DT
        m_Dto.Lot_Cost_NR = Lot_Cost_NR
        m_Dto.Lot_Completed_YN = Lot_Completed_YN
        m_Dto.Store_ID = Store_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Name_TX = Name_TX
        m_Dto.Category_ID = Category_ID
        m_Dto.Category_Name_TX = Category_Name_TX

        ' Child dtos are gathered after this row's columns are copied, before the dto is returned.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Makes a detached copy of the current column values only; IsDeleted, ParentList, the dto
    ''' reference, and the Old and Org copies are not carried over.
    ''' </summary>
    Public Function GetClone() As V_ScannedLotReport

        ' Built through the parameterless constructor, so LoadNew runs for the clone and its
        ' Original values remain Nothing because AcceptChanges is not called.
        Dim clone As V_ScannedLotReport = New V_ScannedLotReport()
        ' A fresh GUID keeps the clone from sharing the source's dto identity.
        clone.DtoGUID = Guid.NewGuid()
        ' Copying through the setters means the clone starts from empty fields, so every filled
        ' value is stored with a notification, while an empty string in the source stays Nothing
        ' in the clone.
        clone.Lot_ID = Lot_ID
        clone.Lot_Dtl_ID = Lot_Dtl_ID
        clone.Item_ID = Item_ID
        clone.Scan_TX = Scan_TX
        clone.Amount_NR = Amount_NR
        clone.Qty_NR = Qty_NR
        clone.ExtPrice = ExtPrice
        clone.Creat_BY = Creat_BY
        clone.Creat_DT = Creat_DT
        clone.Mod_BY = Mod_BY
        clone.Mod_DT = Mod_DT
        clone.Activ_YN = Activ_YN
        clone.Lot_Name_TX = Lot_Name_TX
        clone.Vendor_ID = Vendor_ID
        clone.Receipt_DT = Receipt_DT
        clone.Lot_Cost_NR = Lot_Cost_NR
        clone.Lot_Completed_YN = Lot_Completed_YN
        clone.Store_ID = Store_ID
        clone.Vendor_Name_TX = Vendor_Name_TX
        clone.Name_TX = Name_TX
        clone.Category_ID = Category_ID
        clone.Category_Name_TX = Category_Name_TX

        ' The clone is returned without being added to any collection.
        Return clone

    End Function

#End Region

End Class
