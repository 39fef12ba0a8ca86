Imports PosCommon
Imports GalriVik
Imports System.ComponentModel


''' <summary>
''' One pick list line. Each data column is held three times: the current value; an Old copy that
''' BeginEdit takes and CancelEdit restores; and an Org copy that AcceptChanges takes and the
''' Original* properties expose. The properties at the top are not columns. They either derive case
''' and skid figures from the unit columns or hold display flags.
''' </summary>
Public Class V_PickListItem
    Inherits BaseBizDataObject

#Region "----------  Local Work properties------------- "

    Private m_Order As Decimal
    Private m_Picked As Decimal

    ''' <summary>
    ''' Backing field for IsSoldOut. Only the property setter writes it, so it changes only when a
    ''' caller assigns IsSoldOut.
    ''' </summary>
    Private m_IsSoldOut As Boolean

    ''' <summary>
    ''' Not part of the dto, the edit snapshot or GetClone.
    ''' </summary>
    Public Property IsSoldOut As Boolean
        Get
            Return m_IsSoldOut
        End Get

        Set(value As Boolean)
            m_IsSoldOut = value
        End Set
    End Property

    ''' <summary>
    ''' Ordered quantity in cases, with Ordered_NR holding units and order_qty_nr the case size.
    ''' </summary>
    Public Property OrderUnbound As Decimal
        Get
            ' A null, zero or negative case size returns 0, which also keeps the division below
            ' from meeting zero or Nothing. Any positive case size divides, including one below 1.
            ' For example, 36 ordered at 12 per case reads as 3, and a null Ordered_NR reads as 0.
            If order_qty_nr > 0 Then
                ' Reaching this branch means order_qty_nr holds a value. In VB, comparing a null
                ' nullable gives Nothing, which If treats as False, so the Else covers a null size
                ' as well as zero and negative sizes.
                Dim d1 As Decimal = 0
                ' Ordered_NR is checked on its own because a line can have a case size but no
                ' ordered units. CDec on a null nullable would throw, so the HasValue test must
                ' stay in front of it.
                If Ordered_NR.HasValue Then d1 = CDec(Ordered_NR)
                ' Dividing a Decimal by the nullable case size gives a nullable result, and CDec
                ' unwraps it. It cannot be null here because the branch test proved a positive
                ' size. A size of 0.5 doubles the units, so 3 ordered reads as 6.
                Return CDec(d1 / order_qty_nr)
            Else
                Return 0
            End If
        End Get

        Set(value As Decimal)
            ' The setter uses the case size only when it is above 1. A null, zero, negative or
            ' fractional size leaves the value in units. For example, 2.5 at 12 per case stores 30
            ' in Ordered_NR.
            Dim d1 As Decimal = 1

            ' d1 stays 1 unless a size greater than 1 is present. Testing HasValue first means a
            ' null case size never reaches the comparison and simply leaves the multiplier at 1.
            If order_qty_nr.HasValue Then
                If order_qty_nr > 1 Then
                    d1 = CDec(order_qty_nr)
                End If
            End If

            ' Goes through the Ordered_NR setter, so the change is reported under the name
            ' Ordered_NR.
            Ordered_NR = value * d1
        End Set
    End Property

    ''' <summary>
    ''' Picked quantity in cases, read from Qty_NR in units. A null Qty_NR reads as 0, and a case
    ''' size that is null or 1 or less divides by 1. For example, 30 picked at 12 per case reads as
    ''' 2.5.
    ''' </summary>
    Public Property PickedCasesUnbound As Decimal
        Get
            Dim d1 As Decimal = 1
            If order_qty_nr.HasValue Then
                If order_qty_nr > 1 Then
                    d1 = CDec(order_qty_nr)
                End If
            End If


            Dim d2 As Decimal = 0
            ' Qty_NR is read through its getter. This sees the units currently stored, whether
            ' they came from this property's setter, a direct Qty_NR write or a dto load.
            If Qty_NR.HasValue Then d2 = CDec(Qty_NR)

            ' d1 is at least 1 here, so the division never fails. A negative Qty_NR gives a
            ' negative case count. For example, -24 at 12 per case reads as -2.
            Return d2 / d1
        End Get


        Set(value As Decimal)
            ' Same divisor rule as the getter, so writing and reading back use one factor. For
            ' example, 2.5 cases at 12 per case stores 30 in Qty_NR, and the change is reported
            ' under Qty_NR.
            Dim dOr As Decimal = 1
            If order_qty_nr.HasValue Then
                If order_qty_nr > 1 Then
                    ' CType unwraps the nullable. Reaching it requires a value above 1, so it
                    ' cannot throw.
                    dOr = CType(order_qty_nr, Decimal)
                End If
            End If

            ' Assigning a Decimal to the nullable property wraps it. Setting 0 cases therefore
            ' stores 0, never Nothing, so a picked quantity cannot be cleared through this
            ' property.
            Qty_NR = value * dOr
        End Set
    End Property

    ''' <summary>
    ''' Order multiple in cases. For example, a multiple of 24 at 12 per case gives 2. A null, zero
    ''' or negative multiple returns 0.
    ''' </summary>
    Public ReadOnly Property Order_Multiple_Cases As Decimal
        Get
            ' A null multiple makes this comparison Nothing, which If treats as False. Null, zero
            ' and negative multiples therefore all take the Else branch.
            If Order_Multiple_NR > 0 Then
                Dim d1 As Decimal = 0
                ' At this point the multiple is known to be positive, so d1 receives it in units.
                If Order_Multiple_NR.HasValue Then d1 = CType(Order_Multiple_NR, Decimal)
                ' A null or zero case size counts as 1, as in Cases_Per_Skid_Qty.
                Dim dCase As Decimal = order_qty_nr.GetValueOrDefault()
                ' Only zero is replaced. A fractional or negative case size divides as it is, so a
                ' multiple of 24 at 0.5 per case gives 48, and at -12 per case gives -2.
                If (dCase = 0) Then dCase = 1
                Return d1 / dCase
            Else
                Return 0
            End If
        End Get
    End Property
    ''' <summary>
    ''' Available quantity in cases, using the same divisor rule as PickedCasesUnbound. For example,
    ''' 100 available at 12 per case gives 8.333…, and a null available quantity gives 0.
    ''' </summary>
    Public ReadOnly Property Qty_Available_Cases As Decimal
        Get
            Dim dOrqty As Decimal = 1
            If order_qty_nr.HasValue Then
                If order_qty_nr > 1 Then
                    dOrqty = CDec(order_qty_nr)
                End If
            End If

            Dim dqty As Decimal = 0
            ' CType on a null nullable would throw, so the HasValue test guards it. A null
            ' available quantity therefore reads as 0 cases rather than failing.
            If Qty_Available_Nr.HasValue Then dqty = CType(Qty_Available_Nr, Decimal)

            ' The divisor is at least 1, so this never divides by zero. With a case size of 12, 0
            ' available gives 0 and 6 available gives 0.5.
            Return dqty / dOrqty
        End Get
    End Property

    ''' <summary>
    ''' Skid quantity divided by the order multiple. For example, a skid of 240 with a multiple of
    ''' 24 gives 10. A null or zero multiple counts as 1 and a null skid as 0, so this never divides
    ''' by zero.
    ''' </summary>
    Public ReadOnly Property Order_Multiple_Per_Skid_Qty As Decimal
        Get
            Dim dMult As Decimal = Order_Multiple_NR.GetValueOrDefault()
            Dim dSkid As Decimal = Skid_NR.GetValueOrDefault()
            ' Only zero is replaced. A negative multiple gives a negative ratio, for example 240
            ' with -24 gives -10. A fractional one enlarges the ratio, for example 240 with 0.5
            ' gives 480.
            If (dMult = 0) Then dMult = 1
            Return dSkid / dMult

        End Get
    End Property

    ''' <summary>
    ''' Skid quantity divided by the case size. For example, 240 at 12 per case gives 20. Only a
    ''' null or zero case size is replaced by 1. Unlike the case conversions above, a fractional
    ''' size divides as it is.
    ''' </summary>
    Public ReadOnly Property Cases_Per_Skid_Qty As Decimal
        Get
            ' This has the same shape as Order_Multiple_Per_Skid_Qty but divides by the case size
            ' instead of the order multiple. The two can differ: skid 240, case 12 and multiple 24
            ' give 20 cases per skid but 10 multiples per skid.
            Dim dMult As Decimal = order_qty_nr.GetValueOrDefault()
            Dim dSkid As Decimal = Skid_NR.GetValueOrDefault()

            If (dMult = 0) Then dMult = 1
            ' With a null skid this returns 0 whatever the case size, because GetValueOrDefault
            ' supplied 0 as the dividend. A negative case size gives a negative result.
            Return dSkid / dMult

        End Get
    End Property

    Private m_Last_Order_Case_Qty As Decimal?
    ''' <summary>
    ''' Units value behind both Last_Order_Qty and Last_Order_Case_Qty. It is outside the column
    ''' set, so dto loads, BeginEdit, CancelEdit and AcceptChanges leave it unchanged.
    ''' </summary>
    Private m_Last_Order_Qty As Decimal?

    ''' <summary>
    ''' This is not a data column. It is not loaded from or written to the dto, is not in the edit
    ''' snapshot, and is not copied by GetClone.
    ''' </summary>
    Public Property Last_Order_Qty As Decimal?
        Get
            Return m_Last_Order_Qty
        End Get
        Set(value As Decimal?)
            m_Last_Order_Qty = value
        End Set
    End Property

    ''' <summary>
    ''' Last_Order_Qty in cases, or Nothing while Last_Order_Qty is Nothing. A null or zero case
    ''' size counts as 1. For example, 48 at 12 per case gives 4.
    ''' </summary>
    Public Property Last_Order_Case_Qty As Decimal?
        Get
            ' Returning Nothing rather than 0 keeps "no last order" apart from a last order of
            ' zero.
            If m_Last_Order_Qty Is Nothing Then
                Return Nothing
            Else
                ' The divisor is read on every call. Changing order_qty_nr later changes the
                ' reported case figure while the stored units stay the same: 48 units read as 4 at
                ' 12 per case and as 2 at 24.
                Dim dqty As Decimal = order_qty_nr.GetValueOrDefault()
                If (dqty = 0) Then dqty = 1
                ' Dividing the nullable by a Decimal gives a nullable, which is not null here
                ' because the test above ruled Nothing out. A negative case size is used as it is,
                ' so 48 at -12 reads as -4.
                Return m_Last_Order_Qty / dqty
            End If

        End Get
        Set(value As Decimal?)
            m_Last_Order_Case_Qty = value
            ' Stored back in units with the getter's divisor rule, so reading back gives the value.
            Dim dqty As Decimal = order_qty_nr.GetValueOrDefault()
            If (dqty = 0) Then dqty = 1
            ' Setting Nothing makes the lifted multiplication Nothing, which clears Last_Order_Qty
            ' so the getter returns Nothing again. Setting 4 at 12 per case stores 48. The case
            ' size used is the one in force at the moment of the set.
            m_Last_Order_Qty = value * dqty
        End Set
    End Property

    ''' <summary>
    ''' Display flags set from outside. Like IsSoldOut, they are left out of the dto, the edit
    ''' snapshot and GetClone. Within this class only Messages reads them.
    ''' </summary>
    Public Property RecentlyReceived As Boolean
    ''' <summary>
    ''' These are auto-properties, so setting a flag calls no NotifyPropertyChanged. Messages is
    ''' never named in any notification either, so this class does not tell anything bound to
    ''' Messages that a flag has changed.
    ''' </summary>
    Public Property ExpirationDateClose As Boolean
    Public Property ExpirationDateVeryClose As Boolean
    Public Property OnSale As Boolean
    ''' <summary>
    ''' Short marker string for the line. Markers always appear in this order: $ for on sale, !! or
    ''' ! for expiry, @, F, R. For example, on sale, very close to expiry and recently received
    ''' gives "$ !! R", and finished alone gives "F". With no flags the result is an empty string.
    ''' </summary>
    Public ReadOnly Property Messages As String
        Get
            Dim msg As String = ""
            ' $ is the only marker appended without a leading space, which is why it has to stay
            ' first. If the ! check ran before it, on sale plus close to expiry would give "!$"
            ' after trimming instead of "$ !".
            If (OnSale) Then msg &= "$"

            ' The very-close marker replaces the close one, so with both flags set only !! is
            ' added.
            If (ExpirationDateVeryClose) Then
                msg &= " !!"
            Else
                If (ExpirationDateClose) Then msg &= " !"

            End If

            ' if min qty order  = skid qty
            If Current_Min_Order_Qty_NR.HasValue AndAlso Skid_NR.HasValue AndAlso Current_Min_Order_Qty_NR = Skid_NR Then
                ' Both values must be present. Two Nothing values never add @.
                msg &= " @"
            End If


            ' A null Finished_YN counts as N, so only "Y" adds F.
            If If(Finished_YN, "N") = "Y" Then
                msg &= " F"
            End If

            ' R comes last. Finished and recently received together give "F R", and recently
            ' received alone gives "R" after trimming.
            If (RecentlyReceived) Then msg &= " R"

            ' Every marker after $ is added with a leading space. Trimming drops that space when $
            ' is absent, so the result never starts with a blank.
            Return msg.TrimStart()
        End Get
    End Property

#End Region

#Region " Special "
    ''' <summary>
    ''' Runs LoadNew from the base class. The constructor that takes column values does not.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' GetClone builds its copy through this constructor, so a clone starts from whatever state
        ' LoadNew sets before its columns are filled in.
        LoadNew()
    End Sub

#End Region

#Region "Public Constructors"
    ''' <summary>
    ''' Fills the backing fields directly, so no change checks run and NotifyPropertyChanged is
    ''' never called. Unlike the parameterless constructor, this does not call LoadNew. The
    ''' Original* values stay empty until AcceptChanges runs, and CancelEdit has nothing to restore
    ''' until BeginEdit runs.
    ''' </summary>
    Public Sub New(ByVal nTransfer_Dtl_ID As System.Nullable(Of Decimal), 
                   ByVal nTransfer_ID As System.Nullable(Of Decimal), 
                   ByVal nItem_ID As System.Nullable(Of Decimal), 
                   ByVal nQty_NR As System.Nullable(Of Decimal), 
                   ByVal nSource_Location_ID As System.Nullable(Of Decimal), 
                   ByVal nDestination_Location_ID As System.Nullable(Of Decimal), 
                   ByVal nCreat_DT As System.Nullable(Of Date), 
                   ByVal nCreat_BY As String, 
                   ByVal nMod_DT As System.Nullable(Of Date), 
                   ByVal nMod_BY As String, 
                   ByVal nActiv_YN As String, 
                   ByVal nStyle_TX As String, 
                   ByVal nSize_TX As String, 
                   ByVal nMfg_ID As System.Nullable(Of Decimal),
                   ByVal nColor_ID As System.Nullable(Of Decimal), 
                   ByVal nVendor_Name_TX As String, 
                   ByVal nColor_Name_TX As String, 
                   ByVal nItemNum As String, 
                   ByVal nRef_Unit_CD As System.Nullable(Of Decimal), 
                   ByVal nName_TX As String, 
                   ByVal nSourceLocation As String, 
                   ByVal nDestinationLocation As String,
                   ByVal nSource_Warehouse_ID As System.Nullable(Of Decimal), 
                   ByVal nDestination_Warehouse_ID As System.Nullable(Of Decimal), 
                   ByVal nQty_Available_Nr As System.Nullable(Of Decimal), 
                   ByVal nDest_Current_Qty_Available_Nr As System.Nullable(Of Decimal), 
                   ByVal nCategory_Name_TX As String, 
                   ByVal nDept_Name_TX As String, 
                   ByVal nCategory_ID As System.Nullable(Of Decimal), 
                   ByVal nDept_ID As System.Nullable(Of Decimal), 
                   ByVal nSubCategory_Name_Tx As String, 
                   ByVal nSell_Price_Nr As System.Nullable(Of Decimal), 
                   ByVal nReg_Price_Nr As System.Nullable(Of Decimal), 
                   ByVal nExp_DT As System.Nullable(Of Date), 
                   ByVal nDiscount_DT As System.Nullable(Of Date), 
                   ByVal nLast_Sellable_DT As System.Nullable(Of Date), 
                   ByVal nSource_Warehouse As String, 
                   ByVal nDest_Warehouse As String, 
                   ByVal nCost_NR As System.Nullable(Of Decimal), 
                   ByVal nLast_Cost_NR As System.Nullable(Of Decimal), 
                   ByVal norder_qty_nr As System.Nullable(Of Decimal), 
                   ByVal nSpecial_Price_NR As System.Nullable(Of Decimal), 
                   ByVal nWholesale_YN As String, 
                   ByVal nOrdered_NR As System.Nullable(Of Decimal), 
                   ByVal nFinished_YN As String, 
                   ByVal nLast_Received_DT As System.Nullable(Of Date), 
                   ByVal nCurrent_Min_Order_Qty_NR As System.Nullable(Of Decimal), 
                   ByVal nOrder_Multiple_NR As System.Nullable(Of Decimal), 
                   ByVal nSkid_NR As System.Nullable(Of Decimal), 
                   ByVal nOldest_Receive_DT As System.Nullable(Of Date))
		
        ' Writing the backing fields bypasses the setter rules. Nothing and an empty string
        ' therefore stay distinct here, and every value is stored exactly as passed, even one a
        ' setter would have skipped as equal.
        m_Transfer_Dtl_ID = nTransfer_Dtl_ID
        m_Transfer_ID = nTransfer_ID
        m_Item_ID = nItem_ID
        m_Qty_NR = nQty_NR
        m_Source_Location_ID = nSource_Location_ID
        m_Destination_Location_ID = nDestination_Location_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Mfg_ID = nMfg_ID
        m_Color_ID = nColor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Color_Name_TX = nColor_Name_TX
        m_ItemNum = nItemNum
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Name_TX = nName_TX
        m_SourceLocation = nSourceLocation
        m_DestinationLocation = nDestinationLocation
        m_Source_Warehouse_ID = nSource_Warehouse_ID
        m_Destination_Warehouse_ID = nDestination_Warehouse_ID
        m_Qty_Available_Nr = nQty_Available_Nr
        m_Dest_Current_Qty_Available_Nr = nDest_Current_Qty_Available_Nr
        m_Category_Name_TX = nCategory_Name_TX
        m_Dept_Name_TX = nDept_Name_TX
        m_Category_ID = nCategory_ID
        m_Dept_ID = nDept_ID
        m_SubCategory_Name_Tx = nSubCategory_Name_Tx
        m_Sell_Price_Nr = nSell_Price_Nr
        m_Reg_Price_Nr = nReg_Price_Nr
        m_Exp_DT = nExp_DT
        m_Discount_DT = nDiscount_DT
        m_Last_Sellable_DT = nLast_Sellable_DT
        m_Source_Warehouse = nSource_Warehouse
        m_Dest_Warehouse = nDest_Warehouse
        m_Cost_NR = nCost_NR
        m_Last_Cost_NR = nLast_Cost_NR
        ' The case size is stored like any other column. The case properties compute from it only
        ' when read, so the order of assignments here does not affect them.
        m_order_qty_nr = norder_qty_nr
        m_Special_Price_NR = nSpecial_Price_NR
        m_Wholesale_YN = nWholesale_YN
        ' Ordered units arrive in units, like Qty_NR. OrderUnbound and PickedCasesUnbound divide
        ' them by the case size only when read.
        m_Ordered_NR = nOrdered_NR
        m_Finished_YN = nFinished_YN
        m_Last_Received_DT = nLast_Received_DT
        m_Current_Min_Order_Qty_NR = nCurrent_Min_Order_Qty_NR
        m_Order_Multiple_NR = nOrder_Multiple_NR
        m_Skid_NR = nSkid_NR
        ' m_Dto is not set here. It stays Nothing until GetDto or LoadDataFromDto fills it.
        m_Oldest_Receive_DT = nOldest_Receive_DT
    End Sub
#End Region

#Region " Parent List "
    ''' <summary>
    ''' Declared Friend, so code in the same assembly can set it without going through the property.
    ''' CancelEdit uses it to drop a new line. With no parent list, a cancelled new line stays where
    ''' it is.
    ''' </summary>
    Friend m_ParentList As V_PickListItemCollection
    ''' <summary>
    ''' The property adds no checks, so any collection or Nothing can be stored. Storing it does not
    ''' add this line to that collection. CancelEdit only ever removes the line from it.
    ''' </summary>
    Public Property ParentList() As V_PickListItemCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_PickListItemCollection)
            m_ParentList = value
        End Set
    End Property
