Imports System.Data.SqlClient
Imports System.Data.Common
Imports GalriVik
Imports PosCommon

''' <summary>
''' Holds one sale record with edit rollback (BeginEdit and CancelEdit), an accepted baseline
''' (AcceptChanges and the Original* properties), and its lines, payments and taxes. Every field has
''' three copies: current, Old* for the edit snapshot and Org* for the accepted baseline. A new
''' field needs all three, plus an entry in the constructor, AcceptChanges, BeginEdit, CancelEdit,
''' LoadDataFromDto, GetDto and GetClone.
''' </summary>
Public Class V_Sale
    Inherits BaseBizDataObject

#Region " Child Dto Loading "

    ''' <summary>
    ''' Registers the three child collections with the base class. Both the parameterless and the
    ''' field-by-field constructor call this.
    ''' </summary>
    Public Overrides Sub LoadNew()
        ' The collections are registered in the order lines, payments, taxes. Nothing else in this
        ' class adds to ChildCollections, so a collection assigned later through the SaleDtls,
        ' Pymts or Taxes setter is not registered by this method.
        ChildCollections.Add(m_SaleDtls)
        ChildCollections.Add(m_Pymts)
        ChildCollections.Add(m_Taxes)
    End Sub

    ''' <summary>
    ''' Only inserted or changed children are sent, plus those marked deleted; unchanged children
    ''' are left out. Live items come before deleted ones. Each array is always set, empty when
    ''' nothing qualifies, never Nothing. For example, two live lines of which one is edited, plus
    ''' one deleted line, give a SaleDtls array of two dtos. This writes into m_Dto, so GetDto must
    ''' replace m_Dto first.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        ' Each child list is built in two passes. The first pass filters the live items on their
        ' flags, and the second takes every entry of DeletedItems with no filter.
        Dim Dtos As New List(Of dtoSaleDtl)
        ' The Where clause tests each item once, so a child that is both inserted and changed
        ' still appears only once. Or reads both HasChanges and IsInserted for every child.
        Dtos.AddRange((From d In SaleDtls Where d.HasChanges Or d.IsInserted Select d.GetDto))
        ' Deleted items are not filtered, so a pending deletion goes out on every GetDto call for
        ' as long as it stays in DeletedItems.
        Dtos.AddRange((From d In SaleDtls.DeletedItems Select d.GetDto))
        ' The new array replaces whatever SaleDtls array m_Dto held before. Nothing from an
        ' earlier call is kept.
        m_Dto.SaleDtls = Dtos.ToArray
        ' Payments follow the same two passes: changed or inserted live payments first, then every
        ' pending deletion.
        Dim PymtDtos As New List(Of dtoPymt)
        PymtDtos.AddRange((From d In Pymts Where d.HasChanges Or d.IsInserted Select d.GetDto))
        PymtDtos.AddRange((From d In Pymts.DeletedItems Select d.GetDto))
        m_Dto.Pymts = PymtDtos.ToArray
        ' The local list is named Taxes, which hides the Taxes property inside this method. The
        ' property is therefore reached as Me.Taxes on the next two lines; without Me, those lines
        ' would name the local list.
        Dim Taxes As New List(Of dtoV_Tax)
        Taxes.AddRange((From d In Me.Taxes Where d.HasChanges Or d.IsInserted Select d.GetDto))
        Taxes.AddRange((From d In Me.Taxes.DeletedItems Select d.GetDto))
        ' It is assigned after both passes, so m_Dto.Taxes holds the live taxes followed by the
        ' deletions.
        m_Dto.Taxes = Taxes.ToArray
    End Sub

    ''' <summary>
    ''' An array left as Nothing skips that collection and leaves its current children as they are.
    ''' An empty array is still handed to MergeDtos. This reads m_Dto, so LoadDataFromDto assigns it
    ''' before calling here.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        ' Lines are merged first, then payments, then taxes. Each MergeDtos receives the dto's
        ' array as it is, with no filtering here.
        If Not m_Dto.SaleDtls Is Nothing Then
            SaleDtls.MergeDtos(m_Dto.SaleDtls)
        End If
        If Not m_Dto.Pymts Is Nothing Then
            Pymts.MergeDtos(m_Dto.Pymts)
        End If
        If Not m_Dto.Taxes Is Nothing Then
            Taxes.MergeDtos(m_Dto.Taxes)
        End If
    End Sub

#End Region

#Region " Child Data Arrays "

    ''' <summary>
    ''' Created with this sale as owner when the object is constructed, before either constructor
    ''' body runs, so the collection is never Nothing on a new object.
    ''' </summary>
    Private m_SaleDtls As New SaleDtlCollection(Me)
    ''' <summary>
    ''' GetChildDtos and LoadDataInChildDtos both read this property rather than the field. Whatever
    ''' collection it holds is therefore the one sent and merged.
    ''' </summary>
    Public Property SaleDtls() As SaleDtlCollection
        Get
            Return m_SaleDtls
        End Get
        Set(ByVal value As SaleDtlCollection)
            ' This only swaps the field. LoadNew does not run again, so ChildCollections still
            ' holds the collection registered at construction, not the one assigned here.
            m_SaleDtls = value
        End Set
    End Property

    ''' <summary>
    ''' It is built with this sale as owner, like the lines collection.
    ''' </summary>
    Private m_Pymts As New PymtCollection(Me)
    ''' <summary>
    ''' Sending and merging go through this property, so a payment collection assigned here is the
    ''' one serialized and merged.
    ''' </summary>
    Public Property Pymts() As PymtCollection
        Get
            Return m_Pymts
        End Get
        Set(ByVal value As PymtCollection)
            m_Pymts = value
        End Set
    End Property

    ''' <summary>
    ''' It is built with this sale as owner, like the other two child collections.
    ''' </summary>
    Private m_Taxes As New V_TaxCollection(Me)
    ''' <summary>
    ''' Sending and merging go through this property. Inside GetChildDtos, the property is reached
    ''' as Me.Taxes because a local list there has the same name.
    ''' </summary>
    Public Property Taxes() As V_TaxCollection
        Get
            Return m_Taxes
        End Get
        Set(ByVal value As V_TaxCollection)
            m_Taxes = value
        End Set
    End Property

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Only the child collections are registered. DtoGUID is not assigned here; it is set through
    ''' the DtoGUID property, by LoadDataFromDto, or by GetClone on its result.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' The private fields are assigned directly, so no notifications are raised and no BeginEdit or
    ''' Original* snapshot is taken. DtoGUID is left at its default, and the Original* properties
    ''' return Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nSale_ID As Nullable(Of Decimal), _
                   ByVal nStore_ID As Nullable(Of Decimal), _
                   ByVal nReg_Num_NR As Nullable(Of Decimal), _
                   ByVal nUser_ID As Nullable(Of Decimal), _
                   ByVal nInvoice_ID As Nullable(Of Decimal), _
                   ByVal nPOS_Sale_NR As Nullable(Of Decimal), _
                   ByVal nTrans_DT As Nullable(Of DateTime), _
                   ByVal nSale_DT As Nullable(Of DateTime), _
                   ByVal nVoid_YN As String, _
                   ByVal nTotal_NR As Nullable(Of Decimal), _
                   ByVal nTrans_Complete_DT As Nullable(Of DateTime), _
                   ByVal nTrans_UID As String, _
                   ByVal nCreat_BY As String, _
                   ByVal nCreat_DT As Nullable(Of DateTime), _
                   ByVal nMod_BY As String, _
                   ByVal nMod_DT As Nullable(Of DateTime), _
                   ByVal nActiv_YN As String, _
                   ByVal nCust_Info_TX As String, _
                   ByVal nItemNum As Nullable(Of Decimal), _
                   ByVal nItemTotal As Nullable(Of Decimal), _
                   ByVal nSaleTotal As Nullable(Of Decimal), _
                   ByVal nUsers_UserID As Nullable(Of Decimal), _
                   ByVal nCust_ID As Nullable(Of Decimal), _
                   ByVal nCard_No_TX As String, _
                   ByVal nFullName As String, _
                   ByVal nSale_Sts_CD As String, _
                   ByVal nStoreName As Nullable(Of Decimal), _
                   ByVal nStore_Number_TX As String)
        ' LoadNew runs first, as in the parameterless constructor, so the children are registered
        ' before any field is set.
        LoadNew()
        ' The fields are written directly, so the setter rules do not apply. For example, an
        ' nVoid_YN of "" is stored as "" even though the setter would have kept Nothing, and a
        ' decimal's scale is stored exactly as passed.
        m_Sale_ID = nSale_ID
        m_Store_ID = nStore_ID
        m_Reg_Num_NR = nReg_Num_NR
        m_User_ID = nUser_ID
        m_Invoice_ID = nInvoice_ID
        m_POS_Sale_NR = nPOS_Sale_NR
        m_Trans_DT = nTrans_DT
        m_Sale_DT = nSale_DT
        m_Void_YN = nVoid_YN
        m_Total_NR = nTotal_NR
        m_Trans_Complete_DT = nTrans_Complete_DT
        m_Trans_UID = nTrans_UID
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_Cust_Info_TX = nCust_Info_TX
        m_ItemNum = nItemNum
        m_ItemTotal = nItemTotal
        m_SaleTotal = nSaleTotal
        m_Users_UserID = nUsers_UserID
        m_Cust_ID = nCust_ID
        m_Card_No_TX = nCard_No_TX
        m_FullName = nFullName
        m_Sale_Sts_CD = nSale_Sts_CD
        m_StoreName = nStoreName
        m_Store_Number_TX = nStore_Number_TX
    End Sub
