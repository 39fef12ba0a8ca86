' Holds one row of item depreciation data and moves it between a dtoV_ItemDepreciation and a
' bindable object. The row pairs customer, item, department, category and invoice columns with a
' month count, dates and amounts. Data comes in through LoadDataFromDto or the field constructor
' and goes out through GetDto or GetClone, and mapped values pass through the property setters
' everywhere except in the field constructor and CancelEdit. Three sets of fields track state: the
' current m_ values, the m_Old snapshot that BeginEdit takes and CancelEdit restores, and the
' m_Org values that AcceptChanges fixes and the Original properties expose. The four writable
' properties after the field region stay outside all of these copies.
Imports GalriVik
Imports PosCommon

Public Class V_ItemDepreciation
    Inherits BaseBizDataObject

#Region " +++ Template Members for Propertie +++ "
    ''' <summary>
    ''' LoadDataFromDto copies this identifier in from the dto and GetDto copies it back out.
    ''' GetClone gives the copy a new one, so it always carries its own GUID.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last dto touched. LoadDataFromDto replaces it with the caller's instance and
    ''' GetDto with a newly built one, so it points at whichever of the two ran last.
    ''' </summary>
    Private m_Dto As dtoV_ItemDepreciation


    ' Cust_ID
    Private m_Cust_ID As Nullable(Of Decimal)

    ' FullName
    Private m_FullName As String

    ' Card_TX
    Private m_Card_TX As String

    ' Item_ID
    Private m_Item_ID As Nullable(Of Decimal)

    ' UPC_TX
    Private m_UPC_TX As String

    ' Name_TX
    Private m_Name_TX As String

    ' Dept_ID
    Private m_Dept_ID As Nullable(Of Decimal)

    ' Dept_Name_TX
    Private m_Dept_Name_TX As String

    ' Category_ID
    Private m_Category_ID As Nullable(Of Decimal)

    ' Category_Name_TX
    Private m_Category_Name_TX As String

    ' Invoice_DT
    Private m_Invoice_DT As Nullable(Of DateTime)

    ' TotalMonths
    Private m_TotalMonths As Nullable(Of Decimal)

    ' Start_DT
    Private m_Start_DT As Nullable(Of DateTime)

    ' Depreciation_DT
    Private m_Depreciation_DT As Nullable(Of DateTime)

    ' Qty_NR
    Private m_Qty_NR As Nullable(Of Decimal)

    ' Amnt_NR
    Private m_Amnt_NR As Nullable(Of Decimal)

    ' Ext_Amnt_NR
    Private m_Ext_Amnt_NR As Nullable(Of Decimal)

    ' Invoice_ID
    Private m_Invoice_ID As Nullable(Of Decimal)

#End Region
    ' Not Mapped
    Public Property MonthsRemaining As Integer
    ''' <summary>
    ''' These plain auto-properties, like MonthsRemaining above, are not read or written by
    ''' LoadDataFromDto, GetDto, GetClone, BeginEdit or CancelEdit. Values set on them are lost in a
    ''' dto round trip or a clone and are not rolled back by CancelEdit.
    ''' </summary>
    Public Property CollectedThisMonth As Decimal
    Public Property AllocatedThisMonth As Decimal
    Public Property RemainingAllocation As Decimal
