' Holds tax rates as PosCommon.Tax objects. The constructor loads every active tax once for GetTax
' and GetTaxes. GetStoreTax keeps a separate list for one store at a time and rebuilds it only
' when a different store ID is asked for. In both loads a missing minimum taxable amount becomes
' 0.
Imports PosCommon
Imports GalriVik

Public Class Taxes

#Region "Private Member Variables and intiailize"

    Private m_Taxes As New List(Of PosCommon.Tax)
    ''' <summary>
    ''' Store ID of the last store load; GetStoreTax reloads only when a different ID is passed.
    ''' </summary>
    Private m_Store As String = String.Empty
    Private m_StoreTaxes As New List(Of PosCommon.Tax)

    Public Sub New(ByVal dm As PosBeData.DataManager)
        Dim tColl As New PosBeData.TaxCollection(dm)
        tColl.Query.SetWhere_Activ_YN_Equals("Y")
        tColl.LoadDataUsingQuery()
        If tColl IsNot Nothing AndAlso tColl.Count > 0 Then
            For Each tDbo As PosBeData.Tax In tColl
                Dim posTax As New PosCommon.Tax
                posTax.Tax_ID = Convert.ToInt32(tDbo.Tax_ID.Value)
                posTax.Desciption = tDbo.Name_TX
                posTax.TaxCode = tDbo.Tax_CD
                posTax.Tax_Rate = tDbo.Tax_Rate_NR.Value
                If tDbo.Min_Taxable_NR.HasValue Then
                    posTax.Min_Taxable_NR = tDbo.Min_Taxable_NR.Value
                Else
                    posTax.Min_Taxable_NR = 0
                End If
                m_Taxes.Add(posTax)
            Next
        End If
    End Sub
#End Region


    ''' <summary>
    ''' Returns a collection of Store Tax's.
    ''' </summary>
    ''' <param name="StoreID"></param>
    ''' <param name="dm"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetStoreTax(ByVal StoreID As String, ByVal dm As PosBeData.DataManager) As List(Of PosCommon.Tax)

        ' Repeated calls for the same store return the cached list without a query. The same list
        ' object is cleared and refilled rather than replaced, so a list returned earlier also
        ' changes.
        If m_Store <> StoreID Then
            m_Store = StoreID
            m_StoreTaxes.Clear()

            '--- pull Taxes from database tax_store and build m_StoreTaxes detail records
            Dim tStoreColl As New PosBeData.TaxStoreCollection(dm)

            ' Together these two criteria form (Store_ID = StoreID OR Store_ID IS NULL), returning
            ' the store's own rows plus rows with no store. The first criterion opens the
            ' parenthesis and the second closes it.
            With tStoreColl.Query.DataQuery.NewQueryCriteria
                .StartParen = True
                .value = StoreID
                .colname = "Store_ID"
                .op = GalriVik.DataqueryOps._Equals
                .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            End With
            With tStoreColl.Query.DataQuery.NewQueryCriteria
                .EndParen = True
                .colname = "Store_ID"
                .op = DataqueryOps.IsNull
                .DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            End With
            tStoreColl.LoadDataUsingQuery()
            If tStoreColl IsNot Nothing AndAlso tStoreColl.Count > 0 Then
                For Each tDbo As PosBeData.TaxStore In tStoreColl
                    Dim posTax As New PosCommon.Tax
                    posTax.Tax_ID = Convert.ToInt32(tDbo.TAX_ID.Value)
                    posTax.Desciption = tDbo.DESCRIPTION
                    posTax.TaxCode = tDbo.TAX_CODE
                    posTax.Tax_Rate = tDbo.TAX_RATE.Value
                    If tDbo.Min_Taxable_NR.HasValue Then
                        posTax.Min_Taxable_NR = tDbo.Min_Taxable_NR.Value
                    Else
                        posTax.Min_Taxable_NR = 0
                    End If
                    m_StoreTaxes.Add(posTax)
                Next
            End If

        End If
        Return m_StoreTaxes
    End Function

    ''' <summary>
    ''' Searches the active taxes in order and returns the first with a matching code, or Nothing;
    ''' with no As clause the return type is Object.
    ''' </summary>
    Public Function GetTax(ByVal code As String)
        For Each aTax As PosCommon.Tax In m_Taxes
            If aTax.TaxCode = code Then Return aTax
        Next
        Return Nothing
    End Function

    Public Function GetTaxes() As List(Of PosCommon.Tax)
        ' Returns the internal list itself, so a caller's changes also affect GetTax.
        Return m_Taxes
    End Function

End Class
