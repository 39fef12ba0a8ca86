' Builds the filter part of a query over sale detail rows, one condition per call, on columns such
' as item, SKU, description, amount, department, category, store, name, quantity, sale date, sale
' number and a report-exclusion flag. Each public method first checks its input. It then either
' passes a column name, a value, a type name ("Decimal", "String" or "DateTime") and an operator
' to the inherited m_DataQuery.AddCriteria, or fills in the fields of an object returned by
' NewQueryCriteria. Inputs that fail the checks add nothing, so callers can pass raw form text
' straight in. None of the shown methods depends on another having been called first.
Option Explicit On
Option Strict On

Imports GalriVik

''' <summary>
''' Every column gets the same set of methods, and within a set only the column name, the type name
''' and the operator change. Numeric columns get Equals, GreaterThan, IN_List, IsNull and IsNotNull.
''' Text columns add Contains, StartsWith, EndsWith, EqualsNoCase and an option-code dispatcher.
''' Sale_DT has its own date-based forms instead.
''' </summary>
Public Class V_PromptForDescSaleDtlReportQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Only forwards to the base constructor, so the query objects used by every SetWhere method
    ''' come from BaseQueryHelper.
    ''' </summary>
    Sub New()
        MyBase.New()
    End Sub

    'Item_ID
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' The AndAlso chain runs left to right and stops at the first failure, so Trim is never
        ' called on Nothing. It also rejects blank or whitespace-only text and non-numeric text.
        ' It skips zero as well: "0" or "0.00" gives CDbl = 0, so no Item_ID filter is added,
        ' while "42" passes every test.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns the text into a Decimal before it is stored, so "42" and "42.0" give the
            ' same criterion value.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' Unlike Equals, there is no zero test here, so "0" adds Item_ID > 0. The original string,
        ' not a converted number, is handed to AddCriteria along with the "Decimal" type name.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing. A Nothing list throws a NullReferenceException at .Count
        ' because nothing guards it.
        If (values.Count > 0) Then
            ' Instead of AddCriteria, this gets a criteria object from
            ' MyBase.DataQuery.NewQueryCriteria and sets its column, operator and value list
            ' directly. No data type name is set on it.
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "Item_ID"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            ' The strings go in unchecked, so a list such as {"3", "x"} is stored as given, with
            ' no numeric test or trimming.
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Item_ID_IsNull()
        ' No input and no guard, so every call adds the condition. The value argument is not used
        ' to carry a filter value here.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'SKU
    Public Sub SetWhere_SKU_TX_Equals(ByVal value As String)
        ' The Trim is used only for the blank test. " ab " passes and is stored with its spaces,
        ' while "   " adds nothing.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' This equality passes no trailing flag. That is the only difference from
            ' SetWhere_SKU_TX_EqualsNoCase below.
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_SKU_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth
            ' AddCriteria argument.
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_SKU_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_SKU_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_SKU_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Same column, operator and type as SetWhere_SKU_TX_Equals. Only the trailing True
            ' argument differs.
            m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short option code to one of the single-purpose forms above, so a screen can send a
    ''' value plus a code. The checks run in order and Exit Sub stops after the first match, so at
    ''' most one criterion is added.
    ''' </summary>
    Public Sub SetWhere_SKU_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Under Visual Basic string comparison, a Nothing QueryOption equals String.Empty. It
            ' therefore fails this test and matches the "E" test below.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Exit Sub
            End If
            ' "E" and an empty or Nothing code both give a plain equality with no trailing flag,
            ' the same as SetWhere_SKU_TX_Equals.
            If (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Exit Sub
            End If
            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Exit Sub
            End If
            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Exit Sub
            End If
            ' "ENC" gives the flagged equality of SetWhere_SKU_TX_EqualsNoCase. Any code not
            ' listed, for example "X", falls through every test and adds nothing even though the
            ' value was valid.
            If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_SKU_TX_IN_List(ByVal values As List(Of String))
        ' Same pattern as the Item_ID list. An empty list is a no-op and the strings are not
        ' checked.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "SKU_TX"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_SKU_TX_IsNull()
        ' Unconditional, like every IsNull and IsNotNull method here. Calling it adds a "SKU_TX is
        ' null" condition whatever else has been set.
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_SKU_TX_IsNotNull()
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'Description
    Public Sub SetWhere_defaultDescription_Equals(ByVal value As String)
        ' Text guard for the description column. Only Nothing, empty and whitespace-only values
        ' are skipped, and the value keeps any leading or trailing spaces.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("defaultDescription", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_defaultDescription_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Passes True as the fifth argument, as all the partial-match forms do.
            m_DataQuery.AddCriteria("defaultDescription", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_defaultDescription_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("defaultDescription", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_defaultDescription_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("defaultDescription", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_defaultDescription_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' The only difference from SetWhere_defaultDescription_Equals is the trailing True.
            m_DataQuery.AddCriteria("defaultDescription", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as SetWhere_SKU_TX: "C", "E" or empty, "SW", "EW", "ENC". Any other code
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_defaultDescription(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("defaultDescription", value, "String", GalriVik.DataqueryOps.Contains, True)
                Exit Sub
            End If
            ' A Nothing or empty code ends here as a plain equality, so the empty-string test in
            ' the "ENC" branch below is never what selects it.
            If (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("defaultDescription", value, "String", GalriVik.DataqueryOps._Equals)
                Exit Sub
            End If
            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("defaultDescription", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Exit Sub
            End If
            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("defaultDescription", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Exit Sub
            End If
            If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("defaultDescription", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_defaultDescription_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at .Count.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "defaultDescription"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_defaultDescription_IsNull()
        m_DataQuery.AddCriteria("defaultDescription", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_defaultDescription_IsNotNull()
        m_DataQuery.AddCriteria("defaultDescription", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'Amount
    Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
        ' Both a blank string and a zero amount are skipped. "0" and "0.00" add no ExtPrice
        ' filter, while "19.99" becomes Decimal 19.99 with the Equals operator.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
        ' Any numeric text passes, including "0" and negative values such as "-5". The text
        ' itself, not a Decimal, goes to AddCriteria.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_ExtPrice_IN_List(ByVal values As List(Of String))
        ' The amounts in the list are not parsed or checked, so text that is not a number is
        ' stored as given.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "ExtPrice"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_ExtPrice_IsNull()
        ' Unconditional condition on ExtPrice with the "Decimal" type name.
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ExtPrice_IsNotNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'Dept_ID
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' Same guard as the other numeric Equals forms. "7" adds Dept_ID = 7, while "0", "" and
        ' "abc" add nothing.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        ' "0" passes here and adds Dept_ID > 0, because GreaterThan has no zero test.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        ' The department ids in the list are not checked.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "Dept_ID"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'Dept
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        ' Text equality on Dept with no trailing flag. A whitespace-only value is skipped.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the fifth argument, which is what sets it apart from SetWhere_Dept_Equals.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as the other text columns. The first matching code wins, and an unknown code
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
                Exit Sub
            End If
            ' A Nothing or empty code also lands here, giving an unflagged equality on Dept.
            If (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
                Exit Sub
            End If
            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Exit Sub
            End If
            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Exit Sub
            End If
            If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Dept_IN_List(ByVal values As List(Of String))
        ' Builds an InQuery criterion on Dept from the raw strings. An empty list is skipped.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "Dept"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'Category_ID
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' A zero category id is treated like a missing one and adds no filter. "12" becomes
        ' Decimal 12.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        ' GreaterThan has no zero test, so "0" adds Category_ID > 0, and the value is passed as
        ' text.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        ' The ids are passed through without a numeric test.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "Category_ID"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'Category
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        ' Any non-blank category text is used as it was given, spaces included.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as the other text dispatchers. For example, ("Bev", "SW") adds a flagged
    ''' StartsWith on Category.
    ''' </summary>
    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
                Exit Sub
            End If
            ' Empty or Nothing codes fall here with "E".
            If (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
                Exit Sub
            End If
            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Exit Sub
            End If
            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Exit Sub
            End If
            If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Category_IN_List(ByVal values As List(Of String))
        ' An empty list is ignored, and a Nothing list throws at .Count.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "Category"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'Store_ID
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' "0" is skipped, so this method cannot filter on a store id of zero. "3" becomes Decimal
        ' 3.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        ' The raw text goes to AddCriteria with the "Decimal" type name, and negative or zero
        ' values pass.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' The store ids in the list are not checked.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "Store_ID"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'StoreName
    Public Sub SetWhere_StoreName_Equals(ByVal value As String)
        ' Unflagged equality on StoreName for any non-blank value.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_StoreName_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_StoreName_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_StoreName_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The only difference from SetWhere_StoreName_Equals is the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_StoreName_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the same codes. Since each matched branch exits, ("Main", "C") adds exactly
    ''' one Contains criterion.
    ''' </summary>
    Public Sub SetWhere_StoreName(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.Contains, True)
                Exit Sub
            End If
            ' A Nothing QueryOption compares equal to String.Empty, so it is handled here.
            If (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps._Equals)
                Exit Sub
            End If
            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Exit Sub
            End If
            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Exit Sub
            End If
            If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_StoreName_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "StoreName"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_StoreName_IsNull()
        m_DataQuery.AddCriteria("StoreName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_StoreName_IsNotNull()
        m_DataQuery.AddCriteria("StoreName", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'Name_TX
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Unflagged equality on Name_TX. Only blank or Nothing values are skipped.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged with True, unlike SetWhere_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Codes "C", "E", "SW", "EW" and "ENC" map to the single-purpose Name_TX forms. Empty or
    ''' Nothing acts as "E", and other codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Exit Sub
            End If
            If (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Exit Sub
            End If
            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Exit Sub
            End If
            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Exit Sub
            End If
            If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' The names are passed through without trimming.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "Name_TX"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'Qty
    Public Sub SetWhere_Qty_Equals(ByVal value As String)
        ' Both fractional and negative quantities pass the guard, for example "1.5" becomes
        ' Decimal 1.5. A quantity of zero adds no filter.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
        ' "0" adds Qty > 0 here, and the value stays a string.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Qty_IN_List(ByVal values As List(Of String))
        ' The quantities in the list are not checked.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "Qty"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Qty_IsNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'Sale_DT
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        ' IsDate screens the text before CDate converts it, so unparsable text adds nothing
        ' instead of throwing. Both parse using the current culture's date settings. No TruncDate
        ' is set, unlike SetWhere_Sale_DT_DateTrunc.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always asks for date truncation by passing True.
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The start value is required. With a blank or Nothing start, nothing is added even when
        ' EndValue is a valid date.
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Only when both ends parse is a Between criterion built, with the start in value and
            ' the end in Endvalue. Nothing checks that the start is before the end.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .Op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' If EndValue is blank, Nothing or unparsable, IsDate(EndValue) is False and the
                ' range falls back to an equality on the start date alone. A start that does not
                ' parse adds nothing at all.
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Sale_DT"
                        .value = CDate(StartValue)
                        .Op = GalriVik.DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        ' This fallback sets the data type name "DateTime" on the criterion, as
                        ' SetWhere_Sale_DT_DateTrunc does.
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same criterion as the range fallback, but TruncDate is always True and the value does not
    ''' need an end date.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Sale_DT"
                .value = CDate(value)
                .Op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a typed Date, so no parsing or guard is needed and every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Like GreaterThan, unconditional, with the LessThan operator. Pairing the two gives an
    ''' open-ended range without using Between.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Sale_DT_IsNull()
        ' Unconditional null test on Sale_DT with the "DateTime" type name.
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'POS_Sale_NR
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        ' The sale number must be numeric and non-zero. "0" is skipped, and "1005" becomes Decimal
        ' 1005.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        ' Zero and negative values pass here, and the text is handed over unconverted.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at .Count.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "POS_Sale_NR"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    'Exclude_From_Report_YN
    Public Sub SetWhere_Exclude_From_Report_YN_Equals(ByVal value As String)
        ' Any non-blank text is accepted. Nothing limits it to particular flag values.
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Exclude_From_Report_YN_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Exclude_From_Report_YN_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Exclude_From_Report_YN_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same column, operator and type as the Equals form, with True added as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as the other text dispatchers. A valid value with an unknown code adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                Exit Sub
            End If
            ' An empty or Nothing code is treated as "E" and gives an unflagged equality.
            If (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Exit Sub
            End If
            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Exit Sub
            End If
            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Exit Sub
            End If
            If (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Exclude_From_Report_YN_IN_List(ByVal values As List(Of String))
        ' The flag values in the list are stored as given, with no check.
        If (values.Count > 0) Then
            Dim aDataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            aDataQueryCriteria.colname = "Exclude_From_Report_YN"
            aDataQueryCriteria.Op = GalriVik.DataqueryOps.InQuery
            aDataQueryCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Exclude_From_Report_YN_IsNull()
        ' Unconditional. Each call to it or to IsNotNull adds its condition without looking at
        ' earlier criteria on the column.
        m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Exclude_From_Report_YN_IsNotNull()
        m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
