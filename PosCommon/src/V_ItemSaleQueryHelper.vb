' Builds filter criteria for item sale queries by checking string input and, when it passes,
' appending a criterion to the m_DataQuery object inherited from BaseQueryHelper. Each column has
' an equality setter, a greater-than setter and an is-null setter, and Sale_DT adds range and
' date-truncated forms. Every accepted call appends a new criterion, so criteria build up across
' calls, and nothing here removes earlier ones. Input that is null, blank or cannot be parsed is
' dropped without any error.
Imports GalriVik

Public Class V_ItemSaleQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Empty; any setup of m_DataQuery happens in BaseQueryHelper.
    ''' </summary>
    Public Sub New()
    End Sub

    '--------Where Item_ID 
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Null or whitespace-only input adds no criterion. The null test comes first, so
        ' value.Trim is never called on Nothing.
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            ' A numeric zero counts as no filter, so "0" or "0.00" adds nothing and Item_ID 0
            ' cannot be matched through this method. Other numbers are converted to Decimal before
            ' being stored.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub


    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            ' Unlike the equality setter, zero is accepted here, so "0" gives Item_ID greater than
            ' 0. The string itself is passed rather than a converted Decimal, and "Decimal" tells
            ' the query its type.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    'Null
    Public Sub SetWhere_Item_ID_IsNull()
        ' Has no guard and always appends the criterion; String.Empty fills the unused value slot.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    '--------Where Qty 
    Public Sub SetWhere_Qty_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            ' Same rule as Item_ID: blank or zero input means no Qty filter.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Qty", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub


    Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            ' Zero passes here, as in the other GreaterThan setters.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    'Null
    Public Sub SetWhere_Qty_IsNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    '--------Where Total 
    Public Sub SetWhere_Total_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Total", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub


    Public Sub SetWhere_Total_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Total", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    'Null
    Public Sub SetWhere_Total_IsNull()
        m_DataQuery.AddCriteria("Total", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    '--------Where Store_ID 
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub


    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    'Null
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    '--------Where Sale_DT 
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            ' Text that IsDate rejects is dropped without error. Accepted text is converted with
            ' CType, which follows the current culture's date rules.
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Sale_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
            End If
        End If

    End Sub

    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True.
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <param name="TruncDateField">时分秒截掉标记</param>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Only StartValue decides whether anything is added. A null or blank StartValue means
        ' EndValue is ignored entirely.
        If ((Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim))) Then
            ' When both strings parse, a Between criterion is filled in on a new criteria object
            ' instead of going through AddCriteria. If EndValue is null, blank or unparseable,
            ' IsDate returns False and control falls to the start-only branch.
            If (IsDate(StartValue) AndAlso (IsDate(EndValue))) Then

                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CType(StartValue, Date)
                    .Endvalue = CType(EndValue, Date)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField

                End With

            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CType(StartValue, Date)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If

    End Sub
    ''' <summary>
    ''' Gives the same result as the start-only branch of the range setter with TruncDateField set
    ''' to True.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CType(value, DateTime)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If

    End Sub
    ''' <summary>
    ''' Takes a typed DateTime, so there is no parsing or blank check, and the criterion is always
    ''' added.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    'Null
    Public Sub SetWhere_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    '--------Where Cost_NR 
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            ' Zero or blank input adds no Cost_NR filter, as with the other equality setters.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Cost_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub


    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            ' Zero is accepted here, and the raw string is passed with a "Decimal" type tag.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    'Null
    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    '--------Where Dol_Sold_NR 
    Public Sub SetWhere_Dol_Sold_NR_Equals(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            ' Zero or blank input adds no Dol_Sold_NR filter.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Dol_Sold_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If

    End Sub


    Public Sub SetWhere_Dol_Sold_NR_GreaterThan(ByVal value As String)
        If ((Not value Is Nothing) _
                    AndAlso (Not String.IsNullOrEmpty(value.Trim))) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Dol_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If

    End Sub

    'Null
    Public Sub SetWhere_Dol_Sold_NR_IsNull()
        ' Like every IsNull setter, it appends unconditionally, so calling it twice adds the same
        ' criterion twice.
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
End Class
