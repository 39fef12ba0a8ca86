Imports GalriVik


''' <summary>
''' This builds filter conditions for a report of stock the system adjusted to zero. Each column
''' gets the same pattern of methods. Numeric columns get Equals (zero ignored), GreaterThan,
''' IN_List, IsNull and IsNotNull. Text columns add Contains, StartsWith, EndsWith, EqualsNoCase
''' and an option-code dispatcher. Every call adds to the shared query, so calling two methods
''' on one column combines both conditions.
''' </summary>
Public Class V_InventorySystemAdjustedToZeroReportQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' The method returns nothing and its only effect is one Decimal equality criterion on Cost_Nr,
    ''' or none when the guard fails. Each test in the AndAlso chain protects the next: Trim needs a
    ''' value that is not Nothing, and CDbl needs text that IsNumeric has already accepted, so it
    ''' raises no InvalidCastException.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_Equals(value As String)
        ' Zero counts as no filter, so "0" or "0.00" adds nothing, while " 12.5 " adds Cost_Nr
        ' = 12.5 as a Decimal. IsNumeric accepts text such as "1E30", which fits a Double but
        ' not a Decimal, and CDec then throws OverflowException.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted with CDec, so the criterion gets a Decimal and never the
            ' raw text.
            Me.m_DataQuery.AddCriteria(colname:="Cost_Nr", value:=CDec(value), DataType:="Decimal", op:=DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The guard stops at IsNumeric and makes no CDbl or CDec call. So unlike Equals, this method
    ''' cannot raise OverflowException for text such as "1E30"; that text passes and is handed on
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Unlike Equals, zero is accepted here, so "0" filters for Cost_Nr greater than 0.
            ' The original string, spaces included, is handed over as the value instead of a
            ' converted Decimal.
            Me.m_DataQuery.AddCriteria(colname:="Cost_Nr", value:=value, DataType:="Decimal", op:=DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The criterion is built by setting properties on the object NewQueryCriteria returns, not by
    ''' calling AddCriteria. For a list holding "1.5" and "2", it ends with colname Cost_Nr, op
    ''' InQuery and those two strings.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_IN_List(values As List(Of String))
        ' A Nothing list throws NullReferenceException on Count, and an empty list leaves the
        ' query unchanged.
        If (values.Count > 0) Then
            ' This goes through the DataQuery property, not the m_DataQuery field that the
            ' single-value filters use.
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            ' Every Cost_Nr method in this class repeats the same column literal, so renaming the
            ' column means changing each of them.
            crit.colname = "Cost_Nr"
            ' InQuery is used only by the IN_List methods, and each of them sets it through
            ' crit.op rather than passing it to AddCriteria.
            crit.op = DataqueryOps.InQuery
            ' The entries stay strings even though the column is numeric; no DataType is set
            ' on this criterion.
            crit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' No Decimal value is involved here, yet DataType stays "Decimal" to match the type used by
    ''' the other Cost_Nr filters.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_IsNull()
        ' This always adds the criterion and takes no input; the empty value is passed
        ' together with the IsNull operator.
        Me.m_DataQuery.AddCriteria(colname:="Cost_Nr", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Repeated calls are not merged in this method; calling it twice makes two separate
    ''' AddCriteria calls with the same IsNotNull criterion.
    ''' </summary>
    Public Sub SetWhere_Cost_Nr_IsNotNull()
        ' Calling this and SetWhere_Cost_Nr_IsNull both adds two opposite conditions on the
        ' same column.
        Me.m_DataQuery.AddCriteria(colname:="Cost_Nr", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' A quantity such as "2.50" passes every check and is sent as the Decimal 2.50. A small value
    ''' like "0.001" is not zero, so it is kept and filters for exactly that quantity.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_Equals(value As String)
        ' The same zero rule applies as for cost: a quantity filter of "0" or "-0" adds
        ' nothing, so Equals cannot look for zero quantities.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDbl serves the zero test and CDec builds the value, so the text is parsed twice,
            ' once for each type.
            Me.m_DataQuery.AddCriteria(colname:="Qty_Nr", value:=CDec(value), DataType:="Decimal", op:=DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Whether text such as "1,000" passes IsNumeric depends on the current culture's grouping
    ''' separator. When it does pass, it reaches AddCriteria as that text, unchanged.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Negative text such as "-3" passes IsNumeric and is kept, so this can match every
            ' positive and zero quantity.
            Me.m_DataQuery.AddCriteria(colname:="Qty_Nr", value:=value, DataType:="Decimal", op:=DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Entries are not run through IsNumeric here, so a list holding "3" and "abc" is stored as
    ''' given. The single-value Qty_Nr filters would reject "abc".
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_IN_List(values As List(Of String))
        ' A Nothing list throws here, and an empty one adds nothing.
        If (values.Count > 0) Then
            ' NewQueryCriteria is reached through the DataQuery property. crit is only a local
            ' name for the object it returns.
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Qty_Nr"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' The Qty_Nr IsNull and IsNotNull methods take no parameters, so there is nothing to validate
    ''' and every call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Qty_Nr", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Used together with a Qty_Nr GreaterThan filter, this adds a second criterion beside the
    ''' first and does not replace it.
    ''' </summary>
    Public Sub SetWhere_Qty_Nr_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Qty_Nr", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' For text columns the guard has only two parts, Nothing and blank, because any non-blank
    ''' string is accepted. "0" is therefore a valid value here, unlike in the numeric Equals
    ''' filters.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        ' Whitespace-only text is rejected, but an accepted value is passed untrimmed, so "
        ' Soap" keeps its leading space in the match.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No ignorecase argument is passed here; EqualsNoCase is the variant that passes
            ' ignorecase:=True.
            Me.m_DataQuery.AddCriteria(colname:="Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' The same guard as Equals applies, so " " adds nothing, while " a" is kept with its leading
    ''' space as the fragment to search for.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The text is matched anywhere in Name_TX with case ignored, so "ap" finds "Soap"
            ' and "APPLE".
            Me.m_DataQuery.AddCriteria(colname:="Name_TX", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub


    ''' <summary>
    ''' Characters such as "%" or "_" in the value are passed as ordinary text; this method does no
    ''' escaping of its own.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The match is anchored at the start with case ignored, so "so" finds "Soap" but
            ' not "Resole".
            Me.m_DataQuery.AddCriteria(colname:="Name_TX", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub


    ''' <summary>
    ''' Of Equals, Contains, StartsWith, EndsWith and EqualsNoCase on Name_TX, only Equals calls
    ''' AddCriteria without ForceCase.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The match is anchored at the end with case ignored.
            Me.m_DataQuery.AddCriteria(colname:="Name_TX", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub

    ''' <summary>
    ''' The operator and DataType are the same as in Equals; ForceCase:=True is the single
    ''' difference between the two calls.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This is the same exact match as Equals, but with case ignored.
            Me.m_DataQuery.AddCriteria(colname:="Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub


    ''' <summary>
    ''' Option codes are "C" for contains, "E" or empty for exact, "SW" for starts with, "EW"
    ''' for ends with and "ENC" for exact ignoring case. The codes are compared
    ''' case-sensitively, so "c", "sw" or any other text adds no criterion at all.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        ' A blank value skips the filter whatever the option, so an option on its own never
        ' adds a criterion.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first test that matches wins, and the tests run in the order C, then E or empty,
            ' then SW, EW and ENC. A code that matches none of them, such as "X", leaves the If
            ' with nothing added.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria(colname:="Name_TX", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                ' The ElseIf test above parses as (QueryOption = "E") = True, which is the same as
                ' QueryOption = "E". Under VB string comparison a QueryOption of Nothing compares
                ' equal to String.Empty, so Nothing also lands here and gets the exact match
                ' without ForceCase.
                Me.m_DataQuery.AddCriteria(colname:="Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' SW gives a StartsWith criterion with ForceCase, the same call that
                ' SetWhere_Name_TX_StartsWith makes.
                Me.m_DataQuery.AddCriteria(colname:="Name_TX", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                ' EW mirrors SetWhere_Name_TX_EndsWith exactly: same column, operator, DataType
                ' and ForceCase.
                Me.m_DataQuery.AddCriteria(colname:="Name_TX", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                ' ENC makes the same call as SetWhere_Name_TX_EqualsNoCase, so a caller gets one
                ' identical criterion by either route.
                Me.m_DataQuery.AddCriteria(colname:="Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The InQuery criterion on names gets no ForceCase setting in this method, unlike the
    ''' Contains, StartsWith and EndsWith filters on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        ' The list is used as given: duplicates, blanks and surrounding spaces are not removed
        ' here.
        If (values.Count > 0) Then
            ' Because this uses Me.DataQuery and not Me.m_DataQuery, the list filters rely on that
            ' property giving the same query that the other filters write to.
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' For a String column the empty value goes with DataType "String"; the value itself is
    ''' String.Empty for every IsNull method in this class.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Name_TX", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Name_TX", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' An ID given as "0042" passes IsNumeric and becomes the Decimal 42, so leading zeros play no
    ''' part in the match.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        ' An item ID of 0 is treated as no filter, and decimal text such as "7.5" is accepted
        ' as it stands.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Item_ID uses DataType "Decimal" like the other ID columns, so whole-number IDs are
            ' still sent as Decimal values.
            Me.m_DataQuery.AddCriteria(colname:="Item_ID", value:=CDec(value), DataType:="Decimal", op:=DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passing "0" adds Item_ID greater than "0", while "abc" fails IsNumeric and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The raw text goes in as the value, so "7" compares against Item_ID as the string
            ' given.
            Me.m_DataQuery.AddCriteria(colname:="Item_ID", value:=value, DataType:="Decimal", op:=DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' List entries such as "7" and "12" stay strings. No Decimal conversion is made, which is
    ''' different from Item_ID Equals.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Item_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Item_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' A negative ID such as "-4" is not zero, so it passes the guard and is sent as the Decimal
    ''' -4.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(value As String)
        ' A subcategory ID of 0 adds no filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria(colname:="Sub_Category_ID", value:=CDec(value), DataType:="Decimal", op:=DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Sub_Category_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero and negative IDs are accepted here, unlike in Equals.
            Me.m_DataQuery.AddCriteria(colname:="Sub_Category_ID", value:=value, DataType:="Decimal", op:=DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list returns before NewQueryCriteria is called, so no criterion object is made for
    ''' Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Sub_Category_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sub_Category_ID IsNull uses DataType Decimal, while the Sub_Category name column further
    ''' down uses String for the same operator.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Sub_Category_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Sub_Category_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Sub_Category_Equals(value As String)
        ' The subcategory name is matched exactly with no ignorecase argument, and the value
        ' keeps any surrounding spaces.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Sub_Category", value:=value, DataType:="String", op:=DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' A fragment such as "frozen" is passed as given with ForceCase, the same call pattern as the
    ''' Name_TX Contains filter.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Sub_Category", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub


    Public Sub SetWhere_Sub_Category_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Sub_Category", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub


    Public Sub SetWhere_Sub_Category_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Sub_Category", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub

    ''' <summary>
    ''' This differs from SetWhere_Sub_Category_Equals only in passing ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Sub_Category", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub


    ''' <summary>
    ''' This uses the same option codes as SetWhere_Name_TX, with the same case-sensitive check
    ''' of the code itself.
    ''' </summary>
    Public Sub SetWhere_Sub_Category(value As String, QueryOption As String)
        ' For value "Dairy" and option "SW", the blank check passes, the C and E tests fail, and
        ' the SW branch adds a StartsWith criterion on Sub_Category.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The option is compared but never trimmed, so " C" with a leading space matches no
            ' branch and adds nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria(colname:="Sub_Category", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="Sub_Category", value:=value, DataType:="String", op:=DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria(colname:="Sub_Category", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria(colname:="Sub_Category", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="Sub_Category", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Sub_Category_IN_List(values As List(Of String))
        ' A Nothing list throws NullReferenceException, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Sub_Category"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Sub_Category_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Sub_Category", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Sub_Category_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Sub_Category", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Text "3.0" gives CDbl 3, which is not zero, so the Decimal 3.0 is sent for Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(value As String)
        ' A category ID of 0 adds no filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria(colname:="Category_ID", value:=CDec(value), DataType:="Decimal", op:=DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Category_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The text is passed unconverted, and zero is allowed.
            Me.m_DataQuery.AddCriteria(colname:="Category_ID", value:=value, DataType:="Decimal", op:=DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A list with one entry, such as "5", still produces an InQuery criterion, not an equality.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Category_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Category_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Category_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The exact match runs without ForceCase, so the letter case of the value is passed as typed.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Category", value:=value, DataType:="String", op:=DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Category_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Category", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub


    Public Sub SetWhere_Category_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Category", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub


    Public Sub SetWhere_Category_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Category", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub

    Public Sub SetWhere_Category_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Category", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub


    ''' <summary>
    ''' Option "E" with value "Toys" adds the same criterion as SetWhere_Category_Equals("Toys"),
    ''' and option "ENC" adds the one SetWhere_Category_EqualsNoCase would add.
    ''' </summary>
    Public Sub SetWhere_Category(value As String, QueryOption As String)
        ' A Nothing value is caught first by the AndAlso chain, so QueryOption is never read and
        ' may itself be anything.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria(colname:="Category", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="Category", value:=value, DataType:="String", op:=DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria(colname:="Category", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria(colname:="Category", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="Category", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Category_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Category"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Category_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Category", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Category_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Category", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' IsNumeric and CDbl both accept surrounding spaces, so " 8 " passes the guard and becomes the
    ''' Decimal 8.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(value As String)
        ' A department ID of 0 adds no filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria(colname:="Dept_ID", value:=CDec(value), DataType:="Decimal", op:=DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' For "-1" the guard passes, and Dept_ID greater than "-1" is added as text with DataType set
    ''' to Decimal.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria(colname:="Dept_ID", value:=value, DataType:="Decimal", op:=DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Dept_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Dept_ID_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Dept_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Dept_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Dept_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The exact-match Dept filter uses the raw value, so "Bakery " with a trailing space is a
    ''' different filter from "Bakery".
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Dept", value:=value, DataType:="String", op:=DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Calling Contains and then StartsWith on Dept hands m_DataQuery two separate criteria, one
    ''' per call.
    ''' </summary>
    Public Sub SetWhere_Dept_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Dept", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub


    Public Sub SetWhere_Dept_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Dept", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub


    Public Sub SetWhere_Dept_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Dept", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub

    Public Sub SetWhere_Dept_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Dept", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub


    ''' <summary>
    ''' For option "EW" and value "ware", the C, E, and SW tests fail in turn and the EW branch adds
    ''' an EndsWith criterion on Dept.
    ''' </summary>
    Public Sub SetWhere_Dept(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria(colname:="Dept", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="Dept", value:=value, DataType:="String", op:=DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria(colname:="Dept", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria(colname:="Dept", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="Dept", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Dept_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Dept"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Dept_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Dept", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Dept_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Dept", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' An empty string is stopped by the blank check before IsNumeric runs, so "" adds nothing,
    ''' just as "0" adds nothing at the zero test.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_Equals(value As String)
        ' A warehouse location ID of 0 adds no filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria(colname:="Warehouse_Location_ID", value:=CDec(value), DataType:="Decimal", op:=DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A value like "2.5" passes IsNumeric and is kept as that text for the comparison.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria(colname:="Warehouse_Location_ID", value:=value, DataType:="Decimal", op:=DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Location_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Warehouse_Location_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Warehouse_Location_ID_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Warehouse_Location_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Warehouse_Location_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Warehouse_Location_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Location_Name_TX_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Location_Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' A space inside the value, as in "Aisle 3", is part of the fragment; only an all-blank value
    ''' is rejected.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Location_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub


    Public Sub SetWhere_Location_Name_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Location_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub


    Public Sub SetWhere_Location_Name_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Location_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Location_Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub


    ''' <summary>
    ''' For an unknown option such as "X", this returns with no criterion even though the value
    ''' passed the blank check.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria(colname:="Location_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="Location_Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria(colname:="Location_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria(colname:="Location_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="Location_Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Location_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Location_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Location_Name_TX", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Location_Name_TX", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' IsNumeric runs before CDbl, so "W1" is turned away by IsNumeric instead of raising
    ''' InvalidCastException in CDbl.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(value As String)
        ' A warehouse ID of 0 adds no filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria(colname:="Warehouse_ID", value:=CDec(value), DataType:="Decimal", op:=DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria(colname:="Warehouse_ID", value:=value, DataType:="Decimal", op:=DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Warehouse_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Warehouse_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Warehouse_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' An exact, case-as-typed match on the warehouse name; a blank or Nothing value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Warehouse_Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Warehouse_Name_TX_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Warehouse_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub


    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Warehouse_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub


    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Warehouse_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Warehouse_Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub


    ''' <summary>
    ''' A value made only of tabs or spaces fails the Trim check, so the option code is never looked
    ''' at and nothing is added.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria(colname:="Warehouse_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="Warehouse_Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria(colname:="Warehouse_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria(colname:="Warehouse_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="Warehouse_Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Warehouse_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Warehouse_Name_TX", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Warehouse_Name_TX", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Inventory_Adjust_DT_Equals(value As String)
        ' IsDate and CDate parse with the current culture, so the same text can mean different
        ' days on machines with different settings. Text that does not parse adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' TruncDate is not set here, so any time part given in the text takes part in the
            ' equality; SetWhere_Inventory_Adjust_DT_DateTrunc is the variant that truncates.
            Me.m_DataQuery.AddCriteria(colname:="Inventory_Adjust_DT", value:=CDate(value), DataType:="DateTime", op:=DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' This shorthand passes True, so callers get a truncated comparison unless they use the
    ''' three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_Range(StartValue As String, EndValue As String)
        ' This hands off to the three-argument overload with TruncDateField set to True, so both
        ' overloads share one code path.
        SetWhere_Inventory_Adjust_DT_Range(StartValue, EndValue, True)
    End Sub

    ' if a datetime field, truncate when querying
    Public Sub SetWhere_Inventory_Adjust_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        ' Nothing is added unless StartValue is set, even when EndValue holds a valid date.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' If both dates are valid the result is Between. An EndValue that is Nothing,
            ' empty or not a date falls through to an equality on StartValue alone.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' With applies the assignments to the object that NewQueryCriteria returns,
                ' without a local variable. The two branches differ only in Endvalue, op and
                ' DataType.
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Inventory_Adjust_DT"
                    ' The two ends are taken as given; a start later than the end is not
                    ' swapped here.
                    .value = CDate(StartValue)
                    ' CDate cannot be given bad text here, because the same If condition has
                    ' already checked IsDate(EndValue).
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    ' TruncDate carries the caller's choice for the Between case; the DataType
                    ' is not set in this branch, while the equality branch sets it.
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                ' This branch runs when StartValue is a date and EndValue is not, adding an
                ' equality on StartValue that carries TruncDateField. If StartValue is non-blank
                ' but not a date, neither branch runs and nothing is added, even when EndValue is
                ' valid.
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Inventory_Adjust_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If

        End If
    End Sub

    ''' <summary>
    ''' This always truncates, unlike the range overload, which lets the caller choose.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_DateTrunc(value As String)
        ' The guard is the same as in SetWhere_Inventory_Adjust_DT_Equals, so text that IsDate
        ' rejects adds nothing. The only difference is TruncDate set to True on the new criterion.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Inventory_Adjust_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If

    End Sub

    ''' <summary>
    ''' This takes a Date, so there is no parsing or blank check. An unset Date, which is
    ''' DateTime.MinValue, is still added as a criterion.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_GreaterThan(value As Date)
        Me.m_DataQuery.AddCriteria(colname:="Inventory_Adjust_DT", value:=value, DataType:="DateTime", op:=DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Inventory_Adjust_DT_LessThan(value As Date)
        ' There is no check against a GreaterThan bound added earlier, so the two together can
        ' exclude every row.
        Me.m_DataQuery.AddCriteria(colname:="Inventory_Adjust_DT", value:=value, DataType:="DateTime", op:=DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Inventory_Adjust_DT_IsNull()
        ' This always adds the criterion and takes no input.
        Me.m_DataQuery.AddCriteria(colname:="Inventory_Adjust_DT", value:=String.Empty, DataType:="DateTime", op:=DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Like IsNull, this has no input check, and each call hands one more criterion to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Inventory_Adjust_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Inventory_Adjust_DT", value:=String.Empty, DataType:="DateTime", op:=DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_UPC_TX_Equals(value As String)
        ' UPC_TX is text, so leading zeros in a barcode are kept and compared as typed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="UPC_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_UPC_TX_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The barcode fragment is matched anywhere in UPC_TX, so "123" finds any code
            ' containing those digits.
            Me.m_DataQuery.AddCriteria(colname:="UPC_TX", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub


    ''' <summary>
    ''' StartsWith on UPC_TX matches a known prefix, such as a code typed as "0123", with its
    ''' leading zero kept because the value is never converted.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="UPC_TX", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub


    ''' <summary>
    ''' EndsWith lets a caller give the last digits, for example "789", and match any longer code
    ''' that ends in them.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="UPC_TX", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="UPC_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub


    ''' <summary>
    ''' Option "C" with value "12" gives a Contains criterion on UPC_TX, while an empty option falls
    ''' to the exact match without ForceCase.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria(colname:="UPC_TX", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="UPC_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria(colname:="UPC_TX", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria(colname:="UPC_TX", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="UPC_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_IN_List(values As List(Of String))
        ' A Nothing list throws NullReferenceException, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "UPC_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_UPC_TX_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="UPC_TX", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_UPC_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="UPC_TX", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Store_ID_Equals(value As String)
        ' A store ID of 0 adds no filter.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Only the Decimal produced by CDec reaches AddCriteria; the text form of the ID is
            ' not kept.
            Me.m_DataQuery.AddCriteria(colname:="Store_ID", value:=CDec(value), DataType:="Decimal", op:=DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The text is passed unconverted, and zero is allowed.
            Me.m_DataQuery.AddCriteria(colname:="Store_ID", value:=value, DataType:="Decimal", op:=DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Store IDs in the list stay text, so "01" and "1" are two different entries.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Store_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Store_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Store_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Store_ID", value:=String.Empty, DataType:="Decimal", op:=DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' A plain exact match on the store name with no ForceCase; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Store_Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Store_Name_TX_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Store_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub


    Public Sub SetWhere_Store_Name_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Store_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub


    Public Sub SetWhere_Store_Name_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Store_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria(colname:="Store_Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub


    ''' <summary>
    ''' Each branch hands a different operator to AddCriteria. Only the E-or-empty route leaves out
    ''' ForceCase, while the other four pass ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria(colname:="Store_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="Store_Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria(colname:="Store_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria(colname:="Store_Name_TX", value:=value, DataType:="String", op:=DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" = True Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria(colname:="Store_Name_TX", value:=value, DataType:="String", op:=DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_IN_List(values As List(Of String))
        ' A Nothing list throws NullReferenceException, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            crit.colname = "Store_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' The IsNull and IsNotNull methods for this column follow the same pattern as every other
    ''' column, with DataType String because this is a text column.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria(colname:="Store_Name_TX", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Store_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria(colname:="Store_Name_TX", value:=String.Empty, DataType:="String", op:=DataqueryOps.IsNotNull)
    End Sub


End Class
