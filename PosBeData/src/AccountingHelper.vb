' Reads and updates accounting mapping data. It resolves sales, tax and payment accounting items
' and their link text, finds the accounting batches tied to a register balance summary or a
' manufacturing order, sets a batch's imported flag, and looks up accounts and terms. Every lookup
' follows the same pattern: build a typed collection on the shared m_DataManager, add Where
' filters to its Query, call LoadDataUsingQuery, then read the rows. Most item, batch and
' link-text lookups also filter to Activ_YN matching DbYnHelper.ToYN(True), while the account and
' term lookups by ID or link do not. Methods chain: the LinkId methods wrap the item getters, and
' the mark-imported overloads find a batch before SetBatchImportedStatus loads it again and saves
' it with Update.
Imports GalriVik

Public Class AccountingHelper
    ''' <summary>
    ''' Every collection in the class is built on this one data manager, passed to the constructor,
    ''' so all queries go through it.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

#Region "Account Item"
    ''' <summary>
    ''' Every member except Payout maps to a pay code string in GetItemWithPayCode; Payout makes
    ''' that method throw.
    ''' </summary>
    Public Enum PayCode
        Cash
        Check
        CreditCard
        EBT
        EBTDebit
        HouseCharge
        MfgDiscount
        GiftCard
        MAC
        Payout
        PayPal
        OverShort
    End Enum

    ''' <summary>
    ''' Only RegBalSummary and RegBalSummaryJournal are accepted by the register-balance batch
    ''' lookups, as checked by IsRegBalBatch.
    ''' </summary>
    Public Enum BatchType
        RegBalSummary
        RegBalSummaryJournal
        Receiving
        Transfer
        HouseCharge
        InvenCostAdjustment
        MfgOrder
        Deposit
    End Enum

    ''' <summary>
    ''' Loads every account set with no filter and gathers their Sales_Accounting_Item_ID values. It
    ''' then returns the active accounting items with those IDs. Returns Nothing when there are no
    ''' account sets, and GetItemLinkIdsFromCol turns that into an empty array.
    ''' </summary>
    Public Function GetAllSalesItems() As AccountingItemCollection
        Dim salesSetCol As New AccountSetCollection(m_DataManager)
        salesSetCol.LoadDataUsingQuery()
        If salesSetCol.Count > 0 Then
            ' The HashSet drops repeated item IDs so each appears once in the IN filter; for
            ' example three sets pointing at items 5, 5 and 7 give the IDs {5, 7}.
            Dim itemIds As New Generic.HashSet(Of Decimal?)
            For Each salesSet In salesSetCol
                itemIds.Add(salesSet.Sales_Accounting_Item_ID)
            Next

            Dim itemCol As New AccountingItemCollection(m_DataManager)
            itemCol.Query.SetWhere_Accounting_Item_ID_In(itemIds)
            itemCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
            itemCol.LoadDataUsingQuery()

            Return itemCol
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Link IDs are the distinct, non-blank Accounting_Item_TX values of the sales items.
    ''' </summary>
    Public Function GetAllSalesItemLinkIds() As String()
        Dim itemCol = GetAllSalesItems()
        Return GetItemLinkIdsFromCol(itemCol)
    End Function

    ''' <summary>
    ''' Same pattern as GetAllSalesItems, but the item IDs come from the Accounting_Item_ID of every
    ''' tax row. Returns Nothing when the tax table has no rows.
    ''' </summary>
    Public Function GetAllTaxItems() As AccountingItemCollection
        Dim taxCol As New TaxCollection(m_DataManager)
        taxCol.LoadDataUsingQuery()
        If taxCol.Count > 0 Then
            Dim itemIds As New Generic.HashSet(Of Decimal?)
            For Each taxItem In taxCol
                itemIds.Add(taxItem.Accounting_Item_ID)
            Next

            Dim itemCol As New AccountingItemCollection(m_DataManager)
            itemCol.Query.SetWhere_Accounting_Item_ID_In(itemIds)
            itemCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
            itemCol.LoadDataUsingQuery()

            Return itemCol
        Else
            Return Nothing
        End If
    End Function

    Public Function GetAllTaxItemLinkIds() As String()
        Dim itemCol = GetAllTaxItems()
        Return GetItemLinkIdsFromCol(itemCol)
    End Function

    ''' <summary>
    ''' Unlike the sales and tax getters, this never returns Nothing: the item query runs and its
    ''' collection is returned even when no pay codes were found.
    ''' </summary>
    Public Function GetAllPaymentItems() As AccountingItemCollection
        ' MFGDISC and OVERSHORT are the same strings GetItemWithPayCode uses for MfgDiscount and
        ' OverShort, so those items can still be fetched one at a time there.
        Dim ignorePayCodes As New List(Of String) From {"MFGDISC", "PAYOUT", "OVERSHORT"}
        Dim payCol As New RefAccountingPayCodesCollection(m_DataManager)
        payCol.Query.SetWhere_Ref_Sale_Pay_CD_NOT_IN(ignorePayCodes)
        payCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
        payCol.LoadDataUsingQuery()

        Dim itemIds As New Generic.HashSet(Of Decimal?)
        For Each pay In payCol
            itemIds.Add(pay.Accounting_Item_ID)
        Next

        Dim itemCol As New AccountingItemCollection(m_DataManager)
        itemCol.Query.SetWhere_Accounting_Item_ID_In(itemIds)
        itemCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
        itemCol.LoadDataUsingQuery()

        Return itemCol
    End Function

    Public Function GetAllPaymentItemLinkIds() As String()
        Dim itemCol = GetAllPaymentItems()
        Return GetItemLinkIdsFromCol(itemCol)
    End Function

    ''' <summary>
    ''' Maps the enum to its pay code string, finds the first active pay code row with that code,
    ''' and returns the active accounting item that row points to. Returns Nothing if the code row,
    ''' its item ID or the item is missing. If several code rows match, only the first loaded one is
    ''' used.
    ''' </summary>
    Public Function GetItemWithPayCode(type As PayCode) As AccountingItem
        Dim paySalePayCdStr As String = Nothing

        Select Case type
            Case PayCode.Cash
                paySalePayCdStr = "CASH"
            Case PayCode.Check
                paySalePayCdStr = "CHECK"
            Case PayCode.CreditCard
                paySalePayCdStr = "CC"
            Case PayCode.EBT
                paySalePayCdStr = "EBT"
            Case PayCode.EBTDebit
                paySalePayCdStr = "EBTDEBIT"
            Case PayCode.HouseCharge
                paySalePayCdStr = "HOUSE_CHRG"
            Case PayCode.MfgDiscount
                paySalePayCdStr = "MFGDISC"
            Case PayCode.GiftCard
                paySalePayCdStr = "GCARDR"
            Case PayCode.MAC
                paySalePayCdStr = "MAC"
            Case PayCode.Payout
                ' Payout has no pay code string here, so it is rejected rather than returning
                ' Nothing. Callers of GetItemWithPayCodeLinkId get this exception too.
                Throw New ArgumentException("The provided type is not supported in this operation (PayCodes.Payout).", NameOf(type))
            Case PayCode.PayPal
                paySalePayCdStr = "PAYPAL"
            Case PayCode.OverShort
                paySalePayCdStr = "OVERSHORT"
        End Select

        ' Every listed member except Payout sets a non-blank string. An integer cast to PayCode
        ' outside the listed members leaves the string Nothing, so the method returns Nothing.
        If Not String.IsNullOrWhiteSpace(paySalePayCdStr) Then

            Dim payCodeCol As New PosBeData.RefAccountingPayCodesCollection(m_DataManager)
            payCodeCol.Query.SetWhere_Ref_Sale_Pay_CD_Equals(paySalePayCdStr)
            payCodeCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
            payCodeCol.LoadDataUsingQuery()
            If payCodeCol.Count > 0 Then
                Dim item = payCodeCol(0)
                Dim itemID = item.Accounting_Item_ID
                If itemID.HasValue Then

                    Dim itemCol As New AccountingItemCollection(m_DataManager)
                    ' The ID Equals filters here take a string, while the Reg_Bal_Summary and
                    ' Mfg_Order filters further down take the decimal value directly.
                    itemCol.Query.SetWhere_Accounting_Item_ID_Equals(itemID.Value.ToString())
                    itemCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
                    itemCol.LoadDataUsingQuery()
                    If itemCol.Count > 0 Then
                        Return itemCol.Item(0)
                    End If
                End If
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the item's Accounting_Item_TX, or an empty string when GetItemWithPayCode finds
    ''' nothing. The Payout exception is not caught.
    ''' </summary>
    Public Function GetItemWithPayCodeLinkId(type As PayCode) As String
        Dim item = GetItemWithPayCode(type)
        If item IsNot Nothing Then
            Return item.Accounting_Item_TX
        Else
            Return String.Empty
        End If
    End Function
#End Region

#Region "Batch"
    ''' <summary>
    ''' Returns the active entries whose Accounting_Batch_ID equals the batch's ID. Returns Nothing
    ''' when the batch is Nothing or has no ID, so the chained GetEntriesIn methods pass a failed
    ''' batch lookup through as Nothing.
    ''' </summary>
    Public Function GetEntriesInBatch(batch As AccountingBatch) As PosBeData.AccountingEntryCollection
        If batch IsNot Nothing Then
            If batch.Accounting_Batch_ID.HasValue Then
                Dim batchId As String = batch.Accounting_Batch_ID.Value.ToString()
                Dim entryCol As New PosBeData.AccountingEntryCollection(m_DataManager)
                entryCol.Query.SetWhere_Accounting_Batch_ID_Equals(batchId)
                entryCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
                entryCol.LoadDataUsingQuery()

                Return entryCol
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Gate for the register-balance batch lookups, which only tell journal batches apart from
    ''' non-journal ones.
    ''' </summary>
    Public Function IsRegBalBatch(type As BatchType) As Boolean
        Return type = BatchType.RegBalSummary OrElse type = BatchType.RegBalSummaryJournal
    End Function

    ''' <summary>
    ''' Works in two steps: the active entries tied to the summary give the distinct batch IDs, then
    ''' the active batches with those IDs are loaded. regBalSummary must not be Nothing, since its
    ''' ID is read directly. Nothing is returned only when that ID is empty.
    ''' </summary>
    Public Function GetBatchesFromRegBalSummary(regBalSummary As RegBalSummary) As PosBeData.AccountingBatchCollection
        If regBalSummary.Reg_Bal_Summary_ID.HasValue Then
            Dim entryCol As New PosBeData.AccountingEntryCollection(m_DataManager)
            entryCol.Query.SetWhere_Reg_Bal_Summary_ID_Equals(regBalSummary.Reg_Bal_Summary_ID.Value)
            entryCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
            entryCol.LoadDataUsingQuery()

            Dim batchIDs As New Generic.HashSet(Of Decimal?)
            For Each entry In entryCol
                batchIDs.Add(entry.Accounting_Batch_ID)
            Next

            Dim batchCol As New PosBeData.AccountingBatchCollection(m_DataManager)
            batchCol.Query.SetWhere_Accounting_Batch_ID_In(batchIDs)
            batchCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
            batchCol.LoadDataUsingQuery()

            Return batchCol
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Picks the first loaded batch whose name fits the requested type. A journal request needs
    ''' Batch_Name_TX to contain JOURNAL, and a plain request needs it not to. For example a batch
    ''' named Register Journal matches RegBalSummaryJournal but is skipped for RegBalSummary. The
    ''' type is only validated when the summary has an ID; otherwise Nothing comes back with no
    ''' exception.
    ''' </summary>
    Public Function GetBatchOfTypeFromRegBalSummary(regBalSummary As RegBalSummary, batchType As BatchType) As PosBeData.AccountingBatch
        If regBalSummary.Reg_Bal_Summary_ID.HasValue Then
            If IsRegBalBatch(batchType) Then
                Dim batchCol = GetBatchesFromRegBalSummary(regBalSummary)
                ' batchCol is not Nothing here, because GetBatchesFromRegBalSummary only returns
                ' Nothing when the summary ID is empty, and the outer check rules that out.
                For Each batch In batchCol
                    Dim isJournalBatch As Boolean = False
                    If batchType = BatchType.RegBalSummaryJournal Then
                        isJournalBatch = True
                    End If

                    ' ToUpper makes the match ignore case, so journal and Journal both count.
                    Dim batchHasJournal = batch.Batch_Name_TX.ToUpper().Contains("JOURNAL")
                    If isJournalBatch = batchHasJournal Then
                        Return batch
                    End If
                Next
            Else
                Throw New ArgumentException("Provided batch type is not valid. Should be either RegBalSummary or RegBalSummaryJournal.", NameOf(batchType))
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Reloads the chosen batch by its ID, so callers that need a collection get one holding that
    ''' active batch. Returns Nothing when no batch matches or the batch has no ID.
    ''' </summary>
    Public Function GetBatchOfTypeFromRegBalSummaryAsCol(regBalSummary As RegBalSummary, batchType As BatchType) As PosBeData.AccountingBatchCollection
        If regBalSummary.Reg_Bal_Summary_ID.HasValue Then
            Dim batch = GetBatchOfTypeFromRegBalSummary(regBalSummary, batchType)
            If batch IsNot Nothing Then
                If batch.Accounting_Batch_ID.HasValue Then
                    Dim batchCol As New AccountingBatchCollection(m_DataManager)
                    batchCol.Query.SetWhere_Accounting_Batch_ID_Equals(batch.Accounting_Batch_ID.Value.ToString())
                    batchCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
                    batchCol.LoadDataUsingQuery()
                    Return batchCol
                End If
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns Nothing when no batch of the type exists, through GetEntriesInBatch's Nothing check.
    ''' The ArgumentException for a non-register type still reaches the caller.
    ''' </summary>
    Public Function GetEntriesInBatchOfTypeFromRegBalSummary(regBalSummary As RegBalSummary, batchType As BatchType) As PosBeData.AccountingEntryCollection
        Dim batch = GetBatchOfTypeFromRegBalSummary(regBalSummary, batchType)
        Return GetEntriesInBatch(batch)
    End Function

    ''' <summary>
    ''' Collects the batches of the order's active entries. A single batch is returned directly, and
    ''' several are narrowed to the one with the latest Creat_DT.
    ''' </summary>
    Public Function GetBatchFromMfgOrder(mfgOrder As MfgOrder) As PosBeData.AccountingBatch
        If mfgOrder.Mfg_Order_ID.HasValue Then
            Dim entryCol As New PosBeData.AccountingEntryCollection(m_DataManager)
            entryCol.Query.SetWhere_Mfg_Order_ID_Equals(mfgOrder.Mfg_Order_ID.Value)
            entryCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
            entryCol.LoadDataUsingQuery()

            Dim batchIDs As New Generic.HashSet(Of Decimal?)
            For Each entry In entryCol
                batchIDs.Add(entry.Accounting_Batch_ID)
            Next

            Dim batchCol As New PosBeData.AccountingBatchCollection(m_DataManager)
            batchCol.Query.SetWhere_Accounting_Batch_ID_In(batchIDs)
            batchCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
            batchCol.LoadDataUsingQuery()
            If batchCol.Count = 1 Then
                Return batchCol.Item(0)
            ElseIf batchCol.Count > 1 Then
                Dim latestbatch As AccountingBatch = Nothing
                For Each Cbatch In batchCol
                    If Cbatch.Creat_DT IsNot Nothing Then
                        If latestbatch IsNot Nothing Then

                            If Cbatch.Creat_DT.Value > latestbatch.Creat_DT Then
                                latestbatch = Cbatch
                            End If
                            Continue For
                        End If

                        ' The first dated batch seeds the comparison; later ones replace it only
                        ' when newer.
                        latestbatch = Cbatch
                    End If
                Next
                Return latestbatch
            End If
        End If

        ' Reached when the order has no ID or no active batch is found.
        Return Nothing
    End Function

    Public Function GetEntriesInBatchFromMfgOrder(mfgOrder As MfgOrder) As PosBeData.AccountingEntryCollection
        Dim batch = GetBatchFromMfgOrder(mfgOrder)
        Return GetEntriesInBatch(batch)
    End Function