#Region " +++++++++++++++++++++ Constructors +++++++++++++++++++++ "

    ''' <summary>
    ''' This is the empty-instance path that GetClone uses. Its initial state comes from the base
    ''' class LoadNew, which the field constructor does not call.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes straight into the backing fields, so no change notifications are raised and the
    ''' setters' null-versus-empty rules do not apply. It calls neither LoadNew nor AcceptChanges,
    ''' so DtoGUID and the Original values keep their field defaults until something else sets them.
    ''' </summary>
    Public Sub New( _
        ByVal nCust_ID As Nullable(Of Decimal), _
        ByVal nFullName As String, _
        ByVal nCard_TX As String, _
        ByVal nItem_ID As Nullable(Of Decimal), _
        ByVal nUPC_TX As String, _
        ByVal nName_TX As String, _
        ByVal nDept_ID As Nullable(Of Decimal), _
        ByVal nDept_Name_TX As String, _
        ByVal nCategory_ID As Nullable(Of Decimal), _
        ByVal nCategory_Name_TX As String, _
        ByVal nInvoice_DT As Nullable(Of DateTime), _
        ByVal nTotalMonths As Nullable(Of Decimal), _
        ByVal nStart_DT As Nullable(Of DateTime), _
        ByVal nDepreciation_DT As Nullable(Of DateTime), _
        ByVal nQty_NR As Nullable(Of Decimal), _
        ByVal nAmnt_NR As Nullable(Of Decimal), _
        ByVal nExt_Amnt_NR As Nullable(Of Decimal), _
        ByVal nInvoice_ID As Nullable(Of Decimal) _
    )

        m_Cust_ID = nCust_ID
        m_FullName = nFullName
        m_Card_TX = nCard_TX
        m_Item_ID = nItem_ID
        m_UPC_TX = nUPC_TX
        m_Name_TX = nName_TX
        m_Dept_ID = nDept_ID
        m_Dept_Name_TX = nDept_Name_TX
        m_Category_ID = nCategory_ID
        m_Category_Name_TX = nCategory_Name_TX
        m_Invoice_DT = nInvoice_DT
        m_TotalMonths = nTotalMonths
        m_Start_DT = nStart_DT
        m_Depreciation_DT = nDepreciation_DT
        m_Qty_NR = nQty_NR
        m_Amnt_NR = nAmnt_NR
        m_Ext_Amnt_NR = nExt_Amnt_NR
        m_Invoice_ID = nInvoice_ID
    End Sub
#End Region
#Region "Parent"
    ''' <summary>
    ''' This field is Friend so the owning collection can attach itself without the property.
    ''' CancelEdit follows this link to remove a new row that was cancelled.
    ''' </summary>
    Friend m_ParentList As V_ItemDepreciationCollection
    ''' <summary>
    ''' Setting this property does not add the row to the collection or remove it. It only records
    ''' the link that CancelEdit uses.
    ''' </summary>
    Public Property ParentList As V_ItemDepreciationCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_ItemDepreciationCollection)
            m_ParentList = value
        End Set
    End Property
#End Region


