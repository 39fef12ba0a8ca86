''' <summary>
''' Collects filter conditions for a query over item depreciation rows, with one public method per
''' column and comparison, each writing into the query object inherited from
''' GalriVik.BaseQueryHelper. Most methods call m_DataQuery.AddCriteria with a column name, a value,
''' a data-type label and an operator. The list, subquery, range and date-truncation methods instead
''' get a criterion from NewQueryCriteria and set its fields one by one. Methods that take a value
''' check it first and add nothing when it is blank, does not parse or, for numeric equality, is
''' zero, so callers can pass raw form fields. Every call works on the same shared query object, and
''' nothing in this class removes a condition once it has been added.
''' </summary>
Public Class V_ItemDepreciationQueryHelper : Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Limits Cust_ID to customers that appear in Cust_Group under the given reference group with
    ''' Activ_YN set to 'Y'. A zero or negative id adds nothing, so passing 0 means no group filter.
    ''' The outer criterion carries the fixed subquery text. The two conditions on that subquery are
    ''' attached as nested criteria, not added to the main query.
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_IN_Equals(ByVal Ref_Cust_Group_ID As Int32)
        If Ref_Cust_Group_ID > 0 Then
            ' The outer criterion comes from DataQuery.NewQueryCriteria. The nested ones below are
            ' built with New and reach the query only through NameSubQueryCriteria.
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Cust_ID"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            ' The subquery selects Cust_ID so that its single column lines up with the outer
            ' Cust_ID being tested for membership.
            subquerycriteria.NamedSubQuery = "Select Cust_ID from Cust_Group"

            Dim nested_query_criteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            ' The nested column names are qualified with Cust_Group because they filter rows
            ' inside the subquery, not the outer rows.
            nested_query_criteria.colname = "Cust_Group.Ref_Cust_Group_ID"
            nested_query_criteria.op = GalriVik.DataqueryOps._Equals
            nested_query_criteria.value = Ref_Cust_Group_ID
            subquerycriteria.NameSubQueryCriteria.Add(nested_query_criteria)

            ' The second nested condition keeps only active groups. With both attached, a group id
            ' of 7 limits results to customers whose Cust_Group row has Ref_Cust_Group_ID 7 and
            ' Activ_YN 'Y'.
            Dim active_query_criteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            active_query_criteria.colname = "Cust_Group.Activ_YN"
            active_query_criteria.op = GalriVik.DataqueryOps._Equals
            active_query_criteria.value = "Y"
            subquerycriteria.NameSubQueryCriteria.Add(active_query_criteria)
        End If
    End Sub


    ''' <summary>
    ''' Adds Cust_ID equality only when the text is non-blank, numeric and non-zero. '0', '  ',
    ''' 'abc' and Nothing all add nothing, while '42' adds Cust_ID = 42 as a Decimal. Negative
    ''' numbers pass the guard, since only zero is rejected.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' The Nothing test must come first: AndAlso stops there, before Trim would be called on a
        ' null string. Trim is used only for the blank test, and CDbl and CDec convert the
        ' untrimmed text.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, zero is accepted here, so '0' adds Cust_ID &gt; 0. The original string, not a
    ''' converted Decimal, is handed to AddCriteria together with the 'Decimal' label.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds a membership test on Cust_ID from a fixed list of string values instead of a
    ''' subquery. An empty list adds nothing. A Nothing list fails on the Count read before any
    ''' criterion is made.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Cust_ID"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list object is assigned as is, so its entries become the IN values
            ' exactly as given, with no numeric check on them.
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' A null test needs no comparison value, so String.Empty is passed. There is no guard, and the
    ''' condition is added on every call.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
    End Sub

    ''' <summary>
    ''' Adds FullName equality through the four-argument AddCriteria form. A null or all-whitespace
    ''' value adds nothing. A value with surrounding spaces passes the guard and is sent with those
    ''' spaces intact.
    ''' </summary>
    Public Sub SetWhere_FullName_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria,
    ''' which plain Equals leaves out. That flag is the only difference between Equals and
    ''' EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_FullName_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_FullName_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_FullName_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Picks the comparison from an option code, so one search box plus an option can drive every
    ''' FullName operator: 'C' gives contains, 'SW' starts with, 'EW' ends with, 'ENC' equality with
    ''' the True flag, and 'E' or an empty option gives plain equality. In Visual Basic a Nothing
    ''' string compares equal to an empty one, so a Nothing option also gives plain equality. Any
    ''' other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_FullName(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Uses the same static-list pattern as Cust_ID, here on a text column. An empty list is
    ''' ignored, and the strings are used unchanged.
    ''' </summary>
    Public Sub SetWhere_FullName_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "FullName"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the FullName null test on every call. The value argument is String.Empty because the
    ''' operator compares against nothing.
    ''' </summary>
    Public Sub SetWhere_FullName_IsNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", GalriVik.DataqueryOps.IsNotnull)
    End Sub

    ''' <summary>
    ''' Card_TX follows the same text pattern as FullName. A null or blank value is skipped;
    ''' otherwise equality is added without the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Card_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' For a value of ' 12 ' the guard passes, because the trimmed text is non-empty, and the
    ''' surrounding spaces are kept in the value sent to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Card_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Card_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Card_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Card_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches Card_TX on the same option codes as SetWhere_FullName. The value check runs
    ''' before the option is read, so a blank value adds nothing whatever option comes with it.
    ''' </summary>
    Public Sub SetWhere_Card_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Card_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Adds Card_TX membership from a caller-supplied list only when the list has at least one
    ''' entry.
    ''' </summary>
    Public Sub SetWhere_Card_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Card_TX"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Card_TX_IsNull()
        m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Card_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotnull)
    End Sub
    ''' <summary>
    ''' CDec keeps any fraction, so '3.5' adds Item_ID = 3.5. Nothing here rounds or rejects
    ''' non-integer text.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative values are allowed here: '-1' adds Item_ID &gt; '-1', passed as text with
    ''' the Decimal label.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds Item_ID membership from string entries. An empty list adds nothing, and the entries are
    ''' not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Item_ID"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
    End Sub

    ''' <summary>
    ''' UPC_TX is handled as text with no numeric conversion, so a code such as '0012' keeps its
    ''' leading zeros in the comparison value.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a contains match on UPC_TX with the trailing True flag. A blank or null value adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as the other text dispatchers. For example ('123', 'SW') adds
    ''' UPC_TX StartsWith '123' with the True flag, and ('123', 'X') matches no Case and adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Adds UPC_TX membership only for a non-empty list. A Nothing list throws on the Count read.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "UPC_TX"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotnull)
    End Sub

    ''' <summary>
    ''' Adds plain equality on Name_TX, with the same null-and-blank guard as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches Name_TX on an option code. A null or blank value is rejected before the option is
    ''' looked at, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Name_TX"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotnull)
    End Sub
    ''' <summary>
    ''' Dept_ID equality rejects '0' and non-numeric text. '15' is converted by CDec and added as
    ''' Dept_ID = 15.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes the string itself with the Decimal label, after only the blank and IsNumeric checks,
    ''' so '0' is accepted.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Dept_ID"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
    End Sub

    ''' <summary>
    ''' Adds Dept_Name_TX equality without the trailing True flag. A null or whitespace-only value
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches Dept_Name_TX. An empty or Nothing option gives plain equality through the first
    ''' Case that lists String.Empty.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Dept_Name_TX"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotnull)
    End Sub
    ''' <summary>
    ''' Category_ID equality adds nothing for zero, so this method cannot ask for rows whose
    ''' category id is 0.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Category_ID"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
    End Sub

    ''' <summary>
    ''' Adds Category_Name_TX equality. The guard checks trimmed text, but the untrimmed value is
    ''' what gets compared.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches Category_Name_TX on an option code, with the same mapping as SetWhere_FullName.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Category_Name_TX"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotnull)
    End Sub


    ''' <summary>
    ''' Adds exact equality on Invoice_DT for text that IsDate accepts. IsDate and CDate both parse
    ''' with the current culture, so the same text can give different dates under different regional
    ''' settings. Unlike SetWhere_Invoice_DT_DateTrunc, this path leaves TruncDate unset.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Invoice_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form forwards to the overload below with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Invoice_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The start text must be non-blank. If both start and end parse as dates, a Between criterion
    ''' over them is built. If only the start parses (end blank, Nothing or invalid), it falls back
    ''' to equality on the start date. If the start does not parse, nothing is added, even when the
    ''' end is a valid date. IsDate(Nothing) returns False, so a missing end takes the equality
    ''' branch instead of failing.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' The start goes into value and the end into Endvalue. Their order is not checked,
                ' so a start later than the end is passed as given.
                Dim rangecriteria = m_DataQuery.NewQueryCriteria
                rangecriteria.colname = "Invoice_DT"
                rangecriteria.value = CDate(StartValue)
                rangecriteria.Endvalue = CDate(EndValue)
                rangecriteria.op = GalriVik.DataqueryOps.Between
                rangecriteria.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                ' The single-date fallback sets DataType to 'DateTime' explicitly and carries the
                ' same TruncDate flag as the range branch.
                Dim likecriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                likecriteria.colname = "Invoice_DT"
                likecriteria.value = CDate(StartValue)
                likecriteria.op = GalriVik.DataqueryOps._Equals
                likecriteria.TruncDate = TruncDateField
                likecriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds equality on Invoice_DT with TruncDate forced to True, built field by field instead of
    ''' through AddCriteria. Blank or unparseable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            Dim eqcriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            eqcriteria.colname = "Invoice_DT"
            eqcriteria.value = CDate(value)
            eqcriteria.op = GalriVik.DataqueryOps._Equals
            eqcriteria.TruncDate = True
            eqcriteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date, not text, so there is no parse or blank guard and the condition is added on
    ''' every call. A Date variable that was never assigned holds Date.MinValue, not Nothing.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Combine with GreaterThan to bound Invoice_DT on both sides without the Between operator or
    ''' TruncDate.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Invoice_DT_IsNull()
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Invoice_DT_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotnull)
    End Sub
    ''' <summary>
    ''' '12' adds TotalMonths = 12, but '0' adds nothing, so zero-month rows cannot be picked by
    ''' equality here. GreaterThan does accept '0'.
    ''' </summary>
    Public Sub SetWhere_TotalMonths_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("TotalMonths", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds TotalMonths &gt; value from the raw text once it is non-blank and numeric. Zero and
    ''' negative values pass.
    ''' </summary>
    Public Sub SetWhere_TotalMonths_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("TotalMonths", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds TotalMonths membership from a non-empty string list, with no check that the entries are
    ''' numeric.
    ''' </summary>
    Public Sub SetWhere_TotalMonths_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "TotalMonths"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_TotalMonths_IsNull()
        m_DataQuery.AddCriteria("TotalMonths", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_TotalMonths_IsNotNull()
        m_DataQuery.AddCriteria("TotalMonths", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
    End Sub

    ''' <summary>
    ''' Adds exact Start_DT equality from culture-parsed text. Invalid text is skipped without
    ''' error.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Start_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField set to True, the same default as the other date Range
    ''' overloads.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Start_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Traced cases: an unparseable start with a valid end adds nothing; a valid start with an
    ''' empty end adds Start_DT equality on the start; two valid dates add Between. Each case
    ''' carries the caller's TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim rangecriteria = m_DataQuery.NewQueryCriteria
                rangecriteria.colname = "Start_DT"
                rangecriteria.value = CDate(StartValue)
                rangecriteria.Endvalue = CDate(EndValue)
                rangecriteria.op = GalriVik.DataqueryOps.Between
                rangecriteria.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim likecriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                likecriteria.colname = "Start_DT"
                likecriteria.value = CDate(StartValue)
                likecriteria.op = GalriVik.DataqueryOps._Equals
                likecriteria.TruncDate = TruncDateField
                likecriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds date-truncated equality on Start_DT. It matches the Range method's single-date branch
    ''' with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Start_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            Dim eqcriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            eqcriteria.colname = "Start_DT"
            eqcriteria.value = CDate(value)
            eqcriteria.op = GalriVik.DataqueryOps._Equals
            eqcriteria.TruncDate = True
            eqcriteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Added on every call, because a Date argument cannot be blank or unparsed.
    ''' </summary>
    Public Sub SetWhere_Start_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds an unconditional upper bound on Start_DT. Pair it with GreaterThan for an open
    ''' interval.
    ''' </summary>
    Public Sub SetWhere_Start_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Start_DT_IsNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Start_DT_IsNotNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotnull)
    End Sub

    ''' <summary>
    ''' Adds Depreciation_DT equality only when IsDate accepts the text, converting it with CDate.
    ''' </summary>
    Public Sub SetWhere_Depreciation_DT_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Depreciation_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Depreciation_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Depreciation_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds Between when both ends parse, equality on the start when only the start parses, and
    ''' nothing when the start is blank or unparseable.
    ''' </summary>
    Public Sub SetWhere_Depreciation_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim rangecriteria = m_DataQuery.NewQueryCriteria
                rangecriteria.colname = "Depreciation_DT"
                rangecriteria.value = CDate(StartValue)
                rangecriteria.Endvalue = CDate(EndValue)
                rangecriteria.op = GalriVik.DataqueryOps.Between
                rangecriteria.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim likecriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                likecriteria.colname = "Depreciation_DT"
                likecriteria.value = CDate(StartValue)
                likecriteria.op = GalriVik.DataqueryOps._Equals
                likecriteria.TruncDate = TruncDateField
                likecriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds equality on Depreciation_DT with TruncDate set to True and DataType 'DateTime'.
    ''' </summary>
    Public Sub SetWhere_Depreciation_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value)) Then
            Dim eqcriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            eqcriteria.colname = "Depreciation_DT"
            eqcriteria.value = CDate(value)
            eqcriteria.op = GalriVik.DataqueryOps._Equals
            eqcriteria.TruncDate = True
            eqcriteria.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Adds the lower bound on Depreciation_DT on every call, with no validation.
    ''' </summary>
    Public Sub SetWhere_Depreciation_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Depreciation_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Adds the upper bound on Depreciation_DT on every call. Each call adds a new condition.
    ''' </summary>
    Public Sub SetWhere_Depreciation_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Depreciation_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    Public Sub SetWhere_Depreciation_DT_IsNull()
        m_DataQuery.AddCriteria("Depreciation_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Depreciation_DT_IsNotNull()
        m_DataQuery.AddCriteria("Depreciation_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotnull)
    End Sub

    ''' <summary>
    ''' Qty_NR equality skips '0'. A quantity such as '-2' still passes, since only zero is
    ''' excluded.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds Qty_NR &gt; value from the raw text after the numeric check. '0' is accepted here.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds Qty_NR membership from a non-empty string list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Qty_NR"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
    End Sub
    ''' <summary>
    ''' CDec turns '19.99' into the exact Decimal 19.99 for the comparison, while the zero test on
    ''' the line above uses CDbl.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes the amount text unconverted with the Decimal label. Numeric text of any sign is
    ''' accepted.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds Amnt_NR membership from a string list with at least one entry.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Amnt_NR"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
    End Sub
    ''' <summary>
    ''' Adds Ext_Amnt_NR equality for non-zero numeric text. '0.00' converts to zero through CDbl
    ''' and is skipped.
    ''' </summary>
    Public Sub SetWhere_Ext_Amnt_NR_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Ext_Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds Ext_Amnt_NR &gt; value from the raw text once it is numeric.
    ''' </summary>
    Public Sub SetWhere_Ext_Amnt_NR_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Ext_Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds Ext_Amnt_NR membership. An empty list adds nothing, and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Ext_Amnt_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Ext_Amnt_NR"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ext_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Ext_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ext_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ext_Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
    End Sub
    ''' <summary>
    ''' Adds Invoice_ID equality only for non-zero numeric text, converted with CDec. '0' and blank
    ''' text add nothing.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Invoice_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds Invoice_ID &gt; value from the raw text. Zero is accepted.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Invoice_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Adds Invoice_ID membership from the caller's list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim subquerycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            subquerycriteria.colname = "Invoice_ID"
            subquerycriteria.op = GalriVik.DataqueryOps.InQuery
            subquerycriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the Invoice_ID null test on every call, with String.Empty in the value position.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the opposite test, also on every call.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotnull)
    End Sub

End Class