#End Region

#Region " Old Values "
    ''' <summary>
    ''' Snapshot taken by BeginEdit and restored by CancelEdit. It is kept apart from the Org
    ''' fields, which hold the values as of the last AcceptChanges.
    ''' </summary>
    Private m_OldTransfer_Dtl_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Like every Old field here, it is written only by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Private m_OldTransfer_ID As System.Nullable(Of Decimal)
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Holds units. Restoring it also restores PickedCasesUnbound, because that figure is computed
    ''' from Qty_NR.
    ''' </summary>
    Private m_OldQty_NR As System.Nullable(Of Decimal)
    Private m_OldSource_Location_ID As System.Nullable(Of Decimal)
    Private m_OldDestination_Location_ID As System.Nullable(Of Decimal)
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldMfg_ID As System.Nullable(Of Decimal)
    Private m_OldColor_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String
    Private m_OldColor_Name_TX As String
    Private m_OldItemNum As String
    Private m_OldRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldSourceLocation As String
    Private m_OldDestinationLocation As String
    Private m_OldSource_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_OldDestination_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_OldQty_Available_Nr As System.Nullable(Of Decimal)
    Private m_OldDest_Current_Qty_Available_Nr As System.Nullable(Of Decimal)
    Private m_OldCategory_Name_TX As String
    Private m_OldDept_Name_TX As String
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldDept_ID As System.Nullable(Of Decimal)
    Private m_OldSubCategory_Name_Tx As String
    Private m_OldSell_Price_Nr As System.Nullable(Of Decimal)
    Private m_OldReg_Price_Nr As System.Nullable(Of Decimal)
    Private m_OldExp_DT As System.Nullable(Of Date)
    Private m_OldDiscount_DT As System.Nullable(Of Date)
    Private m_OldLast_Sellable_DT As System.Nullable(Of Date)
    Private m_OldSource_Warehouse As String
    Private m_OldDest_Warehouse As String
    Private m_OldCost_NR As System.Nullable(Of Decimal)
    Private m_OldLast_Cost_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Restoring the case size changes every case figure at once. If an edit moved it from 12 to
    ''' 24, a cancel brings 36 ordered units back from 1.5 cases to 3.
    ''' </summary>
    Private m_Oldorder_qty_nr As System.Nullable(Of Decimal)
    Private m_OldSpecial_Price_NR As System.Nullable(Of Decimal)
    Private m_OldWholesale_YN As String
    ''' <summary>
    ''' OrderUnbound writes land in the Ordered_NR field, so CancelEdit undoes them through this
    ''' snapshot.
    ''' </summary>
    Private m_OldOrdered_NR As System.Nullable(Of Decimal)
    Private m_OldFinished_YN As String
    Private m_OldLast_Received_DT As System.Nullable(Of Date)
    Private m_OldCurrent_Min_Order_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldOrder_Multiple_NR As System.Nullable(Of Decimal)
    Private m_OldSkid_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Last of the snapshot fields. The unbound values and flags at the top of the class have no
    ''' Old copy, so CancelEdit cannot bring them back.
    ''' </summary>
    Private m_OldOldest_Receive_DT As System.Nullable(Of Date)