#Region " +++++++++++++++++++++ EditObject +++++++++++++++++++++ "

    ''' <summary>
    ''' BeginEdit takes this snapshot and only CancelEdit reads it. It is kept apart from the m_Org
    ''' values, so cancelling an edit leaves what AcceptChanges recorded untouched.
    ''' </summary>
    Private m_OldCust_ID As Nullable(Of Decimal)
    Private m_OldFullName As String
    Private m_OldCard_TX As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldUPC_TX As String
    Private m_OldName_TX As String
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldDept_Name_TX As String
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldCategory_Name_TX As String
    Private m_OldInvoice_DT As Nullable(Of DateTime)
    Private m_OldTotalMonths As Nullable(Of Decimal)
    Private m_OldStart_DT As Nullable(Of DateTime)
    Private m_OldDepreciation_DT As Nullable(Of DateTime)
    Private m_OldQty_NR As Nullable(Of Decimal)
    Private m_OldAmnt_NR As Nullable(Of Decimal)
    Private m_OldExt_Amnt_NR As Nullable(Of Decimal)
    Private m_OldInvoice_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Copies each current value into its m_Org field, so the Original properties report the state
    ''' as of this call, and then hands over to the base class. LoadDataFromDto calls this after
    ''' loading when Accept is True. It touches neither the m_Old snapshot nor m_Editing.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgCust_ID = m_Cust_ID
        m_OrgFullName = m_FullName
        m_OrgCard_TX = m_Card_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgUPC_TX = m_UPC_TX
        m_OrgName_TX = m_Name_TX
        m_OrgDept_ID = m_Dept_ID
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgCategory_ID = m_Category_ID
        m_OrgCategory_Name_TX = m_Category_Name_TX
        m_OrgInvoice_DT = m_Invoice_DT
        m_OrgTotalMonths = m_TotalMonths
        m_OrgStart_DT = m_Start_DT
        m_OrgDepreciation_DT = m_Depreciation_DT
        m_OrgQty_NR = m_Qty_NR
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgExt_Amnt_NR = m_Ext_Amnt_NR
        m_OrgInvoice_ID = m_Invoice_ID
        ' The base part runs after the Org values are set, so whatever it does sees them already
        ' updated.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is open, so a second BeginEdit keeps the values from
    ''' the first. Example: set FullName to A, BeginEdit, set it to B, BeginEdit again, then
    ''' CancelEdit; FullName is restored to A, not B.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldCust_ID = m_Cust_ID
            m_OldFullName = m_FullName
            m_OldCard_TX = m_Card_TX
            m_OldItem_ID = m_Item_ID
            m_OldUPC_TX = m_UPC_TX
            m_OldName_TX = m_Name_TX
            m_OldDept_ID = m_Dept_ID
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldCategory_ID = m_Category_ID
            m_OldCategory_Name_TX = m_Category_Name_TX
            m_OldInvoice_DT = m_Invoice_DT
            m_OldTotalMonths = m_TotalMonths
            m_OldStart_DT = m_Start_DT
            m_OldDepreciation_DT = m_Depreciation_DT
            m_OldQty_NR = m_Qty_NR
            m_OldAmnt_NR = m_Amnt_NR
            m_OldExt_Amnt_NR = m_Ext_Amnt_NR
            m_OldInvoice_ID = m_Invoice_ID
        End If
        ' This flag is set on every call, which is what lets the guard above skip later snapshots
        ' until CancelEdit clears it.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Restores the snapshot by writing the backing fields directly, so NotifyPropertyChanged is
    ''' not raised and bound listeners are not told about the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Cust_ID = m_OldCust_ID
            m_FullName = m_OldFullName
            m_Card_TX = m_OldCard_TX
            m_Item_ID = m_OldItem_ID
            m_UPC_TX = m_OldUPC_TX
            m_Name_TX = m_OldName_TX
            m_Dept_ID = m_OldDept_ID
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Category_ID = m_OldCategory_ID
            m_Category_Name_TX = m_OldCategory_Name_TX
            m_Invoice_DT = m_OldInvoice_DT
            m_TotalMonths = m_OldTotalMonths
            m_Start_DT = m_OldStart_DT
            m_Depreciation_DT = m_OldDepreciation_DT
            m_Qty_NR = m_OldQty_NR
            m_Amnt_NR = m_OldAmnt_NR
            m_Ext_Amnt_NR = m_OldExt_Amnt_NR
            m_Invoice_ID = m_OldInvoice_ID
        End If
        ' This step runs whether or not an edit was open: a row flagged m_NewObject that is linked
        ' to a list removes itself from that list on cancel.
        If m_NewObject And m_ParentList IsNot Nothing Then
            Me.m_ParentList.Remove(Me)
        End If
        ' Closing the edit here means the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#End Region

#Region " +++++++++++++++++ Dto Property Accessors +++++++++++++++++ "

    ''' <summary>
    ''' Unlike the data properties, this setter raises no change notification and has no Old or
    ''' Original copy, so CancelEdit does not roll it back.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the field either way, since Nothing converts to an empty Nullable. The
    ''' setter notifies only on a real change: null to value, value to null, or two values that
    ''' differ by Equals. Setting 5 over 5 does nothing; setting Nothing over 5 clears the field and
    ''' notifies.
    ''' </summary>
    Public Property Cust_ID As Nullable(Of Decimal)

        Get
            If (m_Cust_ID.HasValue) Then
                Return m_Cust_ID
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue And Not m_Cust_ID.HasValue) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (m_Cust_ID.HasValue And Not Value.HasValue) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (Value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not Value.Equals(m_Cust_ID)) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If

        End Set

    End Property
    ''' <summary>
    ''' Null and empty count as the same: setting empty over Nothing, or Nothing over empty, takes
    ''' no branch and leaves the stored value as it was. Clearing a non-empty value with either one
    ''' stores exactly what was passed. Equals compares ordinally and is case-sensitive, so smith
    ''' over Smith is a change.
    ''' </summary>
    Public Property FullName As String

        Get
            Return m_FullName
        End Get

        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_FullName)) Then
                m_FullName = Value
                NotifyPropertyChanged("FullName")
            ElseIf (Not String.IsNullOrEmpty(m_FullName) And String.IsNullOrEmpty(Value)) Then
                m_FullName = Value
                NotifyPropertyChanged("FullName")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_FullName) AndAlso Not Value.Equals(m_FullName)) Then
                m_FullName = Value
                NotifyPropertyChanged("FullName")
            End If

        End Set

    End Property
    ''' <summary>
    ''' Uses the same change rules as FullName. A stored Nothing stays Nothing when an empty string
    ''' is assigned, so the getter can return Nothing right after a caller wrote an empty string.
    ''' </summary>
    Public Property Card_TX As String

        Get
            Return m_Card_TX
        End Get

        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Card_TX)) Then
                m_Card_TX = Value
                NotifyPropertyChanged("Card_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Card_TX) And String.IsNullOrEmpty(Value)) Then
                m_Card_TX = Value
                NotifyPropertyChanged("Card_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Card_TX) AndAlso Not Value.Equals(m_Card_TX)) Then
                m_Card_TX = Value
                NotifyPropertyChanged("Card_TX")
            End If

        End Set

    End Property
    ''' <summary>
    ''' Follows the same null-aware rules as Cust_ID. The three branches exclude each other, and
    ''' when both sides are empty no branch matches and nothing is assigned.
    ''' </summary>
    Public Property Item_ID As Nullable(Of Decimal)

        Get
            If (m_Item_ID.HasValue) Then
                Return m_Item_ID
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue And Not m_Item_ID.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue And Not Value.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID)) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If

        End Set

    End Property
    ''' <summary>
    ''' The text is compared exactly, so a code with and without leading zeros or padding spaces
    ''' counts as a change and notifies.
    ''' </summary>
    Public Property UPC_TX As String

        Get
            Return m_UPC_TX
        End Get

        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX)) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            End If

        End Set

    End Property
    ''' <summary>
    ''' The notification passes the literal string Name_TX, which has to be kept in step with the
    ''' property name if the property is renamed.
    ''' </summary>
    Public Property Name_TX As String

        Get
            Return m_Name_TX
        End Get

        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If

        End Set

    End Property
    Public Property Dept_ID As Nullable(Of Decimal)

        Get
            If (m_Dept_ID.HasValue) Then
                Return m_Dept_ID
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue And Not m_Dept_ID.HasValue) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (m_Dept_ID.HasValue And Not Value.HasValue) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID)) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If

        End Set

    End Property
    Public Property Dept_Name_TX As String

        Get
            Return m_Dept_Name_TX
        End Get

        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX)) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not Value.Equals(m_Dept_Name_TX)) Then
                m_Dept_Name_TX = Value
                NotifyPropertyChanged("Dept_Name_TX")
            End If

        End Set

    End Property
    Public Property Category_ID As Nullable(Of Decimal)

        Get
            If (m_Category_ID.HasValue) Then
                Return m_Category_ID
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue And Not m_Category_ID.HasValue) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (m_Category_ID.HasValue And Not Value.HasValue) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID)) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If

        End Set

    End Property
    Public Property Category_Name_TX As String

        Get
            Return m_Category_Name_TX
        End Get

        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_Name_TX)) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Category_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_TX) AndAlso Not Value.Equals(m_Category_Name_TX)) Then
                m_Category_Name_TX = Value
                NotifyPropertyChanged("Category_Name_TX")
            End If

        End Set

    End Property
    ''' <summary>
    ''' DateTime equality compares ticks only. A value that differs from the stored one just in Kind
    ''' takes no branch, and the old Kind is kept.
    ''' </summary>
    Public Property Invoice_DT As Nullable(Of DateTime)

        Get
            If (m_Invoice_DT.HasValue) Then
                Return m_Invoice_DT
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal Value As Nullable(Of DateTime))

            If (Value.HasValue And Not m_Invoice_DT.HasValue) Then
                m_Invoice_DT = Value
                NotifyPropertyChanged("Invoice_DT")
            ElseIf (m_Invoice_DT.HasValue And Not Value.HasValue) Then
                m_Invoice_DT = Value
                NotifyPropertyChanged("Invoice_DT")
            ElseIf (Value.HasValue AndAlso m_Invoice_DT.HasValue AndAlso Not Value.Equals(m_Invoice_DT)) Then
                m_Invoice_DT = Value
                NotifyPropertyChanged("Invoice_DT")
            End If

        End Set

    End Property
    ''' <summary>
    ''' The count is stored as a Decimal, so fractional month counts pass through unchanged. The
    ''' scale rule from Cust_ID applies here too: 12 and 12.0 count as equal.
    ''' </summary>
    Public Property TotalMonths As Nullable(Of Decimal)

        Get
            If (m_TotalMonths.HasValue) Then
                Return m_TotalMonths
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue And Not m_TotalMonths.HasValue) Then
                m_TotalMonths = Value
                NotifyPropertyChanged("TotalMonths")
            ElseIf (m_TotalMonths.HasValue And Not Value.HasValue) Then
                m_TotalMonths = Value
                NotifyPropertyChanged("TotalMonths")
            ElseIf (Value.HasValue AndAlso m_TotalMonths.HasValue AndAlso Not Value.Equals(m_TotalMonths)) Then
                m_TotalMonths = Value
                NotifyPropertyChanged("TotalMonths")
            End If

        End Set

    End Property
    Public Property Start_DT As Nullable(Of DateTime)

        Get
            If (m_Start_DT.HasValue) Then
                Return m_Start_DT
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal Value As Nullable(Of DateTime))

            If (Value.HasValue And Not m_Start_DT.HasValue) Then
                m_Start_DT = Value
                NotifyPropertyChanged("Start_DT")
            ElseIf (m_Start_DT.HasValue And Not Value.HasValue) Then
                m_Start_DT = Value
                NotifyPropertyChanged("Start_DT")
            ElseIf (Value.HasValue AndAlso m_Start_DT.HasValue AndAlso Not Value.Equals(m_Start_DT)) Then
                m_Start_DT = Value
                NotifyPropertyChanged("Start_DT")
            End If

        End Set

    End Property
    ''' <summary>
    ''' Stored exactly as set. Nothing here checks its order against Start_DT or Invoice_DT.
    ''' </summary>
    Public Property Depreciation_DT As Nullable(Of DateTime)

        Get
            If (m_Depreciation_DT.HasValue) Then
                Return m_Depreciation_DT
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal Value As Nullable(Of DateTime))

            If (Value.HasValue And Not m_Depreciation_DT.HasValue) Then
                m_Depreciation_DT = Value
                NotifyPropertyChanged("Depreciation_DT")
            ElseIf (m_Depreciation_DT.HasValue And Not Value.HasValue) Then
                m_Depreciation_DT = Value
                NotifyPropertyChanged("Depreciation_DT")
            ElseIf (Value.HasValue AndAlso m_Depreciation_DT.HasValue AndAlso Not Value.Equals(m_Depreciation_DT)) Then
                m_Depreciation_DT = Value
                NotifyPropertyChanged("Depreciation_DT")
            End If

        End Set

    End Property
    ''' <summary>
    ''' A zero or negative quantity is stored as given; no range is enforced in this setter.
    ''' </summary>
    Public Property Qty_NR As Nullable(Of Decimal)

        Get
            If (m_Qty_NR.HasValue) Then
                Return m_Qty_NR
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue And Not m_Qty_NR.HasValue) Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf (m_Qty_NR.HasValue And Not Value.HasValue) Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf (Value.HasValue AndAlso m_Qty_NR.HasValue AndAlso Not Value.Equals(m_Qty_NR)) Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            End If

        End Set

    End Property
    ''' <summary>
    ''' The first branch covers a first assignment, such as 0 over Nothing. That assignment notifies
    ''' even though the amount is zero, because HasValue decides the branch, not the number.
    ''' </summary>
    Public Property Amnt_NR As Nullable(Of Decimal)

        Get
            If (m_Amnt_NR.HasValue) Then
                Return m_Amnt_NR
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue And Not m_Amnt_NR.HasValue) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf (m_Amnt_NR.HasValue And Not Value.HasValue) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf (Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not Value.Equals(m_Amnt_NR)) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            End If

        End Set

    End Property
    ''' <summary>
    ''' This value is held separately from Qty_NR and Amnt_NR. No code here derives it from them, so
    ''' changing either one leaves it as loaded.
    ''' </summary>
    Public Property Ext_Amnt_NR As Nullable(Of Decimal)

        Get
            If (m_Ext_Amnt_NR.HasValue) Then
                Return m_Ext_Amnt_NR
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue And Not m_Ext_Amnt_NR.HasValue) Then
                m_Ext_Amnt_NR = Value
                NotifyPropertyChanged("Ext_Amnt_NR")
            ElseIf (m_Ext_Amnt_NR.HasValue And Not Value.HasValue) Then
                m_Ext_Amnt_NR = Value
                NotifyPropertyChanged("Ext_Amnt_NR")
            ElseIf (Value.HasValue AndAlso m_Ext_Amnt_NR.HasValue AndAlso Not Value.Equals(m_Ext_Amnt_NR)) Then
                m_Ext_Amnt_NR = Value
                NotifyPropertyChanged("Ext_Amnt_NR")
            End If

        End Set

    End Property
    Public Property Invoice_ID As Nullable(Of Decimal)

        Get
            If (m_Invoice_ID.HasValue) Then
                Return m_Invoice_ID
            Else
                Return Nothing
            End If
        End Get

        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue And Not m_Invoice_ID.HasValue) Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf (m_Invoice_ID.HasValue And Not Value.HasValue) Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf (Value.HasValue AndAlso m_Invoice_ID.HasValue AndAlso Not Value.Equals(m_Invoice_ID)) Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            End If

        End Set

    End Property

