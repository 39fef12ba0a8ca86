' Holds one row of report data for a received purchase order line as an editable, change-notifying
' object, with vendor, order, item, quantity, cost and audit values kept in nullable fields.
' Values come in through LoadDataFromDto or the full constructor and go out through GetDto or
' GetClone. Every persistent setter calls NotifyPropertyChanged only when the stored value
' actually changes. Each value has three copies: the current field, an Old snapshot that the first
' BeginEdit takes and CancelEdit restores, and an Org copy that only AcceptChanges writes and the
' Original properties expose. Cancelling a new object also removes it from its ParentList
' collection.
Option Strict On
Option Explicit On

Imports GalriVik
Imports PosCommon
''' <summary>
''' Row object for a single detail line. PkId gives PO_Detail_ID as its key, and DtoGUID ties it to
''' the transfer object it was loaded from or written to.
''' </summary>
Public Class V_POReceiveSheetReport
    Inherits BaseBizDataObject


#Region "Declarations"

    ''' <summary>
    ''' Identifier carried to and from the transfer object. LoadDataFromDto copies it in and GetDto
    ''' copies it out. GetClone replaces it with a new Guid so the copy has its own identifier.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last transfer object this row was loaded from or built into. GetDto overwrites it with a
    ''' fresh instance on every call.
    ''' </summary>
    Private m_Dto As dtoV_POReceiveSheetReport
    ''' <summary>
    ''' Current values. The persistent properties write these only through their change-detecting
    ''' setters. The full constructor and CancelEdit write them directly, without raising any
    ''' notification.
    ''' </summary>
    Private m_Vendor_Name_TX As String
    Private m_Vendor_Order_No_TX As String
    Private m_PO_No_TX As String
    Private m_PO_DT As Nullable(Of DateTime)
    Private m_Ship_To_Name_TX As String
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Case_Qty_NR As Nullable(Of Decimal)
    Private m_Cost_NR As Nullable(Of Decimal)
    Private m_Case_Cost_NR As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Item_Desc_TX As String
    Private m_UPC_TX As String
    Private m_Sell_Price_NR As Nullable(Of Decimal)
    Private m_Size_TX As String
    Private m_Unit_Name_TX As String
    Private m_PO_Detail_ID As Nullable(Of Decimal)
    Private m_Activ_YN As String
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_PO_ID As Nullable(Of Decimal)
    Private m_Phone_TX As String
    Private m_Fax_TX As String
    Private m_Sort_Order_NR As Nullable(Of Decimal)

#Region "   Original Values"

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and copied back by CancelEdit.
    ''' AcceptChanges does not touch these fields.
    ''' </summary>
    Private m_OldVendor_Name_TX As String
    Private m_OldVendor_Order_No_TX As String
    Private m_OldPO_No_TX As String
    Private m_OldPO_DT As Nullable(Of DateTime)
    Private m_OldShip_To_Name_TX As String
    Private m_OldQty_NR As Nullable(Of Decimal)
    Private m_OldCase_Qty_NR As Nullable(Of Decimal)
    Private m_OldCost_NR As Nullable(Of Decimal)
    Private m_OldCase_Cost_NR As Nullable(Of Decimal)
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldItem_Desc_TX As String
    Private m_OldUPC_TX As String
    Private m_OldSell_Price_NR As Nullable(Of Decimal)
    Private m_OldSize_TX As String
    Private m_OldUnit_Name_TX As String
    Private m_OldPO_Detail_ID As Nullable(Of Decimal)
    Private m_OldActiv_YN As String
    Private m_OldCreat_BY As String
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldPO_ID As Nullable(Of Decimal)
    Private m_OldPhone_TX As String
    Private m_OldFax_TX As String
    Private m_OldSort_Order_NR As Nullable(Of Decimal)

#End Region   ' Original Values

