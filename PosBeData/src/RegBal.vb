' Represents one register balance record on the client: scalar fields mirrored from a dtoRegBal,
' four child collections (bill breakdowns, card payments, non-card payments, checks), and
' read-only totals derived from them. Data comes in through LoadDataFromDto, which sets each field
' through its property, can accept the loaded values as the original baseline, and then merges the
' DTO's child arrays into the collections. Data goes back out through GetDto, which builds a fresh
' dtoRegBal and attaches only the child rows that are changed, inserted or deleted. BeginEdit,
' CancelEdit and AcceptChanges keep two extra copies of every scalar field: an edit snapshot and
' an accepted baseline. CalcRegBalTotals asks the data service to recompute the totals for a
' record that already has an id.
Imports GalriVik
Imports PosCommon

Public Class RegBal
	Inherits BaseBizDataObject

#Region "Child Collection Objects"

    ''' <summary>
    ''' Each collection is created with this object as its owner while the instance is built, before
    ''' either constructor's body runs LoadNew, so all four already exist when LoadNew registers
    ''' them.
    ''' </summary>
    Private m_BillBreakdowns As New RegBalBillBreakDownCollection(Me)
    Private m_RegBalCardPayments As New RegBalCardPymtCollection(Me)
    Private m_RegBalChecks As New RegBalCheckCollection(Me)
    Private m_RegBalNonCardPayments As New RegBalNonCardPymtCollection(Me)

#End Region

    '--Boilerplate section -- START -- The code below this is the same code used in all begin 
    '  and Business Logic data files. These routine should not be put in a subclass. 
    '  If you find a bug in this code, fix it in all files.

    Public Overrides Sub LoadNew()
        ' Registers the four collections with the base class. Both constructors call LoadNew, so
        ' every instance, clones included, starts with these registrations.
        MyBase.ChildCollections.Add(m_BillBreakdowns)
        MyBase.ChildCollections.Add(m_RegBalCardPayments)
        MyBase.ChildCollections.Add(m_RegBalChecks)
        MyBase.ChildCollections.Add(m_RegBalNonCardPayments)
        'Add code here to set defaults for a new Reg_Bal.
        '  NOTE: none of these values should be set directly using the WithEvents variables.
    End Sub

    ''' <summary>
    ''' Fills the child arrays of m_Dto, so m_Dto must already hold a DTO; GetDto creates one just
    ''' before calling this. Each array carries only rows that need saving: live rows with changes
    ''' or marked inserted, followed by the collection's DeletedItems. Unchanged live rows are left
    ''' out, so a collection with nothing to save yields an empty array, not Nothing.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        Dim BillBreakdownDtos As New List(Of dtoRegBalBillBreakDown)
        ' A live row counts if either flag is set; each row is tested once, so it produces one DTO
        ' even when both flags are true.
        BillBreakdownDtos.AddRange((From d As RegBalBillBreakdown In BillBreakdowns Where d.HasChanges Or d.IsInserted Select d.GetDto))
        ' Deleted rows come from DeletedItems, not the live list, and are added after the live
        ' rows without any flag filter.
        BillBreakdownDtos.AddRange((From d As RegBalBillBreakdown In BillBreakdowns.DeletedItems Select d.GetDto))
        m_Dto.BillBreakDowns = BillBreakdownDtos.ToArray
        ' Card payments follow the same two-step pattern: changed or inserted live rows first,
        ' then deleted rows.
        Dim RegBalCardPymtDtos As New List(Of dtoRegBalCardPymt)
        RegBalCardPymtDtos.AddRange((From d As RegBalCardPymt In RegBalCardPymts Where d.HasChanges Or d.IsInserted Select d.GetDto))
        RegBalCardPymtDtos.AddRange((From d As RegBalCardPymt In RegBalCardPymts.DeletedItems Select d.GetDto))
        m_Dto.RegBalCardPymts = RegBalCardPymtDtos.ToArray
        Dim RegBalNonCardPymtDtos As New List(Of dtoRegBalNonCardPymt)
        RegBalNonCardPymtDtos.AddRange((From d As RegBalNonCardPymt In RegBalNonCardPymts Where d.HasChanges Or d.IsInserted Select d.GetDto))
        RegBalNonCardPymtDtos.AddRange((From d As RegBalNonCardPymt In RegBalNonCardPymts.DeletedItems Select d.GetDto))
        m_Dto.RegBalNonCardPymts = RegBalNonCardPymtDtos.ToArray
        ' Checks are handled last in the same way; the order of the four blocks has no effect on
        ' the result because each writes its own array.
        Dim RegBalCheckDtos As New List(Of dtoRegBalCheck)
        RegBalCheckDtos.AddRange((From d As RegBalCheck In RegBalChecks Where d.HasChanges Or d.IsInserted Select d.GetDto))
        RegBalCheckDtos.AddRange((From d As RegBalCheck In RegBalChecks.DeletedItems Select d.GetDto))
        m_Dto.RegBalChecks = RegBalCheckDtos.ToArray
	End Sub

	''' <summary>
	''' Reverse of GetChildDtos: pushes each child array held in m_Dto into its collection through
	''' MergeDtos. A Nothing array is skipped and leaves that collection as it was; an empty array
	''' is still passed on. Reads m_Dto, so LoadDataFromDto assigns it before calling this.
	''' </summary>
	Public Overrides Sub LoadDataInChildDtos()
        If m_Dto.BillBreakDowns IsNot Nothing Then BillBreakdowns.MergeDtos(m_Dto.BillBreakDowns)
        If m_Dto.RegBalCardPymts IsNot Nothing Then RegBalCardPymts.MergeDtos(m_Dto.RegBalCardPymts)
        If m_Dto.RegBalNonCardPymts IsNot Nothing Then RegBalNonCardPymts.MergeDtos(m_Dto.RegBalNonCardPymts)
        If m_Dto.RegBalChecks IsNot Nothing Then RegBalChecks.MergeDtos(m_Dto.RegBalChecks)
    End Sub

#Region " Child Collections "

    Public Property BillBreakdowns As RegBalBillBreakDownCollection
        Get
            Return m_BillBreakdowns
        End Get
        Set(value As RegBalBillBreakDownCollection)
            m_BillBreakdowns = value
        End Set
    End Property

    Public Property RegBalCardPymts As RegBalCardPymtCollection
        Get
            Return m_RegBalCardPayments
        End Get
        Set(value As RegBalCardPymtCollection)
            m_RegBalCardPayments = value
        End Set
    End Property

    Public Property RegBalChecks As RegBalCheckCollection
        Get
            Return m_RegBalChecks
        End Get
        Set(value As RegBalCheckCollection)
            m_RegBalChecks = value
        End Set
    End Property

    Public Property RegBalNonCardPymts As RegBalNonCardPymtCollection
        Get
            Return m_RegBalNonCardPayments
        End Get
        Set(value As RegBalNonCardPymtCollection)
            m_RegBalNonCardPayments = value
        End Set
    End Property

    ''' <summary>
    ''' Counted drawer cash minus the float the drawer started with. Example: breakdown rows
    ''' totalling 150 and 75.50 give 225.50; with Start_Cash_NR = 100 the result is 125.50, and with
    ''' Start_Cash_NR Nothing it stays 225.50.
    ''' </summary>
    Public ReadOnly Property DrawerCashLessStartingCash As Decimal
        Get
            DrawerCashLessStartingCash = 0
            DrawerCashLessStartingCash = BillBreakdowns.Sum(Function(w) w.Total_Nr)
            If Start_Cash_NR.HasValue Then
                DrawerCashLessStartingCash = DrawerCashLessStartingCash - Start_Cash_NR.Value
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same sum of breakdown totals as above, without removing the starting cash.
    ''' </summary>
    Public ReadOnly Property DrawerCash() As Decimal
        Get
            DrawerCash = BillBreakdowns.Sum(Function(w) w.Total_Nr)
        End Get
    End Property

    ''' <summary>
    ''' Cash recorded by the POS: Pos_Amnt_NR summed over non-card payment rows whose
    ''' Ref_Sale_Pay_CD is CASH. Sum over nullable values skips Nothing entries and returns 0 when
    ''' no row matches, so .Value works on a register with no cash rows.
    ''' </summary>
    Public ReadOnly Property PosCash As Decimal
        Get
            PosCash = RegBalNonCardPymts.Where(Function(p) p.Ref_Sale_Pay_CD = DB_Ref_Sale_Pay_CD.CASH).Select(Function(p) p.Pos_Amnt_NR).Sum.Value
        End Get
    End Property

    ''' <summary>
    ''' Positive means the drawer, after removing the starting float, holds more cash than the POS
    ''' recorded; negative means less. Example: 125.50 counted net against 120 recorded gives 5.50.
    ''' </summary>
    Public ReadOnly Property CashOverShort As Decimal
        Get
            CashOverShort = DrawerCashLessStartingCash - PosCash
        End Get
    End Property

    ''' <summary>
    ''' Same filter and sum as PosCash, but for rows coded CHECK.
    ''' </summary>
    Public ReadOnly Property PosChecks As Decimal
        Get
            PosChecks = RegBalNonCardPymts.Where(Function(p) p.Ref_Sale_Pay_CD = DB_Ref_Sale_Pay_CD.CHECK).Select(Function(p) p.Pos_Amnt_NR).Sum.Value
        End Get
    End Property

    ''' <summary>
    ''' Sum of Check_Amnt_NR over the check rows entered for this drawer; Nothing amounts are
    ''' skipped and no rows give 0.
    ''' </summary>
    Public ReadOnly Property DrawerChecks As Decimal
        Get
            DrawerChecks = RegBalChecks.Sum(Function(w) w.Check_Amnt_NR).Value
        End Get
    End Property

    ''' <summary>
    ''' Entered checks minus POS checks. Example: 200 entered against 210 recorded gives -10, the
    ''' drawer being ten short on checks.
    ''' </summary>
    Public ReadOnly Property ChecksOverShort As Decimal
        Get
            ChecksOverShort = DrawerChecks - PosChecks
        End Get
    End Property

    ''' <summary>
    ''' Declared without As, so the property type is Object; the value is the Decimal sum of net
    ''' drawer cash and entered checks, e.g. 125.50 + 200 = 325.50.
    ''' </summary>
    Public ReadOnly Property TotalDrawerCashAndChecks
        Get
            TotalDrawerCashAndChecks = DrawerCashLessStartingCash + DrawerChecks
        End Get
    End Property

    ''' <summary>
    ''' DrawerChecks and ChecksOverShort are computed on every read and have no setter to raise
    ''' notifications, so this has to be called after check rows change for bound views to re-read
    ''' them.
    ''' </summary>
    Public Sub NotifyOfCheckChanges()
        NotifyPropertyChangedNoValidateNoHasChangeNotify("ChecksOverShort")
        NotifyPropertyChangedNoValidateNoHasChangeNotify("DrawerChecks")
    End Sub

    ''' <summary>
    ''' Nothing in either field counts as zero. Example: Mfg_Discnt_NR 10 and Mfg_Discnt_Adj_NR -2
    ''' give 8; with only the adjustment set the result is -2.
    ''' </summary>
    Public ReadOnly Property TotalMfgDiscounts As Decimal
        Get
            TotalMfgDiscounts = 0
            If Mfg_Discnt_NR IsNot Nothing Then
                TotalMfgDiscounts = Mfg_Discnt_NR
            End If
            If Mfg_Discnt_Adj_NR IsNot Nothing Then
                TotalMfgDiscounts += Mfg_Discnt_Adj_NR
            End If
        End Get
    End Property

    ''' <summary>
    ''' Sales plus tax with Nothing treated as zero: 1000 sales and 80 tax give 1080, and a record
    ''' with neither set gives 0.
    ''' </summary>
    Public ReadOnly Property TotalSalesWithTax As Decimal
        Get
            TotalSalesWithTax = 0
            If Sales_NR.HasValue Then
                TotalSalesWithTax = Sales_NR.Value
            End If
            If Tax_NR.HasValue Then
                TotalSalesWithTax += Tax_NR.Value
            End If
        End Get
    End Property

    ''' <summary>
    ''' Card total is the sum of POS amounts plus the sum of adjustment amounts across all card
    ''' rows. Example: rows of 500 and 250 with adjustments -5 and Nothing give 750 + -5 = 745. A
    ''' zero adjustment total leaves the POS sum as it is.
    ''' </summary>
    Public ReadOnly Property TotalCardPayments As Decimal
        Get
            TotalCardPayments = RegBalCardPymts.Select(Function(p) p.Pos_Amnt_NR).Sum
            Dim TotalAdj As Decimal = RegBalCardPymts.Select(Function(p) p.Adjustment_Amount_NR).Sum
            If TotalAdj <> 0 Then
                TotalCardPayments += TotalAdj
            End If
        End Get
    End Property

    ''' <summary>
    ''' Everything that accounts for sales: net drawer cash, entered checks, manufacturer discounts
    ''' and card payments. With the figures above: 125.50 + 200 + 8 + 745 = 1078.50.
    ''' </summary>
    Public ReadOnly Property TotalPaymentsAndDiscounts As Decimal
        Get
            TotalPaymentsAndDiscounts = 0D + DrawerCashLessStartingCash + DrawerChecks + TotalMfgDiscounts + TotalCardPayments
        End Get
    End Property

    ''' <summary>
    ''' Payments and discounts minus sales with tax; with the figures above, 1078.50 - 1080 = -1.50.
    ''' </summary>
    Public ReadOnly Property TotalOverShort As Decimal
        Get
            TotalOverShort = TotalPaymentsAndDiscounts - TotalSalesWithTax
            ' Reading this property also stores the result in Over_Short_NR, whose setter raises a
            ' change notification whenever the value differs, so displaying the total updates the
            ' field that GetDto sends.
            Over_Short_NR = TotalOverShort
        End Get
    End Property

    ''' <summary>
    ''' Raises the notification for the computed TotalOverShort so bound views re-read it; that read
    ''' in turn refreshes Over_Short_NR through the getter.
    ''' </summary>
    Public Sub NotifyOfOverShortChanges()
        NotifyPropertyChangedNoValidateNoHasChangeNotify("TotalOverShort")
    End Sub

    ''' <summary>
    ''' Asks the data service to recalculate this record's totals. Does nothing when Reg_Bal_ID is
    ''' empty. Requires ParentList and its DataManager to be set, because the service client and the
    ''' UserAuth value come from there. The second argument is fixed to "N" and the caller's flag
    ''' goes in the third position. This object's fields are not changed by the call.
    ''' </summary>
    Public Sub CalcRegBalTotals(ByVal IgnoreLastCalculatedDateYN As String) 'For everything but totalPOSSalesYN -- use "N"
        If Reg_Bal_ID.HasValue Then
            Dim ds As PosBeServiceClient = m_ParentList.DataManager.DataService
            ' The Finally closes the service client whether the call returns or throws; an
            ' exception from the call still reaches the caller.
            Try
                ' CInt rounds a fractional id to the nearest even integer and throws
                ' OverflowException for values outside the Int32 range.
                ds.CalcRegBalTotals(CInt(Reg_Bal_ID.Value), "N", IgnoreLastCalculatedDateYN, m_ParentList.DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each denomination total sums one column across all bill breakdown rows; Nothing entries are
    ''' skipped and no rows give 0. Example: One_NR of 12 and 8 on two rows gives 20.
    ''' </summary>
    Public ReadOnly Property TotalOnes As Decimal
        Get
            TotalOnes = BillBreakdowns.Select(Function(bb) bb.One_NR).Sum.Value
        End Get
    End Property

    Public ReadOnly Property TotalTwos As Decimal
        Get
            TotalTwos = BillBreakdowns.Select(Function(bb) bb.Two_NR).Sum.Value
        End Get
    End Property

    Public ReadOnly Property TotalFives As Decimal
        Get
            TotalFives = BillBreakdowns.Select(Function(bb) bb.Five_Nr).Sum.Value
        End Get
    End Property

    Public ReadOnly Property TotalTens As Decimal
        Get
            TotalTens = BillBreakdowns.Select(Function(bb) bb.Ten_Nr).Sum.Value
        End Get
    End Property

    Public ReadOnly Property TotalTwentys As Decimal
        Get
            TotalTwentys = BillBreakdowns.Select(Function(bb) bb.Twenty_NR).Sum.Value
        End Get
    End Property

    Public ReadOnly Property TotalFiftys As Decimal
        Get
            TotalFiftys = BillBreakdowns.Select(Function(bb) bb.Fifty_NR).Sum.Value
        End Get
    End Property

    Public ReadOnly Property TotalHundreds As Decimal
        Get
            TotalHundreds = BillBreakdowns.Select(Function(bb) bb.Hundred_NR).Sum.Value
        End Get
    End Property

    ''' <summary>
    ''' The coin totals use the same per-column sum over the breakdown rows, one column each.
    ''' </summary>
    Public ReadOnly Property TotalLooseCoins As Decimal
        Get
            TotalLooseCoins = BillBreakdowns.Select(Function(bb) bb.Loose_Coins_NR).Sum.Value
        End Get
    End Property

    Public ReadOnly Property TotalRolledCoins As Decimal
        Get
            TotalRolledCoins = BillBreakdowns.Select(Function(bb) bb.Rolled_Coins_NR).Sum.Value
        End Get
    End Property

    ''' <summary>
    ''' Other_NR is summed like the denomination columns above.
    ''' </summary>
    Public ReadOnly Property TotalOther As Decimal
        Get
            TotalOther = BillBreakdowns.Select(Function(bb) bb.Other_NR).Sum.Value
        End Get
    End Property
#End Region

    'This is the default constructor. Default constructors are required for 
    '  collection classes. However, you can hide the constructor with the 
    '  Protected keyword if you only want to allow new class objects to be 
    '  created via the factory TryGetNewObject. This is typical when creating 
    '  a child object in code in the parent object. Hiding the constructor 
    '  forces the code to use the New keyword and break.
    Public Sub New()
        'Only the TryGetNewObject routine should call this.
        LoadNew()
    End Sub

    'This constructor can be used to create a new object when all required
    '  parameters are NOT already known. ReadOnly parameters cannot be set by 
    '  any other method, so all known values including ReadOnly parameters 
    '  must be passed into this subroutine.
    Public Sub New(ByVal nReg_Bal_ID As Decimal?, ByVal nReg_Bal_Summary_ID As Decimal?, ByVal nReg_No_NR As Decimal?, ByVal nPos_Sales_NR As Decimal?, ByVal nStart_Cash_NR As Decimal?, ByVal nOver_Short_NR As Decimal?, ByVal nMfg_Discnt_NR As Decimal?, ByVal nMfg_Discnt_Adj_NR As Decimal?, ByVal nTax_NR As Decimal?, ByVal nSales_NR As Decimal?, ByVal nTrans_Count_Nr As Decimal?, ByVal nOverShortPerTran As Decimal?, ByVal nCreat_DT As Date?, ByVal nCreat_BY As String, ByVal nMod_DT As Date?, ByVal nMod_BY As String, ByVal nUser_ID As Decimal?, ByVal nMemo_TX As String, ByVal nLast_Calculated_DT As Date?)
        ' This constructor writes the backing fields directly. No change notifications are raised,
        ' and LoadNew registers the child collections with the base. The Original values stay
        ' Nothing until AcceptChanges runs.
        LoadNew()
        m_Reg_Bal_ID = nReg_Bal_ID
        m_Reg_Bal_Summary_ID = nReg_Bal_Summary_ID
        m_Reg_No_NR = nReg_No_NR
        m_Pos_Sales_NR = nPos_Sales_NR
        m_Start_Cash_NR = nStart_Cash_NR
        m_Over_Short_NR = nOver_Short_NR
        m_Mfg_Discnt_NR = nMfg_Discnt_NR
        m_Mfg_Discnt_Adj_NR = nMfg_Discnt_Adj_NR
        m_Tax_NR = nTax_NR
        m_Sales_NR = nSales_NR
        m_Trans_Count_Nr = nTrans_Count_Nr
        m_OverShortPerTran = nOverShortPerTran
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_User_ID = nUser_ID
        m_Memo_TX = nMemo_TX
        m_Last_Calculated_DT = nLast_Calculated_DT
    End Sub

    ''' <summary>
    ''' The owning list: CancelEdit removes a new record from it, and CalcRegBalTotals reaches the
    ''' data service through it. Declared Friend, so code elsewhere in the assembly can assign it
    ''' without the property.
    ''' </summary>
    Friend m_ParentList As RegBalCollection
    Public Property ParentList() As RegBalCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RegBalCollection)
            m_ParentList = value
        End Set
    End Property

    'This sub contains code to accept changes to the data model. It will perform the
    '  action of copying original properties to new. It will also set the 
    '  IsDeleted and IsInserted properties to false.
    Public Overrides Sub AcceptChanges()
        ' Copies each current field into the baseline read by the Original properties, then calls
        ' the base implementation. Afterwards every Original value matches the current value until
        ' the next change.
        m_OrgReg_Bal_ID = m_Reg_Bal_ID
        m_OrgReg_Bal_Summary_ID = m_Reg_Bal_Summary_ID
        m_OrgReg_No_NR = m_Reg_No_NR
        m_OrgPos_Sales_NR = m_Pos_Sales_NR
        m_OrgStart_Cash_NR = m_Start_Cash_NR
        m_OrgOver_Short_NR = m_Over_Short_NR
        m_OrgMfg_Discnt_NR = m_Mfg_Discnt_NR
        m_OrgMfg_Discnt_Adj_NR = m_Mfg_Discnt_Adj_NR
        m_OrgTax_NR = m_Tax_NR
        m_OrgSales_NR = m_Sales_NR
        m_OrgTrans_Count_Nr = m_Trans_Count_Nr
        m_OrgOverShortPerTran = m_OverShortPerTran
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgUser_ID = m_User_ID
        m_OrgMemo_TX = m_Memo_TX
        m_OrgLast_Calculated_DT = m_Last_Calculated_DT
        MyBase.AcceptChanges()
    End Sub

    'This sub runs when the BeginEdit method is called on a class. It will copy
    '  property values to the old values if it is not already in an Edit session.
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first BeginEdit; further calls while already editing
        ' keep the first snapshot, so CancelEdit returns to the state from before the outermost
        ' edit began.
        If Not m_Editing Then
            m_OldReg_Bal_ID = m_Reg_Bal_ID
            m_OldReg_Bal_Summary_ID = m_Reg_Bal_Summary_ID
            m_OldReg_No_NR = m_Reg_No_NR
            m_OldPos_Sales_NR = m_Pos_Sales_NR
            m_OldStart_Cash_NR = m_Start_Cash_NR
            m_OldOver_Short_NR = m_Over_Short_NR
            m_OldMfg_Discnt_NR = m_Mfg_Discnt_NR
            m_OldMfg_Discnt_Adj_NR = m_Mfg_Discnt_Adj_NR
            m_OldTax_NR = m_Tax_NR
            m_OldSales_NR = m_Sales_NR
            m_OldTrans_Count_Nr = m_Trans_Count_Nr
            m_OldOverShortPerTran = m_OverShortPerTran
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldUser_ID = m_User_ID
            m_OldMemo_TX = m_Memo_TX
            m_OldLast_Calculated_DT = m_Last_Calculated_DT
        End If
        m_Editing = True
    End Sub

    'This sub runs when the CancelEdit method is called on a class. It will
    '  restore all properties from the old values.
    Public Overrides Sub CancelEdit()
        ' Fields are restored directly, not through the property setters, so no change
        ' notifications are raised for the reverted values. Without a prior BeginEdit nothing is
        ' restored.
        If m_Editing Then
            m_Reg_Bal_ID = m_OldReg_Bal_ID
            m_Reg_Bal_Summary_ID = m_OldReg_Bal_Summary_ID
            m_Reg_No_NR = m_OldReg_No_NR
            m_Pos_Sales_NR = m_OldPos_Sales_NR
            m_Start_Cash_NR = m_OldStart_Cash_NR
            m_Over_Short_NR = m_OldOver_Short_NR
            m_Mfg_Discnt_NR = m_OldMfg_Discnt_NR
            m_Mfg_Discnt_Adj_NR = m_OldMfg_Discnt_Adj_NR
            m_Tax_NR = m_OldTax_NR
            m_Sales_NR = m_OldSales_NR
            m_Trans_Count_Nr = m_OldTrans_Count_Nr
            m_OverShortPerTran = m_OldOverShortPerTran
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_User_ID = m_OldUser_ID
            m_Memo_TX = m_OldMemo_TX
            m_Last_Calculated_DT = m_OldLast_Calculated_DT
        End If
        ' Runs even when no edit was active: a record flagged as new is taken out of its parent
        ' list on cancel, provided the list is set.
        If m_NewObject And Not (m_ParentList Is Nothing) Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub


#Region "Data Elements"

    ''' <summary>
    ''' Identifier copied to and from dtoRegBal by LoadDataFromDto and GetDto; GetClone gives each
    ''' clone a fresh one.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID As Guid
		Get
			DtoGUID = m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
	
    ''' <summary>
    ''' The DTO last loaded by LoadDataFromDto or built by GetDto. The child DTO routines read and
    ''' write its arrays, and each GetDto call replaces it.
    ''' </summary>
    Dim m_Dto As dtoRegBal
    ''' <summary>
    ''' Current values, read and written through the public properties below.
    ''' </summary>
    Private m_Reg_Bal_ID As Decimal?
    Private m_Reg_Bal_Summary_ID As Decimal?
    Private m_Reg_No_NR As Decimal?
    Private m_Pos_Sales_NR As Decimal?
    Private m_Start_Cash_NR As Decimal?
    Private m_Over_Short_NR As Decimal?
    Private m_Mfg_Discnt_NR As Decimal?
    Private m_Mfg_Discnt_Adj_NR As Decimal?
    Private m_Tax_NR As Decimal?
    Private m_Sales_NR As Decimal?
    Private m_Trans_Count_Nr As Decimal?
    Private m_OverShortPerTran As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_User_ID As Decimal?
    Private m_Memo_TX As String
    Private m_Last_Calculated_DT As Date?
    ''' <summary>
    ''' Edit snapshot: filled by BeginEdit, copied back by CancelEdit.
    ''' </summary>
    Private m_OldReg_Bal_ID As Decimal?
    Private m_OldReg_Bal_Summary_ID As Decimal?
    Private m_OldReg_No_NR As Decimal?
    Private m_OldPos_Sales_NR As Decimal?
    Private m_OldStart_Cash_NR As Decimal?
    Private m_OldOver_Short_NR As Decimal?
    Private m_OldMfg_Discnt_NR As Decimal?
    Private m_OldMfg_Discnt_Adj_NR As Decimal?
    Private m_OldTax_NR As Decimal?
    Private m_OldSales_NR As Decimal?
    Private m_OldTrans_Count_Nr As Decimal?
    Private m_OldOverShortPerTran As Decimal?
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldUser_ID As Decimal?
    Private m_OldMemo_TX As String
    Private m_OldLast_Calculated_DT As Date?
    ''' <summary>
    ''' Accepted baseline: filled by AcceptChanges and returned by the Original properties; Nothing
    ''' until the first accept.
    ''' </summary>
    Private m_OrgReg_Bal_ID As Decimal?
    Private m_OrgReg_Bal_Summary_ID As Decimal?
    Private m_OrgReg_No_NR As Decimal?
    Private m_OrgPos_Sales_NR As Decimal?
    Private m_OrgStart_Cash_NR As Decimal?
    Private m_OrgOver_Short_NR As Decimal?
    Private m_OrgMfg_Discnt_NR As Decimal?
    Private m_OrgMfg_Discnt_Adj_NR As Decimal?
    Private m_OrgTax_NR As Decimal?
    Private m_OrgSales_NR As Decimal?
    Private m_OrgTrans_Count_Nr As Decimal?
    Private m_OrgOverShortPerTran As Decimal?
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgUser_ID As Decimal?
    Private m_OrgMemo_TX As String
    Private m_OrgLast_Calculated_DT As Date?


    ''' <summary>
    ''' The getter returns Nothing for an empty field and the value otherwise, which is the field
    ''' itself. The setter stores and notifies only on a real change: empty to value, value to
    ''' empty, or one value to a different one; assigning the same value, or Nothing over Nothing,
    ''' does nothing. Example: 5 over 5 raises nothing, 7 over 5 raises one notification. Every
    ''' nullable property below follows this pattern.
    ''' </summary>
    Public Property Reg_Bal_ID() As Decimal?
        Get
            If Not m_Reg_Bal_ID.HasValue Then
            Return Nothing
        Else
                Return m_Reg_Bal_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Reg_Bal_ID.HasValue Then
                m_Reg_Bal_ID = value
                MyBase.NotifyPropertyChanged("Reg_Bal_ID")
            ElseIf m_Reg_Bal_ID.HasValue And Not value.HasValue Then
                m_Reg_Bal_ID = value
                MyBase.NotifyPropertyChanged("Reg_Bal_ID")
            ElseIf value.HasValue AndAlso m_Reg_Bal_ID.HasValue AndAlso Not value.Equals(m_Reg_Bal_ID) Then
                m_Reg_Bal_ID = value
                MyBase.NotifyPropertyChanged("Reg_Bal_ID")
            End If
        End Set
    End Property

    Public Property Reg_Bal_Summary_ID() As Decimal?
        Get
            If Not m_Reg_Bal_Summary_ID.HasValue Then
            Return Nothing
        Else
                Return m_Reg_Bal_Summary_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Reg_Bal_Summary_ID.HasValue Then
                m_Reg_Bal_Summary_ID = value
                MyBase.NotifyPropertyChanged("Reg_Bal_Summary_ID")
            ElseIf m_Reg_Bal_Summary_ID.HasValue And Not value.HasValue Then
                m_Reg_Bal_Summary_ID = value
                MyBase.NotifyPropertyChanged("Reg_Bal_Summary_ID")
            ElseIf value.HasValue AndAlso m_Reg_Bal_Summary_ID.HasValue AndAlso Not value.Equals(m_Reg_Bal_Summary_ID) Then
                m_Reg_Bal_Summary_ID = value
                MyBase.NotifyPropertyChanged("Reg_Bal_Summary_ID")
            End If
        End Set
    End Property

    Public Property Reg_No_NR() As Decimal?
        Get
            If Not m_Reg_No_NR.HasValue Then
            Return Nothing
        Else
                Return m_Reg_No_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Reg_No_NR.HasValue Then
                m_Reg_No_NR = value
                MyBase.NotifyPropertyChanged("Reg_No_NR")
            ElseIf m_Reg_No_NR.HasValue And Not value.HasValue Then
                m_Reg_No_NR = value
                MyBase.NotifyPropertyChanged("Reg_No_NR")
            ElseIf value.HasValue AndAlso m_Reg_No_NR.HasValue AndAlso Not value.Equals(m_Reg_No_NR) Then
                m_Reg_No_NR = value
                MyBase.NotifyPropertyChanged("Reg_No_NR")
            End If
        End Set
    End Property

    Public Property Pos_Sales_NR() As Decimal?
        Get
            If Not m_Pos_Sales_NR.HasValue Then
            Return Nothing
        Else
                Return m_Pos_Sales_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Pos_Sales_NR.HasValue Then
                m_Pos_Sales_NR = value
                MyBase.NotifyPropertyChanged("Pos_Sales_NR")
            ElseIf m_Pos_Sales_NR.HasValue And Not value.HasValue Then
                m_Pos_Sales_NR = value
                MyBase.NotifyPropertyChanged("Pos_Sales_NR")
            ElseIf value.HasValue AndAlso m_Pos_Sales_NR.HasValue AndAlso Not value.Equals(m_Pos_Sales_NR) Then
                m_Pos_Sales_NR = value
                MyBase.NotifyPropertyChanged("Pos_Sales_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Start_Cash_NR is subtracted from drawer cash by DrawerCashLessStartingCash; its setter
    ''' notifies only its own name, not that computed total.
    ''' </summary>
    Public Property Start_Cash_NR() As Decimal?
        Get
            If Not m_Start_Cash_NR.HasValue Then
            Return Nothing
        Else
                Return m_Start_Cash_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Start_Cash_NR.HasValue Then
                m_Start_Cash_NR = value
                MyBase.NotifyPropertyChanged("Start_Cash_NR")
            ElseIf m_Start_Cash_NR.HasValue And Not value.HasValue Then
                m_Start_Cash_NR = value
                MyBase.NotifyPropertyChanged("Start_Cash_NR")
            ElseIf value.HasValue AndAlso m_Start_Cash_NR.HasValue AndAlso Not value.Equals(m_Start_Cash_NR) Then
                m_Start_Cash_NR = value
                MyBase.NotifyPropertyChanged("Start_Cash_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Besides ordinary assignment, the TotalOverShort getter writes this property, so its value
    ''' can change when that total is read.
    ''' </summary>
    Public Property Over_Short_NR() As Decimal?
        Get
            If Not m_Over_Short_NR.HasValue Then
            Return Nothing
        Else
                Return m_Over_Short_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Over_Short_NR.HasValue Then
                m_Over_Short_NR = value
                MyBase.NotifyPropertyChanged("Over_Short_NR")
            ElseIf m_Over_Short_NR.HasValue And Not value.HasValue Then
                m_Over_Short_NR = value
                MyBase.NotifyPropertyChanged("Over_Short_NR")
            ElseIf value.HasValue AndAlso m_Over_Short_NR.HasValue AndAlso Not value.Equals(m_Over_Short_NR) Then
                m_Over_Short_NR = value
                MyBase.NotifyPropertyChanged("Over_Short_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mfg_Discnt_NR and Mfg_Discnt_Adj_NR feed TotalMfgDiscounts, which treats either one being
    ''' Nothing as zero.
    ''' </summary>
    Public Property Mfg_Discnt_NR() As Decimal?
        Get
            If Not m_Mfg_Discnt_NR.HasValue Then
            Return Nothing
        Else
                Return m_Mfg_Discnt_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Mfg_Discnt_NR.HasValue Then
                m_Mfg_Discnt_NR = value
                MyBase.NotifyPropertyChanged("Mfg_Discnt_NR")
            ElseIf m_Mfg_Discnt_NR.HasValue And Not value.HasValue Then
                m_Mfg_Discnt_NR = value
                MyBase.NotifyPropertyChanged("Mfg_Discnt_NR")
            ElseIf value.HasValue AndAlso m_Mfg_Discnt_NR.HasValue AndAlso Not value.Equals(m_Mfg_Discnt_NR) Then
                m_Mfg_Discnt_NR = value
                MyBase.NotifyPropertyChanged("Mfg_Discnt_NR")
            End If
        End Set
    End Property

    Public Property Mfg_Discnt_Adj_NR() As Decimal?
        Get
            If Not m_Mfg_Discnt_Adj_NR.HasValue Then
            Return Nothing
        Else
                Return m_Mfg_Discnt_Adj_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Mfg_Discnt_Adj_NR.HasValue Then
                m_Mfg_Discnt_Adj_NR = value
                MyBase.NotifyPropertyChanged("Mfg_Discnt_Adj_NR")
            ElseIf m_Mfg_Discnt_Adj_NR.HasValue And Not value.HasValue Then
                m_Mfg_Discnt_Adj_NR = value
                MyBase.NotifyPropertyChanged("Mfg_Discnt_Adj_NR")
            ElseIf value.HasValue AndAlso m_Mfg_Discnt_Adj_NR.HasValue AndAlso Not value.Equals(m_Mfg_Discnt_Adj_NR) Then
                m_Mfg_Discnt_Adj_NR = value
                MyBase.NotifyPropertyChanged("Mfg_Discnt_Adj_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Tax_NR and Sales_NR feed TotalSalesWithTax; their setters notify only their own names, not
    ''' the computed totals.
    ''' </summary>
    Public Property Tax_NR() As Decimal?
        Get
            If Not m_Tax_NR.HasValue Then
            Return Nothing
        Else
                Return m_Tax_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Tax_NR.HasValue Then
                m_Tax_NR = value
                MyBase.NotifyPropertyChanged("Tax_NR")
            ElseIf m_Tax_NR.HasValue And Not value.HasValue Then
                m_Tax_NR = value
                MyBase.NotifyPropertyChanged("Tax_NR")
            ElseIf value.HasValue AndAlso m_Tax_NR.HasValue AndAlso Not value.Equals(m_Tax_NR) Then
                m_Tax_NR = value
                MyBase.NotifyPropertyChanged("Tax_NR")
            End If
        End Set
    End Property

    Public Property Sales_NR() As Decimal?
        Get
            If Not m_Sales_NR.HasValue Then
            Return Nothing
        Else
                Return m_Sales_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Sales_NR.HasValue Then
                m_Sales_NR = value
                MyBase.NotifyPropertyChanged("Sales_NR")
            ElseIf m_Sales_NR.HasValue And Not value.HasValue Then
                m_Sales_NR = value
                MyBase.NotifyPropertyChanged("Sales_NR")
            ElseIf value.HasValue AndAlso m_Sales_NR.HasValue AndAlso Not value.Equals(m_Sales_NR) Then
                m_Sales_NR = value
                MyBase.NotifyPropertyChanged("Sales_NR")
            End If
        End Set
    End Property

    Public Property Trans_Count_Nr() As Decimal?
        Get
            If Not m_Trans_Count_Nr.HasValue Then
            Return Nothing
        Else
                Return m_Trans_Count_Nr.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Trans_Count_Nr.HasValue Then
                m_Trans_Count_Nr = value
                MyBase.NotifyPropertyChanged("Trans_Count_Nr")
            ElseIf m_Trans_Count_Nr.HasValue And Not value.HasValue Then
                m_Trans_Count_Nr = value
                MyBase.NotifyPropertyChanged("Trans_Count_Nr")
            ElseIf value.HasValue AndAlso m_Trans_Count_Nr.HasValue AndAlso Not value.Equals(m_Trans_Count_Nr) Then
                m_Trans_Count_Nr = value
                MyBase.NotifyPropertyChanged("Trans_Count_Nr")
            End If
        End Set
    End Property

    Public Property OverShortPerTran() As Decimal?
        Get
            If Not m_OverShortPerTran.HasValue Then
            Return Nothing
        Else
                Return m_OverShortPerTran.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_OverShortPerTran.HasValue Then
                m_OverShortPerTran = value
                MyBase.NotifyPropertyChanged("OverShortPerTran")
            ElseIf m_OverShortPerTran.HasValue And Not value.HasValue Then
                m_OverShortPerTran = value
                MyBase.NotifyPropertyChanged("OverShortPerTran")
            ElseIf value.HasValue AndAlso m_OverShortPerTran.HasValue AndAlso Not value.Equals(m_OverShortPerTran) Then
                m_OverShortPerTran = value
                MyBase.NotifyPropertyChanged("OverShortPerTran")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
            Return Nothing
        Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String properties treat Nothing and an empty string as the same value: assigning "" over
    ''' Nothing changes nothing and leaves the field Nothing, and assigning Nothing over "" keeps
    ''' the "". Only a move between empty and non-empty, or between two different non-empty strings,
    ''' stores and notifies. String.Equals is ordinal and case-sensitive, so "abc" over "ABC"
    ''' notifies.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
		End If
        End Set
    End Property

    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
            Return Nothing
        Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
		End If
        End Set
    End Property

    Public Property User_ID() As Decimal?
        Get
            If Not m_User_ID.HasValue Then
            Return Nothing
        Else
                Return m_User_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_User_ID.HasValue Then
                m_User_ID = value
                MyBase.NotifyPropertyChanged("User_ID")
            ElseIf m_User_ID.HasValue And Not value.HasValue Then
                m_User_ID = value
                MyBase.NotifyPropertyChanged("User_ID")
            ElseIf value.HasValue AndAlso m_User_ID.HasValue AndAlso Not value.Equals(m_User_ID) Then
                m_User_ID = value
                MyBase.NotifyPropertyChanged("User_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same empty-string rule as Creat_BY.
    ''' </summary>
    Public Property Memo_TX() As String
        Get
            Return m_Memo_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Memo_TX) Then
                m_Memo_TX = value
                MyBase.NotifyPropertyChanged("Memo_TX")
            ElseIf Not String.IsNullOrEmpty(m_Memo_TX) And String.IsNullOrEmpty(value) Then
                m_Memo_TX = value
                MyBase.NotifyPropertyChanged("Memo_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Memo_TX) AndAlso Not value.Equals(m_Memo_TX) Then
                m_Memo_TX = value
                MyBase.NotifyPropertyChanged("Memo_TX")
		End If
        End Set
    End Property

    ''' <summary>
    ''' Date equality compares the full tick value, so a change in time of day alone still stores
    ''' and notifies.
    ''' </summary>
    Public Property Last_Calculated_DT() As Date?
        Get
            If Not m_Last_Calculated_DT.HasValue Then
            Return Nothing
        Else
                Return m_Last_Calculated_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Last_Calculated_DT.HasValue Then
                m_Last_Calculated_DT = value
                MyBase.NotifyPropertyChanged("Last_Calculated_DT")
            ElseIf m_Last_Calculated_DT.HasValue And Not value.HasValue Then
                m_Last_Calculated_DT = value
                MyBase.NotifyPropertyChanged("Last_Calculated_DT")
            ElseIf value.HasValue AndAlso m_Last_Calculated_DT.HasValue AndAlso Not value.Equals(m_Last_Calculated_DT) Then
                m_Last_Calculated_DT = value
                MyBase.NotifyPropertyChanged("Last_Calculated_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Each Original property returns the value saved by the last AcceptChanges, or Nothing if the
    ''' object has never been accepted, so callers can compare current values with the accepted
    ''' ones.
    ''' </summary>
    Public ReadOnly Property OriginalReg_Bal_ID() As Decimal?
        Get
            Return m_OrgReg_Bal_ID
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Bal_Summary_ID() As Decimal?
        Get
            Return m_OrgReg_Bal_Summary_ID
        End Get
    End Property

    Public ReadOnly Property OriginalReg_No_NR() As Decimal?
        Get
            Return m_OrgReg_No_NR
        End Get
    End Property

    Public ReadOnly Property OriginalPos_Sales_NR() As Decimal?
        Get
            Return m_OrgPos_Sales_NR
        End Get
    End Property

    Public ReadOnly Property OriginalStart_Cash_NR() As Decimal?
        Get
            Return m_OrgStart_Cash_NR
        End Get
    End Property

    Public ReadOnly Property OriginalOver_Short_NR() As Decimal?
        Get
            Return m_OrgOver_Short_NR
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_Discnt_NR() As Decimal?
        Get
            Return m_OrgMfg_Discnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_Discnt_Adj_NR() As Decimal?
        Get
            Return m_OrgMfg_Discnt_Adj_NR
        End Get
    End Property

    Public ReadOnly Property OriginalTax_NR() As Decimal?
        Get
            Return m_OrgTax_NR
        End Get
    End Property

    Public ReadOnly Property OriginalSales_NR() As Decimal?
        Get
            Return m_OrgSales_NR
        End Get
    End Property

    Public ReadOnly Property OriginalTrans_Count_Nr() As Decimal?
        Get
            Return m_OrgTrans_Count_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalOverShortPerTran() As Decimal?
        Get
            Return m_OrgOverShortPerTran
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalUser_ID() As Decimal?
        Get
            Return m_OrgUser_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMemo_TX() As String
        Get
            Return m_OrgMemo_TX
        End Get
    End Property

    Public ReadOnly Property OriginalLast_Calculated_DT() As Date?
        Get
            Return m_OrgLast_Calculated_DT
        End Get
    End Property


#End Region

    ''' <summary>
    ''' Base-class key; Nothing until a Reg_Bal_ID is assigned, and for a clone it equals the
    ''' source's key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Reg_Bal_ID
        End Get
    End Property

#Region "Load Dto Routines"

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values become the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBal)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Order matters: m_Dto is stored first because LoadDataInChildDtos reads its child arrays at
    ''' the end; the scalar fields go through the property setters between StartDataLoad and
    ''' EndDataLoad; AcceptChanges, when requested, runs before the children are merged. A nullable
    ''' field that is Nothing in the DTO clears the current value. With Accept False the previous
    ''' baseline is kept, so the Original values can differ from the loaded ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBal, ByVal Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Reg_Bal_ID = dto.Reg_Bal_ID
        Reg_Bal_Summary_ID = dto.Reg_Bal_Summary_ID
        Reg_No_NR = dto.Reg_No_NR
        Pos_Sales_NR = dto.Pos_Sales_NR
        Start_Cash_NR = dto.Start_Cash_NR
        Over_Short_NR = dto.Over_Short_NR
        Mfg_Discnt_NR = dto.Mfg_Discnt_NR
        Mfg_Discnt_Adj_NR = dto.Mfg_Discnt_Adj_NR
        Tax_NR = dto.Tax_NR
        Sales_NR = dto.Sales_NR
        Trans_Count_Nr = dto.Trans_Count_Nr
        OverShortPerTran = dto.OverShortPerTran
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        User_ID = dto.User_ID
        Memo_TX = dto.Memo_TX
        Last_Calculated_DT = dto.Last_Calculated_DT
        Me.EndDataLoad()
        ' Only the True case accepts; with False the change flags built up by the setters during
        ' the load are left as they are.
        If Accept = True Then
            Me.AcceptChanges()
        End If
		LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dtoRegBal on each call and stores it in m_Dto. IsInserted takes priority: an
    ''' inserted record sends only IsInserted, and HasChanges is set only for a record that is not
    ''' inserted.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRegBal
        m_Dto = New PosCommon.dtoRegBal
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Reg_Bal_ID = Reg_Bal_ID
        m_Dto.Reg_Bal_Summary_ID = Reg_Bal_Summary_ID
        m_Dto.Reg_No_NR = Reg_No_NR
        m_Dto.Pos_Sales_NR = Pos_Sales_NR
        m_Dto.Start_Cash_NR = Start_Cash_NR
        m_Dto.Over_Short_NR = Over_Short_NR
        m_Dto.Mfg_Discnt_NR = Mfg_Discnt_NR
        m_Dto.Mfg_Discnt_Adj_NR = Mfg_Discnt_Adj_NR
        m_Dto.Tax_NR = Tax_NR
        m_Dto.Sales_NR = Sales_NR
        m_Dto.Trans_Count_Nr = Trans_Count_Nr
        m_Dto.OverShortPerTran = OverShortPerTran
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.User_ID = User_ID
        m_Dto.Memo_TX = Memo_TX
        m_Dto.Last_Calculated_DT = Last_Calculated_DT
		' Runs last so the child arrays go into the DTO just created rather than an earlier one.
		GetChildDtos()
		Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the scalar fields into a new instance through the property setters, so each copied
    ''' value raises that property's change notification on the clone. The clone gets a new DtoGUID
    ''' and empty child collections from its constructor; child rows, IsDeleted and the Original
    ''' baseline are not copied, and ParentList stays unset. Reg_Bal_ID is copied, so the clone's
    ''' PkId equals the source's.
    ''' </summary>
    Public Function GetClone() As RegBal
		Dim newRegBal As New RegBal
        newRegBal.DtoGUID = System.Guid.NewGuid()
        newRegBal.Reg_Bal_ID = Me.Reg_Bal_ID
        newRegBal.Reg_Bal_Summary_ID = Me.Reg_Bal_Summary_ID
        newRegBal.Reg_No_NR = Me.Reg_No_NR
        newRegBal.Pos_Sales_NR = Me.Pos_Sales_NR
        newRegBal.Start_Cash_NR = Me.Start_Cash_NR
        newRegBal.Over_Short_NR = Me.Over_Short_NR
        newRegBal.Mfg_Discnt_NR = Me.Mfg_Discnt_NR
        newRegBal.Mfg_Discnt_Adj_NR = Me.Mfg_Discnt_Adj_NR
        newRegBal.Tax_NR = Me.Tax_NR
        newRegBal.Sales_NR = Me.Sales_NR
        newRegBal.Trans_Count_Nr = Me.Trans_Count_Nr
        newRegBal.OverShortPerTran = Me.OverShortPerTran
        newRegBal.Creat_DT = Me.Creat_DT
        newRegBal.Creat_BY = Me.Creat_BY
        newRegBal.Mod_DT = Me.Mod_DT
        newRegBal.Mod_BY = Me.Mod_BY
        newRegBal.User_ID = Me.User_ID
        newRegBal.Memo_TX = Me.Memo_TX
        newRegBal.Last_Calculated_DT = Me.Last_Calculated_DT
        Return newRegBal
    End Function

#End Region

End Class