#End Region

#Region " +++++++++++++++++ Original Value Accessors +++++++++++++++++ "
    ' OrgCust_ID
    Private m_OrgCust_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Returns the value captured by the last AcceptChanges, the only member that writes
    ''' m_OrgCust_ID. BeginEdit and CancelEdit do not change it.
    ''' </summary>
    Public ReadOnly Property OriginalCust_ID As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    ' OrgFullName
    Private m_OrgFullName As String
    Public ReadOnly Property OriginalFullName As String
        Get
            Return m_OrgFullName
        End Get
    End Property

    ' OrgCard_TX
    Private m_OrgCard_TX As String
    Public ReadOnly Property OriginalCard_TX As String
        Get
            Return m_OrgCard_TX
        End Get
    End Property

    ' OrgItem_ID
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalItem_ID As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    ' OrgUPC_TX
    Private m_OrgUPC_TX As String
    Public ReadOnly Property OriginalUPC_TX As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

    ' OrgName_TX
    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    ' OrgDept_ID
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalDept_ID As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    ' OrgDept_Name_TX
    Private m_OrgDept_Name_TX As String
    Public ReadOnly Property OriginalDept_Name_TX As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property

    ' OrgCategory_ID
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalCategory_ID As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    ' OrgCategory_Name_TX
    Private m_OrgCategory_Name_TX As String
    Public ReadOnly Property OriginalCategory_Name_TX As String
        Get
            Return m_OrgCategory_Name_TX
        End Get
    End Property

    ' OrgInvoice_DT
    Private m_OrgInvoice_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalInvoice_DT As Nullable(Of DateTime)
        Get
            Return m_OrgInvoice_DT
        End Get
    End Property

    ' OrgTotalMonths
    Private m_OrgTotalMonths As Nullable(Of Decimal)
    Public ReadOnly Property OriginalTotalMonths As Nullable(Of Decimal)
        Get
            Return m_OrgTotalMonths
        End Get
    End Property

    ' OrgStart_DT
    Private m_OrgStart_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalStart_DT As Nullable(Of DateTime)
        Get
            Return m_OrgStart_DT
        End Get
    End Property

    ' OrgDepreciation_DT
    Private m_OrgDepreciation_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalDepreciation_DT As Nullable(Of DateTime)
        Get
            Return m_OrgDepreciation_DT
        End Get
    End Property

    ' OrgQty_NR
    Private m_OrgQty_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalQty_NR As Nullable(Of Decimal)
        Get
            Return m_OrgQty_NR
        End Get
    End Property

    ' OrgAmnt_NR
    Private m_OrgAmnt_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalAmnt_NR As Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    ' OrgExt_Amnt_NR
    Private m_OrgExt_Amnt_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalExt_Amnt_NR As Nullable(Of Decimal)
        Get
            Return m_OrgExt_Amnt_NR
        End Get
    End Property

    ' OrgInvoice_ID
    Private m_OrgInvoice_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalInvoice_ID As Nullable(Of Decimal)
        Get
            Return m_OrgInvoice_ID
        End Get
    End Property