#End Region

#Region " Overrides "
    ''' <summary>
    ''' Makes the current column values the Original* values, then lets the base class finish.
    ''' Unbound properties and flags are not part of this.
    ''' </summary>
    Public Overloads Overrides Sub AcceptChanges() 
		
        ' Copies go field to field, so the Org values equal what is actually stored, even where a
        ' setter refused a change, such as Nothing kept over an empty string. This override calls
        ' NotifyPropertyChanged for none of the Original* properties.
        m_OrgTransfer_Dtl_ID = m_Transfer_Dtl_ID
        m_OrgTransfer_ID = m_Transfer_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgSource_Location_ID = m_Source_Location_ID
        m_OrgDestination_Location_ID = m_Destination_Location_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgColor_ID = m_Color_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgItemNum = m_ItemNum
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgName_TX = m_Name_TX
        m_OrgSourceLocation = m_SourceLocation
        m_OrgDestinationLocation = m_DestinationLocation
        m_OrgSource_Warehouse_ID = m_Source_Warehouse_ID
        m_OrgDestination_Warehouse_ID = m_Destination_Warehouse_ID
        m_OrgQty_Available_Nr = m_Qty_Available_Nr
        m_OrgDest_Current_Qty_Available_Nr = m_Dest_Current_Qty_Available_Nr
        m_OrgCategory_Name_TX = m_Category_Name_TX
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgCategory_ID = m_Category_ID
        m_OrgDept_ID = m_Dept_ID
        m_OrgSubCategory_Name_Tx = m_SubCategory_Name_Tx
        m_OrgSell_Price_Nr = m_Sell_Price_Nr
        m_OrgReg_Price_Nr = m_Reg_Price_Nr
        m_OrgExp_DT = m_Exp_DT
        m_OrgDiscount_DT = m_Discount_DT
        m_OrgLast_Sellable_DT = m_Last_Sellable_DT
        m_OrgSource_Warehouse = m_Source_Warehouse
        m_OrgDest_Warehouse = m_Dest_Warehouse
        m_OrgCost_NR = m_Cost_NR
        m_OrgLast_Cost_NR = m_Last_Cost_NR
        m_Orgorder_qty_nr = m_order_qty_nr
        m_OrgSpecial_Price_NR = m_Special_Price_NR
        m_OrgWholesale_YN = m_Wholesale_YN
        m_OrgOrdered_NR = m_Ordered_NR
        m_OrgFinished_YN = m_Finished_YN
        m_OrgLast_Received_DT = m_Last_Received_DT
        m_OrgCurrent_Min_Order_Qty_NR = m_Current_Min_Order_Qty_NR
        m_OrgOrder_Multiple_NR = m_Order_Multiple_NR
        m_OrgSkid_NR = m_Skid_NR
        m_OrgOldest_Receive_DT = m_Oldest_Receive_DT
        ' The Org copies are taken before the base call, so the base AcceptChanges runs with
        ' Original* already equal to the current values.
        MyBase.AcceptChanges()
    End Sub


    ''' <summary>
    ''' Only the first call takes the snapshot. Further calls while m_Editing is True keep it, so
    ''' CancelEdit returns to the state before the first BeginEdit.
    ''' </summary>
    Public Overloads Overrides Sub BeginEdit() 
        ' In this class only BeginEdit and CancelEdit set m_Editing, so the snapshot taken here
        ' survives until a CancelEdit ends the edit.
        If Not m_Editing Then
			
            ' Copies go field to field, so no setter runs and no notification fires. Null values
            ' stay null and strings keep their references.
            m_OldTransfer_Dtl_ID = m_Transfer_Dtl_ID 
            m_OldTransfer_ID = m_Transfer_ID 
            m_OldItem_ID = m_Item_ID 
            m_OldQty_NR = m_Qty_NR 
            m_OldSource_Location_ID = m_Source_Location_ID 
            m_OldDestination_Location_ID = m_Destination_Location_ID 
            m_OldCreat_DT = m_Creat_DT 
            m_OldCreat_BY = m_Creat_BY 
            m_OldMod_DT = m_Mod_DT 
            m_OldMod_BY = m_Mod_BY 
            m_OldActiv_YN = m_Activ_YN 
            m_OldStyle_TX = m_Style_TX 
            m_OldSize_TX = m_Size_TX 
            m_OldMfg_ID = m_Mfg_ID 
            m_OldColor_ID = m_Color_ID 
            m_OldVendor_Name_TX = m_Vendor_Name_TX 
            m_OldColor_Name_TX = m_Color_Name_TX 
            m_OldItemNum = m_ItemNum 
            m_OldRef_Unit_CD = m_Ref_Unit_CD 
            m_OldName_TX = m_Name_TX 
            m_OldSourceLocation = m_SourceLocation 
            m_OldDestinationLocation = m_DestinationLocation 
            m_OldSource_Warehouse_ID = m_Source_Warehouse_ID 
            m_OldDestination_Warehouse_ID = m_Destination_Warehouse_ID 
            m_OldQty_Available_Nr = m_Qty_Available_Nr 
            m_OldDest_Current_Qty_Available_Nr = m_Dest_Current_Qty_Available_Nr 
            m_OldCategory_Name_TX = m_Category_Name_TX 
            m_OldDept_Name_TX = m_Dept_Name_TX 
            m_OldCategory_ID = m_Category_ID 
            m_OldDept_ID = m_Dept_ID 
            m_OldSubCategory_Name_Tx = m_SubCategory_Name_Tx 
            m_OldSell_Price_Nr = m_Sell_Price_Nr 
            m_OldReg_Price_Nr = m_Reg_Price_Nr 
            m_OldExp_DT = m_Exp_DT 
            m_OldDiscount_DT = m_Discount_DT 
            m_OldLast_Sellable_DT = m_Last_Sellable_DT 
            m_OldSource_Warehouse = m_Source_Warehouse 
            m_OldDest_Warehouse = m_Dest_Warehouse 
            m_OldCost_NR = m_Cost_NR 
            m_OldLast_Cost_NR = m_Last_Cost_NR 
            m_Oldorder_qty_nr = m_order_qty_nr 
            m_OldSpecial_Price_NR = m_Special_Price_NR 
            m_OldWholesale_YN = m_Wholesale_YN 
            m_OldOrdered_NR = m_Ordered_NR 
            m_OldFinished_YN = m_Finished_YN 
            m_OldLast_Received_DT = m_Last_Received_DT 
            m_OldCurrent_Min_Order_Qty_NR = m_Current_Min_Order_Qty_NR 
            m_OldOrder_Multiple_NR = m_Order_Multiple_NR 
            m_OldSkid_NR = m_Skid_NR 
            m_OldOldest_Receive_DT = m_Oldest_Receive_DT 
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot straight into the fields, so NotifyPropertyChanged is not called for
    ''' any restored value. Only data columns come back. IsSoldOut, the display flags,
    ''' Last_Order_Qty and DtoGUID keep their edited values.
    ''' </summary>
    Public Overloads Overrides Sub CancelEdit() 
        ' Without an open edit the fields are left alone. The Old fields may still hold a snapshot
        ' from an edit that already ended, and restoring it would undo later changes.
        If m_Editing Then
			
            m_Transfer_Dtl_ID = m_OldTransfer_Dtl_ID 
            m_Transfer_ID = m_OldTransfer_ID 
            m_Item_ID = m_OldItem_ID 
            ' Restoring Qty_NR moves PickedCasesUnbound back as well, but no notification is
            ' raised for either, so bound views are not told of the restore by this class.
            m_Qty_NR = m_OldQty_NR 
            m_Source_Location_ID = m_OldSource_Location_ID 
            m_Destination_Location_ID = m_OldDestination_Location_ID 
            m_Creat_DT = m_OldCreat_DT 
            m_Creat_BY = m_OldCreat_BY 
            m_Mod_DT = m_OldMod_DT 
            m_Mod_BY = m_OldMod_BY 
            m_Activ_YN = m_OldActiv_YN 
            m_Style_TX = m_OldStyle_TX 
            m_Size_TX = m_OldSize_TX 
            m_Mfg_ID = m_OldMfg_ID 
            m_Color_ID = m_OldColor_ID 
            m_Vendor_Name_TX = m_OldVendor_Name_TX 
            m_Color_Name_TX = m_OldColor_Name_TX 
            m_ItemNum = m_OldItemNum 
            m_Ref_Unit_CD = m_OldRef_Unit_CD 
            m_Name_TX = m_OldName_TX 
            m_SourceLocation = m_OldSourceLocation 
            m_DestinationLocation = m_OldDestinationLocation 
            m_Source_Warehouse_ID = m_OldSource_Warehouse_ID 
            m_Destination_Warehouse_ID = m_OldDestination_Warehouse_ID 
            m_Qty_Available_Nr = m_OldQty_Available_Nr 
            m_Dest_Current_Qty_Available_Nr = m_OldDest_Current_Qty_Available_Nr 
            m_Category_Name_TX = m_OldCategory_Name_TX 
            m_Dept_Name_TX = m_OldDept_Name_TX 
            m_Category_ID = m_OldCategory_ID 
            m_Dept_ID = m_OldDept_ID 
            m_SubCategory_Name_Tx = m_OldSubCategory_Name_Tx 
            m_Sell_Price_Nr = m_OldSell_Price_Nr 
            m_Reg_Price_Nr = m_OldReg_Price_Nr 
            m_Exp_DT = m_OldExp_DT 
            m_Discount_DT = m_OldDiscount_DT 
            m_Last_Sellable_DT = m_OldLast_Sellable_DT 
            m_Source_Warehouse = m_OldSource_Warehouse 
            m_Dest_Warehouse = m_OldDest_Warehouse 
            m_Cost_NR = m_OldCost_NR 
            m_Last_Cost_NR = m_OldLast_Cost_NR 
            ' The case size comes back silently too. OrderUnbound, PickedCasesUnbound and the
            ' other case figures change on their next read without any notification.
            m_order_qty_nr = m_Oldorder_qty_nr 
            m_Special_Price_NR = m_OldSpecial_Price_NR 
            m_Wholesale_YN = m_OldWholesale_YN 
            m_Ordered_NR = m_OldOrdered_NR 
            m_Finished_YN = m_OldFinished_YN 
            m_Last_Received_DT = m_OldLast_Received_DT 
            m_Current_Min_Order_Qty_NR = m_OldCurrent_Min_Order_Qty_NR 
            m_Order_Multiple_NR = m_OldOrder_Multiple_NR 
            m_Skid_NR = m_OldSkid_NR 
            ' This is the last restored column. The Org fields are untouched, so after a cancel
            ' Original* still report the last AcceptChanges.
            m_Oldest_Receive_DT = m_OldOldest_Receive_DT 
        End If
        ' This runs whether or not an edit was open. A line with m_NewObject set and a parent list
        ' is removed from that list on any CancelEdit, even one with no BeginEdit before it.
        If m_NewObject And m_ParentList IsNot Nothing Then m_ParentList.Remove(Me)
        ' Ends the edit, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#End Region

#Region "Public Properties"
    ''' <summary>
    ''' CancelEdit does not restore this, and GetClone gives the copy a new value.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Unlike the column setters, this stores any value with no change test and no
    ''' NotifyPropertyChanged.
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
    ''' The dto last passed to LoadDataFromDto or built by GetDto.
    ''' </summary>
    Private m_Dto As dtoV_PickListItem

    ''' <summary>
    ''' PkId reads this through its property as the line's key. GetClone copies it unchanged, so a
    ''' clone has the same Transfer_Dtl_ID under a new DtoGUID.
    ''' </summary>
    Private m_Transfer_Dtl_ID As System.Nullable(Of Decimal)
    Public Property Transfer_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            ' The getter builds a fresh nullable instead of returning the field. Nullable is a
            ' value type, so the caller gets the same value either way. Every column getter below
            ' has this shape.
            If Not m_Transfer_Dtl_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Transfer_Dtl_ID, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Stores and notifies only when the nullity differs, or when both hold values that
            ' differ. Setting Nothing over Nothing does nothing. Decimal.Equals ignores scale, so
            ' 1.0 over 1.00 is not a change and the field keeps 1.00. Every numeric property below
            ' uses this same test.
            If Not Value.HasValue = m_Transfer_Dtl_ID.HasValue OrElse (Value.HasValue AndAlso m_Transfer_Dtl_ID.HasValue AndAlso Not Value.Value.Equals(CType(m_Transfer_Dtl_ID, Decimal))) Then
				
                ' VB names are case-insensitive, so value here is the setter's Value parameter.
                ' The same holds in every setter below.
                m_Transfer_Dtl_ID = value
                ' The field is written before the notification, so a handler that reads
                ' Transfer_Dtl_ID sees the new value. The string must match the property name
                ' exactly, so renaming the property means changing it too.
                NotifyPropertyChanged("Transfer_Dtl_ID")
            End If
        End Set
    End Property

    Private m_Transfer_ID As System.Nullable(Of Decimal)
    Public Property Transfer_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Transfer_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Transfer_ID, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' 0 over Nothing is a change, because the test looks at nullity and not at a zero
            ' default. A cleared id and an id of 0 therefore stay distinct.
            If Not Value.HasValue = m_Transfer_ID.HasValue OrElse (Value.HasValue AndAlso m_Transfer_ID.HasValue AndAlso Not Value.Value.Equals(CType(m_Transfer_ID, Decimal))) Then
				
                m_Transfer_ID = value
                NotifyPropertyChanged("Transfer_ID")
            End If
        End Set
    End Property

    Private m_Item_ID As System.Nullable(Of Decimal)
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Item_ID, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Item_ID.HasValue OrElse (Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Value.Equals(CType(m_Item_ID, Decimal))) Then
				
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' In units. PickedCasesUnbound reads and writes it in cases.
    ''' </summary>
    Private m_Qty_NR As System.Nullable(Of Decimal)
    Public Property Qty_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Qty_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Qty_NR, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' PickedCasesUnbound's setter lands here. Entering 2 cases twice at 12 per case stores
            ' 24 once and notifies only the first time.
            If Not Value.HasValue = m_Qty_NR.HasValue OrElse (Value.HasValue AndAlso m_Qty_NR.HasValue AndAlso Not Value.Value.Equals(CType(m_Qty_NR, Decimal))) Then
				
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property

    Private m_Source_Location_ID As System.Nullable(Of Decimal)
    Public Property Source_Location_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Source_Location_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Source_Location_ID, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Location ids and the SourceLocation and DestinationLocation text columns are
            ' separate fields. Setting an id here leaves the matching text as it was.
            If Not Value.HasValue = m_Source_Location_ID.HasValue OrElse (Value.HasValue AndAlso m_Source_Location_ID.HasValue AndAlso Not Value.Value.Equals(CType(m_Source_Location_ID, Decimal))) Then
				
                m_Source_Location_ID = value
                NotifyPropertyChanged("Source_Location_ID")
            End If
        End Set
    End Property

    Private m_Destination_Location_ID As System.Nullable(Of Decimal)
    Public Property Destination_Location_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Destination_Location_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Destination_Location_ID, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Destination_Location_ID.HasValue OrElse (Value.HasValue AndAlso m_Destination_Location_ID.HasValue AndAlso Not Value.Value.Equals(CType(m_Destination_Location_ID, Decimal))) Then
				
                m_Destination_Location_ID = value
                NotifyPropertyChanged("Destination_Location_ID")
            End If
        End Set
    End Property

    Private m_Creat_DT As System.Nullable(Of Date)
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(CType(m_Creat_DT, Date))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            ' DateTime.Equals compares ticks only, so a new value that differs just in Kind is not
            ' stored. Every date property below uses this same test.
            If Not Value.HasValue = m_Creat_DT.HasValue OrElse (Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Value.Equals(CType(m_Creat_DT, Date))) Then
				
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Because And binds tighter than OrElse, this reads as: value filled where the field
            ' was empty, or field filled where the value is empty, or both non-null and different.
            ' Nothing and an empty string therefore count as equal. Swapping one for the other
            ' stores nothing and raises no notification, and the field keeps whichever it already
            ' had. The last test uses String.Equals, which is ordinal and case-sensitive, so "abc"
            ' to "ABC" counts as a change. Every text property below uses this same test.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) OrElse Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Creat_BY IsNot Nothing AndAlso Not Value.Equals(m_Creat_BY)) Then
				
                ' The caller's string is stored as given. An empty string over "abc" is stored as
                ' empty, not turned into Nothing, so Creat_BY can read back either "" or Nothing
                ' depending on what was set first.
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Private m_Mod_DT As System.Nullable(Of Date)
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(CType(m_Mod_DT, Date))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Not Value.HasValue = m_Mod_DT.HasValue OrElse (Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Value.Equals(CType(m_Mod_DT, Date))) Then
				
                ' Nothing over a stored date is a change. The field becomes Nothing and Mod_DT is
                ' notified.
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) OrElse Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Mod_BY IsNot Nothing AndAlso Not Value.Equals(m_Mod_BY)) Then
				
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' No trimming or case folding is done, so "Y " over "Y" and "y" over "Y" are both
            ' changes that get stored and notified.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) OrElse Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Activ_YN IsNot Nothing AndAlso Not Value.Equals(m_Activ_YN)) Then
				
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Private m_Style_TX As String
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            ' A single space over Nothing is a change, because IsNullOrEmpty does not treat
            ' whitespace as empty. The reverse, Nothing over a single space, is also a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) OrElse Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Style_TX IsNot Nothing AndAlso Not Value.Equals(m_Style_TX)) Then
				
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property

    Private m_Size_TX As String
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) OrElse Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Size_TX IsNot Nothing AndAlso Not Value.Equals(m_Size_TX)) Then
				
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property

    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Public Property Mfg_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Mfg_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Mfg_ID, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Mfg_ID.HasValue OrElse (Value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not Value.Value.Equals(CType(m_Mfg_ID, Decimal))) Then
				
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property

    Private m_Color_ID As System.Nullable(Of Decimal)
    Public Property Color_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Color_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Color_ID, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Color_ID.HasValue OrElse (Value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not Value.Value.Equals(CType(m_Color_ID, Decimal))) Then
				
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property

    Private m_Vendor_Name_TX As String
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) OrElse Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Vendor_Name_TX IsNot Nothing AndAlso Not Value.Equals(m_Vendor_Name_TX)) Then
				
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    Private m_Color_Name_TX As String
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color_Name_TX) OrElse Not String.IsNullOrEmpty(m_Color_Name_TX) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Color_Name_TX IsNot Nothing AndAlso Not Value.Equals(m_Color_Name_TX)) Then
				
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            End If
        End Set
    End Property

    Private m_ItemNum As String
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal Value As String)
            ' Item numbers compare as text, so "007" and "7" are different values and each is
            ' stored as written. No numeric comparison is made.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemNum) OrElse Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_ItemNum IsNot Nothing AndAlso Not Value.Equals(m_ItemNum)) Then
				
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property

    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
    Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
        Get
            If Not m_Ref_Unit_CD.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Ref_Unit_CD, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Ref_Unit_CD.HasValue OrElse (Value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not Value.Value.Equals(CType(m_Ref_Unit_CD, Decimal))) Then
				
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property

    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) OrElse Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Name_TX IsNot Nothing AndAlso Not Value.Equals(m_Name_TX)) Then
				
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Private m_SourceLocation As String
    Public Property SourceLocation() As String
        Get
            Return m_SourceLocation
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SourceLocation) OrElse Not String.IsNullOrEmpty(m_SourceLocation) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_SourceLocation IsNot Nothing AndAlso Not Value.Equals(m_SourceLocation)) Then
				
                m_SourceLocation = value
                NotifyPropertyChanged("SourceLocation")
            End If
        End Set
    End Property

    Private m_DestinationLocation As String
    Public Property DestinationLocation() As String
        Get
            Return m_DestinationLocation
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_DestinationLocation) OrElse Not String.IsNullOrEmpty(m_DestinationLocation) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_DestinationLocation IsNot Nothing AndAlso Not Value.Equals(m_DestinationLocation)) Then
				
                m_DestinationLocation = value
                NotifyPropertyChanged("DestinationLocation")
            End If
        End Set
    End Property

    Private m_Source_Warehouse_ID As System.Nullable(Of Decimal)
    Public Property Source_Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Source_Warehouse_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Source_Warehouse_ID, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' The warehouse id and the Source_Warehouse text are independent. Setting one leaves
            ' the other unchanged.
            If Not Value.HasValue = m_Source_Warehouse_ID.HasValue OrElse (Value.HasValue AndAlso m_Source_Warehouse_ID.HasValue AndAlso Not Value.Value.Equals(CType(m_Source_Warehouse_ID, Decimal))) Then
				
                m_Source_Warehouse_ID = value
                NotifyPropertyChanged("Source_Warehouse_ID")
            End If
        End Set
    End Property

    Private m_Destination_Warehouse_ID As System.Nullable(Of Decimal)
    Public Property Destination_Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Destination_Warehouse_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Destination_Warehouse_ID, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Destination_Warehouse_ID.HasValue OrElse (Value.HasValue AndAlso m_Destination_Warehouse_ID.HasValue AndAlso Not Value.Value.Equals(CType(m_Destination_Warehouse_ID, Decimal))) Then
				
                m_Destination_Warehouse_ID = value
                NotifyPropertyChanged("Destination_Warehouse_ID")
            End If
        End Set
    End Property

    Private m_Qty_Available_Nr As System.Nullable(Of Decimal)
    Public Property Qty_Available_Nr() As System.Nullable(Of Decimal)
        Get
            If Not m_Qty_Available_Nr.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Qty_Available_Nr, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Qty_Available_Cases reads this, but only Qty_Available_Nr is named in the
            ' notification, so a view showing the case figure is not told of the change.
            If Not Value.HasValue = m_Qty_Available_Nr.HasValue OrElse (Value.HasValue AndAlso m_Qty_Available_Nr.HasValue AndAlso Not Value.Value.Equals(CType(m_Qty_Available_Nr, Decimal))) Then
				
                m_Qty_Available_Nr = value
                NotifyPropertyChanged("Qty_Available_Nr")
            End If
        End Set
    End Property

    Private m_Dest_Current_Qty_Available_Nr As System.Nullable(Of Decimal)
    Public Property Dest_Current_Qty_Available_Nr() As System.Nullable(Of Decimal)
        Get
            If Not m_Dest_Current_Qty_Available_Nr.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Dest_Current_Qty_Available_Nr, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Dest_Current_Qty_Available_Nr.HasValue OrElse (Value.HasValue AndAlso m_Dest_Current_Qty_Available_Nr.HasValue AndAlso Not Value.Value.Equals(CType(m_Dest_Current_Qty_Available_Nr, Decimal))) Then
				
                m_Dest_Current_Qty_Available_Nr = value
                NotifyPropertyChanged("Dest_Current_Qty_Available_Nr")
            End If
        End Set
    End Property

    Private m_Category_Name_TX As String
    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_Name_TX) OrElse Not String.IsNullOrEmpty(m_Category_Name_TX) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Category_Name_TX IsNot Nothing AndAlso Not Value.Equals(m_Category_Name_TX)) Then
				
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            End If
        End Set
    End Property

    Private m_Dept_Name_TX As String
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX) OrElse Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Dept_Name_TX IsNot Nothing AndAlso Not Value.Equals(m_Dept_Name_TX)) Then
				
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            End If
        End Set
    End Property

    Private m_Category_ID As System.Nullable(Of Decimal)
    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Category_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Category_ID, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Category_ID.HasValue OrElse (Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Value.Equals(CType(m_Category_ID, Decimal))) Then
				
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    Private m_Dept_ID As System.Nullable(Of Decimal)
    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Dept_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Dept_ID, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Dept_ID.HasValue OrElse (Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Value.Equals(CType(m_Dept_ID, Decimal))) Then
				
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    Private m_SubCategory_Name_Tx As String
    Public Property SubCategory_Name_Tx() As String
        Get
            Return m_SubCategory_Name_Tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SubCategory_Name_Tx) OrElse Not String.IsNullOrEmpty(m_SubCategory_Name_Tx) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_SubCategory_Name_Tx IsNot Nothing AndAlso Not Value.Equals(m_SubCategory_Name_Tx)) Then
				
                m_SubCategory_Name_Tx = value
                NotifyPropertyChanged("SubCategory_Name_Tx")
            End If
        End Set
    End Property

    Private m_Sell_Price_Nr As System.Nullable(Of Decimal)
    Public Property Sell_Price_Nr() As System.Nullable(Of Decimal)
        Get
            If Not m_Sell_Price_Nr.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Sell_Price_Nr, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Sell_Price_Nr.HasValue OrElse (Value.HasValue AndAlso m_Sell_Price_Nr.HasValue AndAlso Not Value.Value.Equals(CType(m_Sell_Price_Nr, Decimal))) Then
				
                m_Sell_Price_Nr = value
                NotifyPropertyChanged("Sell_Price_Nr")
            End If
        End Set
    End Property

    Private m_Reg_Price_Nr As System.Nullable(Of Decimal)
    Public Property Reg_Price_Nr() As System.Nullable(Of Decimal)
        Get
            If Not m_Reg_Price_Nr.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Reg_Price_Nr, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Reg_Price_Nr.HasValue OrElse (Value.HasValue AndAlso m_Reg_Price_Nr.HasValue AndAlso Not Value.Value.Equals(CType(m_Reg_Price_Nr, Decimal))) Then
				
                m_Reg_Price_Nr = value
                NotifyPropertyChanged("Reg_Price_Nr")
            End If
        End Set
    End Property

    Private m_Exp_DT As System.Nullable(Of Date)
    Public Property Exp_DT() As System.Nullable(Of Date)
        Get
            If Not m_Exp_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(CType(m_Exp_DT, Date))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            ' Messages does not read this date. The expiry markers come from ExpirationDateClose
            ' and ExpirationDateVeryClose, which are set from outside.
            If Not Value.HasValue = m_Exp_DT.HasValue OrElse (Value.HasValue AndAlso m_Exp_DT.HasValue AndAlso Not Value.Value.Equals(CType(m_Exp_DT, Date))) Then
				
                m_Exp_DT = value
                NotifyPropertyChanged("Exp_DT")
            End If
        End Set
    End Property

    Private m_Discount_DT As System.Nullable(Of Date)
    Public Property Discount_DT() As System.Nullable(Of Date)
        Get
            If Not m_Discount_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(CType(m_Discount_DT, Date))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Not Value.HasValue = m_Discount_DT.HasValue OrElse (Value.HasValue AndAlso m_Discount_DT.HasValue AndAlso Not Value.Value.Equals(CType(m_Discount_DT, Date))) Then
				
                m_Discount_DT = value
                NotifyPropertyChanged("Discount_DT")
            End If
        End Set
    End Property

    Private m_Last_Sellable_DT As System.Nullable(Of Date)
    Public Property Last_Sellable_DT() As System.Nullable(Of Date)
        Get
            If Not m_Last_Sellable_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(CType(m_Last_Sellable_DT, Date))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Not Value.HasValue = m_Last_Sellable_DT.HasValue OrElse (Value.HasValue AndAlso m_Last_Sellable_DT.HasValue AndAlso Not Value.Value.Equals(CType(m_Last_Sellable_DT, Date))) Then
				
                m_Last_Sellable_DT = value
                NotifyPropertyChanged("Last_Sellable_DT")
            End If
        End Set
    End Property

    Private m_Source_Warehouse As String
    Public Property Source_Warehouse() As String
        Get
            Return m_Source_Warehouse
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Source_Warehouse) OrElse Not String.IsNullOrEmpty(m_Source_Warehouse) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Source_Warehouse IsNot Nothing AndAlso Not Value.Equals(m_Source_Warehouse)) Then
				
                m_Source_Warehouse = value
                NotifyPropertyChanged("Source_Warehouse")
            End If
        End Set
    End Property

    Private m_Dest_Warehouse As String
    Public Property Dest_Warehouse() As String
        Get
            Return m_Dest_Warehouse
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dest_Warehouse) OrElse Not String.IsNullOrEmpty(m_Dest_Warehouse) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Dest_Warehouse IsNot Nothing AndAlso Not Value.Equals(m_Dest_Warehouse)) Then
				
                m_Dest_Warehouse = value
                NotifyPropertyChanged("Dest_Warehouse")
            End If
        End Set
    End Property

    Private m_Cost_NR As System.Nullable(Of Decimal)
    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Cost_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Cost_NR, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Cost_NR.HasValue OrElse (Value.HasValue AndAlso m_Cost_NR.HasValue AndAlso Not Value.Value.Equals(CType(m_Cost_NR, Decimal))) Then
				
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property

    Private m_Last_Cost_NR As System.Nullable(Of Decimal)
    Public Property Last_Cost_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Last_Cost_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Last_Cost_NR, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Last_Cost_NR.HasValue OrElse (Value.HasValue AndAlso m_Last_Cost_NR.HasValue AndAlso Not Value.Value.Equals(CType(m_Last_Cost_NR, Decimal))) Then
				
                m_Last_Cost_NR = value
                NotifyPropertyChanged("Last_Cost_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Case size, used as the divisor by the case conversions at the top. Changing it notifies only
    ''' order_qty_nr, not the derived case properties.
    ''' </summary>
    Private m_order_qty_nr As System.Nullable(Of Decimal)
    Public Property order_qty_nr() As System.Nullable(Of Decimal)
        Get
            If Not m_order_qty_nr.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_order_qty_nr, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' A new case size is notified under its own name only. The case figures change
            ' silently on their next read: 36 ordered units go from 3 cases to 1.5 when the size
            ' moves from 12 to 24.
            If Not Value.HasValue = m_order_qty_nr.HasValue OrElse (Value.HasValue AndAlso m_order_qty_nr.HasValue AndAlso Not Value.Value.Equals(CType(m_order_qty_nr, Decimal))) Then
				
                m_order_qty_nr = value
                NotifyPropertyChanged("order_qty_nr")
            End If
        End Set
    End Property

    Private m_Special_Price_NR As System.Nullable(Of Decimal)
    Public Property Special_Price_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Special_Price_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Special_Price_NR, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Not Value.HasValue = m_Special_Price_NR.HasValue OrElse (Value.HasValue AndAlso m_Special_Price_NR.HasValue AndAlso Not Value.Value.Equals(CType(m_Special_Price_NR, Decimal))) Then
				
                m_Special_Price_NR = value
                NotifyPropertyChanged("Special_Price_NR")
            End If
        End Set
    End Property

    Private m_Wholesale_YN As String
    Public Property Wholesale_YN() As String
        Get
            Return m_Wholesale_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Wholesale_YN) OrElse Not String.IsNullOrEmpty(m_Wholesale_YN) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Wholesale_YN IsNot Nothing AndAlso Not Value.Equals(m_Wholesale_YN)) Then
				
                m_Wholesale_YN = value
                NotifyPropertyChanged("Wholesale_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' In units. OrderUnbound reads and writes it in cases.
    ''' </summary>
    Private m_Ordered_NR As System.Nullable(Of Decimal)
    Public Property Ordered_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Ordered_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Ordered_NR, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' OrderUnbound's setter reaches this test. Writing the same case count again at an
            ' unchanged case size stores nothing and raises nothing.
            If Not Value.HasValue = m_Ordered_NR.HasValue OrElse (Value.HasValue AndAlso m_Ordered_NR.HasValue AndAlso Not Value.Value.Equals(CType(m_Ordered_NR, Decimal))) Then
				
                m_Ordered_NR = value
                NotifyPropertyChanged("Ordered_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Messages adds F only when this is "Y".
    ''' </summary>
    Private m_Finished_YN As String
    Public Property Finished_YN() As String
        Get
            Return m_Finished_YN
        End Get
        Set(ByVal Value As String)
            ' Messages compares with "Y" exactly. Storing "y" or "Y " passes this test as a change
            ' but adds no F marker.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Finished_YN) OrElse Not String.IsNullOrEmpty(m_Finished_YN) And String.IsNullOrEmpty(Value) OrElse (Value IsNot Nothing AndAlso m_Finished_YN IsNot Nothing AndAlso Not Value.Equals(m_Finished_YN)) Then
				
                m_Finished_YN = value
                NotifyPropertyChanged("Finished_YN")
            End If
        End Set
    End Property

    Private m_Last_Received_DT As System.Nullable(Of Date)
    Public Property Last_Received_DT() As System.Nullable(Of Date)
        Get
            If Not m_Last_Received_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(CType(m_Last_Received_DT, Date))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Not Value.HasValue = m_Last_Received_DT.HasValue OrElse (Value.HasValue AndAlso m_Last_Received_DT.HasValue AndAlso Not Value.Value.Equals(CType(m_Last_Received_DT, Date))) Then
				
                m_Last_Received_DT = value
                NotifyPropertyChanged("Last_Received_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Messages adds @ when this equals Skid_NR.
    ''' </summary>
    Private m_Current_Min_Order_Qty_NR As System.Nullable(Of Decimal)
    Public Property Current_Min_Order_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Current_Min_Order_Qty_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Current_Min_Order_Qty_NR, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Messages compares this with Skid_NR by value, so 240 here and 240.00 in Skid_NR
            ' still add @.
            If Not Value.HasValue = m_Current_Min_Order_Qty_NR.HasValue OrElse (Value.HasValue AndAlso m_Current_Min_Order_Qty_NR.HasValue AndAlso Not Value.Value.Equals(CType(m_Current_Min_Order_Qty_NR, Decimal))) Then
				
                m_Current_Min_Order_Qty_NR = value
                NotifyPropertyChanged("Current_Min_Order_Qty_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read by Order_Multiple_Cases and Order_Multiple_Per_Skid_Qty.
    ''' </summary>
    Private m_Order_Multiple_NR As System.Nullable(Of Decimal)
    Public Property Order_Multiple_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Order_Multiple_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Order_Multiple_NR, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Changing the multiple notifies only this name. Order_Multiple_Cases and
            ' Order_Multiple_Per_Skid_Qty pick up the new value on their next read.
            If Not Value.HasValue = m_Order_Multiple_NR.HasValue OrElse (Value.HasValue AndAlso m_Order_Multiple_NR.HasValue AndAlso Not Value.Value.Equals(CType(m_Order_Multiple_NR, Decimal))) Then
				
                m_Order_Multiple_NR = value
                NotifyPropertyChanged("Order_Multiple_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read by Messages and by the two per-skid ratios.
    ''' </summary>
    Private m_Skid_NR As System.Nullable(Of Decimal)
    Public Property Skid_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Skid_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Skid_NR, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Setting Nothing here removes the @ marker at once, because Messages needs both
            ' values, and turns both per-skid ratios to 0.
            If Not Value.HasValue = m_Skid_NR.HasValue OrElse (Value.HasValue AndAlso m_Skid_NR.HasValue AndAlso Not Value.Value.Equals(CType(m_Skid_NR, Decimal))) Then
				
                m_Skid_NR = value
                NotifyPropertyChanged("Skid_NR")
            End If
        End Set
    End Property

    Private m_Oldest_Receive_DT As System.Nullable(Of Date)
    Public Property Oldest_Receive_DT() As System.Nullable(Of Date)
        Get
            If Not m_Oldest_Receive_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(CType(m_Oldest_Receive_DT, Date))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            ' Last column in every list of columns. A new column has to be added to the
            ' constructor, the Old and Org fields, AcceptChanges, BeginEdit, CancelEdit,
            ' LoadDataFromDto, GetDto and GetClone to take part in all of them.
            If Not Value.HasValue = m_Oldest_Receive_DT.HasValue OrElse (Value.HasValue AndAlso m_Oldest_Receive_DT.HasValue AndAlso Not Value.Value.Equals(CType(m_Oldest_Receive_DT, Date))) Then
				
                m_Oldest_Receive_DT = value
                NotifyPropertyChanged("Oldest_Receive_DT")
            End If
        End Set
    End Property

#End Region

#Region "Public ReadOnly Properties"

	 
    ''' <summary>
    ''' Values as of the last AcceptChanges, empty until it first runs. CancelEdit does not touch
    ''' them.
    ''' </summary>
    Private m_OrgTransfer_Dtl_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalTransfer_Dtl_ID As System.Nullable(Of Decimal)
        Get
            ' Returns the field as stored. In this class only AcceptChanges writes the Org fields,
            ' and no notification is raised for them.
            Return m_OrgTransfer_Dtl_ID            
        End Get
    End Property

 
    Private m_OrgTransfer_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalTransfer_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgTransfer_ID            
        End Get
    End Property

 
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalItem_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID            
        End Get
    End Property

 
    Private m_OrgQty_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalQty_NR As System.Nullable(Of Decimal)
        Get
            ' Units as of the last accept. Comparing this with Qty_NR shows a pick made through
            ' PickedCasesUnbound since then, for example 24 accepted and 30 now after entering 2.5
            ' cases at 12.
            Return m_OrgQty_NR            
        End Get
    End Property

 
    Private m_OrgSource_Location_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalSource_Location_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgSource_Location_ID            
        End Get
    End Property

 
    Private m_OrgDestination_Location_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalDestination_Location_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgDestination_Location_ID            
        End Get
    End Property

 
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalCreat_DT As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT            
        End Get
    End Property

 
    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY            
        End Get
    End Property

 
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalMod_DT As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT            
        End Get
    End Property

 
    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY            
        End Get
    End Property

 
    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN            
        End Get
    End Property

 
    Private m_OrgStyle_TX As String
    Public ReadOnly Property OriginalStyle_TX As String
        Get
            Return m_OrgStyle_TX            
        End Get
    End Property

 
    Private m_OrgSize_TX As String
    Public ReadOnly Property OriginalSize_TX As String
        Get
            Return m_OrgSize_TX            
        End Get
    End Property

 
    Private m_OrgMfg_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalMfg_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID            
        End Get
    End Property

 
    Private m_OrgColor_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalColor_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgColor_ID            
        End Get
    End Property

 
    Private m_OrgVendor_Name_TX As String
    Public ReadOnly Property OriginalVendor_Name_TX As String
        Get
            Return m_OrgVendor_Name_TX            
        End Get
    End Property

 
    Private m_OrgColor_Name_TX As String
    Public ReadOnly Property OriginalColor_Name_TX As String
        Get
            Return m_OrgColor_Name_TX            
        End Get
    End Property

 
    Private m_OrgItemNum As String
    Public ReadOnly Property OriginalItemNum As String
        Get
            Return m_OrgItemNum            
        End Get
    End Property

 
    Private m_OrgRef_Unit_CD As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalRef_Unit_CD As System.Nullable(Of Decimal)
        Get
            Return m_OrgRef_Unit_CD            
        End Get
    End Property

 
    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX            
        End Get
    End Property

 
    Private m_OrgSourceLocation As String
    Public ReadOnly Property OriginalSourceLocation As String
        Get
            Return m_OrgSourceLocation            
        End Get
    End Property

 
    Private m_OrgDestinationLocation As String
    Public ReadOnly Property OriginalDestinationLocation As String
        Get
            Return m_OrgDestinationLocation            
        End Get
    End Property

 
    Private m_OrgSource_Warehouse_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalSource_Warehouse_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgSource_Warehouse_ID            
        End Get
    End Property

 
    Private m_OrgDestination_Warehouse_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalDestination_Warehouse_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgDestination_Warehouse_ID            
        End Get
    End Property

 
    Private m_OrgQty_Available_Nr As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalQty_Available_Nr As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty_Available_Nr            
        End Get
    End Property

 
    Private m_OrgDest_Current_Qty_Available_Nr As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalDest_Current_Qty_Available_Nr As System.Nullable(Of Decimal)
        Get
            Return m_OrgDest_Current_Qty_Available_Nr            
        End Get
    End Property

 
    Private m_OrgCategory_Name_TX As String
    Public ReadOnly Property OriginalCategory_Name_TX As String
        Get
            Return m_OrgCategory_Name_TX            
        End Get
    End Property

 
    Private m_OrgDept_Name_TX As String
    Public ReadOnly Property OriginalDept_Name_TX As String
        Get
            Return m_OrgDept_Name_TX            
        End Get
    End Property

 
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalCategory_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID            
        End Get
    End Property

 
    Private m_OrgDept_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalDept_ID As System.Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID            
        End Get
    End Property

 
    Private m_OrgSubCategory_Name_Tx As String
    Public ReadOnly Property OriginalSubCategory_Name_Tx As String
        Get
            Return m_OrgSubCategory_Name_Tx            
        End Get
    End Property

 
    Private m_OrgSell_Price_Nr As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalSell_Price_Nr As System.Nullable(Of Decimal)
        Get
            Return m_OrgSell_Price_Nr            
        End Get
    End Property

 
    Private m_OrgReg_Price_Nr As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalReg_Price_Nr As System.Nullable(Of Decimal)
        Get
            Return m_OrgReg_Price_Nr            
        End Get
    End Property

 
    Private m_OrgExp_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalExp_DT As System.Nullable(Of Date)
        Get
            Return m_OrgExp_DT            
        End Get
    End Property

 
    Private m_OrgDiscount_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalDiscount_DT As System.Nullable(Of Date)
        Get
            Return m_OrgDiscount_DT            
        End Get
    End Property

 
    Private m_OrgLast_Sellable_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalLast_Sellable_DT As System.Nullable(Of Date)
        Get
            Return m_OrgLast_Sellable_DT            
        End Get
    End Property

 
    Private m_OrgSource_Warehouse As String
    Public ReadOnly Property OriginalSource_Warehouse As String
        Get
            Return m_OrgSource_Warehouse            
        End Get
    End Property

 
    Private m_OrgDest_Warehouse As String
    Public ReadOnly Property OriginalDest_Warehouse As String
        Get
            Return m_OrgDest_Warehouse            
        End Get
    End Property

 
    Private m_OrgCost_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalCost_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgCost_NR            
        End Get
    End Property

 
    Private m_OrgLast_Cost_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalLast_Cost_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgLast_Cost_NR            
        End Get
    End Property

 
    Private m_Orgorder_qty_nr As System.Nullable(Of Decimal)
    Public ReadOnly Property Originalorder_qty_nr As System.Nullable(Of Decimal)
        Get
            ' The case properties never read this. They always divide by the current order_qty_nr,
            ' so a case size change that is not yet accepted already shows in them.
            Return m_Orgorder_qty_nr            
        End Get
    End Property

 
    Private m_OrgSpecial_Price_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalSpecial_Price_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgSpecial_Price_NR            
        End Get
    End Property

 
    Private m_OrgWholesale_YN As String
    Public ReadOnly Property OriginalWholesale_YN As String
        Get
            Return m_OrgWholesale_YN            
        End Get
    End Property

 
    Private m_OrgOrdered_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalOrdered_NR As System.Nullable(Of Decimal)
        Get
            ' Ordered units as of the last accept. Dividing by Originalorder_qty_nr gives the
            ' accepted case count, for example 36 and 12 give 3.
            Return m_OrgOrdered_NR            
        End Get
    End Property

 
    Private m_OrgFinished_YN As String
    Public ReadOnly Property OriginalFinished_YN As String
        Get
            Return m_OrgFinished_YN            
        End Get
    End Property

 
    Private m_OrgLast_Received_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalLast_Received_DT As System.Nullable(Of Date)
        Get
            Return m_OrgLast_Received_DT            
        End Get
    End Property

 
    Private m_OrgCurrent_Min_Order_Qty_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalCurrent_Min_Order_Qty_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgCurrent_Min_Order_Qty_NR            
        End Get
    End Property

 
    Private m_OrgOrder_Multiple_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalOrder_Multiple_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgOrder_Multiple_NR            
        End Get
    End Property

 
    Private m_OrgSkid_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalSkid_NR As System.Nullable(Of Decimal)
        Get
            Return m_OrgSkid_NR            
        End Get
    End Property

 
    Private m_OrgOldest_Receive_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalOldest_Receive_DT As System.Nullable(Of Date)
        Get
            Return m_OrgOldest_Receive_DT            
        End Get
    End Property

#End Region

#Region "SubclassGetPrimaryKeyValue"
    ''' <summary>
    ''' Boxes the nullable id, so a line without a Transfer_Dtl_ID gives Nothing rather than a boxed
    ''' empty value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Reads through the property, so the key is the current Transfer_Dtl_ID, not
            ' OriginalTransfer_Dtl_ID. Changing the id before AcceptChanges changes PkId at once.
            Return Transfer_Dtl_ID
        End Get
    End Property

#End Region

#Region "LoadDataFromDto"
    ''' <summary>
    ''' Loads and accepts, so the loaded values also become the Original* values.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_PickListItem)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, because the first member read would throw. Values go through the
    ''' property setters, so the change checks apply. A value equal to the current one is not
    ''' stored, and neither is Nothing over an empty string. IsSoldOut, the display flags and
    ''' Last_Order_Qty are not in the dto and keep what they held.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_PickListItem, ByVal Accept As Boolean)
        ' Every setter call below runs between StartDataLoad and EndDataLoad. The setters still
        ' apply their change tests and still call NotifyPropertyChanged for each value that
        ' differs.
        StartDataLoad()
        ' Replaces any dto kept earlier, before any value is set.
        m_Dto = dto
		
        ' The line takes the dto's GUID and deleted state before any column is loaded.
        DtoGUID = dto.DtoGUID
        ' Only IsDeleted is taken from the dto's state flags. The dto's IsInserted and HasChanges
        ' are not read here.
        IsDeleted = dto.IsDeleted
        ' The setters skip equal values, so reloading the same dto into a line that already holds
        ' its values stores nothing and notifies nothing.
        Transfer_Dtl_ID = dto.Transfer_Dtl_ID
        Transfer_ID = dto.Transfer_ID
        Item_ID = dto.Item_ID
        Qty_NR = dto.Qty_NR
        Source_Location_ID = dto.Source_Location_ID
        Destination_Location_ID = dto.Destination_Location_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Mfg_ID = dto.Mfg_ID
        Color_ID = dto.Color_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        Color_Name_TX = dto.Color_Name_TX
        ItemNum = dto.ItemNum
        Ref_Unit_CD = dto.Ref_Unit_CD
        Name_TX = dto.Name_TX
        SourceLocation = dto.SourceLocation
        DestinationLocation = dto.DestinationLocation
        Source_Warehouse_ID = dto.Source_Warehouse_ID
        Destination_Warehouse_ID = dto.Destination_Warehouse_ID
        Qty_Available_Nr = dto.Qty_Available_Nr
        Dest_Current_Qty_Available_Nr = dto.Dest_Current_Qty_Available_Nr
        Category_Name_TX = dto.Category_Name_TX
        Dept_Name_TX = dto.Dept_Name_TX
        Category_ID = dto.Category_ID
        Dept_ID = dto.Dept_ID
        SubCategory_Name_Tx = dto.SubCategory_Name_Tx
        Sell_Price_Nr = dto.Sell_Price_Nr
        Reg_Price_Nr = dto.Reg_Price_Nr
        Exp_DT = dto.Exp_DT
        Discount_DT = dto.Discount_DT
        Last_Sellable_DT = dto.Last_Sellable_DT
        Source_Warehouse = dto.Source_Warehouse
        Dest_Warehouse = dto.Dest_Warehouse
        Cost_NR = dto.Cost_NR
        Last_Cost_NR = dto.Last_Cost_NR
        ' The case size is loaded before Ordered_NR, but the order does not matter. No value is
        ' derived at load time, and the case figures are computed on read.
        order_qty_nr = dto.order_qty_nr
        Special_Price_NR = dto.Special_Price_NR
        Wholesale_YN = dto.Wholesale_YN
        Ordered_NR = dto.Ordered_NR
        Finished_YN = dto.Finished_YN
        Last_Received_DT = dto.Last_Received_DT
        Current_Min_Order_Qty_NR = dto.Current_Min_Order_Qty_NR
        Order_Multiple_NR = dto.Order_Multiple_NR
        Skid_NR = dto.Skid_NR
        ' Last column loaded. A column not listed here keeps whatever it held before the load.
        Oldest_Receive_DT = dto.Oldest_Receive_DT
        EndDataLoad()
        ' The accept runs after EndDataLoad, so the Original* values match what was just loaded.
        ' With Accept False they keep what the last AcceptChanges set.
        If Accept Then AcceptChanges()
        ' Runs in both cases, after any accept.
        LoadDataInChildDtos()
    End Sub

#End Region

#Region "GetDto"
    ''' <summary>
    ''' Builds a fresh dto on every call and keeps it in m_Dto. Only data columns, the GUID and the
    ''' state flags are copied. IsSoldOut, the display flags and Last_Order_Qty are not.
    ''' </summary>
    Public Overloads Function GetDto() As dtoV_PickListItem
        Me.m_Dto = New dtoV_PickListItem
        ' The dto carries the line's DtoGUID, so loading it back with LoadDataFromDto restores the
        ' same GUID. GetClone is the path that makes a new one.
        m_Dto.DtoGUID = Me.DtoGUID
        ' The dto takes IsDeleted as the line reports it, so a deleted line still carries all its
        ' column values in the dto.
        m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted line is marked only as inserted. HasChanges is set on the dto only for lines
        ' that are not inserted. Neither flag is set to False here, so otherwise each keeps
        ' whatever a new dto starts with.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        
        ' Values are read through the getters, so the dto gets exactly what is stored, with an
        ' empty string kept as empty and Nothing kept as Nothing.
        m_Dto.Transfer_Dtl_ID = Me.Transfer_Dtl_ID
        m_Dto.Transfer_ID = Me.Transfer_ID
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Qty_NR = Me.Qty_NR
        m_Dto.Source_Location_ID = Me.Source_Location_ID
        m_Dto.Destination_Location_ID = Me.Destination_Location_ID
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Style_TX = Me.Style_TX
        m_Dto.Size_TX = Me.Size_TX
        m_Dto.Mfg_ID = Me.Mfg_ID
        m_Dto.Color_ID = Me.Color_ID
        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        m_Dto.Color_Name_TX = Me.Color_Name_TX
        m_Dto.ItemNum = Me.ItemNum
        m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.SourceLocation = Me.SourceLocation
        m_Dto.DestinationLocation = Me.DestinationLocation
        m_Dto.Source_Warehouse_ID = Me.Source_Warehouse_ID
        m_Dto.Destination_Warehouse_ID = Me.Destination_Warehouse_ID
        m_Dto.Qty_Available_Nr = Me.Qty_Available_Nr
        m_Dto.Dest_Current_Qty_Available_Nr = Me.Dest_Current_Qty_Available_Nr
        m_Dto.Category_Name_TX = Me.Category_Name_TX
        m_Dto.Dept_Name_TX = Me.Dept_Name_TX
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.SubCategory_Name_Tx = Me.SubCategory_Name_Tx
        m_Dto.Sell_Price_Nr = Me.Sell_Price_Nr
        m_Dto.Reg_Price_Nr = Me.Reg_Price_Nr
        m_Dto.Exp_DT = Me.Exp_DT
        m_Dto.Discount_DT = Me.Discount_DT
        m_Dto.Last_Sellable_DT = Me.Last_Sellable_DT
        m_Dto.Source_Warehouse = Me.Source_Warehouse
        m_Dto.Dest_Warehouse = Me.Dest_Warehouse
        m_Dto.Cost_NR = Me.Cost_NR
        m_Dto.Last_Cost_NR = Me.Last_Cost_NR
        ' Only units and the case size travel in the dto. No case figure is copied, and a line
        ' loaded from this dto computes them again from these values.
        m_Dto.order_qty_nr = Me.order_qty_nr
        m_Dto.Special_Price_NR = Me.Special_Price_NR
        m_Dto.Wholesale_YN = Me.Wholesale_YN
        m_Dto.Ordered_NR = Me.Ordered_NR
        m_Dto.Finished_YN = Me.Finished_YN
        m_Dto.Last_Received_DT = Me.Last_Received_DT
        m_Dto.Current_Min_Order_Qty_NR = Me.Current_Min_Order_Qty_NR
        m_Dto.Order_Multiple_NR = Me.Order_Multiple_NR
        m_Dto.Skid_NR = Me.Skid_NR
        m_Dto.Oldest_Receive_DT = Me.Oldest_Receive_DT
        ' Runs after m_Dto has been replaced and filled, so it works on the dto being returned.
        GetChildDtos()
        ' The returned object is the one kept in m_Dto. Changes the caller makes to it show
        ' through m_Dto until the next GetDto or LoadDataFromDto replaces it.
        Return m_Dto
    End Function
#End Region

#Region "GetClone"
    ''' <summary>
    ''' Gives the copy its own DtoGUID. It is built through the parameterless constructor, so
    ''' LoadNew runs before the values are set through the property setters. IsDeleted, the display
    ''' flags, IsSoldOut, Last_Order_Qty and ParentList are not copied. The copy has no Original*
    ''' values until AcceptChanges runs.
    ''' </summary>
    Public Function GetClone() As V_PickListItem
        ' Each initializer goes through its setter and its change test. A value equal to what
        ' LoadNew left in a field, or Nothing where that field holds an empty string, is not
        ' stored, and the field keeps what LoadNew set. DtoGUID goes through its plain setter and
        ' gets a new value on each call.
        Return New V_PickListItem() With {.DtoGUID = System.Guid.NewGuid,
       .Transfer_Dtl_ID = Me.Transfer_Dtl_ID, 
       .Transfer_ID = Me.Transfer_ID, 
       .Item_ID = Me.Item_ID, 
       .Qty_NR = Me.Qty_NR, 
       .Source_Location_ID = Me.Source_Location_ID, 
       .Destination_Location_ID = Me.Destination_Location_ID, 
       .Creat_DT = Me.Creat_DT, 
       .Creat_BY = Me.Creat_BY, 
       .Mod_DT = Me.Mod_DT, 
       .Mod_BY = Me.Mod_BY, 
       .Activ_YN = Me.Activ_YN, 
       .Style_TX = Me.Style_TX, 
       .Size_TX = Me.Size_TX, 
       .Mfg_ID = Me.Mfg_ID, 
       .Color_ID = Me.Color_ID, 
       .Vendor_Name_TX = Me.Vendor_Name_TX, 
       .Color_Name_TX = Me.Color_Name_TX, 
       .ItemNum = Me.ItemNum, 
       .Ref_Unit_CD = Me.Ref_Unit_CD, 
       .Name_TX = Me.Name_TX, 
       .SourceLocation = Me.SourceLocation, 
       .DestinationLocation = Me.DestinationLocation, 
       .Source_Warehouse_ID = Me.Source_Warehouse_ID, 
       .Destination_Warehouse_ID = Me.Destination_Warehouse_ID, 
       .Qty_Available_Nr = Me.Qty_Available_Nr, 
       .Dest_Current_Qty_Available_Nr = Me.Dest_Current_Qty_Available_Nr, 
       .Category_Name_TX = Me.Category_Name_TX, 
       .Dept_Name_TX = Me.Dept_Name_TX, 
       .Category_ID = Me.Category_ID, 
       .Dept_ID = Me.Dept_ID, 
       .SubCategory_Name_Tx = Me.SubCategory_Name_Tx, 
       .Sell_Price_Nr = Me.Sell_Price_Nr, 
       .Reg_Price_Nr = Me.Reg_Price_Nr, 
       .Exp_DT = Me.Exp_DT, 
       .Discount_DT = Me.Discount_DT, 
       .Last_Sellable_DT = Me.Last_Sellable_DT, 
       .Source_Warehouse = Me.Source_Warehouse, 
       .Dest_Warehouse = Me.Dest_Warehouse, 
       .Cost_NR = Me.Cost_NR, 
       .Last_Cost_NR = Me.Last_Cost_NR, 
       .order_qty_nr = Me.order_qty_nr, 
       .Special_Price_NR = Me.Special_Price_NR, 
       .Wholesale_YN = Me.Wholesale_YN, 
       .Ordered_NR = Me.Ordered_NR, 
       .Finished_YN = Me.Finished_YN, 
       .Last_Received_DT = Me.Last_Received_DT, 
       .Current_Min_Order_Qty_NR = Me.Current_Min_Order_Qty_NR, 
       .Order_Multiple_NR = Me.Order_Multiple_NR, 
       .Skid_NR = Me.Skid_NR, 
       .Oldest_Receive_DT = Me.Oldest_Receive_DT}
    End Function
#End Region

End Class
