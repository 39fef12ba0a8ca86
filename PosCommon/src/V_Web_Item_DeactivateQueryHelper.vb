''' <summary>
''' Builds filter conditions on four columns, two held as text and two as numbers, by adding
''' criteria to the inherited m_DataQuery. Each SetWhere call adds at most one criterion, and
''' repeated calls build up on the same query object. Text columns offer exact, contains,
''' starts-with, ends-with and no-case matching, plus a dispatcher driven by a short option code.
''' Numeric columns offer equality, greater-than, in-list and null tests. Methods that take a value
''' skip missing or blank input, so callers can pass raw search fields without checking them first.
''' </summary>
Public Class V_Web_Item_DeactivateQueryHelper
    Inherits GalriVik.BaseQueryHelper
    Public Sub SetWhere_Web_Location_ID_Equals(ByVal value As String)
        ' Nothing, empty and whitespace-only values add no criterion, so an unfilled field leaves
        ' this column unfiltered. The untrimmed value is what gets passed on, so " A1 " is matched
        ' with its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Web_Location_ID_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True argument appears in every Contains, StartsWith, EndsWith and
            ' EqualsNoCase call, and never in the plain Equals calls.
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Location_ID_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Location_ID_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Location_ID_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Apart from the trailing True, this call is identical to the one in
            ' SetWhere_Web_Location_ID_Equals.
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the match from QueryOption: "C" is contains, "E" or an empty code is exact equals,
    ''' "SW" is starts-with, "EW" is ends-with and "ENC" is equals with the True flag. Any other
    ''' code, such as "X", adds nothing, and no error is raised.
    ''' </summary>
    Public Sub SetWhere_Web_Location_ID(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Web_Location_ID_IN_List(ByVal values As List(Of String))
        ' The values list must not be Nothing, because reading Count on it would throw. An empty
        ' list adds nothing.
        If values.Count > 0 Then
            ' The criterion comes from DataQuery.NewQueryCriteria and is filled in place. Its
            ' column and operator are set here, and the caller's list becomes the set of allowed
            ' values.
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Web_Location_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Web_Location_ID_IsNull()
        ' A null test needs no operand, so String.Empty only fills the value parameter.
        m_DataQuery.AddCriteria("Web_Location_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Web_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Location_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' IsNumeric screens the input, so "12.5" passes and "abc" adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The string is converted to a number for this comparison, so zero means "no filter".
            ' For example, "0" or "0.00" add nothing, while "42" adds Item_ID = 42.
            If value <> 0 Then
                ' CDec turns the text into a Decimal before it is stored, matching the "Decimal"
                ' type name.
                m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Unlike the equals method, this one accepts zero, so "0" adds Item_ID > 0. The value
            ' is also passed on as the original string rather than converted with CDec.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Works like the Web_Location_ID list method: it keeps the values as strings and sets only the
    ''' column name and the InQuery operator.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Item_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Item_ID_IsNull()
        ' Uses "Decimal" as the type, matching the other Item_ID criteria, even though the
        ' placeholder value is an empty string.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_Web_Inventory_Item_ID_Equals(ByVal value As String)
        ' Same blank-input rule as the Web_Location_ID methods. Whitespace-only input adds
        ' nothing, and other values keep their surrounding spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Web_Inventory_Item_ID_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Inventory_Item_ID_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Inventory_Item_ID_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Inventory_Item_ID_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes and branch order as SetWhere_Web_Location_ID, so an empty code
    ''' again gives exact equals without the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_Inventory_Item_ID(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Inventory_Item_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Web_Inventory_Item_ID_IN_List(ByVal values As List(Of String))
        ' Reading Count requires a non-Nothing list. Nothing is added for an empty one.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Web_Inventory_Item_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Web_Inventory_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Web_Inventory_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Inventory_Item_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
        ' Same screening as the Item_ID equals method. Non-numeric text and any value that
        ' evaluates to zero are ignored.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If value <> 0 Then
                ' For example, "7" is converted to 7D and adds Web_Link_ID = 7.
                m_DataQuery.AddCriteria("Web_Link_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Web_Link_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero is allowed here, and the raw string is passed with the "Decimal" type name.
            m_DataQuery.AddCriteria("Web_Link_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Web_Link_ID_IN_List(ByVal values As List(Of String))
        ' The list must be non-Nothing. Its entries are assigned as strings, with no numeric
        ' check, even though this column is numeric elsewhere.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            dqc.colname = "Web_Link_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Web_Link_ID_IsNull()
        ' Like the other null tests, this takes no input and always adds a criterion, one per
        ' call.
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Web_Link_ID_IsNotNull()
        ' Calling both IsNull and IsNotNull on this column adds two opposing criteria. How they
        ' combine is decided by the base query.
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
