' Builds filter criteria for a query over the ready-for-production report view: item id, quantity,
' size, color name, UPC, item name and production date. Each public SetWhere method checks its
' input and then either hands one criterion to the inherited m_DataQuery through AddCriteria, or
' fills in a criterion object obtained from NewQueryCriteria. The methods hold no state of their
' own, so callers may invoke any number of them in any order before the query runs. Blank,
' non-numeric or non-date input is ignored rather than raising an error, so an empty search field
' simply adds no filter.
Option Strict On
Imports GalriVik

Public Class V_ReadyForProductionReportQueryHelper
    Inherits BaseQueryHelper
    '************************************************************************************************************
    'SetWhere_{FieldName}_{QueryOp}()
    'Added to this class are methods that set the query where clause for the active dataview object
    'Each fields public as well as candidate key fields are included as SetWhere calls.
    '     String Fields have the following SetWhere... calls
    '     {FieldName}_Equals
    '     {FieldName}_Contains
    '     {FieldName}_StartsWith
    '     {FieldName}_EndsWith
    '    Date Fields have the following SetWhere... calls
    '    {FieldName}_Equals
    '    {FieldName}_Range
    '    {FieldName}_LessThan
    '    {FieldName}_GreaterThan   
    '************************************************************************************************************
    Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Blank input adds no filter: Nothing, "" and whitespace such as "   " all leave here
        ' before any parsing, because Trim turns a whitespace-only string into an empty one.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' IsNumeric guards the conversions below, so text such as "abc" adds no criterion
            ' instead of making CDbl or CDec throw.
            If Not IsNumeric(value) Then
                'Not appropriate to set the query parameter
                Exit Sub
            Else
                ' The value is parsed as Double only to test for zero; the criterion itself is
                ' built from CDec of the original string.
                Dim L_Item_ID As Double = CDbl(value)
                ' A value that parses to zero is treated like an empty field and adds no
                ' criterion. For example, "0" and "0.00" both give 0 and fall into the empty
                ' branch, while "12" passes CDec(12) as an Equals criterion on Item_ID.
                If L_Item_ID = 0 Then

                Else
                    ' The value is sent with the type name "Decimal", so the parsed number is
                    ' passed as Decimal to match that type.
                    m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals form, zero is accepted here, so "0" adds Item_ID &gt; 0.
    ''' </summary>
    Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If Not IsNumeric(value) Then
                'Not appropriate to set the query parameter
                Exit Sub
            Else
                ' The numeric string itself is passed with the type name "Decimal", not a
                ' converted number.
                m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Matches Item_ID against a fixed set of values; an empty list adds nothing. The list must not
    ''' be Nothing, since Count is read without a check.
    ''' </summary>
    Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim x As DataQueryCriteria
            ' The criterion is configured field by field on the object returned by
            ' NewQueryCriteria rather than through AddCriteria, because the list is carried in
            ' StaticInValues instead of the single value argument.
            x = MyBase.DataQuery.NewQueryCriteria()
            x.colname = "Item_ID"
            x.op = DataqueryOps.InQuery
            ' The strings go through as given; no numeric check is applied to the list entries as
            ' the single-value methods do.
            x.StaticInValues = values
        End If
    End Sub
    Sub SetWhere_Item_ID_IsNull()
        ' String.Empty fills the value argument because a null test compares against no value;
        ' only the column, type name and operator matter.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Same rules as the Item_ID version: blank or non-numeric input is skipped, and a value that
    ''' parses to zero is skipped too. So "0" cannot be used to find rows with no quantity, while
    ''' IsNull or GreaterThan remain available.
    ''' </summary>
    Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If Not IsNumeric(value) Then
                'Not appropriate to set the query parameter
                Exit Sub
            Else
                ' CDbl is used only for the zero test; for example "5" gives 5.0, which is not
                ' zero, so CDec("5") is added as an Equals criterion.
                Dim L_Qty_NR As Double = CDbl(value)
                If L_Qty_NR = 0 Then

                Else
                    m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If Not IsNumeric(value) Then
                'Not appropriate to set the query parameter
                Exit Sub
            Else
                ' As with Item_ID, the unconverted string is passed under the "Decimal" type name;
                ' "3" adds Qty_NR > 3.
                m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing; entries are taken as strings without validation.
    ''' </summary>
    Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim x As DataQueryCriteria
            x = MyBase.DataQuery.NewQueryCriteria()
            x.colname = "Qty_NR"
            x.op = DataqueryOps.InQuery
            x.StaticInValues = values
        End If
    End Sub
    Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Each text column has the same set of methods: Equals, Contains, StartsWith, EndsWith,
    ''' EqualsNoCase, an option-driven form, an IN list and the two null tests. The emptiness check
    ''' uses the trimmed value, but the untrimmed value is what gets sent, so " M " is matched with
    ''' its spaces.
    ''' </summary>
    Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' Contains, StartsWith and EndsWith all pass the trailing True flag that plain Equals
            ' leaves off.
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Identical to Size_TX_Equals except for the trailing True flag on AddCriteria, which is the
    ''' only thing separating the two methods.
    ''' </summary>
    Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code: "C" is Contains, "E" or an empty string is Equals,
    ''' "SW" is StartsWith, "EW" is EndsWith and "ENC" is EqualsNoCase. Any other code, or Nothing,
    ''' leaves the query unchanged.
    ''' </summary>
    Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            ' The checks run in order, so an empty option is caught by the "E" branch first and
            ' only the exact code "ENC" reaches the last branch. For example, ("L", "SW") adds a
            ' StartsWith criterion for "L", and ("L", "sw") adds nothing because the comparison is
            ' case-sensitive.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filters Size_TX to the given strings; an empty list leaves the query unchanged.
    ''' </summary>
    Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim x As DataQueryCriteria
            x = MyBase.DataQuery.NewQueryCriteria()
            x.colname = "Size_TX"
            x.op = DataqueryOps.InQuery
            x.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Sub SetWhere_Size_TX_IsNotNull()
        ' Null tests need no input value, so there is nothing to validate and the criterion is
        ' always added.
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' The Color_Name_TX methods follow the same pattern as the Size_TX methods, and blank input is
    ''' ignored in the same way.
    ''' </summary>
    Sub SetWhere_Color_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Sub SetWhere_Color_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Sub SetWhere_Color_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Sub SetWhere_Color_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_Size_TX; for example ("blue", "C") adds a Contains
    ''' criterion on Color_Name_TX, and an unknown code adds nothing.
    ''' </summary>
    Sub SetWhere_Color_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing; a Nothing list is not handled and fails on Count.
    ''' </summary>
    Sub SetWhere_Color_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim x As DataQueryCriteria
            x = MyBase.DataQuery.NewQueryCriteria()
            x.colname = "Color_Name_TX"
            x.op = DataqueryOps.InQuery
            x.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_Color_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Sub SetWhere_Color_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' UPC_TX is stored as text, so matching is done on strings and no numeric check is made,
    ''' unlike the Item_ID methods.
    ''' </summary>
    Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes as the other text columns; ("0123", "E") adds an exact Equals on UPC_TX
    ''' with the string unchanged, so any leading zeros are kept.
    ''' </summary>
    Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim x As DataQueryCriteria
            x = MyBase.DataQuery.NewQueryCriteria()
            x.colname = "UPC_TX"
            x.op = DataqueryOps.InQuery
            x.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' The Item_Name_TX methods repeat the text-column pattern for the item name column.
    ''' </summary>
    Sub SetWhere_Item_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Sub SetWhere_Item_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Sub SetWhere_Item_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Sub SetWhere_Item_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Sub SetWhere_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on the same codes; ("shirt", "EW") adds an EndsWith criterion, and ("shirt", "")
    ''' falls into the "E" branch as a plain Equals.
    ''' </summary>
    Sub SetWhere_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Sub SetWhere_Item_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim x As DataQueryCriteria
            x = MyBase.DataQuery.NewQueryCriteria()
            x.colname = "Item_Name_TX"
            x.op = DataqueryOps.InQuery
            x.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_Item_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Sub SetWhere_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Matches one production date. The value arrives as text, is validated with IsDate and is
    ''' converted with CDate, so it is read under the current culture's date rules.
    ''' </summary>
    Sub SetWhere_Production_DT_Equals(ByVal value As String)
        'Check for null parameters
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If Not IsDate(value) Then
                'Not appropriate to set the query parameter
                Exit Sub
            Else
                ' A Date value, not the original string, is passed with the "DateTime" type name,
                ' so the string's format has no further effect.
                Dim L_Production_DT As Date = CDate(value)
                m_DataQuery.AddCriteria("Production_DT", L_Production_DT, "DateTime", DataqueryOps._Equals)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Range filter with TruncDate turned on, which the three-argument overload stores on the
    ''' criterion.
    ''' </summary>
    Sub SetWhere_Production_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Production_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' The start value is required and the end value is optional: both valid gives Between, a valid
    ''' start alone gives Equals on the start, and an invalid start adds nothing.
    ''' </summary>
    Sub SetWhere_Production_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'Check for null parameters
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        Else

            ' IsDate returns False for Nothing, so a missing or unreadable EndValue does not throw
            ' here but sends control to the start-only branch below. For example, ("1/5", "1/9")
            ' gives Between, while ("1/5", "x") gives Equals on "1/5".
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim L_Production_DT As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                L_Production_DT.colname = "Production_DT"
                ' Value and Endvalue hold the converted Dates, so the two strings may use any
                ' format that CDate accepts.
                L_Production_DT.value = CDate(StartValue)
                L_Production_DT.Endvalue = CDate(EndValue)
                L_Production_DT.op = DataqueryOps.Between
                L_Production_DT.TruncDate = TruncDateField
            Else
                ' If the start is not a date this test fails as well and no criterion is built,
                ' even when EndValue is valid.
                If IsDate(StartValue) Then
                    Dim L_Production_DT As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                    L_Production_DT.colname = "Production_DT"
                    L_Production_DT.value = CDate(StartValue)
                    L_Production_DT.op = DataqueryOps._Equals
                    L_Production_DT.TruncDate = TruncDateField
                    L_Production_DT.DataType = "DateTime"
                End If

            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an Equals criterion with TruncDate always set to True, through NewQueryCriteria
    ''' rather than AddCriteria, so that flag can be set on it.
    ''' </summary>
    Sub SetWhere_Production_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        Else
            If Not IsDate(value) Then
                'Not appropriate to set the query parameter
                Exit Sub
            Else
                ' The local name differs from the column it filters; colname below fixes the
                ' column as Production_DT.
                Dim L_ReportDateFldName As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                L_ReportDateFldName.colname = "Production_DT"
                L_ReportDateFldName.value = CDate(value)
                L_ReportDateFldName.op = DataqueryOps._Equals
                L_ReportDateFldName.TruncDate = True
                L_ReportDateFldName.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes an already typed Date, so no string parsing or blank check is needed and every call
    ''' adds a criterion.
    ''' </summary>
    Sub SetWhere_Production_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Production_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Like GreaterThan, this adds its criterion without any check because the argument is a Date.
    ''' </summary>
    Sub SetWhere_Production_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Production_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    Sub SetWhere_Production_DT_IsNull()
        ' String.Empty fills the value slot for the null test, with "DateTime" as the type name
        ' used by the other date criteria.
        m_DataQuery.AddCriteria("Production_DT", String.Empty, "DateTime", DataqueryOps.isnull)
    End Sub
    Sub SetWhere_Production_DT_IsNotNull()
        m_DataQuery.AddCriteria("Production_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)
    End Sub

End Class
