' Each public method adds at most one filter on one column of the item query, either by passing
' column name, value, type name and operator to m_DataQuery.AddCriteria or by filling in the
' object returned by NewQueryCriteria. Text columns get equals, contains, starts-with, ends-with
' and no-case variants plus a dispatcher keyed by a short option code. Numeric columns get equals
' and greater-than, and date columns get equals, range, truncated-day equality and greater-than or
' less-than. Most setters return without adding anything when given blank or unparseable text, so
' callers can pass raw input straight through. The null and not-null setters, and the setters that
' take a typed Date, always add their filter.
Imports GalriVik

Partial Public Class V_ItemQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' A value of Nothing or whitespace only adds no filter. Any other value is passed untrimmed,
    ''' so " Y" keeps its leading space when it is matched.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' Every contains, starts-with, ends-with and no-case call in this file passes a
            ' trailing True to AddCriteria, and the plain equality calls leave it out.
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from the plain Prompt_For_Description_YN equality in the dispatcher below only by
    ''' the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a QueryOption code to an operator: "C" is contains, "E" or empty is plain equality,
    ''' "SW" is starts-with, "EW" is ends-with and "ENC" is equality with the trailing True. Any
    ''' other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN(ByVal value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' VB string comparison treats Nothing as equal to an empty string, so a QueryOption of
            ' Nothing is handled the same way as "".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds no filter, and a list of Nothing throws on values.Count. The values are
    ''' not trimmed or checked one by one.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then


            ' Instead of calling AddCriteria, this sets the column, operator and value list on the
            ' object returned by NewQueryCriteria. No DataType is assigned.
            Dim s1 As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            s1.colname = "Prompt_For_Description_YN"

            s1.op = DataqueryOps.InQuery


            ' The caller's list object is assigned as it is.
            s1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so it always adds the filter. String.Empty only fills the value argument.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Always adds the filter, in the same way as the IsNull setter above.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Serving_Size_Per_Container_TX gets the same set of text setters as
    ''' Prompt_For_Description_YN. This equality passes no trailing flag, so it behaves like the
    ''' dispatcher's "E" code.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Blank or Nothing input adds no filter. Otherwise a contains filter with the trailing True is
    ''' added, using the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Gets the same blank-input guard as the other text setters. A value of "12" adds a
    ''' starts-with filter for "12".
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Gets the same blank-input guard as the other text setters and adds an ends-with filter
    ''' carrying the trailing True.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches the dispatcher's "ENC" branch: equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' For ("12 oz", "SW") the third branch runs and adds STARTSWITH with "12 oz". For ("12 oz",
    ''' "") or ("12 oz", Nothing) the second branch runs and adds plain equality.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX(ByVal value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gets the same list handling as the other IN-list setters: an empty list adds nothing and a
    ''' list of Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then


            Dim s1 As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            s1.colname = "Serving_Size_Per_Container_TX"

            s1.op = DataqueryOps.InQuery


            s1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the filter, whatever the state of the other filters.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_IsNull()
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Always adds the filter, with String.Empty in the value argument.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_IsNotNull()
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Serving_Size_Name_TX follows the same text-setter pattern. Plain equality here passes no
    ''' trailing flag.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Blank input is ignored. Any other value adds a contains filter with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Blank input is ignored. Any other value adds a starts-with filter with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Blank input is ignored. Any other value adds an ends-with filter with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True, the same as QueryOption "ENC" in the dispatcher below.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same option codes as the other dispatchers. A blank value returns before
    ''' QueryOption is looked at, so no option can add a filter for blank text.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX(ByVal value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The IN filter is built by hand on the NewQueryCriteria result and carries no blank-value
    ''' guard for its entries.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then


            Dim s1 As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            s1.colname = "Serving_Size_Name_TX"

            s1.op = DataqueryOps.InQuery


            s1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the filter.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Always adds the filter.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Label_Format2_TX follows the same text-setter pattern. This is the variant without the
    ''' trailing flag.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Blank input adds nothing. Any other value adds a contains filter with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Blank input adds nothing. Any other value adds a starts-with filter with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Blank input adds nothing. Any other value adds an ends-with filter with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True, the same as the dispatcher's "ENC".
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' For ("A", "C") this adds CONTAINS. For ("A", "EW") it adds ENDSWITH. For ("A", "Z") no
    ''' branch matches and nothing is added.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX(ByVal value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is skipped. Each entry is used as it is.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then


            Dim s1 As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            s1.colname = "Label_Format2_TX"

            s1.op = DataqueryOps.InQuery


            s1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the filter.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_IsNull()
        m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Always adds the filter.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_IsNotNull()
        m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' OrElse short-circuits, so CDbl runs only on text that IsNumeric accepts. "abc" is skipped,
    ''' "0" and "0.00" are skipped because CDbl gives 0, and " 7 " adds Web_Link_ID = 7. A zero
    ''' match therefore cannot be requested through this method.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then
            Exit Sub
        Else
            ' CDec turns the text into a Decimal to go with the "Decimal" type name.
            m_DataQuery.AddCriteria("Web_Link_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the equality setter, zero passes the guard, so "0" adds a greater-than-0 filter. The
    ''' value is passed as the original string, not as a converted number.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse IsNumeric(value) = False Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Web_Link_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub

    ''' <summary>
    ''' The entries are strings put into the IN list on a Decimal column without the IsNumeric check
    ''' that the single-value setters use.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then


            Dim s1 As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            s1.colname = "Web_Link_ID"

            s1.op = DataqueryOps.InQuery


            s1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the filter, with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Always adds the filter, with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Serialize_YN gets the full text-setter set, the same as the other _YN column. This plain
    ''' equality passes no trailing flag.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Blank input adds nothing. Any other value adds a contains filter with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Blank input adds nothing. Any other value adds a starts-with filter with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Blank input adds nothing. Any other value adds an ends-with filter with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Maps "C", "E" or empty, "SW", "EW" and "ENC" to operators in that order. Unknown codes add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN(ByVal value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Serialize_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Serialize_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Serialize_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Serialize_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Serialize_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Skips an empty list, and throws at Count if the list is Nothing.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then


            Dim s1 As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            s1.colname = "Serialize_YN"

            s1.op = DataqueryOps.InQuery


            s1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the filter.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_IsNull()
        m_DataQuery.AddCriteria("Serialize_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Always adds the filter.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_IsNotNull()
        m_DataQuery.AddCriteria("Serialize_YN", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Uses the same guard as the Web_Link_ID equality: non-numeric text and any value that CDbl
    ''' turns into 0 add nothing. "15" adds Master_Mfg_Template_ID = 15 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Master_Mfg_Template_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Master_Mfg_Template_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Only blank or non-numeric text is rejected, so zero is accepted. The untrimmed string is
    ''' passed as the value.
    ''' </summary>
    Public Sub SetWhere_Master_Mfg_Template_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse IsNumeric(value) = False Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Master_Mfg_Template_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub

    ''' <summary>
    ''' The entries are not checked as numbers before they go into the IN list.
    ''' </summary>
    Public Sub SetWhere_Master_Mfg_Template_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then


            Dim s1 As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()

            s1.colname = "Master_Mfg_Template_ID"

            s1.op = DataqueryOps.InQuery


            s1.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds the filter.
    ''' </summary>
    Public Sub SetWhere_Master_Mfg_Template_ID_IsNull()
        m_DataQuery.AddCriteria("Master_Mfg_Template_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Always adds the filter.
    ''' </summary>
    Public Sub SetWhere_Master_Mfg_Template_ID_IsNotNull()
        m_DataQuery.AddCriteria("Master_Mfg_Template_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' IsDate screens the text before CDate parses it, and both use the current culture. Unlike the
    ''' DateTrunc setter, this equality does not set TruncDate, so the full parsed value is
    ''' compared.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("LastCount_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_Range(StartValue As String, EndValue As String)
        SetWhere_LastCount_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' A blank start adds nothing, even when EndValue is a valid date. When both values parse, the
    ''' method adds Between. When only the start parses, it adds equality on the start date. When
    ''' the start does not parse, it adds nothing.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then

        Else
            ' IsDate(Nothing) is False, so an EndValue that is Nothing, blank or unparseable falls
            ' through to the start-only equality branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The new criterion is configured in place through With, and this branch does not
                ' set DataType.
                With m_DataQuery.NewQueryCriteria
                    .colname = "LastCount_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' This branch is reached only when the start parses as a date and the end does
                ' not. TruncDateField is carried over from the caller.
                With m_DataQuery.NewQueryCriteria
                    .colname = "LastCount_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the start-only branch of the range setter, except that TruncDate is always True,
    ''' whatever the caller passes.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then

        Else
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "LastCount_DT"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a typed Date, so nothing is parsed and no blank check applies. The filter is always
    ''' added.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("LastCount_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Always adds a less-than filter, with no validation of the Date.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("LastCount_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Always adds the filter, with String.Empty in the value argument.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_IsNull()
        m_DataQuery.AddCriteria("LastCount_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Always adds the filter.
    ''' </summary>
    Public Sub SetWhere_LastCount_DT_IsNotNull()
        m_DataQuery.AddCriteria("LastCount_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Same guard and parsing as the LastCount_DT equality, applied to
    ''' StoreLiveCloud_LastLocalUpdate_DT.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue As String, EndValue As String)
        SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' Follows the same decision path as the LastCount_DT range: a blank start adds nothing, two
    ''' valid dates add Between, and a valid start alone adds equality.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then

        Else
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Reached when EndValue is Nothing, blank or not a date but StartValue parses.
                With m_DataQuery.NewQueryCriteria
                    .colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on the parsed date with TruncDate forced to True. Text that is blank or not a date
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then

        Else
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always adds the filter for the given Date.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' Always adds the filter for the given Date.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' Always adds the filter.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Always adds the filter.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' "24" adds PrimaryCaseOrder_Qty = 24 as a Decimal. "0" and non-numeric text add nothing, so
    ''' an equality filter for a zero quantity cannot be set through this method.
    ''' </summary>
    Public Sub SetWhere_PrimaryCaseOrder_Qty_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse IsNumeric(value) = False OrElse CDbl(value) = 0 Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("PrimaryCaseOrder_Qty", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero and negative numbers pass the guard. "-1", for example, adds greater-than "-1", still
    ''' passed as text.
    ''' </summary>
    Public Sub SetWhere_PrimaryCaseOrder_Qty_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse IsNumeric(value) = False Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("PrimaryCaseOrder_Qty", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub

End Class
