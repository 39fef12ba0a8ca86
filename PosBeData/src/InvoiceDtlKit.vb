' Wraps seventeen data fields (decimal, date and string values) as a change-tracking business
' object, keeping for each one a current value, an edit-time copy and an accepted copy. Values
' come in through the field-by-field constructor or through LoadDataFromDto, which sets each
' property inside StartDataLoad/EndDataLoad and then, by default, calls AcceptChanges to record
' the accepted copy. GetDto goes the other way and builds a fresh dto from the current values plus
' insert/change flags. BeginEdit and CancelEdit take and restore the edit-time copy, and
' CancelEdit also removes a new object from its ParentList. Selected maps a checkbox onto Qty_NR.
Imports PosCommon
Imports GalriVik

Public Class InvoiceDtlKit
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Plain scratch value. It has no change notification and takes no part in AcceptChanges,
    ''' BeginEdit/CancelEdit, GetDto or GetClone, so it is lost whenever the object is rebuilt from
    ''' or turned into a dto.
    ''' </summary>
    Private m_TempSellingPrice As Decimal = 0
    Public Property TempSellingPrice() As Decimal
        Get
            Return m_TempSellingPrice
        End Get
        Set(ByVal Value As Decimal)
            m_TempSellingPrice = Value
        End Set
    End Property

    ''' <summary>
    ''' Derives a checkbox state from Qty_NR instead of storing one, so the box and the quantity
    ''' cannot disagree.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            ' When Qty_NR is Nothing, the comparison yields Nothing, which If treats as False, so
            ' the Else branch runs and a null quantity reads as selected.
            If Qty_NR = 0 Then
                Return False
            Else
                Return True
            End If
        End Get
        Set(ByVal value As Boolean)
            ' A True value toggles rather than simply setting: quantity 0 becomes 1, and any other
            ' quantity (for example 3) becomes 0. A null quantity fails the = 0 test and is set to
            ' 0.
            If value Then
                ' This block will execute when you check the Checkbox
                If Qty_NR = 0 Then
                    Qty_NR = 1
                Else
                    Qty_NR = 0
                End If
                ' Qty_NR's own setter has already raised NotifyPropertyChanged if the value
                ' changed. This raises a second notification for the same name through the
                ' inherited variant, and it runs even when the quantity did not change.
                NotifyPropertyChangedNoValidateNoHasChangeNotify("Qty_NR")
            Else
                ' Unchecking always forces the quantity to 0, whatever it was before.
                Qty_NR = 0
                NotifyPropertyChangedNoValidateNoHasChangeNotify("Qty_NR")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Goes through the inherited LoadNew, unlike the field-by-field constructor below.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    Public Sub New(ByVal nKit_ID As Decimal?, ByVal nItem_ID As Decimal?, ByVal nKit_Item_ID As Decimal?, ByVal nQty_NR As Decimal?, ByVal nCreat_DT As DateTime?, _
                   ByVal nCreat_BY As String, ByVal nMod_DT As DateTime?, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nName_TX As String, _
                   ByVal nItemNum As String, ByVal nBase_Name_TX As String, ByVal nBaseItemNum As String, ByVal nReg_Price_NR As Decimal?, ByVal nInvoice_Dtl_ID As Decimal?, _
                   ByVal nReg_Kit_Dtl_Price_NR As Decimal?, ByVal nCost_NR As Decimal?)

        m_Kit_ID = nKit_ID
        m_Item_ID = nItem_ID
        m_Kit_Item_ID = nKit_Item_ID
        m_Qty_NR = nQty_NR
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Name_TX = nName_TX
        m_ItemNum = nItemNum
        m_Base_Name_TX = nBase_Name_TX
        m_BaseItemNum = nBaseItemNum
        m_Reg_Price_NR = nReg_Price_NR
        m_Invoice_Dtl_ID = nInvoice_Dtl_ID
        m_Reg_Kit_Dtl_Price_NR = nReg_Kit_Dtl_Price_NR
        m_Cost_NR = nCost_NR
    End Sub

    ''' <summary>
    ''' Friend so the owning collection can attach itself directly. CancelEdit uses it to drop an
    ''' abandoned new row.
    ''' </summary>
    Friend m_ParentList As InvoiceDtlKitCollection
    Public Property ParentList() As InvoiceDtlKitCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As InvoiceDtlKitCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current field into the m_Org* set that the Original* properties expose, and
    ''' only then lets the base class do its part. A later edit therefore compares against the
    ''' values as they stood at this call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgKit_ID = m_Kit_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgKit_Item_ID = m_Kit_Item_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgName_TX = m_Name_TX
        m_OrgItemNum = m_ItemNum
        m_OrgBase_Name_TX = m_Base_Name_TX
        m_OrgBaseItemNum = m_BaseItemNum
        m_OrgReg_Price_NR = m_Reg_Price_NR
        m_OrgInvoice_Dtl_ID = m_Invoice_Dtl_ID
        m_OrgReg_Kit_Dtl_Price_NR = m_Reg_Kit_Dtl_Price_NR
        m_OrgCost_NR = m_Cost_NR
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The m_Editing guard means only the first BeginEdit in an edit session takes the snapshot. A
    ''' nested call cannot overwrite the values that CancelEdit will restore.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If (Not m_Editing) Then
            m_OldKit_ID = m_Kit_ID
            m_OldItem_ID = m_Item_ID
            m_OldKit_Item_ID = m_Kit_Item_ID
            m_OldQty_NR = m_Qty_NR
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldName_TX = m_Name_TX
            m_OldItemNum = m_ItemNum
            m_OldBase_Name_TX = m_Base_Name_TX
            m_OldBaseItemNum = m_BaseItemNum
            m_OldReg_Price_NR = m_Reg_Price_NR
            m_OldInvoice_Dtl_ID = m_Invoice_Dtl_ID
            m_OldReg_Kit_Dtl_Price_NR = m_Reg_Kit_Dtl_Price_NR
            m_OldCost_NR = m_Cost_NR
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores straight into the backing fields, bypassing the setters, so no change notifications
    ''' fire for the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If (m_Editing) Then
            m_Kit_ID = m_OldKit_ID
            m_Item_ID = m_OldItem_ID
            m_Kit_Item_ID = m_OldKit_Item_ID
            m_Qty_NR = m_OldQty_NR
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Name_TX = m_OldName_TX
            m_ItemNum = m_OldItemNum
            m_Base_Name_TX = m_OldBase_Name_TX
            m_BaseItemNum = m_OldBaseItemNum
            m_Reg_Price_NR = m_OldReg_Price_NR
            m_Invoice_Dtl_ID = m_OldInvoice_Dtl_ID
            m_Reg_Kit_Dtl_Price_NR = m_OldReg_Kit_Dtl_Price_NR
            m_Cost_NR = m_OldCost_NR
        End If
        ' Runs whether or not an edit was open. A row flagged as new that is cancelled is taken
        ' out of its parent collection, while an existing row only has its fields reverted.
        If (m_NewObject And m_ParentList IsNot Nothing) Then
            m_ParentList.Remove(Me)
        End If
        ' Ends the session, so the next BeginEdit takes a new snapshot.
        m_Editing = False
    End Sub


    ''' <summary>
    ''' Identity carried across to and from the dto. LoadDataFromDto copies it in, GetDto copies it
    ''' out, and GetClone gives the clone a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Last dto loaded or built. GetDto replaces it on every call.
    ''' </summary>
    Private m_Dto As dtoInvoiceDtlKit

    Private m_Kit_ID As Decimal?
    ''' <summary>
    ''' All nullable properties below share this pattern. The getter hands back Nothing or the same
    ''' value converted back to the nullable type, and the setter raises NotifyPropertyChanged only
    ''' on a real change.
    ''' </summary>
    Public Property Kit_ID() As Decimal?
        Get
            If (m_Kit_ID Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Kit_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' The three branches cover null-to-value, value-to-null and value-to-different-value.
            ' VB And does not short-circuit, but both operands are plain checks. When both old and
            ' new are Nothing, no branch runs and nothing is raised.
            If Not Value Is Nothing And m_Kit_ID Is Nothing Then
                m_Kit_ID = Value
                NotifyPropertyChanged("Kit_ID")
            ElseIf m_Kit_ID IsNot Nothing And Value Is Nothing Then
                m_Kit_ID = Value
                NotifyPropertyChanged("Kit_ID")
            ElseIf Not Value Is Nothing And Not m_Kit_ID Is Nothing Then
                ' Nullable Equals compares the decimal values, so setting 2.50 over a stored 2.5
                ' counts as equal. The field keeps 2.5 and no notification fires.
                If Not Value.Equals(m_Kit_ID) Then
                    m_Kit_ID = Value
                    NotifyPropertyChanged("Kit_ID")
                End If
            End If
        End Set
    End Property

    Private m_Item_ID As Decimal?
    Public Property Item_ID() As Decimal?
        Get
            If (m_Item_ID Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Item_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Not Value Is Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID IsNot Nothing And Value Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not Value Is Nothing And Not m_Item_ID Is Nothing Then
                If Not Value.Equals(m_Item_ID) Then
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property

    Private m_Kit_Item_ID As Decimal?
    Public Property Kit_Item_ID() As Decimal?
        Get
            If (m_Kit_Item_ID Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Kit_Item_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Not Value Is Nothing And m_Kit_Item_ID Is Nothing Then
                m_Kit_Item_ID = Value
                NotifyPropertyChanged("Kit_Item_ID")
            ElseIf m_Kit_Item_ID IsNot Nothing And Value Is Nothing Then
                m_Kit_Item_ID = Value
                NotifyPropertyChanged("Kit_Item_ID")
            ElseIf Not Value Is Nothing And Not m_Kit_Item_ID Is Nothing Then
                If Not Value.Equals(m_Kit_Item_ID) Then
                    m_Kit_Item_ID = Value
                    NotifyPropertyChanged("Kit_Item_ID")
                End If
            End If
        End Set
    End Property

    Private m_Qty_NR As Decimal?
    ''' <summary>
    ''' Selected reads and writes this property, so checkbox toggles also pass through this setter
    ''' and its change check.
    ''' </summary>
    Public Property Qty_NR() As Decimal?
        Get
            If (m_Qty_NR Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Qty_NR, Decimal)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Not Value Is Nothing And m_Qty_NR Is Nothing Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR IsNot Nothing And Value Is Nothing Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Not Value Is Nothing And Not m_Qty_NR Is Nothing Then
                If Not Value.Equals(m_Qty_NR) Then
                    m_Qty_NR = Value
                    NotifyPropertyChanged("Qty_NR")
                End If
            End If
        End Set
    End Property

    Private m_Creat_DT As Date?
    Public Property Creat_DT() As Date?
        Get
            If (m_Creat_DT Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Creat_DT, Date)
            End If
        End Get
        Set(ByVal Value As Date?)
            If Not Value Is Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing And Value Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not Value Is Nothing And Not m_Creat_DT Is Nothing Then
                If Not Value.Equals(m_Creat_DT) Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    Private m_Creat_BY As String
    ''' <summary>
    ''' String properties below share this pattern, with IsNullOrEmpty standing in for the null
    ''' test. Nothing and "" count as the same, so setting "" over Nothing, or Nothing over "",
    ''' leaves the field unchanged and raises nothing.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                ' String.Equals is ordinal and case-sensitive, so replacing "y" with "Y" counts as
                ' a change and raises a notification.
                If Not Value.Equals(m_Creat_BY) Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    Private m_Mod_DT As Date?
    Public Property Mod_DT() As Date?
        Get
            If (m_Mod_DT Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Mod_DT, Date)
            End If
        End Get
        Set(ByVal Value As Date?)
            If Not Value Is Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing And Value Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not Value Is Nothing And Not m_Mod_DT Is Nothing Then
                If Not Value.Equals(m_Mod_DT) Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not Value.Equals(m_Mod_BY) Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not Value.Equals(m_Activ_YN) Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Name_TX) Then
                If Not Value.Equals(m_Name_TX) Then
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property

    Private m_ItemNum As String
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemNum) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(Value) Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_ItemNum) Then
                If Not Value.Equals(m_ItemNum) Then
                    m_ItemNum = Value
                    NotifyPropertyChanged("ItemNum")
                End If
            End If
        End Set
    End Property

    Private m_Base_Name_TX As String
    Public Property Base_Name_TX() As String
        Get
            Return m_Base_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Base_Name_TX) Then
                m_Base_Name_TX = Value
                NotifyPropertyChanged("Base_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Base_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Base_Name_TX = Value
                NotifyPropertyChanged("Base_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Base_Name_TX) Then
                If Not Value.Equals(m_Base_Name_TX) Then
                    m_Base_Name_TX = Value
                    NotifyPropertyChanged("Base_Name_TX")
                End If
            End If
        End Set
    End Property

    Private m_BaseItemNum As String
    Public Property BaseItemNum() As String
        Get
            Return m_BaseItemNum
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_BaseItemNum) Then
                m_BaseItemNum = Value
                NotifyPropertyChanged("BaseItemNum")
            ElseIf Not String.IsNullOrEmpty(m_BaseItemNum) And String.IsNullOrEmpty(Value) Then
                m_BaseItemNum = Value
                NotifyPropertyChanged("BaseItemNum")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_BaseItemNum) Then
                If Not Value.Equals(m_BaseItemNum) Then
                    m_BaseItemNum = Value
                    NotifyPropertyChanged("BaseItemNum")
                End If
            End If
        End Set
    End Property

    Private m_Reg_Price_NR As Decimal?
    Public Property Reg_Price_NR() As Decimal?
        Get
            If (m_Reg_Price_NR Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Reg_Price_NR, Decimal)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Not Value Is Nothing And m_Reg_Price_NR Is Nothing Then
                m_Reg_Price_NR = Value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf m_Reg_Price_NR IsNot Nothing And Value Is Nothing Then
                m_Reg_Price_NR = Value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf Not Value Is Nothing And Not m_Reg_Price_NR Is Nothing Then
                If Not Value.Equals(m_Reg_Price_NR) Then
                    m_Reg_Price_NR = Value
                    NotifyPropertyChanged("Reg_Price_NR")
                End If
            End If
        End Set
    End Property

    Private m_Invoice_Dtl_ID As Decimal?
    Public Property Invoice_Dtl_ID() As Decimal?
        Get
            If (m_Invoice_Dtl_ID Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Invoice_Dtl_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Not Value Is Nothing And m_Invoice_Dtl_ID Is Nothing Then
                m_Invoice_Dtl_ID = Value
                NotifyPropertyChanged("Invoice_Dtl_ID")
            ElseIf m_Invoice_Dtl_ID IsNot Nothing And Value Is Nothing Then
                m_Invoice_Dtl_ID = Value
                NotifyPropertyChanged("Invoice_Dtl_ID")
            ElseIf Not Value Is Nothing And Not m_Invoice_Dtl_ID Is Nothing Then
                If Not Value.Equals(m_Invoice_Dtl_ID) Then
                    m_Invoice_Dtl_ID = Value
                    NotifyPropertyChanged("Invoice_Dtl_ID")
                End If
            End If
        End Set
    End Property

    Private m_Reg_Kit_Dtl_Price_NR As Decimal?
    Public Property Reg_Kit_Dtl_Price_NR() As Decimal?
        Get
            If (m_Reg_Kit_Dtl_Price_NR Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Reg_Kit_Dtl_Price_NR, Decimal)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Not Value Is Nothing And m_Reg_Kit_Dtl_Price_NR Is Nothing Then
                m_Reg_Kit_Dtl_Price_NR = Value
                NotifyPropertyChanged("Reg_Kit_Dtl_Price_NR")
            ElseIf m_Reg_Kit_Dtl_Price_NR IsNot Nothing And Value Is Nothing Then
                m_Reg_Kit_Dtl_Price_NR = Value
                NotifyPropertyChanged("Reg_Kit_Dtl_Price_NR")
            ElseIf Not Value Is Nothing And Not m_Reg_Kit_Dtl_Price_NR Is Nothing Then
                If Not Value.Equals(m_Reg_Kit_Dtl_Price_NR) Then
                    m_Reg_Kit_Dtl_Price_NR = Value
                    NotifyPropertyChanged("Reg_Kit_Dtl_Price_NR")
                End If
            End If
        End Set
    End Property

    Private m_Cost_NR As Decimal?
    Public Property Cost_NR() As Decimal?
        Get
            If (m_Cost_NR Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Cost_NR, Decimal)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Not Value Is Nothing And m_Cost_NR Is Nothing Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR IsNot Nothing And Value Is Nothing Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Not Value Is Nothing And Not m_Cost_NR Is Nothing Then
                If Not Value.Equals(m_Cost_NR) Then
                    m_Cost_NR = Value
                    NotifyPropertyChanged("Cost_NR")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Edit-time snapshot written by BeginEdit and read back by CancelEdit. It is separate from the
    ''' m_Org* set, so cancelling an edit does not disturb the accepted values.
    ''' </summary>
    Private m_OldKit_ID As Decimal?

    Private m_OldItem_ID As Decimal?

    Private m_OldKit_Item_ID As Decimal?

    Private m_OldQty_NR As Decimal?

    Private m_OldCreat_DT As Date?

    Private m_OldCreat_BY As String

    Private m_OldMod_DT As Date?

    Private m_OldMod_BY As String

    Private m_OldActiv_YN As String

    Private m_OldName_TX As String

    Private m_OldItemNum As String

    Private m_OldBase_Name_TX As String

    Private m_OldBaseItemNum As String

    Private m_OldReg_Price_NR As Decimal?

    Private m_OldInvoice_Dtl_ID As Decimal?

    Private m_OldReg_Kit_Dtl_Price_NR As Decimal?

    Private m_OldCost_NR As Decimal?


    ''' <summary>
    ''' Accepted-value snapshot written only by AcceptChanges. Until the first call, each Original*
    ''' property returns the field's default (Nothing).
    ''' </summary>
    Private m_OrgKit_ID As Decimal?
    Public ReadOnly Property OriginalKit_ID() As Decimal?
        Get
            Return m_OrgKit_ID
        End Get
    End Property

    Private m_OrgItem_ID As Decimal?
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Private m_OrgKit_Item_ID As Decimal?
    Public ReadOnly Property OriginalKit_Item_ID() As Decimal?
        Get
            Return m_OrgKit_Item_ID
        End Get
    End Property

    Private m_OrgQty_NR As Decimal?
    Public ReadOnly Property OriginalQty_NR() As Decimal?
        Get
            Return m_OrgQty_NR
        End Get
    End Property

    Private m_OrgCreat_DT As Date?
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Private m_OrgMod_DT As Date?
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Private m_OrgItemNum As String
    Public ReadOnly Property OriginalItemNum() As String
        Get
            Return m_OrgItemNum
        End Get
    End Property

    Private m_OrgBase_Name_TX As String
    Public ReadOnly Property OriginalBase_Name_TX() As String
        Get
            Return m_OrgBase_Name_TX
        End Get
    End Property

    Private m_OrgBaseItemNum As String
    Public ReadOnly Property OriginalBaseItemNum() As String
        Get
            Return m_OrgBaseItemNum
        End Get
    End Property

    Private m_OrgReg_Price_NR As Decimal?
    Public ReadOnly Property OriginalReg_Price_NR() As Decimal?
        Get
            Return m_OrgReg_Price_NR
        End Get
    End Property

    Private m_OrgInvoice_Dtl_ID As Decimal?
    Public ReadOnly Property OriginalInvoice_Dtl_ID() As Decimal?
        Get
            Return m_OrgInvoice_Dtl_ID
        End Get
    End Property

    Private m_OrgReg_Kit_Dtl_Price_NR As Decimal?
    Public ReadOnly Property OriginalReg_Kit_Dtl_Price_NR() As Decimal?
        Get
            Return m_OrgReg_Kit_Dtl_Price_NR
        End Get
    End Property

    Private m_OrgCost_NR As Decimal?
    Public ReadOnly Property OriginalCost_NR() As Decimal?
        Get
            Return m_OrgCost_NR
        End Get
    End Property


    ''' <summary>
    ''' The key is Kit_ID boxed as an Object, so it is Nothing while Kit_ID is unset.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Kit_ID
        End Get
    End Property


    ''' <summary>
    ''' Loading without saying otherwise also accepts the loaded values as the original ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoInvoiceDtlKit)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, because its members are read without a check. Fields go through the
    ''' property setters, so each differing value raises its notification between StartDataLoad and
    ''' EndDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoInvoiceDtlKit, ByVal Accept As Boolean)
        Me.StartDataLoad()
        ' Keeps a reference to the caller's dto rather than a copy.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Kit_ID = dto.Kit_ID
        Item_ID = dto.Item_ID
        Kit_Item_ID = dto.Kit_Item_ID
        Qty_NR = dto.Qty_NR
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Name_TX = dto.Name_TX
        ItemNum = dto.ItemNum
        Base_Name_TX = dto.Base_Name_TX
        BaseItemNum = dto.BaseItemNum
        Reg_Price_NR = dto.Reg_Price_NR
        Invoice_Dtl_ID = dto.Invoice_Dtl_ID
        Reg_Kit_Dtl_Price_NR = dto.Reg_Kit_Dtl_Price_NR
        Cost_NR = dto.Cost_NR

        Me.EndDataLoad()
        ' With Accept False, the Original* values stay as they were before the load, so the loaded
        ' values compare as changes against the older ones.
        If Accept Then
            Me.AcceptChanges()
        End If

        ' Runs after acceptance, so child loading happens with this object's own values already
        ' accepted when Accept is True.
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call from the current property values. Only the flags shown are
    ''' written, and TempSellingPrice, the Original* values and ParentList are not carried over.
    ''' </summary>
    Public Function GetDto() As dtoInvoiceDtlKit
        m_Dto = New dtoInvoiceDtlKit
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Insertion takes precedence: an inserted object is sent with IsInserted only, and
        ' HasChanges is set just for an existing object. Either flag is only ever assigned True
        ' here.
        If (Me.IsInserted) Then
            m_Dto.IsInserted = True
        Else
            If (Me.HasChanges) Then
                m_Dto.HasChanges = True
            End If
        End If

        m_Dto.Kit_ID = Kit_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Kit_Item_ID = Kit_Item_ID
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Name_TX = Name_TX
        m_Dto.ItemNum = ItemNum
        m_Dto.Base_Name_TX = Base_Name_TX
        m_Dto.BaseItemNum = BaseItemNum
        m_Dto.Reg_Price_NR = Reg_Price_NR
        m_Dto.Invoice_Dtl_ID = Invoice_Dtl_ID
        m_Dto.Reg_Kit_Dtl_Price_NR = Reg_Kit_Dtl_Price_NR
        m_Dto.Cost_NR = Cost_NR

        ' Child dtos are gathered after this object's own fields are filled into m_Dto.
        Me.GetChildDtos()

        Return m_Dto
    End Function

    Public Function GetClone() As InvoiceDtlKit
        Dim oClone As InvoiceDtlKit
        ' Built through New, so LoadNew runs first, and each setter below compares against
        ' whatever state that leaves.
        oClone = New InvoiceDtlKit
        ' A new GUID keeps the clone's dto identity apart from the source's, so the two do not
        ' share an identity when turned into dtos.
        oClone.DtoGUID = System.Guid.NewGuid()
        oClone.Kit_ID = Kit_ID
        oClone.Item_ID = Item_ID
        oClone.Kit_Item_ID = Kit_Item_ID
        oClone.Qty_NR = Qty_NR
        oClone.Creat_DT = Creat_DT
        oClone.Creat_BY = Creat_BY
        oClone.Mod_DT = Mod_DT
        oClone.Mod_BY = Mod_BY
        oClone.Activ_YN = Activ_YN
        oClone.Name_TX = Name_TX
        oClone.ItemNum = ItemNum
        oClone.Base_Name_TX = Base_Name_TX
        oClone.BaseItemNum = BaseItemNum
        oClone.Reg_Price_NR = Reg_Price_NR
        oClone.Invoice_Dtl_ID = Invoice_Dtl_ID
        oClone.Reg_Kit_Dtl_Price_NR = Reg_Kit_Dtl_Price_NR
        oClone.Cost_NR = Cost_NR

        Return oClone
    End Function

End Class