#End Region  'Declarations


    ''' <summary>
    ''' Default constructor that leaves setup to LoadNew. GetClone uses it before its initializer
    ''' assigns values through the setters.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills every current field directly, so no change notification is raised and neither the Old
    ''' nor the Org copies are set. Call AcceptChanges afterwards if the Original properties should
    ''' match these inputs. LoadNew is not called on this path.
    ''' </summary>
    Public Sub New(nVendor_Name_TX As String, nVendor_Order_No_TX As String, nPO_No_TX As String, nPO_DT As Nullable(Of DateTime), nShip_To_Name_TX As String, nQty_NR As Nullable(Of Decimal), nCase_Qty_NR As Nullable(Of Decimal), nCost_NR As Nullable(Of Decimal), nCase_Cost_NR As Nullable(Of Decimal), nItem_ID As Nullable(Of Decimal), nItem_Desc_TX As String, nUPC_TX As String, nSell_Price_NR As Nullable(Of Decimal), nSize_TX As String, nUnit_Name_TX As String, nPO_Detail_ID As Nullable(Of Decimal), nActiv_YN As String, nCreat_BY As String, nMod_BY As String, nMod_DT As Nullable(Of DateTime), nCreat_DT As Nullable(Of DateTime), nPO_ID As Nullable(Of Decimal), nPhone_TX As String, nFax_TX As String, nSort_Order_NR As Nullable(Of Decimal))
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Vendor_Order_No_TX = nVendor_Order_No_TX
        m_PO_No_TX = nPO_No_TX
        m_PO_DT = nPO_DT
        m_Ship_To_Name_TX = nShip_To_Name_TX
        m_Qty_NR = nQty_NR
        m_Case_Qty_NR = nCase_Qty_NR
        m_Cost_NR = nCost_NR
        m_Case_Cost_NR = nCase_Cost_NR
        m_Item_ID = nItem_ID
        m_Item_Desc_TX = nItem_Desc_TX
        m_UPC_TX = nUPC_TX
        m_Sell_Price_NR = nSell_Price_NR
        m_Size_TX = nSize_TX
        m_Unit_Name_TX = nUnit_Name_TX
        m_PO_Detail_ID = nPO_Detail_ID
        m_Activ_YN = nActiv_YN
        m_Creat_BY = nCreat_BY
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Creat_DT = nCreat_DT
        m_PO_ID = nPO_ID
        m_Phone_TX = nPhone_TX
        m_Fax_TX = nFax_TX
        m_Sort_Order_NR = nSort_Order_NR
    End Sub


#Region "Not Persistent Properties"

    ''' <summary>
    ''' Collection that owns this row. It is Friend, so code in the same assembly can set it
    ''' directly. CancelEdit uses it to drop a new row and skips that removal when it is Nothing.
    ''' </summary>
    Friend m_ParentList As V_POReceiveSheetReportCollection

    Public Property ParentList() As V_POReceiveSheetReportCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_POReceiveSheetReportCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Commits the current values as the baseline. Each Org field takes the current value so the
    ''' Original properties report it, and then the base class does its own acceptance. The Old
    ''' snapshot is not touched here.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgVendor_Order_No_TX = m_Vendor_Order_No_TX
        m_OrgPO_No_TX = m_PO_No_TX
        m_OrgPO_DT = m_PO_DT
        m_OrgShip_To_Name_TX = m_Ship_To_Name_TX
        m_OrgQty_NR = m_Qty_NR
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgCase_Cost_NR = m_Case_Cost_NR
        m_OrgItem_ID = m_Item_ID
        m_OrgItem_Desc_TX = m_Item_Desc_TX
        m_OrgUPC_TX = m_UPC_TX
        m_OrgSell_Price_NR = m_Sell_Price_NR
        m_OrgSize_TX = m_Size_TX
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgPO_Detail_ID = m_PO_Detail_ID
        m_OrgActiv_YN = m_Activ_YN
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgCreat_DT = m_Creat_DT
        m_OrgPO_ID = m_PO_ID
        m_OrgPhone_TX = m_Phone_TX
        m_OrgFax_TX = m_Fax_TX
        m_OrgSort_Order_NR = m_Sort_Order_NR
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Starts an edit session and sets m_Editing, which CancelEdit checks before restoring.
    ''' Example: with Qty_NR 5, calling BeginEdit, setting 7, calling BeginEdit again, setting 9 and
    ''' then CancelEdit gives back 5.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            '   If NOT already editing, then go ahead and remember the original values
            '   in case a Cancel occurrs, but if already editing, then leave the original
            '   values at the point before editing began
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldVendor_Order_No_TX = m_Vendor_Order_No_TX
            m_OldPO_No_TX = m_PO_No_TX
            m_OldPO_DT = m_PO_DT
            m_OldShip_To_Name_TX = m_Ship_To_Name_TX
            m_OldQty_NR = m_Qty_NR
            m_OldCase_Qty_NR = m_Case_Qty_NR
            m_OldCost_NR = m_Cost_NR
            m_OldCase_Cost_NR = m_Case_Cost_NR
            m_OldItem_ID = m_Item_ID
            m_OldItem_Desc_TX = m_Item_Desc_TX
            m_OldUPC_TX = m_UPC_TX
            m_OldSell_Price_NR = m_Sell_Price_NR
            m_OldSize_TX = m_Size_TX
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldPO_Detail_ID = m_PO_Detail_ID
            m_OldActiv_YN = m_Activ_YN
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldCreat_DT = m_Creat_DT
            m_OldPO_ID = m_PO_ID
            m_OldPhone_TX = m_Phone_TX
            m_OldFax_TX = m_Fax_TX
            m_OldSort_Order_NR = m_Sort_Order_NR
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls the current fields back to the Old snapshot, but only when an edit session is open.
    ''' The restore writes fields directly, so no NotifyPropertyChanged is raised for the reverted
    ''' values. The new-object check below runs whether or not editing was open, so cancelling a new
    ''' row removes it from its parent even without a prior BeginEdit.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Vendor_Order_No_TX = m_OldVendor_Order_No_TX
            m_PO_No_TX = m_OldPO_No_TX
            m_PO_DT = m_OldPO_DT
            m_Ship_To_Name_TX = m_OldShip_To_Name_TX
            m_Qty_NR = m_OldQty_NR
            m_Case_Qty_NR = m_OldCase_Qty_NR
            m_Cost_NR = m_OldCost_NR
            m_Case_Cost_NR = m_OldCase_Cost_NR
            m_Item_ID = m_OldItem_ID
            m_Item_Desc_TX = m_OldItem_Desc_TX
            m_UPC_TX = m_OldUPC_TX
            m_Sell_Price_NR = m_OldSell_Price_NR
            m_Size_TX = m_OldSize_TX
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_PO_Detail_ID = m_OldPO_Detail_ID
            m_Activ_YN = m_OldActiv_YN
            m_Creat_BY = m_OldCreat_BY
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Creat_DT = m_OldCreat_DT
            m_PO_ID = m_OldPO_ID
            m_Phone_TX = m_OldPhone_TX
            m_Fax_TX = m_OldFax_TX
            m_Sort_Order_NR = m_OldSort_Order_NR
        End If
        If m_NewObject Then
            '   If NEW, then when you Cancel, you essentially want to delete 
            '   the DataObject. Do that by calling the Remove method of the
            '   Parent.
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If


        ' Closes the session so the next BeginEdit takes a fresh snapshot instead of keeping the
        ' old one.
        m_Editing = False
    End Sub


#End Region ' Methods

#Region "Properties"

    ''' <summary>
    ''' Plain get and set with no change notification and no equality check, unlike the persistent
    ''' properties.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

