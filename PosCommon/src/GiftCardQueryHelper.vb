' Builds the filter conditions for a gift card query by adding criteria to the DataQuery inherited
' from BaseQueryHelper. A caller constructs the helper and then calls any mix of SetWhere methods
' before the query is used. Plain column filters go straight to m_DataQuery.AddCriteria or set up
' an object returned by NewQueryCriteria. The store, transaction date, amount and payment filters
' instead limit GIFT_CARD_ID to ids returned by a subquery over Gift_Card_Dtl. Most filters that
' take a string add nothing when the input is Nothing, blank or unparseable, so an empty search
' field does not narrow the results.
Imports GalriVik

''' <summary>
''' Criteria build up in the one shared DataQuery across calls, and nothing in this class removes a
''' criterion once it has been added.
''' </summary>
Public Class GiftCardQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Limits cards to ids that appear in Gift_Card_Dtl rows joined to sale. The inner join is what
    ''' makes Store_Id available to the child criterion, which is attached to the subquery's
    ''' criteria and not to the outer query. A StoreId of 0 adds no filter, so 0 stands for every
    ''' store.
    ''' </summary>
    Public Sub SetWhere_StoreId_Equals(StoreId As Integer)
        If StoreId <> 0 Then
            ' NewQueryCriteria returns the outer criterion, which is then set up in place with no
            ' separate add call. The child c2 is different: it is created with New and has to be
            ' placed in NameSubQueryCriteria explicitly.
            Dim c1 = Me.DataQuery.NewQueryCriteria
            c1.colname = "GIFT_CARD_ID"
            c1.op = DataqueryOps.InQuery
            c1.NamedSubQuery = "Select Gift_Card_Id from Gift_Card_Dtl inner join sale on gift_card_dtl.sale_id = sale.sale_id"
            Dim c2 = New DataQueryCriteria
            c2.colname = "Store_Id"
            c2.value = StoreId
            c1.NameSubQueryCriteria.Add(c2)
        End If
    End Sub

    ''' <summary>
    ''' Keeps cards that have a detail row whose Trans_Dt falls between StartDt and EndDt, with
    ''' TruncDate set on the child. Neither bound is checked, so the two dates are passed through in
    ''' whatever order the caller gives them.
    ''' </summary>
    Public Sub SetWhere_TransActivityDateRange(StartDt As DateTime, EndDt As DateTime)

        Dim c1 = Me.DataQuery.NewQueryCriteria
        c1.colname = "GIFT_CARD_ID"
        c1.op = DataqueryOps.InQuery
        c1.NamedSubQuery = "Select Gift_Card_Id from Gift_Card_Dtl"
        Dim c2 = New DataQueryCriteria
        c2.colname = "Trans_Dt"
        c2.value = StartDt
        c2.Endvalue = EndDt
        c2.TruncDate = True
        c2.op = DataqueryOps.Between
        c1.NameSubQueryCriteria.Add(c2)

    End Sub

    ''' <summary>
    ''' Keeps cards that have at least one detail row whose Amnt_NR matches Amount. This method has
    ''' no guard, so an Amount of 0 still adds a filter. No op is set on the child, so the
    ''' comparison is whatever DataQueryCriteria uses by default.
    ''' </summary>
    Public Sub SetWhere_TransAmount_Equals(Amount As Decimal)
        Dim c1 = Me.DataQuery.NewQueryCriteria
        c1.colname = "GIFT_CARD_ID"
        c1.op = DataqueryOps.InQuery
        c1.NamedSubQuery = "Select Gift_Card_Id from Gift_Card_Dtl"
        Dim c2 = New DataQueryCriteria
        c2.colname = "Amnt_NR"
        c2.value = Amount
        c1.NameSubQueryCriteria.Add(c2)

    End Sub
    ''' <summary>
    ''' True uses InQuery and keeps cards that have a detail row paid by store credit. False uses
    ''' NotInQuery over the same subquery, so it keeps every card without such a row, including
    ''' cards that have no detail rows at all.
    ''' </summary>
    Public Sub SetWhere_PymtTypeIsStoreCredit_Equals(IsStoreCredit As Boolean)
        Dim c1 = Me.DataQuery.NewQueryCriteria
        c1.colname = "GIFT_CARD_ID"
        If IsStoreCredit Then
            c1.op = DataqueryOps.InQuery
        Else
            c1.op = DataqueryOps.NotInQuery
        End If
        ' The subquery text ends just after "Where", with the parenthesis from "Pymt_ID in ("
        ' still open. The child criterion supplies the Ref_Sale_Pay_CD test, and EndParen on it
        ' closes that parenthesis. The text and the EndParen flag have to change together.
        c1.NamedSubQuery = "Select Gift_Card_Id from Gift_Card_Dtl where Pymt_ID in (Select Pymt_ID from Pymt Where"
        Dim c2 = New DataQueryCriteria
        c2.colname = "Ref_Sale_Pay_CD"
        c2.value = "STORECREDIT"
        c2.op = DataqueryOps._Equals
        c2.EndParen = True
        c1.NameSubQueryCriteria.Add(c2)

    End Sub
    ''' <summary>
    ''' Sets the default sort to the card number column. Callers can overwrite OrderBy after
    ''' construction.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.OrderBy = "Card_No_TX"
    End Sub

    ''' <summary>
    ''' CDec runs only after IsNumeric passes, so text such as "abc" is ignored rather than
    ''' throwing. A value that parses to zero, such as "0" or "0.00", is also skipped, so zero acts
    ''' as no filter.
    ''' </summary>
    Public Sub SetWhere_Gift_Card_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Gift_Card_ID", CDec(value), "Decimal", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted here. The original string is passed with the
    ''' type name "Decimal" instead of being converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Gift_Card_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Gift_Card_ID", value, "Decimal", Galrivik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Count is read without a check, so values must not be Nothing. An empty list adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Gift_Card_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim tmpCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Gift_Card_ID"
            tmpCriteria.op = DataqueryOps.InQuery
            ' InQuery is paired here with StaticInValues instead of NamedSubQuery, so the ids come
            ' from a fixed list rather than a subquery.
            tmpCriteria.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Needs no input. String.Empty only fills the value argument of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Gift_Card_ID_IsNull()
        m_DataQuery.AddCriteria("Gift_Card_ID", String.Empty, "Decimal", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Gift_Card_ID_IsNotNull()
        m_DataQuery.AddCriteria("Gift_Card_ID", String.Empty, "Decimal", Galrivik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Input made only of whitespace counts as blank and is ignored. A non-blank value is passed
    ''' untrimmed, so leading or trailing spaces stay part of what is compared.
    ''' </summary>
    Public Sub SetWhere_card_no_tx_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the extra AddCriteria argument. Every Contains, StartsWith, EndsWith and
    ''' EqualsNoCase method in this class does this, and the plain Equals methods do not.
    ''' </summary>
    Public Sub SetWhere_card_no_tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", Galrivik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_card_no_tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", Galrivik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_card_no_tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", Galrivik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Identical to SetWhere_card_no_tx_Equals except for the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_card_no_tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("card_no_tx", value, "String", Galrivik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from a short code: "C" contains, "E" equals, "SW" starts with, "EW"
    ''' ends with, "ENC" equals with the trailing True. The checks run top to bottom, so an empty
    ''' QueryOption is caught by the "E" branch and gets the plain equals. A Nothing QueryOption
    ''' compares equal to String.Empty in VB string comparison and takes the same branch. Any other
    ''' code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_card_no_tx(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("card_no_tx", value, "String", Galrivik.DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("card_no_tx", value, "String", Galrivik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("card_no_tx", value, "String", Galrivik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("card_no_tx", value, "String", Galrivik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("card_no_tx", value, "String", Galrivik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the Gift_Card_ID list, here with a fixed list of card numbers. It is skipped
    ''' when the list is empty.
    ''' </summary>
    Public Sub SetWhere_card_no_tx_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim tmpCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "card_no_tx"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values

        End If
    End Sub

    ''' <summary>
    ''' Needs no input. It matches rows whose card_no_tx is null.
    ''' </summary>
    Public Sub SetWhere_card_no_tx_IsNull()
        m_DataQuery.AddCriteria("card_no_tx", String.Empty, "String", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_card_no_tx_IsNotNull()
        m_DataQuery.AddCriteria("card_no_tx", String.Empty, "String", Galrivik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Uses the same blank guard as the card number filters, and the value reaches AddCriteria
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_name_tx_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("name_tx", value, "String", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a CONTAINS match on name_tx, with the same trailing True as the other pattern filters.
    ''' </summary>
    Public Sub SetWhere_name_tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("name_tx", value, "String", Galrivik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' A blank or whitespace-only prefix adds nothing, so an empty search box never turns into a
    ''' match-everything prefix test.
    ''' </summary>
    Public Sub SetWhere_name_tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("name_tx", value, "String", Galrivik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_name_tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("name_tx", value, "String", Galrivik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_name_tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("name_tx", value, "String", Galrivik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes and the same top-to-bottom order as SetWhere_card_no_tx. An empty
    ''' code means plain equals, and codes it does not recognise add nothing.
    ''' </summary>
    Public Sub SetWhere_name_tx(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("name_tx", value, "String", Galrivik.DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("name_tx", value, "String", Galrivik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("name_tx", value, "String", Galrivik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("name_tx", value, "String", Galrivik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("name_tx", value, "String", Galrivik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds a static IN list on name_tx. An empty list leaves the query unchanged, and a Nothing
    ''' list throws on Count.
    ''' </summary>
    Public Sub SetWhere_name_tx_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim tmpCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "name_tx"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_name_tx_IsNull()
        m_DataQuery.AddCriteria("name_tx", String.Empty, "String", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_name_tx_IsNotNull()
        m_DataQuery.AddCriteria("name_tx", String.Empty, "String", Galrivik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate guards the CDate conversion, so a string that does not parse adds nothing instead of
    ''' throwing. No TruncDate is set here, whereas SetWhere_Creat_DT_DateTrunc compares with
    ''' TruncDate True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets TruncDateField to True, so callers that pass only the two bounds get the truncating
    ''' comparison.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Needs a non-blank StartValue; without it nothing is added, even when EndValue is a valid
    ''' date. When both strings parse, a Between criterion is built. When only StartValue parses,
    ''' for example because EndValue is blank, it falls back to equality on the start date. CType
    ''' runs only after IsDate succeeds. IsDate(Nothing) is False, so a Nothing EndValue also leads
    ''' to the fallback.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c1 = m_DataQuery.NewQueryCriteria
                c1.colname = "Creat_DT"
                c1.value = CType(StartValue, Date)
                c1.Endvalue = CType(EndValue, Date)
                c1.op = DataqueryOps.Between
                c1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim c1 = m_DataQuery.NewQueryCriteria
                c1.colname = "Creat_DT"
                c1.value = CType(StartValue, Date)
                c1.op = DataqueryOps._Equals
                c1.TruncDate = TruncDateField
                c1.DataType = "DateTime"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Gives the same criterion as calling SetWhere_Creat_DT_Range with a blank EndValue and
    ''' TruncDateField True. Both build an _Equals criterion on Creat_DT with TruncDate True and
    ''' DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim c1 = m_DataQuery.NewQueryCriteria
            c1.colname = "Creat_DT"
            c1.value = CType(value, Date)
            c1.op = DataqueryOps._Equals
            c1.TruncDate = True
            c1.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than a string, so there is no blank or parse guard and a filter is
    ''' always added. CDate on a Date returns it unchanged.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", Galrivik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' As with GreaterThan, an unset Date parameter is not treated as empty and still produces a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", Galrivik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", Galrivik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Creat_BY. It is skipped when the input is blank.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", Galrivik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", Galrivik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", Galrivik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", Galrivik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same code table as the other string dispatchers in this class. An empty or
    ''' Nothing QueryOption gives the plain "E" equality.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", Galrivik.DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", Galrivik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", Galrivik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", Galrivik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", Galrivik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Fixed IN list on Creat_BY. It is skipped when the list is empty.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim tmpCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Creat_BY"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", Galrivik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same as the Creat_DT equality filter, applied to Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, as the other two-argument Range overloads do.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Mirrors the Creat_DT range logic for Mod_DT. It builds Between when both strings are dates,
    ''' equality on the start when only the start is, and nothing when StartValue is blank.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c1 = m_DataQuery.NewQueryCriteria
                c1.colname = "Mod_DT"
                c1.value = CType(StartValue, Date)
                c1.Endvalue = CType(EndValue, Date)
                c1.op = DataqueryOps.Between
                c1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim c1 = m_DataQuery.NewQueryCriteria
                c1.colname = "Mod_DT"
                c1.value = CType(StartValue, Date)
                c1.op = DataqueryOps._Equals
                c1.TruncDate = TruncDateField
                c1.DataType = "DateTime"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Mod_DT_Range with a blank end and truncation on: equality on Mod_DT with
    ''' TruncDate True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim c1 = m_DataQuery.NewQueryCriteria
            c1.colname = "Mod_DT"
            c1.value = CType(value, Date)
            c1.op = DataqueryOps._Equals
            c1.TruncDate = True
            c1.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' An unset Date parameter is still added as a bound, because this overload takes no string and
    ''' performs no guard.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", Galrivik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", Galrivik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", Galrivik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Mod_BY. It is skipped when the input is blank.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", Galrivik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", Galrivik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", Galrivik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Mod_BY_Equals only by the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", Galrivik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' "C", "E", "SW", "EW" and "ENC" choose the operator as in the other dispatchers. An empty
    ''' code falls to "E" first.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", Galrivik.DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", Galrivik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", Galrivik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", Galrivik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", Galrivik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Fixed IN list on Mod_BY. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim tmpCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Mod_BY"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", Galrivik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Any non-blank string is accepted. Nothing limits it to particular values, and it is compared
    ''' exactly as given.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Pattern match on Activ_YN with the trailing True flag, like the other Contains filters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", Galrivik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", Galrivik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", Galrivik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", Galrivik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table and order as the other dispatchers. A code outside the table leaves the
    ''' query unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", Galrivik.DataqueryOps.CONTAINS, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", Galrivik.DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", Galrivik.DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", Galrivik.DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", Galrivik.DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Lets a caller pass several Activ_YN values at once. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim tmpCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Activ_YN"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", Galrivik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero counts as no filter, as it does for Gift_Card_ID. For example, "12" passes IsNumeric
    ''' and CDec turns it into 12 before it is added.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Web_Link_ID", CDec(value), "Decimal", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The string is passed unconverted with type "Decimal", and zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Web_Link_ID", value, "Decimal", Galrivik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Static IN list on Web_Link_ID. It is skipped when the list is empty.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim tmpCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Web_Link_ID"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", Galrivik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero means no filter here: "0" or "0.00" parse to 0 and add nothing. An exact zero balance
    ''' can be reached only through the other Bal_NR methods, such as an IN list that contains "0".
    ''' </summary>
    Public Sub SetWhere_Bal_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Bal_NR", CDec(value), "Decimal", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted, so "0" still adds a criterion. A negative string such as "-5" also passes
    ''' IsNumeric and is passed through as it stands.
    ''' </summary>
    Public Sub SetWhere_Bal_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Bal_NR", value, "Decimal", Galrivik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Static IN list on Bal_NR. Its entries are strings and are not checked with IsNumeric here.
    ''' </summary>
    Public Sub SetWhere_Bal_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim tmpCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Bal_NR"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values

        End If
    End Sub

    Public Sub SetWhere_Bal_NR_IsNull()
        m_DataQuery.AddCriteria("Bal_NR", String.Empty, "Decimal", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Bal_NR_IsNotNull()
        m_DataQuery.AddCriteria("Bal_NR", String.Empty, "Decimal", Galrivik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Issue_DT equality with the IsDate guard. No truncation is set.
    ''' </summary>
    Public Sub SetWhere_Issue_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Issue_DT", CDate(value), "DateTime", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Issue_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Issue_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' For example, with a valid StartValue and an EndValue of "n/a", IsDate fails for the end, so
    ''' an _Equals criterion on Issue_DT is added instead of Between.
    ''' </summary>
    Public Sub SetWhere_Issue_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c1 = m_DataQuery.NewQueryCriteria
                c1.colname = "Issue_DT"
                c1.value = CType(StartValue, Date)
                c1.Endvalue = CType(EndValue, Date)
                c1.op = DataqueryOps.Between
                c1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim c1 = m_DataQuery.NewQueryCriteria
                c1.colname = "Issue_DT"
                c1.value = CType(StartValue, Date)
                c1.op = DataqueryOps._Equals
                c1.TruncDate = TruncDateField
                c1.DataType = "DateTime"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Always truncates, whatever the caller would pass to the Range overload.
    ''' </summary>
    Public Sub SetWhere_Issue_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim c1 = m_DataQuery.NewQueryCriteria
            c1.colname = "Issue_DT"
            c1.value = CType(value, Date)
            c1.op = DataqueryOps._Equals
            c1.TruncDate = True
            c1.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Always adds a criterion. There is no guard because the parameter is already a Date.
    ''' </summary>
    Public Sub SetWhere_Issue_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Issue_DT", CDate(value), "DateTime", Galrivik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Issue_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Issue_DT", CDate(value), "DateTime", Galrivik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Issue_DT_IsNull()
        m_DataQuery.AddCriteria("Issue_DT", String.Empty, "DateTime", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Issue_DT_IsNotNull()
        m_DataQuery.AddCriteria("Issue_DT", String.Empty, "DateTime", Galrivik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Last_Activity_DT equality. It is skipped when the string is blank or not a date.
    ''' </summary>
    Public Sub SetWhere_Last_Activity_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Last_Activity_DT", CDate(value), "DateTime", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Last_Activity_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Last_Activity_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same range logic as the other date columns. A blank StartValue drops the filter even when
    ''' EndValue is set, so an open-ended "up to" range needs SetWhere_Last_Activity_DT_LessThan
    ''' instead.
    ''' </summary>
    Public Sub SetWhere_Last_Activity_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c1 = m_DataQuery.NewQueryCriteria
                c1.colname = "Last_Activity_DT"
                c1.value = CType(StartValue, Date)
                c1.Endvalue = CType(EndValue, Date)
                c1.op = DataqueryOps.Between
                c1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim c1 = m_DataQuery.NewQueryCriteria
                c1.colname = "Last_Activity_DT"
                c1.value = CType(StartValue, Date)
                c1.op = DataqueryOps._Equals
                c1.TruncDate = TruncDateField
                c1.DataType = "DateTime"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Equality on Last_Activity_DT with TruncDate True and DataType "DateTime".
    ''' </summary>
    Public Sub SetWhere_Last_Activity_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim c1 = m_DataQuery.NewQueryCriteria
            c1.colname = "Last_Activity_DT"
            c1.value = CType(value, Date)
            c1.op = DataqueryOps._Equals
            c1.TruncDate = True
            c1.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date, so it is added whenever it is called.
    ''' </summary>
    Public Sub SetWhere_Last_Activity_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Activity_DT", CDate(value), "DateTime", Galrivik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Last_Activity_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Activity_DT", CDate(value), "DateTime", Galrivik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Last_Activity_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Activity_DT", String.Empty, "DateTime", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Last_Activity_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Activity_DT", String.Empty, "DateTime", Galrivik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Last_Activity_Mod_DT equality, guarded by IsDate.
    ''' </summary>
    Public Sub SetWhere_Last_Activity_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Last_Activity_Mod_DT", CDate(value), "DateTime", Galrivik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Last_Activity_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Last_Activity_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Between when both ends parse, equality on the start when only the start parses, and nothing
    ''' when the start is blank.
    ''' </summary>
    Public Sub SetWhere_Last_Activity_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c1 = m_DataQuery.NewQueryCriteria
                c1.colname = "Last_Activity_Mod_DT"
                c1.value = CType(StartValue, Date)
                c1.Endvalue = CType(EndValue, Date)
                c1.op = DataqueryOps.Between
                c1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim c1 = m_DataQuery.NewQueryCriteria
                c1.colname = "Last_Activity_Mod_DT"
                c1.value = CType(StartValue, Date)
                c1.op = DataqueryOps._Equals
                c1.TruncDate = TruncDateField
                c1.DataType = "DateTime"
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same as calling the Range overload with a blank end and truncation on.
    ''' </summary>
    Public Sub SetWhere_Last_Activity_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim c1 = m_DataQuery.NewQueryCriteria
            c1.colname = "Last_Activity_Mod_DT"
            c1.value = CType(value, Date)
            c1.op = DataqueryOps._Equals
            c1.TruncDate = True
            c1.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Unguarded bound on Last_Activity_Mod_DT. It is always added.
    ''' </summary>
    Public Sub SetWhere_Last_Activity_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Activity_Mod_DT", CDate(value), "DateTime", Galrivik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Last_Activity_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Activity_Mod_DT", CDate(value), "DateTime", Galrivik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Needs no input. It matches rows where Last_Activity_Mod_DT is null.
    ''' </summary>
    Public Sub SetWhere_Last_Activity_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Activity_Mod_DT", String.Empty, "DateTime", Galrivik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Last_Activity_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Activity_Mod_DT", String.Empty, "DateTime", Galrivik.DataqueryOps.IsNotNull)
    End Sub

End Class
