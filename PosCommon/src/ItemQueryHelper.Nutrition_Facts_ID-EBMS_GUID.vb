' Builds filter conditions for an item query by appending criteria to the query object held in
' m_DataQuery, with one column and one comparison per method. Text columns get exact, contains,
' starts-with and ends-with matches, a second equals variant with a True flag, a dispatcher keyed
' by an option code, an IN list and null tests. The numeric ID columns get equals, greater-than,
' an IN list and null tests. Each method either adds one criterion or does nothing, so calls
' accumulate and a caller combines filters by calling several of them.
Imports System.ServiceModel
Imports GalriVik
Partial Public Class ItemQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Matches Nutrition_Facts_ID against a caller-supplied set of values. An empty list is skipped
    ''' rather than sent as an empty IN set.
    ''' </summary>
    Public Sub SetWhere_Nutrition_Facts_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' The IN criterion is built by setting fields on the object from
            ' DataQuery.NewQueryCriteria instead of calling AddCriteria, and it carries no type
            ' name. The strings go in as given, with no numeric conversion or blank check per
            ' entry.
            With DataQuery.NewQueryCriteria
                .colname = "Nutrition_Facts_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null tests pass an empty value because only the column and operator matter. The type name
    ''' "Decimal" matches how the other numeric ID columns are declared.
    ''' </summary>
    Public Sub SetWhere_Nutrition_Facts_ID_IsNull()
        m_DataQuery.AddCriteria("Nutrition_Facts_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Counterpart of the null test, with the same empty value and "Decimal" type.
    ''' </summary>
    Public Sub SetWhere_Nutrition_Facts_ID_IsNotNull()
        m_DataQuery.AddCriteria("Nutrition_Facts_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Plain exact match. Unlike the variants below, it passes no trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_Equals(value As String)
        ' Trim only decides whether the input counts as blank. "   " adds nothing, while " Y" is
        ' passed on untrimmed with its space.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match. The trailing True argument is shared with the starts-with, ends-with and
    ''' EqualsNoCase methods.
    ''' </summary>
    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with match with the same blank check and trailing True as Contains.
    ''' </summary>
    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match with the same blank check and trailing True as Contains.
    ''' </summary>
    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as the plain Equals method. The only difference is the
    ''' trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the comparison from a code: "C" is contains, "E" or empty is exact, "SW" is
    ''' starts-with, "EW" is ends-with and "ENC" is equals with the True flag. Any other code, such
    ''' as "X", adds nothing, and the blank-value check applies first whatever the code.
    ''' </summary>
    Public Sub SetWhere_Dont_Send_Nutrifacts_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list pattern as Nutrition_Facts_ID. Values such as "Y" and "N" go in unchanged.
    ''' </summary>
    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Dont_Send_Nutrifacts_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' The null tests use the "String" type name for this text column.
    ''' </summary>
    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_IsNull()
        m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Dont_Send_Nutrifacts_YN_IsNotNull()
        m_DataQuery.AddCriteria("Dont_Send_Nutrifacts_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Zero means "no filter" here. "0" or "0.00" pass IsNumeric but fail CDbl(value) &lt;&gt; 0
    ''' and add nothing, while "12" is added as the Decimal 12.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted with CDec before it is handed to AddCriteria.
            m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' There is no zero check, so "0" adds a Store_Catalog_ID greater than 0 criterion. The
    ''' original string is passed rather than a converted number.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The list entries stay strings, although the single-value Equals method converts to Decimal.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Store_Catalog_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test with an empty value and the "Decimal" type name, as for the other ID columns.
    ''' </summary>
    Public Sub SetWhere_Store_Catalog_ID_IsNull()
        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Store_Catalog_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Follows the same rule as Store_Catalog_ID: "-5" is numeric and nonzero, so it is added as
    ''' -5, while "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec runs only after IsNumeric succeeds, because the AndAlso chain short-circuits on
            ' the first failed check.
            m_DataQuery.AddCriteria("Parent_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this accepts "0", so passing "0" adds Parent_Item_ID greater than 0.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Parent_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds no criterion. The entries are not checked for numeric form.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Parent_Item_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null and not-null tests need no input and always add a criterion when called.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Parent_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Show_Description_On_Invoice_YN, following the same pattern as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Show_Description_On_Invoice_YN_Equals(value As String)
        ' A value of Nothing is caught before Trim is called, and a whitespace-only value adds
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Show_Description_On_Invoice_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Show_Description_On_Invoice_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Show_Description_On_Invoice_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as the plain equals method, differing only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Show_Description_On_Invoice_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as the other dispatchers: "C", "E" or empty, "SW", "EW" and
    ''' "ENC". An unrecognised code leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Show_Description_On_Invoice_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list is applied as given, with no per-entry blank check.
    ''' </summary>
    Public Sub SetWhere_Show_Description_On_Invoice_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Show_Description_On_Invoice_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' The "String" type name is used for this text column's null tests.
    ''' </summary>
    Public Sub SetWhere_Show_Description_On_Invoice_YN_IsNull()
        m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Show_Description_On_Invoice_YN_IsNotNull()
        m_DataQuery.AddCriteria("Show_Description_On_Invoice_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on Web_Deactivate_YN with the usual blank-input check.
    ''' </summary>
    Public Sub SetWhere_Web_Deactivate_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Web_Deactivate_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Deactivate_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Deactivate_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True argument, the same form the dispatcher uses for "ENC".
    ''' </summary>
    Public Sub SetWhere_Web_Deactivate_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the option code like the other text columns. For example, value "Y" with "SW"
    ''' adds a starts-with criterion, and "Y" with "" adds a plain exact match.
    ''' </summary>
    Public Sub SetWhere_Web_Deactivate_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Web_Deactivate_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is skipped, so no IN criterion is added.
    ''' </summary>
    Public Sub SetWhere_Web_Deactivate_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Web_Deactivate_YN"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null test for the text column, with an empty value.
    ''' </summary>
    Public Sub SetWhere_Web_Deactivate_YN_IsNull()
        m_DataQuery.AddCriteria("Web_Deactivate_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    Public Sub SetWhere_Web_Deactivate_YN_IsNotNull()
        m_DataQuery.AddCriteria("Web_Deactivate_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Exact match on EBMS_GUID. The value goes in untrimmed, so surrounding spaces become part of
    ''' the compared text.
    ''' </summary>
    Public Sub SetWhere_EBMS_GUID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains match, useful for partial identifiers, with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_EBMS_GUID_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with match, for example on a leading fragment of the identifier.
    ''' </summary>
    Public Sub SetWhere_EBMS_GUID_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match with the same blank check.
    ''' </summary>
    Public Sub SetWhere_EBMS_GUID_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals with the trailing True argument, unlike the plain exact match above.
    ''' </summary>
    Public Sub SetWhere_EBMS_GUID_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps option codes the same way as the other text dispatchers. A whitespace-only value adds
    ''' nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_EBMS_GUID(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.Startswith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches EBMS_GUID against a list of strings. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_EBMS_GUID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "EBMS_GUID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Null and not-null tests on EBMS_GUID take no argument and use the "String" type name.
    ''' </summary>
    Public Sub SetWhere_EBMS_GUID_IsNull()
        m_DataQuery.AddCriteria("EBMS_GUID", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Not-null counterpart of the null test, with the same empty value.
    ''' </summary>
    Public Sub SetWhere_EBMS_GUID_IsNotNull()
        m_DataQuery.AddCriteria("EBMS_GUID", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

End Class