#End Region

#Region "Helper function"
    ''' <summary>
    ''' Returns the active account's Accounting_Account_TX for the ID. Returns an empty string when
    ''' the ID is empty or no active account matches.
    ''' </summary>
    Public Function GetAccountLinkId(id As Decimal?) As String
        If id.HasValue Then
            Dim accCol As New Accounting_AccountCollection(m_DataManager)
            accCol.Query.SetWhere_Accounting_Account_ID_Equals(id.Value.ToString())
            accCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
            accCol.LoadDataUsingQuery()

            If accCol.Count > 0 Then
                Return accCol(0).Accounting_Account_TX
            End If
        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' Same as GetAccountLinkId, but for accounting items, returning Accounting_Item_TX.
    ''' </summary>
    Public Function GetItemLinkId(id As Decimal?) As String
        If id.HasValue Then
            Dim itemCol As New AccountingItemCollection(m_DataManager)
            itemCol.Query.SetWhere_Accounting_Item_ID_Equals(id.Value.ToString())
            itemCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
            itemCol.LoadDataUsingQuery()

            If itemCol.Count > 0 Then
                Return itemCol(0).Accounting_Item_TX
            End If
        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' Collects the distinct non-blank Accounting_Item_TX values. A Nothing collection, as the
    ''' sales and tax getters return when their source tables are empty, gives an empty array rather
    ''' than Nothing. The array's order follows the HashSet and is not guaranteed.
    ''' </summary>
    Public Function GetItemLinkIdsFromCol(itemCol As PosBeData.AccountingItemCollection) As String()
        If itemCol Is Nothing Then Return New String() {}
        Dim linkIds As New Generic.HashSet(Of String)
        For Each item In itemCol
            Dim linkId = item.Accounting_Item_TX
            If Not String.IsNullOrWhiteSpace(linkId) Then
                linkIds.Add(linkId)
            End If
        Next
        Return linkIds.ToArray()
    End Function

    ''' <summary>
    ''' Dept link text is read from Accounting_List_TX. Returns an empty string when the ID is empty
    ''' or no active dept matches.
    ''' </summary>
    Public Function GetDeptLinkId(id As Decimal?) As String
        If id.HasValue Then
            Dim deptCol As New AccountingDeptCollection(m_DataManager)
            deptCol.Query.SetWhere_Accounting_Dept_ID_Equals(id.Value.ToString())
            deptCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
            deptCol.LoadDataUsingQuery()

            If deptCol.Count > 0 Then
                Return deptCol(0).Accounting_List_TX
            End If
        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' Resolves the register-balance batch of the given type, marks it imported with linkId and
    ''' returns its ID, or Nothing when no batch matches. The ID is returned even if the second load
    ''' in SetBatchImportedStatus finds no active batch to update.
    ''' </summary>
    Public Function MarkBatchAsImported(regBalSummary As RegBalSummary, batchType As BatchType, linkId As String) As Decimal?
        Dim batch As AccountingBatch = GetBatchOfTypeFromRegBalSummary(regBalSummary, batchType)
        If batch IsNot Nothing Then
            MarkBatchAsImported(batch.Accounting_Batch_ID, linkId)
            Return batch.Accounting_Batch_ID
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Overload for callers that already hold a batch ID.
    ''' </summary>
    Public Sub MarkBatchAsImported(batchId As Decimal?, linkId As String)
        SetBatchImportedStatus(batchId, True, linkId)
    End Sub

    ''' <summary>
    ''' Mirror of the imported overload: clears the flag on the matching batch and returns its ID,
    ''' or Nothing.
    ''' </summary>
    Public Function MarkBatchAsNotImported(regBalSummary As RegBalSummary, batchType As BatchType) As Decimal?
        Dim batch As AccountingBatch = GetBatchOfTypeFromRegBalSummary(regBalSummary, batchType)
        If batch IsNot Nothing Then
            MarkBatchAsNotImported(batch.Accounting_Batch_ID)
            Return batch.Accounting_Batch_ID
        Else
            Return Nothing
        End If
    End Function

    Public Sub MarkBatchAsNotImported(batchId As Decimal?)
        SetBatchImportedStatus(batchId, False, String.Empty)
    End Sub

    ''' <summary>
    ''' Reloads the active batch by ID, sets Imported_YN from the flag and saves it with Update.
    ''' Marking as imported also stamps Import_DT with local time and stores linkId. Marking as not
    ''' imported leaves the earlier Import_DT and Accounting_Link_ID in place. Nothing happens for
    ''' an empty ID or for a batch that is inactive or missing.
    ''' </summary>
    Private Sub SetBatchImportedStatus(batchId As Decimal?, imported As Boolean, linkId As String)
        If batchId IsNot Nothing Then
            Dim batchCol As New AccountingBatchCollection(m_DataManager)
            batchCol.Query.SetWhere_Accounting_Batch_ID_Equals(batchId.ToString())
            batchCol.Query.SetWhere_Activ_YN_Equals(DbYnHelper.ToYN(True))
            batchCol.LoadDataUsingQuery()
            If batchCol.Count > 0 Then
                batchCol.Item(0).Imported_YN = DbYnHelper.ToYN(imported)
                If imported Then
                    batchCol.Item(0).Import_DT = DateTime.Now
                    batchCol.Item(0).Accounting_Link_ID = linkId
                End If
                batchCol.Update()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the account's Name_TX, or Nothing when no account has the ID.
    ''' </summary>
    Public Function GetAccountNameFromId(id As Decimal?) As String
        Dim accObj = GetAccountFromId(id)
        If accObj IsNot Nothing Then
            Return accObj.Name_TX
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Unlike GetAccountLinkId, this query has no Activ_YN filter, so inactive accounts are also
    ''' candidates for the latest-created pick.
    ''' </summary>
    Public Function GetAccountFromId(id As Decimal?) As Accounting_Account
        Dim accCol As New Accounting_AccountCollection(m_DataManager)
        accCol.Query.SetWhere_Accounting_Account_ID_Equals(id.ToString())
        accCol.LoadDataUsingQuery()
        If accCol.Count > 0 Then
            'Multiple QB accounts with a mapping issue: use the one that was linked most recently
            Dim latestAcc As Accounting_Account = Nothing
            For Each i As Accounting_Account In accCol
                If latestAcc IsNot Nothing Then
                    ' Only a strictly later Creat_DT replaces the current pick, so among rows with
                    ' equal dates the first one loaded is kept.
                    If i.Creat_DT > latestAcc.Creat_DT Then
                        latestAcc = i
                    End If
                    Continue For
                End If

                latestAcc = i
            Next

            Return latestAcc
        End If

        Return Nothing
    End Function

    Public Function GetTermNameFromId(id As Decimal?) As String
        Dim term = GetTermFromId(id)
        If term IsNot Nothing Then
            Return term.Name_TX
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Looks up a term by ID with no Activ_YN filter. An empty ID returns Nothing without a query,
    ''' and several matches are narrowed to the latest Creat_DT, as with accounts.
    ''' </summary>
    Public Function GetTermFromId(id As Decimal?) As RefTerm
        If id IsNot Nothing Then
            Dim termCol As New RefTermCollection(m_DataManager)
            termCol.Query.SetWhere_Terms_ID_Equals(id.Value.ToString())
            termCol.LoadDataUsingQuery()
            If termCol.Count > 0 Then
                'Multiple QB terms with a mapping issue: use the one that was linked most recently
                Dim latestTerm As RefTerm = Nothing
                For Each i As RefTerm In termCol
                    If latestTerm IsNot Nothing Then
                        If i.Creat_DT > latestTerm.Creat_DT Then
                            latestTerm = i
                        End If
                        Continue For
                    End If

                    latestTerm = i
                Next

                Return latestTerm
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Name_TX of the account whose Accounting_Account_TX equals linkId, or Nothing.
    ''' </summary>
    Public Function GetAccountNameFromLinkId(linkId As String) As String
        Dim accObj = GetAccountFromLinkId(linkId)
        If accObj IsNot Nothing Then
            Return accObj.Name_TX
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' A blank or Nothing linkId returns Nothing without a query. Otherwise all accounts with that
    ''' link text, active or not, are narrowed to the latest created.
    ''' </summary>
    Public Function GetAccountFromLinkId(linkId As String) As Accounting_Account
        If Not String.IsNullOrWhiteSpace(linkId) Then
            Dim accCol As New Accounting_AccountCollection(m_DataManager)
            accCol.Query.SetWhere_Accounting_Account_TX_Equals(linkId)
            accCol.LoadDataUsingQuery()
            If accCol.Count > 0 Then

                'Multiple QB accounts with a mapping issue: use the one that was linked most recently
                Dim latestAcc As Accounting_Account = Nothing
                For Each i As Accounting_Account In accCol
                    If latestAcc IsNot Nothing Then
                        If i.Creat_DT > latestAcc.Creat_DT Then
                            latestAcc = i
                        End If
                        Continue For
                    End If

                    latestAcc = i
                Next

                Return latestAcc
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns Terms_ID of the term with this link, or Nothing.
    ''' </summary>
    Public Function GetTermIdFromLinkId(linkId As String) As Decimal?
        Dim term = GetTermFromLinkId(linkId)
        If term IsNot Nothing Then
            Return term.Terms_ID
        Else
            Return Nothing
        End If
    End Function

    Public Function GetTermNameFromLinkId(linkId As String) As String
        Dim term = GetTermFromLinkId(linkId)
        If term IsNot Nothing Then
            Return term.Name_TX
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Unlike GetAccountFromLinkId, there is no blank check here, so linkId goes to the
    ''' Accounting_Link_ID filter as given. Matches, inactive terms included, are narrowed to the
    ''' latest Creat_DT.
    ''' </summary>
    Public Function GetTermFromLinkId(linkId As String) As RefTerm
        Dim termCol As New RefTermCollection(m_DataManager)
        termCol.Query.SetWhere_Accounting_Link_ID_Equals(linkId)
        termCol.LoadDataUsingQuery()
        If termCol.Count > 0 Then
            'Multiple QB terms with a mapping issue: use the one that was linked most recently
            Dim latestTerm As RefTerm = Nothing
            For Each i As RefTerm In termCol
                If latestTerm IsNot Nothing Then
                    ' Equal dates keep the earlier loaded term, since only a strictly later
                    ' Creat_DT replaces it.
                    If i.Creat_DT > latestTerm.Creat_DT Then
                        latestTerm = i
                    End If
                    Continue For
                End If

                latestTerm = i
            Next

            Return latestTerm
        Else
            Return Nothing
        End If
    End Function
#End Region
End Class