#End Region

#Region " +++++++++++++++++++++ PkId Property +++++++++++++++++++++ "

    ''' <summary>
    ''' Uses Cust_ID as the key, boxed as Object, and returns Nothing when Cust_ID is empty. Rows
    ''' with equal Cust_ID report the same PkId, whatever their Item_ID or Invoice_ID.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Cust_ID
        End Get
    End Property

#End Region

#Region " +++++++++++++++++ Load Data From Dto +++++++++++++++++ "

    ''' <summary>
    ''' This overload always accepts, so the loaded values become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_ItemDepreciation)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing, because its DtoGUID is read first. Values go through the property
    ''' setters between StartDataLoad and EndDataLoad, so the setters' change rules apply: loading
    ''' an empty FullName over a stored Nothing keeps Nothing. With Accept set to False, the
    ''' Original values stay as they were before the load.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_ItemDepreciation, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto before any data field is assigned.
        Me.IsDeleted = dto.IsDeleted
        Cust_ID = dto.Cust_ID
        FullName = dto.FullName
        Card_TX = dto.Card_TX
        Item_ID = dto.Item_ID
        UPC_TX = dto.UPC_TX
        Name_TX = dto.Name_TX
        Dept_ID = dto.Dept_ID
        Dept_Name_TX = dto.Dept_Name_TX
        Category_ID = dto.Category_ID
        Category_Name_TX = dto.Category_Name_TX
        Invoice_DT = dto.Invoice_DT
        TotalMonths = dto.TotalMonths
        Start_DT = dto.Start_DT
        Depreciation_DT = dto.Depreciation_DT
        Qty_NR = dto.Qty_NR
        Amnt_NR = dto.Amnt_NR
        Ext_Amnt_NR = dto.Ext_Amnt_NR
        Invoice_ID = dto.Invoice_ID
        EndDataLoad()
        ' AcceptChanges runs after EndDataLoad, so the Org values reflect the fully loaded state.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Child dtos are loaded whether or not Accept is set, and only after the parent values are
        ' in place.
        LoadDataInChildDtos()
    End Sub