#Region "Persistent Properties"


    ''' <summary>
    ''' The setter treats Nothing and the empty string as the same empty state. It notifies only on
    ''' a real change: empty to non-empty, non-empty to empty, or one non-empty text to a different
    ''' one. Example: with Nothing stored, assigning an empty string matches no branch, so the field
    ''' stays Nothing and nothing is raised.
    ''' </summary>
    Public Property Vendor_Name_TX() As String


        Get
            Return m_Vendor_Name_TX
        End Get
        Set(Value As String)
            ' And, not AndAlso, evaluates both sides here. That is harmless, because
            ' String.IsNullOrEmpty accepts Nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso
                       Not Value.Equals(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Same empty-equivalence rule as Vendor_Name_TX. A single space counts as non-empty, so
    ''' replacing Nothing with " " stores it and raises a change.
    ''' </summary>
    Public Property Vendor_Order_No_TX() As String


        Get
            Return m_Vendor_Order_No_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Order_No_TX) Then
                m_Vendor_Order_No_TX = Value
                NotifyPropertyChanged("Vendor_Order_No_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Order_No_TX) And String.IsNullOrEmpty(Value) Then
                m_Vendor_Order_No_TX = Value
                NotifyPropertyChanged("Vendor_Order_No_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_Vendor_Order_No_TX) AndAlso
                       Not Value.Equals(m_Vendor_Order_No_TX) Then
                m_Vendor_Order_No_TX = Value
                NotifyPropertyChanged("Vendor_Order_No_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Text comparison is exact, so "PO-17" and "PO-17 " differ, and assigning one over the other
    ''' raises a change.
    ''' </summary>
    Public Property PO_No_TX() As String


        Get
            Return m_PO_No_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PO_No_TX) Then
                m_PO_No_TX = Value
                NotifyPropertyChanged("PO_No_TX")
            ElseIf Not String.IsNullOrEmpty(m_PO_No_TX) And String.IsNullOrEmpty(Value) Then
                m_PO_No_TX = Value
                NotifyPropertyChanged("PO_No_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_PO_No_TX) AndAlso
                       Not Value.Equals(m_PO_No_TX) Then
                m_PO_No_TX = Value
                NotifyPropertyChanged("PO_No_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Nullable date with the same three-way rule as the text setters, but only Nothing counts as
    ''' empty here. The getter's branch returns the same value the field already holds.
    ''' </summary>
    Public Property PO_DT() As Nullable(Of DateTime)


        Get
            If m_PO_DT Is Nothing Then
                return Nothing
            Else
                Return m_PO_DT.Value
            End If
        End Get
        Set(Value As Nullable(Of DateTime))
            ' Not binds more loosely than IsNot, so the second test reads as m_PO_DT Is Nothing: a
            ' date arriving into an empty field.
            If Value IsNot Nothing And Not m_PO_DT IsNot Nothing Then
                m_PO_DT = Value
                NotifyPropertyChanged("PO_DT")
            ElseIf m_PO_DT IsNot Nothing And Value Is Nothing Then
                m_PO_DT = Value
                NotifyPropertyChanged("PO_DT")
            ElseIf Value IsNot Nothing AndAlso
                       m_PO_DT IsNot Nothing AndAlso
                        Not Value.Equals(m_PO_DT)
                m_PO_DT = Value
                NotifyPropertyChanged("PO_DT")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Assigning the value already stored, e.g. "Store 4" over "Store 4", falls through all three
    ''' branches. Reloading the same DTO therefore raises no notification for this field.
    ''' </summary>
    Public Property Ship_To_Name_TX() As String


        Get
            Return m_Ship_To_Name_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_To_Name_TX) Then
                m_Ship_To_Name_TX = Value
                NotifyPropertyChanged("Ship_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_To_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Ship_To_Name_TX = Value
                NotifyPropertyChanged("Ship_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_Ship_To_Name_TX) AndAlso
                       Not Value.Equals(m_Ship_To_Name_TX) Then
                m_Ship_To_Name_TX = Value
                NotifyPropertyChanged("Ship_To_Name_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Decimals compare by numeric value, not by scale. With 5.0 stored, assigning 5.00 matches, so
    ''' the field keeps 5.0 and raises nothing, while assigning 6 stores 6 and notifies.
    ''' </summary>
    Public Property Qty_NR() As Nullable(Of Decimal)


        Get
            If m_Qty_NR Is Nothing Then
                return Nothing
            Else
                Return m_Qty_NR.Value
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            ' Null-to-value case: with Nothing stored, assigning 12 stores 12 and notifies.
            If Value IsNot Nothing And Not m_Qty_NR IsNot Nothing Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR IsNot Nothing And Value Is Nothing Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Value IsNot Nothing AndAlso
                       m_Qty_NR IsNot Nothing AndAlso
                        Not Value.Equals(m_Qty_NR)
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Setting Nothing after a value, e.g. 3 then Nothing, takes the clearing branch and raises a
    ''' change. Nothing over Nothing raises none.
    ''' </summary>
    Public Property Case_Qty_NR() As Nullable(Of Decimal)


        Get
            If m_Case_Qty_NR Is Nothing Then
                return Nothing
            Else
                Return m_Case_Qty_NR.Value
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value IsNot Nothing And Not m_Case_Qty_NR IsNot Nothing Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf m_Case_Qty_NR IsNot Nothing And Value Is Nothing Then
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf Value IsNot Nothing AndAlso
                       m_Case_Qty_NR IsNot Nothing AndAlso
                        Not Value.Equals(m_Case_Qty_NR)
                m_Case_Qty_NR = Value
                NotifyPropertyChanged("Case_Qty_NR")
            End If
        End Set

    End Property

    ''' <summary>
    ''' A cost of 0 is a value, not an empty state. Nothing to 0 is reported as a change, and so is
    ''' 0 back to Nothing.
    ''' </summary>
    Public Property Cost_NR() As Nullable(Of Decimal)


        Get
            If m_Cost_NR Is Nothing Then
                return Nothing
            Else
                Return m_Cost_NR.Value
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value IsNot Nothing And Not m_Cost_NR IsNot Nothing Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR IsNot Nothing And Value Is Nothing Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Value IsNot Nothing AndAlso
                       m_Cost_NR IsNot Nothing AndAlso
                        Not Value.Equals(m_Cost_NR)
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Only the last branch compares values, and sign matters, so -2.50 assigned over 2.50 is
    ''' stored and reported.
    ''' </summary>
    Public Property Case_Cost_NR() As Nullable(Of Decimal)


        Get
            If m_Case_Cost_NR Is Nothing Then
                return Nothing
            Else
                Return m_Case_Cost_NR.Value
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value IsNot Nothing And Not m_Case_Cost_NR IsNot Nothing Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            ElseIf m_Case_Cost_NR IsNot Nothing And Value Is Nothing Then
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            ElseIf Value IsNot Nothing AndAlso
                       m_Case_Cost_NR IsNot Nothing AndAlso
                        Not Value.Equals(m_Case_Cost_NR)
                m_Case_Cost_NR = Value
                NotifyPropertyChanged("Case_Cost_NR")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Nullable decimal handled like the quantities. The getter returns Nothing when unset and the
    ''' stored number otherwise.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)


        Get
            If m_Item_ID Is Nothing Then
                return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value IsNot Nothing And Not m_Item_ID IsNot Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID IsNot Nothing And Value Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value IsNot Nothing AndAlso
                       m_Item_ID IsNot Nothing AndAlso
                        Not Value.Equals(m_Item_ID)
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Whitespace is not trimmed before comparing, so "Milk" and "Milk " are distinct, and the
    ''' assignment is stored and reported.
    ''' </summary>
    Public Property Item_Desc_TX() As String


        Get
            Return m_Item_Desc_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Item_Desc_TX) Then
                m_Item_Desc_TX = Value
                NotifyPropertyChanged("Item_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Item_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Item_Desc_TX = Value
                NotifyPropertyChanged("Item_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_Item_Desc_TX) AndAlso
                       Not Value.Equals(m_Item_Desc_TX) Then
                m_Item_Desc_TX = Value
                NotifyPropertyChanged("Item_Desc_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Kept as text, so leading zeros survive and "012345" and "12345" compare as different
    ''' strings.
    ''' </summary>
    Public Property UPC_TX() As String


        Get
            Return m_UPC_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_UPC_TX) AndAlso
                       Not Value.Equals(m_UPC_TX) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' As with Qty_NR, 1.99 and 1.990 are equal decimals. Reassigning with a different scale leaves
    ''' the stored value unchanged and raises nothing.
    ''' </summary>
    Public Property Sell_Price_NR() As Nullable(Of Decimal)


        Get
            If m_Sell_Price_NR Is Nothing Then
                return Nothing
            Else
                Return m_Sell_Price_NR.Value
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value IsNot Nothing And Not m_Sell_Price_NR IsNot Nothing Then
                m_Sell_Price_NR = Value
                NotifyPropertyChanged("Sell_Price_NR")
            ElseIf m_Sell_Price_NR IsNot Nothing And Value Is Nothing Then
                m_Sell_Price_NR = Value
                NotifyPropertyChanged("Sell_Price_NR")
            ElseIf Value IsNot Nothing AndAlso
                       m_Sell_Price_NR IsNot Nothing AndAlso
                        Not Value.Equals(m_Sell_Price_NR)
                m_Sell_Price_NR = Value
                NotifyPropertyChanged("Sell_Price_NR")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Empty and Nothing are one state here, so clearing a size that is already empty does nothing.
    ''' </summary>
    Public Property Size_TX() As String


        Get
            Return m_Size_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_Size_TX) AndAlso
                       Not Value.Equals(m_Size_TX) Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Case matters in the comparison, so "EA" assigned over "ea" is stored and reported.
    ''' </summary>
    Public Property Unit_Name_TX() As String


        Get
            Return m_Unit_Name_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso
                       Not Value.Equals(m_Unit_Name_TX) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' This value is also the row's key through PkId. Changing it changes the identity reported to
    ''' the base class.
    ''' </summary>
    Public Property PO_Detail_ID() As Nullable(Of Decimal)


        Get
            If m_PO_Detail_ID Is Nothing Then
                return Nothing
            Else
                Return m_PO_Detail_ID.Value
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value IsNot Nothing And Not m_PO_Detail_ID IsNot Nothing Then
                m_PO_Detail_ID = Value
                NotifyPropertyChanged("PO_Detail_ID")
            ElseIf m_PO_Detail_ID IsNot Nothing And Value Is Nothing Then
                m_PO_Detail_ID = Value
                NotifyPropertyChanged("PO_Detail_ID")
            ElseIf Value IsNot Nothing AndAlso
                       m_PO_Detail_ID IsNot Nothing AndAlso
                        Not Value.Equals(m_PO_Detail_ID)
                m_PO_Detail_ID = Value
                NotifyPropertyChanged("PO_Detail_ID")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Any non-empty text is accepted. The setter does not limit it to particular letters and only
    ''' applies the change-detection rule.
    ''' </summary>
    Public Property Activ_YN() As String


        Get
            Return m_Activ_YN
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_Activ_YN) AndAlso
                       Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set

    End Property

    ''' <summary>
    ''' LoadDataFromDto and GetClone both write this through the setter, so it follows the same
    ''' empty-equivalence rule as every other text field.
    ''' </summary>
    Public Property Creat_BY() As String


        Get
            Return m_Creat_BY
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_Creat_BY) AndAlso
                       Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set

    End Property

    ''' <summary>
    ''' With an empty string stored, assigning Nothing matches no branch. A DTO carrying Nothing
    ''' therefore does not replace an empty string already held.
    ''' </summary>
    Public Property Mod_BY() As String


        Get
            Return m_Mod_BY
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_Mod_BY) AndAlso
                       Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Same nullable rule as PO_DT. The setter does not stamp the time itself, so the value changes
    ''' only when a caller assigns it.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)


        Get
            If m_Mod_DT Is Nothing Then
                return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(Value As Nullable(Of DateTime))
            If Value IsNot Nothing And Not m_Mod_DT IsNot Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing And Value Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value IsNot Nothing AndAlso
                       m_Mod_DT IsNot Nothing AndAlso
                        Not Value.Equals(m_Mod_DT)
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set

    End Property

    ''' <summary>
    ''' DateTime equality ignores Kind. Two dates with equal ticks but different Kind compare equal,
    ''' so the stored value and its Kind are kept.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)


        Get
            If m_Creat_DT Is Nothing Then
                return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(Value As Nullable(Of DateTime))
            If Value IsNot Nothing And Not m_Creat_DT IsNot Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing And Value Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value IsNot Nothing AndAlso
                       m_Creat_DT IsNot Nothing AndAlso
                        Not Value.Equals(m_Creat_DT)
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set

    End Property

    ''' <summary>
    ''' A value of 0 counts as set. The Nothing check, not a zero check, decides the empty case.
    ''' </summary>
    Public Property PO_ID() As Nullable(Of Decimal)


        Get
            If m_PO_ID Is Nothing Then
                return Nothing
            Else
                Return m_PO_ID.Value
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value IsNot Nothing And Not m_PO_ID IsNot Nothing Then
                m_PO_ID = Value
                NotifyPropertyChanged("PO_ID")
            ElseIf m_PO_ID IsNot Nothing And Value Is Nothing Then
                m_PO_ID = Value
                NotifyPropertyChanged("PO_ID")
            ElseIf Value IsNot Nothing AndAlso
                       m_PO_ID IsNot Nothing AndAlso
                        Not Value.Equals(m_PO_ID)
                m_PO_ID = Value
                NotifyPropertyChanged("PO_ID")
            End If
        End Set

    End Property

    ''' <summary>
    ''' No formatting is applied, so two spellings of one number, e.g. "12-34" and "1234", count as
    ''' different values.
    ''' </summary>
    Public Property Phone_TX() As String


        Get
            Return m_Phone_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Phone_TX) Then
                m_Phone_TX = Value
                NotifyPropertyChanged("Phone_TX")
            ElseIf Not String.IsNullOrEmpty(m_Phone_TX) And String.IsNullOrEmpty(Value) Then
                m_Phone_TX = Value
                NotifyPropertyChanged("Phone_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_Phone_TX) AndAlso
                       Not Value.Equals(m_Phone_TX) Then
                m_Phone_TX = Value
                NotifyPropertyChanged("Phone_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Same text rule as Phone_TX. Clearing with an empty string stores the empty string, not
    ''' Nothing.
    ''' </summary>
    Public Property Fax_TX() As String


        Get
            Return m_Fax_TX
        End Get
        Set(Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fax_TX) Then
                m_Fax_TX = Value
                NotifyPropertyChanged("Fax_TX")
            ElseIf Not String.IsNullOrEmpty(m_Fax_TX) And String.IsNullOrEmpty(Value) Then
                m_Fax_TX = Value
                NotifyPropertyChanged("Fax_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                     Not String.IsNullOrEmpty(m_Fax_TX) AndAlso
                       Not Value.Equals(m_Fax_TX) Then
                m_Fax_TX = Value
                NotifyPropertyChanged("Fax_TX")
            End If
        End Set

    End Property

    ''' <summary>
    ''' Decimal ordering value: 2 and 2.0 compare equal, so only a numeric change raises
    ''' notification.
    ''' </summary>
    Public Property Sort_Order_NR() As Nullable(Of Decimal)


        Get
            If m_Sort_Order_NR Is Nothing Then
                return Nothing
            Else
                Return m_Sort_Order_NR.Value
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value IsNot Nothing And Not m_Sort_Order_NR IsNot Nothing Then
                m_Sort_Order_NR = Value
                NotifyPropertyChanged("Sort_Order_NR")
            ElseIf m_Sort_Order_NR IsNot Nothing And Value Is Nothing Then
                m_Sort_Order_NR = Value
                NotifyPropertyChanged("Sort_Order_NR")
            ElseIf Value IsNot Nothing AndAlso
                       m_Sort_Order_NR IsNot Nothing AndAlso
                        Not Value.Equals(m_Sort_Order_NR)
                m_Sort_Order_NR = Value
                NotifyPropertyChanged("Sort_Order_NR")
            End If
        End Set

    End Property

#End Region   '   Persistent Properties

#Region " Original Values "

#Region "   Public Properties"

    ''' <summary>
    ''' Org fields are written only by AcceptChanges. The Original properties therefore show the
    ''' last committed baseline and do not follow later edits or CancelEdit.
    ''' </summary>
    Private m_OrgVendor_Name_TX As String
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

    Private m_OrgVendor_Order_No_TX As String
    Public ReadOnly Property OriginalVendor_Order_No_TX() As String
        Get
            Return m_OrgVendor_Order_No_TX
        End Get
    End Property

    Private m_OrgPO_No_TX As String
    Public ReadOnly Property OriginalPO_No_TX() As String
        Get
            Return m_OrgPO_No_TX
        End Get
    End Property

    Private m_OrgPO_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalPO_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgPO_DT
        End Get
    End Property

    Private m_OrgShip_To_Name_TX As String
    Public ReadOnly Property OriginalShip_To_Name_TX() As String
        Get
            Return m_OrgShip_To_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Example: after AcceptChanges with Qty_NR 10, setting Qty_NR to 12 leaves OriginalQty_NR at
    ''' 10 until AcceptChanges runs again.
    ''' </summary>
    Private m_OrgQty_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgQty_NR
        End Get
    End Property

    Private m_OrgCase_Qty_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalCase_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCase_Qty_NR
        End Get
    End Property

    Private m_OrgCost_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property

    Private m_OrgCase_Cost_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalCase_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgCase_Cost_NR
        End Get
    End Property

    Private m_OrgItem_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Private m_OrgItem_Desc_TX As String
    Public ReadOnly Property OriginalItem_Desc_TX() As String
        Get
            Return m_OrgItem_Desc_TX
        End Get
    End Property

    Private m_OrgUPC_TX As String
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

    Private m_OrgSell_Price_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalSell_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgSell_Price_NR
        End Get
    End Property

    Private m_OrgSize_TX As String
    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property

    Private m_OrgUnit_Name_TX As String
    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property

    Private m_OrgPO_Detail_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalPO_Detail_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgPO_Detail_ID
        End Get
    End Property

    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Private m_OrgMod_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Private m_OrgPO_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalPO_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgPO_ID
        End Get
    End Property

    Private m_OrgPhone_TX As String
    Public ReadOnly Property OriginalPhone_TX() As String
        Get
            Return m_OrgPhone_TX
        End Get
    End Property

    Private m_OrgFax_TX As String
    Public ReadOnly Property OriginalFax_TX() As String
        Get
            Return m_OrgFax_TX
        End Get
    End Property

    ''' <summary>
    ''' Last of the baseline values. AcceptChanges sets it together with all the others before
    ''' calling the base implementation.
    ''' </summary>
    Private m_OrgSort_Order_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalSort_Order_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgSort_Order_NR
        End Get
    End Property


#End Region   ' Public Propoerties

#End Region  '  Original Values

    ''' <summary>
    ''' Returns PO_Detail_ID as an Object. An unset ID boxes to Nothing, so callers see a plain
    ''' Nothing key rather than an empty Nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return PO_Detail_ID
        End Get
    End Property

#End Region   ' Properites

#Region "Dto Support"

    ''' <summary>
    ''' Loads and accepts in one call, so the Original values match the DTO afterwards.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_POReceiveSheetReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Copies every value through the property setters between StartDataLoad and EndDataLoad, so
    ''' change detection applies field by field. With Accept False the Org baseline keeps its
    ''' earlier values. dto must not be Nothing, or the first member access throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_POReceiveSheetReport, Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' The deletion flag is copied straight from the DTO, so it survives a load.
        Me.IsDeleted = dto.IsDeleted
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Vendor_Order_No_TX = dto.Vendor_Order_No_TX
        Me.PO_No_TX = dto.PO_No_TX
        Me.PO_DT = dto.PO_DT
        Me.Ship_To_Name_TX = dto.Ship_To_Name_TX
        Me.Qty_NR = dto.Qty_NR
        Me.Case_Qty_NR = dto.Case_Qty_NR
        Me.Cost_NR = dto.Cost_NR
        Me.Case_Cost_NR = dto.Case_Cost_NR
        Me.Item_ID = dto.Item_ID
        Me.Item_Desc_TX = dto.Item_Desc_TX
        Me.UPC_TX = dto.UPC_TX
        Me.Sell_Price_NR = dto.Sell_Price_NR
        Me.Size_TX = dto.Size_TX
        Me.Unit_Name_TX = dto.Unit_Name_TX
        Me.PO_Detail_ID = dto.PO_Detail_ID
        Me.Activ_YN = dto.Activ_YN
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Creat_DT = dto.Creat_DT
        Me.PO_ID = dto.PO_ID
        Me.Phone_TX = dto.Phone_TX
        Me.Fax_TX = dto.Fax_TX
        Me.Sort_Order_NR = dto.Sort_Order_NR
        EndDataLoad()
        ' Acceptance runs after EndDataLoad, so the baseline is taken from the completed load.
        If Accept = True Then AcceptChanges()
        ' Child DTOs are handled last, after this row's own values and any acceptance.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on each call and keeps it in m_Dto. The state flags exclude each other: an
    ''' inserted row gets IsInserted only, and HasChanges is set only for a row that is not
    ''' inserted. Example: a new row with edits yields IsInserted True, with HasChanges left at the
    ''' DTO's default.
    ''' </summary>
    Public Function GetDto() As dtoV_POReceiveSheetReport
        m_Dto = New dtoV_POReceiveSheetReport()
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        m_Dto.Vendor_Order_No_TX = Me.Vendor_Order_No_TX
        m_Dto.PO_No_TX = Me.PO_No_TX
        m_Dto.PO_DT = Me.PO_DT
        m_Dto.Ship_To_Name_TX = Me.Ship_To_Name_TX
        m_Dto.Qty_NR = Me.Qty_NR
        m_Dto.Case_Qty_NR = Me.Case_Qty_NR
        m_Dto.Cost_NR = Me.Cost_NR
        m_Dto.Case_Cost_NR = Me.Case_Cost_NR
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Item_Desc_TX = Me.Item_Desc_TX
        m_Dto.UPC_TX = Me.UPC_TX
        m_Dto.Sell_Price_NR = Me.Sell_Price_NR
        m_Dto.Size_TX = Me.Size_TX
        m_Dto.Unit_Name_TX = Me.Unit_Name_TX
        m_Dto.PO_Detail_ID = Me.PO_Detail_ID
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.PO_ID = Me.PO_ID
        m_Dto.Phone_TX = Me.Phone_TX
        m_Dto.Fax_TX = Me.Fax_TX
        m_Dto.Sort_Order_NR = Me.Sort_Order_NR
        ' Child DTOs are gathered after the row values are copied, with m_Dto already pointing at
        ' the new instance.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Returns a new row built by the default constructor, with a fresh DtoGUID and the current
    ''' values assigned through the setters after construction. IsDeleted, ParentList, the Old
    ''' snapshot and the Org baseline are not copied, and AcceptChanges is not called on the copy.
    ''' </summary>
    Public Function GetClone() As V_POReceiveSheetReport
        Return New V_POReceiveSheetReport() With {
            .DtoGUID = Guid.NewGuid(),
            .Vendor_Name_TX = Me.Vendor_Name_TX,
            .Vendor_Order_No_TX = Me.Vendor_Order_No_TX,
            .PO_No_TX = Me.PO_No_TX,
            .PO_DT = Me.PO_DT,
            .Ship_To_Name_TX = Me.Ship_To_Name_TX,
            .Qty_NR = Me.Qty_NR,
            .Case_Qty_NR = Me.Case_Qty_NR,
            .Cost_NR = Me.Cost_NR,
            .Case_Cost_NR = Me.Case_Cost_NR,
            .Item_ID = Me.Item_ID,
            .Item_Desc_TX = Me.Item_Desc_TX,
            .UPC_TX = Me.UPC_TX,
            .Sell_Price_NR = Me.Sell_Price_NR,
            .Size_TX = Me.Size_TX,
            .Unit_Name_TX = Me.Unit_Name_TX,
            .PO_Detail_ID = Me.PO_Detail_ID,
            .Activ_YN = Me.Activ_YN,
            .Creat_BY = Me.Creat_BY,
            .Mod_BY = Me.Mod_BY,
            .Mod_DT = Me.Mod_DT,
            .Creat_DT = Me.Creat_DT,
            .PO_ID = Me.PO_ID,
            .Phone_TX = Me.Phone_TX,
            .Fax_TX = Me.Fax_TX,
            .Sort_Order_NR = Me.Sort_Order_NR
        }
    End Function


#End Region 'Dto Support

End Class