#End Region

#Region " Data Access "

    ''' <summary>
    ''' Friend so the owning collection can set it directly. CancelEdit uses it to take a cancelled
    ''' new record out of the list; when it is Nothing that step is skipped.
    ''' </summary>
    Friend m_ParentList As V_SaleCollection
    ''' <summary>
    ''' The owning collection sets this. GetClone does not copy it, so a clone has no parent, and
    ''' CancelEdit skips the removal step on it while the parent stays unset.
    ''' </summary>
    Public Property ParentList() As V_SaleCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_SaleCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Marks the current values as the baseline the Original* properties report. This method itself
    ''' does not touch the Old* snapshot or the editing flag.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'AcceptChanges during an edit sets the "original" value to the 
        'current value...

        m_OrgSale_ID = m_Sale_ID
        ' Each assignment copies the value itself. Nullable values are structures and strings
        ' cannot be changed in place, so later edits to the current fields cannot change this
        ' baseline.
        m_OrgStore_ID = m_Store_ID
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgUser_ID = m_User_ID
        m_OrgInvoice_ID = m_Invoice_ID
        m_OrgPOS_Sale_NR = m_POS_Sale_NR
        m_OrgTrans_DT = m_Trans_DT
        m_OrgSale_DT = m_Sale_DT
        m_OrgVoid_YN = m_Void_YN
        m_OrgTotal_NR = m_Total_NR
        m_OrgTrans_Complete_DT = m_Trans_Complete_DT
        m_OrgTrans_UID = m_Trans_UID
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgCust_Info_TX = m_Cust_Info_TX
        m_OrgItemNum = m_ItemNum
        m_OrgItemTotal = m_ItemTotal
        m_OrgSaleTotal = m_SaleTotal
        m_OrgUsers_UserID = m_Users_UserID
        m_OrgCust_ID = m_Cust_ID
        m_OrgCard_No_TX = m_Card_No_TX
        m_OrgFullName = m_FullName
        m_OrgSale_Sts_CD = m_Sale_Sts_CD
        m_OrgStoreName = m_StoreName
        m_OrgStore_Number_TX = m_Store_Number_TX

        ' This runs after the Org* fields are copied, so the baseline is in place before the base
        ' class does its part.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call takes the snapshot. A nested BeginEdit before CancelEdit keeps the
    ''' earlier snapshot, so CancelEdit rolls back to the state before the outermost BeginEdit. The
    ''' fields are read directly, so no notifications are raised.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' For example, with Total_NR at 10, BeginEdit snapshots 10. Setting it to 12 and calling
        ' BeginEdit again keeps the snapshot at 10, and CancelEdit then restores 10, not 12.
        If Not m_Editing Then
            ' The Old* fields are only read while m_Editing is true. Outside an edit they still
            ' hold the last snapshot taken.
            m_OldSale_ID = m_Sale_ID
            m_OldStore_ID = m_Store_ID
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldUser_ID = m_User_ID
            m_OldInvoice_ID = m_Invoice_ID
            m_OldPOS_Sale_NR = m_POS_Sale_NR
            m_OldTrans_DT = m_Trans_DT
            m_OldSale_DT = m_Sale_DT
            m_OldVoid_YN = m_Void_YN
            m_OldTotal_NR = m_Total_NR
            m_OldTrans_Complete_DT = m_Trans_Complete_DT
            m_OldTrans_UID = m_Trans_UID
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldCust_Info_TX = m_Cust_Info_TX
            m_OldItemNum = m_ItemNum
            m_OldItemTotal = m_ItemTotal
            m_OldSaleTotal = m_SaleTotal
            m_OldUsers_UserID = m_Users_UserID
            m_OldCust_ID = m_Cust_ID
            m_OldCard_No_TX = m_Card_No_TX
            m_OldFullName = m_FullName
            m_OldSale_Sts_CD = m_Sale_Sts_CD
            m_OldStoreName = m_StoreName
            m_OldStore_Number_TX = m_Store_Number_TX
        End If
        ' This is set on every call, nested ones included, and CancelEdit clears it once. A single
        ' CancelEdit therefore ends all nesting levels together.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' The BeginEdit snapshot is restored by writing the fields directly, bypassing the setters, so
    ''' no property-change notification is raised for the restored values. With no edit in progress
    ''' the fields are left as they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' m_Editing is the flag BeginEdit sets. Without it, the Old* fields could hold a snapshot
        ' from an earlier edit, so they are only read back while it is true.
        If m_Editing Then
            ' Only the 28 data fields of this record go back to the snapshot. The SaleDtls, Pymts
            ' and Taxes collections and their items are not rolled back here.
            m_Sale_ID = m_OldSale_ID
            m_Store_ID = m_OldStore_ID
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_User_ID = m_OldUser_ID
            m_Invoice_ID = m_OldInvoice_ID
            m_POS_Sale_NR = m_OldPOS_Sale_NR
            m_Trans_DT = m_OldTrans_DT
            m_Sale_DT = m_OldSale_DT
            m_Void_YN = m_OldVoid_YN
            m_Total_NR = m_OldTotal_NR
            m_Trans_Complete_DT = m_OldTrans_Complete_DT
            m_Trans_UID = m_OldTrans_UID
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_Cust_Info_TX = m_OldCust_Info_TX
            m_ItemNum = m_OldItemNum
            m_ItemTotal = m_OldItemTotal
            m_SaleTotal = m_OldSaleTotal
            m_Users_UserID = m_OldUsers_UserID
            m_Cust_ID = m_OldCust_ID
            m_Card_No_TX = m_OldCard_No_TX
            m_FullName = m_OldFullName
            m_Sale_Sts_CD = m_OldSale_Sts_CD
            m_StoreName = m_OldStoreName
            m_Store_Number_TX = m_OldStore_Number_TX
        End If
        ' This runs whether or not an edit was in progress. A record still marked new is taken out
        ' of its parent list on every cancel, before the editing flag is cleared.
        If m_NewObject And Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
        ' The flag is cleared last, so a later BeginEdit takes a fresh snapshot of the restored
        ' values.
        m_Editing = False
    End Sub
#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Copied to and from the dto unchanged; GetClone gives the clone a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Unlike the data properties, the setter raises no notification. DtoGUID has no Old* or Org*
    ''' copy, so CancelEdit never rolls it back.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the last dto loaded or built. GetChildDtos writes into it and LoadDataInChildDtos
    ''' reads from it.
    ''' </summary>
    Private m_Dto As dtoV_Sale

    ''' <summary>
    ''' The current value. The Sale_ID setter, the field-by-field constructor and CancelEdit write
    ''' it.
    ''' </summary>
    Private m_Sale_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' BeginEdit takes this snapshot and CancelEdit reads it back. Nothing else uses it.
    ''' </summary>
    Private m_OldSale_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The baseline. AcceptChanges is its only writer, and OriginalSale_ID reads it.
    ''' </summary>
    Private m_OrgSale_ID As Nullable(Of Decimal)
    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            ' Both branches give the same result as returning m_Sale_ID directly. Nullable is a
            ' structure, so the caller gets its own copy.
            If Me.m_Sale_ID.HasValue = False Then
                ' Returning Nothing from a Nullable(Of Decimal) property yields a Nullable with no
                ' value, not a null reference.
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Sale_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' A value is stored and a notification raised in three cases: no value to a value, a
            ' value to none, and one value to a different one. Setting the value already held, or
            ' Nothing over Nothing, does nothing. Decimal equality is numeric, so setting 5.00
            ' over 5.0 keeps 5.0 with its original scale.
            If (value.HasValue = True) And (Me.m_Sale_ID.HasValue = False) Then
                ' The first two branches use And, which evaluates both HasValue checks. That does
                ' no harm, because neither side reads Value.
                Me.m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf (Me.m_Sale_ID.HasValue = True) And (value.HasValue = False) Then
                Me.m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf (value.HasValue = True) AndAlso (Me.m_Sale_ID.HasValue = True) AndAlso value.Equals(Me.m_Sale_ID) = False Then
                ' AndAlso stops early, so Equals is only reached when both sides hold a value. For
                ' example, setting 12.6 over 12.5 lands here, stores 12.6 and raises one
                ' notification.
                Me.m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property

    Private m_Store_ID As Nullable(Of Decimal)
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OrgStore_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The getter and setter rules are the same as for Sale_ID; only the field and the notified
    ''' name differ. A change to this pattern has to be repeated in every property.
    ''' </summary>
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If Me.m_Store_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Store_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The name passed to NotifyPropertyChanged is a plain string. Renaming the property
            ' does not update it, so listeners would still be told the old name.
            If (value.HasValue = True) And (Me.m_Store_ID.HasValue = False) Then
                Me.m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf (Me.m_Store_ID.HasValue = True) And (value.HasValue = False) Then
                Me.m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf (value.HasValue = True) AndAlso (Me.m_Store_ID.HasValue = True) AndAlso value.Equals(Me.m_Store_ID) = False Then
                Me.m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Private m_Reg_Num_NR As Nullable(Of Decimal)
    Private m_OldReg_Num_NR As Nullable(Of Decimal)
    Private m_OrgReg_Num_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' It follows the Sale_ID decimal rules. Clearing a held number to Nothing notifies, and
    ''' setting Nothing over Nothing does not.
    ''' </summary>
    Public Property Reg_Num_NR() As Nullable(Of Decimal)
        Get
            If Me.m_Reg_Num_NR.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Reg_Num_NR.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue = True) And (Me.m_Reg_Num_NR.HasValue = False) Then
                Me.m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf (Me.m_Reg_Num_NR.HasValue = True) And (value.HasValue = False) Then
                Me.m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf (value.HasValue = True) AndAlso (Me.m_Reg_Num_NR.HasValue = True) AndAlso value.Equals(Me.m_Reg_Num_NR) = False Then
                Me.m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            End If
        End Set
    End Property

    Private m_User_ID As Nullable(Of Decimal)
    Private m_OldUser_ID As Nullable(Of Decimal)
    Private m_OrgUser_ID As Nullable(Of Decimal)
    Public Property User_ID() As Nullable(Of Decimal)
        Get
            If Me.m_User_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_User_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue = True) And (Me.m_User_ID.HasValue = False) Then
                Me.m_User_ID = value
                NotifyPropertyChanged("User_ID")
            ElseIf (Me.m_User_ID.HasValue = True) And (value.HasValue = False) Then
                Me.m_User_ID = value
                NotifyPropertyChanged("User_ID")
            ElseIf (value.HasValue = True) AndAlso (Me.m_User_ID.HasValue = True) AndAlso value.Equals(Me.m_User_ID) = False Then
                Me.m_User_ID = value
                NotifyPropertyChanged("User_ID")
            End If
        End Set
    End Property

    Private m_Invoice_ID As Nullable(Of Decimal)
    Private m_OldInvoice_ID As Nullable(Of Decimal)
    Private m_OrgInvoice_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' GetDto, LoadDataFromDto and GetClone all go through this public property, as for every data
    ''' property, so those paths also pass through the setter checks.
    ''' </summary>
    Public Property Invoice_ID() As Nullable(Of Decimal)
        Get
            If Me.m_Invoice_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Invoice_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue = True) And (Me.m_Invoice_ID.HasValue = False) Then
                Me.m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf (Me.m_Invoice_ID.HasValue = True) And (value.HasValue = False) Then
                Me.m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf (value.HasValue = True) AndAlso (Me.m_Invoice_ID.HasValue = True) AndAlso value.Equals(Me.m_Invoice_ID) = False Then
                Me.m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            End If
        End Set
    End Property

    Private m_POS_Sale_NR As Nullable(Of Decimal)
    Private m_OldPOS_Sale_NR As Nullable(Of Decimal)
    Private m_OrgPOS_Sale_NR As Nullable(Of Decimal)
    Public Property POS_Sale_NR() As Nullable(Of Decimal)
        Get
            If Me.m_POS_Sale_NR.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_POS_Sale_NR.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue = True) And (Me.m_POS_Sale_NR.HasValue = False) Then
                Me.m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf (Me.m_POS_Sale_NR.HasValue = True) And (value.HasValue = False) Then
                Me.m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf (value.HasValue = True) AndAlso (Me.m_POS_Sale_NR.HasValue = True) AndAlso value.Equals(Me.m_POS_Sale_NR) = False Then
                Me.m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            End If
        End Set
    End Property

    Private m_Trans_DT As Nullable(Of DateTime)
    Private m_OldTrans_DT As Nullable(Of DateTime)
    Private m_OrgTrans_DT As Nullable(Of DateTime)
    Public Property Trans_DT() As Nullable(Of DateTime)
        Get
            If Me.m_Trans_DT.HasValue = False Then
                Return Nothing
            Else
                ' The copy keeps the whole DateTime, Kind included.
                Return New Nullable(Of DateTime)(Me.m_Trans_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' The same three cases apply as for the decimal setters. DateTime equality compares
            ' ticks only, so a value with the same ticks but a different Kind is treated as
            ' unchanged and the held Kind stays.
            If (value.HasValue = True) And (Me.m_Trans_DT.HasValue = False) Then
                Me.m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            ElseIf (Me.m_Trans_DT.HasValue = True) And (value.HasValue = False) Then
                Me.m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            ElseIf (value.HasValue = True) AndAlso (Me.m_Trans_DT.HasValue = True) AndAlso value.Equals(Me.m_Trans_DT) = False Then
                Me.m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            End If
        End Set
    End Property

    Private m_Sale_DT As Nullable(Of DateTime)
    Private m_OldSale_DT As Nullable(Of DateTime)
    Private m_OrgSale_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' It follows the Trans_DT rules. A value that differs from the held one only in Kind is not
    ''' stored.
    ''' </summary>
    Public Property Sale_DT() As Nullable(Of DateTime)
        Get
            If Me.m_Sale_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(Me.m_Sale_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If (value.HasValue = True) And (Me.m_Sale_DT.HasValue = False) Then
                Me.m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            ElseIf (Me.m_Sale_DT.HasValue = True) And (value.HasValue = False) Then
                Me.m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            ElseIf (value.HasValue = True) AndAlso (Me.m_Sale_DT.HasValue = True) AndAlso value.Equals(Me.m_Sale_DT) = False Then
                Me.m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property

    Private m_Void_YN As String
    Private m_OldVoid_YN As String
    Private m_OrgVoid_YN As String
    Public Property Void_YN() As String
        Get
            ' The field is returned as held, so it may be Nothing or "" depending on which was
            ' stored. Callers that need one form have to check for both.
            Return Me.m_Void_YN
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same empty value. If the field holds Nothing and "" is
            ' set, it stays Nothing and no notification is raised. If it holds "N" and "" is set,
            ' "" is stored and a notification is raised; setting Nothing after that leaves "". The
            ' comparison is ordinal and case-sensitive, so setting "y" over "Y" counts as a
            ' change.
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Void_YN) = True) Then
                Me.m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            ElseIf (String.IsNullOrEmpty(Me.m_Void_YN) = False And String.IsNullOrEmpty(Value) = True) Then
                Me.m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            ElseIf (String.IsNullOrEmpty(Value) = False) AndAlso (String.IsNullOrEmpty(Me.m_Void_YN) = False) AndAlso Value.Equals(Me.m_Void_YN) = False Then
                Me.m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            End If
        End Set
    End Property

    Private m_Total_NR As Nullable(Of Decimal)
    Private m_OldTotal_NR As Nullable(Of Decimal)
    Private m_OrgTotal_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' No total is computed from SaleDtls, Pymts or Taxes in this class. The value is only what was
    ''' set, loaded or cloned.
    ''' </summary>
    Public Property Total_NR() As Nullable(Of Decimal)
        Get
            If Me.m_Total_NR.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Total_NR.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue = True) And (Me.m_Total_NR.HasValue = False) Then
                Me.m_Total_NR = value
                NotifyPropertyChanged("Total_NR")
            ElseIf (Me.m_Total_NR.HasValue = True) And (value.HasValue = False) Then
                Me.m_Total_NR = value
                NotifyPropertyChanged("Total_NR")
            ElseIf (value.HasValue = True) AndAlso (Me.m_Total_NR.HasValue = True) AndAlso value.Equals(Me.m_Total_NR) = False Then
                Me.m_Total_NR = value
                NotifyPropertyChanged("Total_NR")
            End If
        End Set
    End Property

    Private m_Trans_Complete_DT As Nullable(Of DateTime)
    Private m_OldTrans_Complete_DT As Nullable(Of DateTime)
    Private m_OrgTrans_Complete_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' It follows the Trans_DT rules: a value differing only in Kind is not stored, and clearing a
    ''' held date to Nothing notifies.
    ''' </summary>
    Public Property Trans_Complete_DT() As Nullable(Of DateTime)
        Get
            If Me.m_Trans_Complete_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(Me.m_Trans_Complete_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If (value.HasValue = True) And (Me.m_Trans_Complete_DT.HasValue = False) Then
                Me.m_Trans_Complete_DT = value
                NotifyPropertyChanged("Trans_Complete_DT")
            ElseIf (Me.m_Trans_Complete_DT.HasValue = True) And (value.HasValue = False) Then
                Me.m_Trans_Complete_DT = value
                NotifyPropertyChanged("Trans_Complete_DT")
            ElseIf (value.HasValue = True) AndAlso (Me.m_Trans_Complete_DT.HasValue = True) AndAlso value.Equals(Me.m_Trans_Complete_DT) = False Then
                Me.m_Trans_Complete_DT = value
                NotifyPropertyChanged("Trans_Complete_DT")
            End If
        End Set
    End Property

    Private m_Trans_UID As String
    Private m_OldTrans_UID As String
    Private m_OrgTrans_UID As String
    ''' <summary>
    ''' It follows the Void_YN string rules. For example, setting "abc" over "ABC" counts as a
    ''' change, so it is stored and notifies.
    ''' </summary>
    Public Property Trans_UID() As String
        Get
            Return Me.m_Trans_UID
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Trans_UID) = True) Then
                Me.m_Trans_UID = Value
                NotifyPropertyChanged("Trans_UID")
            ElseIf (String.IsNullOrEmpty(Me.m_Trans_UID) = False And String.IsNullOrEmpty(Value) = True) Then
                Me.m_Trans_UID = Value
                NotifyPropertyChanged("Trans_UID")
            ElseIf (String.IsNullOrEmpty(Value) = False) AndAlso (String.IsNullOrEmpty(Me.m_Trans_UID) = False) AndAlso Value.Equals(Me.m_Trans_UID) = False Then
                Me.m_Trans_UID = Value
                NotifyPropertyChanged("Trans_UID")
            End If
        End Set
    End Property

    Private m_Creat_BY As String
    Private m_OldCreat_BY As String
    Private m_OrgCreat_BY As String
    ''' <summary>
    ''' It follows the Void_YN rules. Leading and trailing spaces are kept and compared, so " x"
    ''' over "x" counts as a change.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Creat_BY) = True) Then
                Me.m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (String.IsNullOrEmpty(Me.m_Creat_BY) = False And String.IsNullOrEmpty(Value) = True) Then
                Me.m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (String.IsNullOrEmpty(Value) = False) AndAlso (String.IsNullOrEmpty(Me.m_Creat_BY) = False) AndAlso Value.Equals(Me.m_Creat_BY) = False Then
                Me.m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' It follows the Trans_DT rules. The value is never filled in automatically here; it is only
    ''' what is set or loaded.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Me.m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(Me.m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If (value.HasValue = True) And (Me.m_Creat_DT.HasValue = False) Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Me.m_Creat_DT.HasValue = True) And (value.HasValue = False) Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (value.HasValue = True) AndAlso (Me.m_Creat_DT.HasValue = True) AndAlso value.Equals(Me.m_Creat_DT) = False Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Private m_Mod_BY As String
    Private m_OldMod_BY As String
    Private m_OrgMod_BY As String
    ''' <summary>
    ''' It follows the Void_YN rules. A string of only spaces is not empty to IsNullOrEmpty, so " "
    ''' set over Nothing is stored and notifies.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Mod_BY) = True) Then
                Me.m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (String.IsNullOrEmpty(Me.m_Mod_BY) = False And String.IsNullOrEmpty(Value) = True) Then
                Me.m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (String.IsNullOrEmpty(Value) = False) AndAlso (String.IsNullOrEmpty(Me.m_Mod_BY) = False) AndAlso Value.Equals(Me.m_Mod_BY) = False Then
                Me.m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' It follows the Trans_DT rules, and this class sets no value for it on change.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Me.m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(Me.m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If (value.HasValue = True) And (Me.m_Mod_DT.HasValue = False) Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Me.m_Mod_DT.HasValue = True) And (value.HasValue = False) Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (value.HasValue = True) AndAlso (Me.m_Mod_DT.HasValue = True) AndAlso value.Equals(Me.m_Mod_DT) = False Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Private m_Activ_YN As String
    Private m_OldActiv_YN As String
    Private m_OrgActiv_YN As String
    ''' <summary>
    ''' It follows the Void_YN rules. The value is not checked against a fixed set, so any string is
    ''' accepted.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Activ_YN) = True) Then
                Me.m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (String.IsNullOrEmpty(Me.m_Activ_YN) = False And String.IsNullOrEmpty(Value) = True) Then
                Me.m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (String.IsNullOrEmpty(Value) = False) AndAlso (String.IsNullOrEmpty(Me.m_Activ_YN) = False) AndAlso Value.Equals(Me.m_Activ_YN) = False Then
                Me.m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Private m_Cust_Info_TX As String
    Private m_OldCust_Info_TX As String
    Private m_OrgCust_Info_TX As String
    ''' <summary>
    ''' It follows the Void_YN rules, and no length limit is applied here.
    ''' </summary>
    Public Property Cust_Info_TX() As String
        Get
            Return Me.m_Cust_Info_TX
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Cust_Info_TX) = True) Then
                Me.m_Cust_Info_TX = Value
                NotifyPropertyChanged("Cust_Info_TX")
            ElseIf (String.IsNullOrEmpty(Me.m_Cust_Info_TX) = False And String.IsNullOrEmpty(Value) = True) Then
                Me.m_Cust_Info_TX = Value
                NotifyPropertyChanged("Cust_Info_TX")
            ElseIf (String.IsNullOrEmpty(Value) = False) AndAlso (String.IsNullOrEmpty(Me.m_Cust_Info_TX) = False) AndAlso Value.Equals(Me.m_Cust_Info_TX) = False Then
                Me.m_Cust_Info_TX = Value
                NotifyPropertyChanged("Cust_Info_TX")
            End If
        End Set
    End Property

    Private m_ItemNum As Nullable(Of Decimal)
    Private m_OldItemNum As Nullable(Of Decimal)
    Private m_OrgItemNum As Nullable(Of Decimal)
    ''' <summary>
    ''' It follows the Sale_ID decimal rules. No range is checked, so negative and fractional values
    ''' are stored as given.
    ''' </summary>
    Public Property ItemNum() As Nullable(Of Decimal)
        Get
            If Me.m_ItemNum.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_ItemNum.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue = True) And (Me.m_ItemNum.HasValue = False) Then
                Me.m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf (Me.m_ItemNum.HasValue = True) And (value.HasValue = False) Then
                Me.m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf (value.HasValue = True) AndAlso (Me.m_ItemNum.HasValue = True) AndAlso value.Equals(Me.m_ItemNum) = False Then
                Me.m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property

    Private m_ItemTotal As Nullable(Of Decimal)
    Private m_OldItemTotal As Nullable(Of Decimal)
    Private m_OrgItemTotal As Nullable(Of Decimal)
    ''' <summary>
    ''' It is not derived from the child lines. It holds only what is set, loaded or cloned.
    ''' </summary>
    Public Property ItemTotal() As Nullable(Of Decimal)
        Get
            If Me.m_ItemTotal.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_ItemTotal.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue = True) And (Me.m_ItemTotal.HasValue = False) Then
                Me.m_ItemTotal = value
                NotifyPropertyChanged("ItemTotal")
            ElseIf (Me.m_ItemTotal.HasValue = True) And (value.HasValue = False) Then
                Me.m_ItemTotal = value
                NotifyPropertyChanged("ItemTotal")
            ElseIf (value.HasValue = True) AndAlso (Me.m_ItemTotal.HasValue = True) AndAlso value.Equals(Me.m_ItemTotal) = False Then
                Me.m_ItemTotal = value
                NotifyPropertyChanged("ItemTotal")
            End If
        End Set
    End Property

    Private m_SaleTotal As Nullable(Of Decimal)
    Private m_OldSaleTotal As Nullable(Of Decimal)
    Private m_OrgSaleTotal As Nullable(Of Decimal)
    ''' <summary>
    ''' Like Total_NR and ItemTotal, it is not computed from the children in this class.
    ''' </summary>
    Public Property SaleTotal() As Nullable(Of Decimal)
        Get
            If Me.m_SaleTotal.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_SaleTotal.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue = True) And (Me.m_SaleTotal.HasValue = False) Then
                Me.m_SaleTotal = value
                NotifyPropertyChanged("SaleTotal")
            ElseIf (Me.m_SaleTotal.HasValue = True) And (value.HasValue = False) Then
                Me.m_SaleTotal = value
                NotifyPropertyChanged("SaleTotal")
            ElseIf (value.HasValue = True) AndAlso (Me.m_SaleTotal.HasValue = True) AndAlso value.Equals(Me.m_SaleTotal) = False Then
                Me.m_SaleTotal = value
                NotifyPropertyChanged("SaleTotal")
            End If
        End Set
    End Property

    Private m_Users_UserID As Nullable(Of Decimal)
    Private m_OldUsers_UserID As Nullable(Of Decimal)
    Private m_OrgUsers_UserID As Nullable(Of Decimal)
    ''' <summary>
    ''' This is a separate field from User_ID. Neither setter reads or updates the other.
    ''' </summary>
    Public Property Users_UserID() As Nullable(Of Decimal)
        Get
            If Me.m_Users_UserID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Users_UserID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue = True) And (Me.m_Users_UserID.HasValue = False) Then
                Me.m_Users_UserID = value
                NotifyPropertyChanged("Users_UserID")
            ElseIf (Me.m_Users_UserID.HasValue = True) And (value.HasValue = False) Then
                Me.m_Users_UserID = value
                NotifyPropertyChanged("Users_UserID")
            ElseIf (value.HasValue = True) AndAlso (Me.m_Users_UserID.HasValue = True) AndAlso value.Equals(Me.m_Users_UserID) = False Then
                Me.m_Users_UserID = value
                NotifyPropertyChanged("Users_UserID")
            End If
        End Set
    End Property

    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_OldCust_ID As Nullable(Of Decimal)
    Private m_OrgCust_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' It follows the Sale_ID decimal rules. The number is stored as given, with no lookup in this
    ''' class.
    ''' </summary>
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            If Me.m_Cust_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_Cust_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue = True) And (Me.m_Cust_ID.HasValue = False) Then
                Me.m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (Me.m_Cust_ID.HasValue = True) And (value.HasValue = False) Then
                Me.m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (value.HasValue = True) AndAlso (Me.m_Cust_ID.HasValue = True) AndAlso value.Equals(Me.m_Cust_ID) = False Then
                Me.m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    Private m_Card_No_TX As String
    Private m_OldCard_No_TX As String
    Private m_OrgCard_No_TX As String
    ''' <summary>
    ''' It follows the Void_YN rules. The string is stored and copied into the dto as given, with no
    ''' format check here.
    ''' </summary>
    Public Property Card_No_TX() As String
        Get
            Return Me.m_Card_No_TX
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Card_No_TX) = True) Then
                Me.m_Card_No_TX = Value
                NotifyPropertyChanged("Card_No_TX")
            ElseIf (String.IsNullOrEmpty(Me.m_Card_No_TX) = False And String.IsNullOrEmpty(Value) = True) Then
                Me.m_Card_No_TX = Value
                NotifyPropertyChanged("Card_No_TX")
            ElseIf (String.IsNullOrEmpty(Value) = False) AndAlso (String.IsNullOrEmpty(Me.m_Card_No_TX) = False) AndAlso Value.Equals(Me.m_Card_No_TX) = False Then
                Me.m_Card_No_TX = Value
                NotifyPropertyChanged("Card_No_TX")
            End If
        End Set
    End Property

    Private m_FullName As String
    Private m_OldFullName As String
    Private m_OrgFullName As String
    ''' <summary>
    ''' It follows the Void_YN rules, so a name set as "" over Nothing stays Nothing.
    ''' </summary>
    Public Property FullName() As String
        Get
            Return Me.m_FullName
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_FullName) = True) Then
                Me.m_FullName = Value
                NotifyPropertyChanged("FullName")
            ElseIf (String.IsNullOrEmpty(Me.m_FullName) = False And String.IsNullOrEmpty(Value) = True) Then
                Me.m_FullName = Value
                NotifyPropertyChanged("FullName")
            ElseIf (String.IsNullOrEmpty(Value) = False) AndAlso (String.IsNullOrEmpty(Me.m_FullName) = False) AndAlso Value.Equals(Me.m_FullName) = False Then
                Me.m_FullName = Value
                NotifyPropertyChanged("FullName")
            End If
        End Set
    End Property

    Private m_Sale_Sts_CD As String
    Private m_OldSale_Sts_CD As String
    Private m_OrgSale_Sts_CD As String
    ''' <summary>
    ''' It follows the Void_YN rules. The code is not checked against any list of values here.
    ''' </summary>
    Public Property Sale_Sts_CD() As String
        Get
            Return Me.m_Sale_Sts_CD
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Sale_Sts_CD) = True) Then
                Me.m_Sale_Sts_CD = Value
                NotifyPropertyChanged("Sale_Sts_CD")
            ElseIf (String.IsNullOrEmpty(Me.m_Sale_Sts_CD) = False And String.IsNullOrEmpty(Value) = True) Then
                Me.m_Sale_Sts_CD = Value
                NotifyPropertyChanged("Sale_Sts_CD")
            ElseIf (String.IsNullOrEmpty(Value) = False) AndAlso (String.IsNullOrEmpty(Me.m_Sale_Sts_CD) = False) AndAlso Value.Equals(Me.m_Sale_Sts_CD) = False Then
                Me.m_Sale_Sts_CD = Value
                NotifyPropertyChanged("Sale_Sts_CD")
            End If
        End Set
    End Property

    Private m_StoreName As Nullable(Of Decimal)
    Private m_OldStoreName As Nullable(Of Decimal)
    Private m_OrgStoreName As Nullable(Of Decimal)
    ''' <summary>
    ''' It is typed as a nullable Decimal, so it uses the Sale_ID setter rules rather than the
    ''' string rules of the properties around it.
    ''' </summary>
    Public Property StoreName() As Nullable(Of Decimal)
        Get
            If Me.m_StoreName.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(Me.m_StoreName.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue = True) And (Me.m_StoreName.HasValue = False) Then
                Me.m_StoreName = value
                NotifyPropertyChanged("StoreName")
            ElseIf (Me.m_StoreName.HasValue = True) And (value.HasValue = False) Then
                Me.m_StoreName = value
                NotifyPropertyChanged("StoreName")
            ElseIf (value.HasValue = True) AndAlso (Me.m_StoreName.HasValue = True) AndAlso value.Equals(Me.m_StoreName) = False Then
                Me.m_StoreName = value
                NotifyPropertyChanged("StoreName")
            End If
        End Set
    End Property

    Private m_Store_Number_TX As String
    Private m_OldStore_Number_TX As String
    Private m_OrgStore_Number_TX As String
    ''' <summary>
    ''' This is a string, unlike StoreName, so it follows the Void_YN rules.
    ''' </summary>
    Public Property Store_Number_TX() As String
        Get
            Return Me.m_Store_Number_TX
        End Get
        Set(ByVal Value As String)
            If (String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(Me.m_Store_Number_TX) = True) Then
                Me.m_Store_Number_TX = Value
                NotifyPropertyChanged("Store_Number_TX")
            ElseIf (String.IsNullOrEmpty(Me.m_Store_Number_TX) = False And String.IsNullOrEmpty(Value) = True) Then
                Me.m_Store_Number_TX = Value
                NotifyPropertyChanged("Store_Number_TX")
            ElseIf (String.IsNullOrEmpty(Value) = False) AndAlso (String.IsNullOrEmpty(Me.m_Store_Number_TX) = False) AndAlso Value.Equals(Me.m_Store_Number_TX) = False Then
                Me.m_Store_Number_TX = Value
                NotifyPropertyChanged("Store_Number_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the value captured by the last AcceptChanges, and Nothing before the first one.
    ''' </summary>
    Public ReadOnly Property OriginalSale_ID() As Nullable(Of Decimal)
        Get
            ' The Org* field is returned directly. No explicit copy is needed, because a Nullable
            ' is a structure and is copied on return.
            Return m_OrgSale_ID
        End Get
    End Property

    ''' <summary>
    ''' Like every Original* property, it has no setter. AcceptChanges is the only writer of its
    ''' field.
    ''' </summary>
    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Num_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgReg_Num_NR
        End Get
    End Property

    Public ReadOnly Property OriginalUser_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgUser_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInvoice_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgInvoice_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPOS_Sale_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgPOS_Sale_NR
        End Get
    End Property

    Public ReadOnly Property OriginalTrans_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgTrans_DT
        End Get
    End Property

    Public ReadOnly Property OriginalSale_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgSale_DT
        End Get
    End Property

    ''' <summary>
    ''' It keeps exactly the string that was held at AcceptChanges. Nothing and "" therefore stay
    ''' distinct here, even though the Void_YN setter treats them alike on input.
    ''' </summary>
    Public ReadOnly Property OriginalVoid_YN() As String
        Get
            Return m_OrgVoid_YN
        End Get
    End Property

    ''' <summary>
    ''' For example, after a load of 10 with Accept True and then a set to 12, Total_NR is 12 while
    ''' this stays 10 until the next AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalTotal_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgTotal_NR
        End Get
    End Property

    Public ReadOnly Property OriginalTrans_Complete_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgTrans_Complete_DT
        End Get
    End Property

    Public ReadOnly Property OriginalTrans_UID() As String
        Get
            Return m_OrgTrans_UID
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    ''' <summary>
    ''' CancelEdit restores the BeginEdit snapshot, not this baseline, so after a cancel the current
    ''' Mod_DT and this value can still differ.
    ''' </summary>
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCust_Info_TX() As String
        Get
            Return m_OrgCust_Info_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItemNum() As Nullable(Of Decimal)
        Get
            Return m_OrgItemNum
        End Get
    End Property

    Public ReadOnly Property OriginalItemTotal() As Nullable(Of Decimal)
        Get
            Return m_OrgItemTotal
        End Get
    End Property

    Public ReadOnly Property OriginalSaleTotal() As Nullable(Of Decimal)
        Get
            Return m_OrgSaleTotal
        End Get
    End Property

    Public ReadOnly Property OriginalUsers_UserID() As Nullable(Of Decimal)
        Get
            Return m_OrgUsers_UserID
        End Get
    End Property

    Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCard_No_TX() As String
        Get
            Return m_OrgCard_No_TX
        End Get
    End Property

    Public ReadOnly Property OriginalFullName() As String
        Get
            Return m_OrgFullName
        End Get
    End Property

    Public ReadOnly Property OriginalSale_Sts_CD() As String
        Get
            Return m_OrgSale_Sts_CD
        End Get
    End Property

    Public ReadOnly Property OriginalStoreName() As Nullable(Of Decimal)
        Get
            Return m_OrgStoreName
        End Get
    End Property

    Public ReadOnly Property OriginalStore_Number_TX() As String
        Get
            Return m_OrgStore_Number_TX
        End Get
    End Property

    ''' <summary>
    ''' Returns Sale_ID boxed as Object, which is Nothing until an ID is assigned.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' A Nullable with no value boxes to Nothing, and one with a value boxes to a plain
            ' Decimal, not a boxed Nullable. Callers therefore receive either Nothing or a
            ' Decimal.
            Return Sale_ID
        End Get
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' A record loaded this way starts with its Original* values equal to the dto's values, as
    ''' filtered by the setter rules.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Sale)
        ' Loads and accepts, so the loaded values become the Original* baseline.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' StartDataLoad and EndDataLoad bracket the property writes. m_Dto is kept because
    ''' LoadDataInChildDtos reads its child arrays after the fields are set. A Nothing dto throws at
    ''' dto.DtoGUID after StartDataLoad has run, so EndDataLoad is not reached.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Sale, ByVal Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        ' The GUID is taken from the dto, so it round-trips: GetDto sends the same GUID back
        ' unchanged.
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken straight from the dto with no check. A dto marked deleted still loads
        ' all its fields like any other.
        Me.IsDeleted = dto.IsDeleted
        ' Values go through the setters, so the setter rules apply. A Nothing field in the dto
        ' clears a held value, but "" over Nothing leaves Nothing, and 5.00 over 5.0 keeps 5.0.
        Me.Sale_ID = dto.Sale_ID
        Me.Store_ID = dto.Store_ID
        Me.Reg_Num_NR = dto.Reg_Num_NR
        Me.User_ID = dto.User_ID
        Me.Invoice_ID = dto.Invoice_ID
        Me.POS_Sale_NR = dto.POS_Sale_NR
        Me.Trans_DT = dto.Trans_DT
        Me.Sale_DT = dto.Sale_DT
        Me.Void_YN = dto.Void_YN
        Me.Total_NR = dto.Total_NR
        Me.Trans_Complete_DT = dto.Trans_Complete_DT
        Me.Trans_UID = dto.Trans_UID
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Activ_YN = dto.Activ_YN
        Me.Cust_Info_TX = dto.Cust_Info_TX
        Me.ItemNum = dto.ItemNum
        Me.ItemTotal = dto.ItemTotal
        Me.SaleTotal = dto.SaleTotal
        Me.Users_UserID = dto.Users_UserID
        Me.Cust_ID = dto.Cust_ID
        Me.Card_No_TX = dto.Card_No_TX
        Me.FullName = dto.FullName
        Me.Sale_Sts_CD = dto.Sale_Sts_CD
        Me.StoreName = dto.StoreName
        Me.Store_Number_TX = dto.Store_Number_TX

        ' EndDataLoad runs before AcceptChanges and the child merge, so those two steps happen
        ' outside the StartDataLoad and EndDataLoad bracket.
        Me.EndDataLoad()
        ' Accepting happens before the children are merged, so the Original* values cover this
        ' record's own fields only. With Accept False the Original* values stay as they were.
        If Accept Then AcceptChanges()
        ' The children are merged whether Accept is True or False. Each child collection's
        ' MergeDtos decides how its array is applied.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a fresh dto on every call and replaces m_Dto with it.
    ''' </summary>
    Public Function GetDto() As dtoV_Sale
        ' Because m_Dto is replaced, the dto last loaded by LoadDataFromDto is no longer held by
        ' this object after GetDto runs.
        m_Dto = New dtoV_Sale
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted wins. An inserted record that was also edited is sent with IsInserted only, and
        ' HasChanges is left at its default.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            ' An unchanged record gets neither flag. GetChildDtos and the collection Update shown
            ' here filter on the same two flags before they call GetDto.
            m_Dto.HasChanges = True
        End If
        ' The values are read through the getters. Each Nullable reaches the dto as a copy, and
        ' each string exactly as held, whether "" or Nothing.
        m_Dto.Sale_ID = Me.Sale_ID
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Reg_Num_NR = Me.Reg_Num_NR
        m_Dto.User_ID = Me.User_ID
        m_Dto.Invoice_ID = Me.Invoice_ID
        m_Dto.POS_Sale_NR = Me.POS_Sale_NR
        m_Dto.Trans_DT = Me.Trans_DT
        m_Dto.Sale_DT = Me.Sale_DT
        m_Dto.Void_YN = Me.Void_YN
        m_Dto.Total_NR = Me.Total_NR
        m_Dto.Trans_Complete_DT = Me.Trans_Complete_DT
        m_Dto.Trans_UID = Me.Trans_UID
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Cust_Info_TX = Me.Cust_Info_TX
        m_Dto.ItemNum = Me.ItemNum
        m_Dto.ItemTotal = Me.ItemTotal
        m_Dto.SaleTotal = Me.SaleTotal
        m_Dto.Users_UserID = Me.Users_UserID
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.Card_No_TX = Me.Card_No_TX
        m_Dto.FullName = Me.FullName
        m_Dto.Sale_Sts_CD = Me.Sale_Sts_CD
        m_Dto.StoreName = Me.StoreName
        m_Dto.Store_Number_TX = Me.Store_Number_TX
        ' This must come after m_Dto is replaced, because it writes the child arrays into the new
        ' dto.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies this record's own fields only: no children, no IsDeleted, and no Original* baseline,
    ''' since AcceptChanges is not called. The new object comes from the parameterless constructor,
    ''' so it has its own fresh child collections, registered by LoadNew.
    ''' </summary>
    Public Function GetClone() As V_Sale
        Dim Result As New V_Sale
        ' The clone gets a new GUID, so it is a separate transfer object from its source. Sale_ID
        ' is still copied, so both share the same PkId.
        Result.DtoGUID = Guid.NewGuid
        ' The values go through the clone's setters starting from empty fields, so each held value
        ' is stored as it is and notifies. The exception is a source string of "", which stays
        ' Nothing in the clone; for example, a source Void_YN of "" gives a clone Void_YN of
        ' Nothing.
        Result.Sale_ID = Me.Sale_ID
        Result.Store_ID = Me.Store_ID
        Result.Reg_Num_NR = Me.Reg_Num_NR
        Result.User_ID = Me.User_ID
        Result.Invoice_ID = Me.Invoice_ID
        Result.POS_Sale_NR = Me.POS_Sale_NR
        Result.Trans_DT = Me.Trans_DT
        Result.Sale_DT = Me.Sale_DT
        Result.Void_YN = Me.Void_YN
        Result.Total_NR = Me.Total_NR
        Result.Trans_Complete_DT = Me.Trans_Complete_DT
        Result.Trans_UID = Me.Trans_UID
        Result.Creat_BY = Me.Creat_BY
        Result.Creat_DT = Me.Creat_DT
        Result.Mod_BY = Me.Mod_BY
        Result.Mod_DT = Me.Mod_DT
        Result.Activ_YN = Me.Activ_YN
        Result.Cust_Info_TX = Me.Cust_Info_TX
        Result.ItemNum = Me.ItemNum
        Result.ItemTotal = Me.ItemTotal
        Result.SaleTotal = Me.SaleTotal
        Result.Users_UserID = Me.Users_UserID
        Result.Cust_ID = Me.Cust_ID
        Result.Card_No_TX = Me.Card_No_TX
        Result.FullName = Me.FullName
        Result.Sale_Sts_CD = Me.Sale_Sts_CD
        Result.StoreName = Me.StoreName
        Result.Store_Number_TX = Me.Store_Number_TX
        ' The clone's ParentList, IsInserted and HasChanges are not set here. They stay as the
        ' parameterless constructor and the base class leave them.
        Return Result
    End Function

#End Region


End Class