#End Region

#Region " +++++++++++++++++ GetDto +++++++++++++++++ "


    ''' <summary>
    ''' Builds a new dto on every call instead of updating the one from LoadDataFromDto, and keeps
    ''' it in m_Dto. Values are read through the getters, so each field is copied as stored,
    ''' including Nothing.
    ''' </summary>
    Public Function GetDto() As dtoV_ItemDepreciation
        m_Dto = New dtoV_ItemDepreciation
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes priority over HasChanges: a new row that also has edits is flagged only
        ' as inserted, and HasChanges is not set on the dto.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.FullName = Me.FullName
        m_Dto.Card_TX = Me.Card_TX
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.UPC_TX = Me.UPC_TX
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Dept_Name_TX = Me.Dept_Name_TX
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Category_Name_TX = Me.Category_Name_TX
        m_Dto.Invoice_DT = Me.Invoice_DT
        m_Dto.TotalMonths = Me.TotalMonths
        m_Dto.Start_DT = Me.Start_DT
        m_Dto.Depreciation_DT = Me.Depreciation_DT
        m_Dto.Qty_NR = Me.Qty_NR
        m_Dto.Amnt_NR = Me.Amnt_NR
        m_Dto.Ext_Amnt_NR = Me.Ext_Amnt_NR
        m_Dto.Invoice_ID = Me.Invoice_ID


        ' Children are gathered after the parent fields, into the same m_Dto instance that is
        ' returned.
        GetChildDtos()

        Return m_Dto

    End Function

#End Region

#Region " +++++++++++++++++ GetClone +++++++++++++++++ "


    ''' <summary>
    ''' Builds a new object through the default constructor and copies the mapped values through its
    ''' setters, giving it a new DtoGUID. IsDeleted, ParentList, the Original values, the edit
    ''' snapshot and the four plain properties are not copied, and AcceptChanges is not called on
    ''' the copy.
    ''' </summary>
    Public Function GetClone() As V_ItemDepreciation
        Return New V_ItemDepreciation() With { _
                .DtoGUID = System.Guid.NewGuid, _
                .Cust_ID = Me.Cust_ID, _
                .FullName = Me.FullName, _
                .Card_TX = Me.Card_TX, _
                .Item_ID = Me.Item_ID, _
                .UPC_TX = Me.UPC_TX, _
                .Name_TX = Me.Name_TX, _
                .Dept_ID = Me.Dept_ID, _
                .Dept_Name_TX = Me.Dept_Name_TX, _
                .Category_ID = Me.Category_ID, _
                .Category_Name_TX = Me.Category_Name_TX, _
                .Invoice_DT = Me.Invoice_DT, _
                .TotalMonths = Me.TotalMonths, _
                .Start_DT = Me.Start_DT, _
                .Depreciation_DT = Me.Depreciation_DT, _
                .Qty_NR = Me.Qty_NR, _
                .Amnt_NR = Me.Amnt_NR, _
                .Ext_Amnt_NR = Me.Ext_Amnt_NR, _
                .Invoice_ID = Me.Invoice_ID _
                }

    End Function

#End Region

End Class
