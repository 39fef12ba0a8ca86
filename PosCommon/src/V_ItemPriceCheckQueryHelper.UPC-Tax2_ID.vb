' Partial class that adds filter-building methods to a query helper over a price-check view. Each
' method turns one caller-supplied value, option code or list into a criterion on one named column
' of the query object it inherits. Text columns (UPC, PLU, AutoSku, Custom, Unit_Name_TX,
' Mfg_Type_Name_TX) get equals, contains, starts-with, ends-with, no-case equals, option-code,
' in-list and null tests. Numeric ID columns get equals, greater-than, in-list and null tests.
' Blank or non-numeric input is dropped without an error, so a caller can pass every search field
' and only the filled ones narrow the query.
Partial Public Class V_ItemPriceCheckQueryHelper
    Inherits GalriVik.BaseQueryHelper

    Public Sub SetWhere_UPC_Equals(ByVal value As String)
        ' Trim is used only to test for blankness. Nothing, "" and "   " all return without adding
        ' anything, but a non-blank value is passed untrimmed, so " 0123 " is matched with its
        ' spaces.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' This is the only string test on this column that calls AddCriteria without a fifth
        ' argument. The NoCase variant below differs from it only by passing True there.
        m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_UPC_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
        ' argument. Only the operator from DataqueryOps changes between them.
        m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_UPC_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_UPC_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_UPC_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Same operator as SetWhere_UPC_Equals plus the True flag. Switching a caller between the
        ' two changes only that argument.
        m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Maps a short option code to one of the single-test variants above: C is contains, E or empty
    ''' is equals, SW is starts-with, EW is ends-with, and ENC is no-case equals. Branches are tried
    ''' in order and the first match wins. A code that matches no branch adds nothing and raises
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_UPC(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UPC", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_IN_List(ByVal values As List(Of String))
        ' Count is read before any other check, so values must not be Nothing. An empty list adds
        ' no criterion.
        If values.Count > 0 Then
            ' Unlike the single-value methods, this builds a criterion object through
            ' DataQuery.NewQueryCriteria and fills colname, op and StaticInValues directly.
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "UPC"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not trimmed, filtered or checked here, so a blank string in the list
            ' goes into StaticInValues as is.
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_UPC_IsNull()
        ' Takes no input, so unlike the value methods it adds a criterion on every call. Nothing
        ' here checks whether a test on the same column was already added.
        m_DataQuery.AddCriteria("UPC", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UPC_IsNotNull()
        m_DataQuery.AddCriteria("UPC", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_PLU_Equals(ByVal value As String)
        ' Same guard as the UPC methods: "4011" adds an equals test on PLU as a string, while " "
        ' adds nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("PLU", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_PLU_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("PLU", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_PLU_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("PLU", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_PLU_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("PLU", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_PLU_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("PLU", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Example: SetWhere_PLU("40", "SW") adds a starts-with test with the True flag,
    ''' SetWhere_PLU("40", "") adds a plain equals test, and SetWhere_PLU("40", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_PLU(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("PLU", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("PLU", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("PLU", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("PLU", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("PLU", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_PLU_IN_List(ByVal values As List(Of String))
        ' As with UPC, a Nothing list throws on Count, and an empty one leaves the query
        ' unchanged.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "PLU"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_PLU_IsNull()
        ' The column type is given as String, matching the other PLU methods, even though no value
        ' is compared.
        m_DataQuery.AddCriteria("PLU", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_PLU_IsNotNull()
        m_DataQuery.AddCriteria("PLU", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_AutoSku_Equals(ByVal value As String)
        ' AutoSku is handled as text like UPC and PLU, so "00123" is compared as a string and its
        ' leading zeros are kept.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("AutoSku", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_AutoSku_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("AutoSku", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_AutoSku_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("AutoSku", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_AutoSku_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("AutoSku", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_AutoSku_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("AutoSku", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes are handled exactly as in SetWhere_UPC. Callers that build the code from user
    ''' input should pass one of C, E, SW, EW or ENC, or empty.
    ''' </summary>
    Public Sub SetWhere_AutoSku(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("AutoSku", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("AutoSku", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("AutoSku", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("AutoSku", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("AutoSku", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_AutoSku_IN_List(ByVal values As List(Of String))
        ' AutoSku list entries go into the criterion as given, with no check against the guard
        ' used by the single-value methods.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "AutoSku"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_AutoSku_IsNull()
        m_DataQuery.AddCriteria("AutoSku", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_AutoSku_IsNotNull()
        m_DataQuery.AddCriteria("AutoSku", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        ' Numeric columns keep the same blank guard but add an IsNumeric test. Text such as "abc"
        ' passes the blank check, fails IsNumeric and is dropped without any criterion or error.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            ' Zero means no filter: "0" and "0.00" both give a CDbl value of 0 and return. An
            ' equals test for an ID of 0 therefore cannot be built with this method.
            If CDbl(value) = 0 Then Return
            ' CDec turns the text into a Decimal before it is passed, for example "12.50" becomes
            ' 12.5, and the criterion is tagged Decimal. CDbl and CDec both parse using the
            ' current culture.
            m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Unlike the Equals method, zero is accepted here, so "0" adds a greater-than-0 test. The
        ' original string, not a CDec result, is what is passed, tagged Decimal.
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))
        ' The list holds strings even though this column's other methods tag it Decimal. Nothing
        ' here checks that the entries are numeric.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Ref_Custom_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        ' Null tests on numeric columns pass Decimal as the type, matching the column's Equals and
        ' GreaterThan methods.
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Custom_Equals(ByVal value As String)
        ' Custom follows the text-column pattern. A value made only of spaces is treated as blank
        ' and skipped, while "A B" is kept whole.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Custom_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Same option mapping as the other text columns. "C" with "blue" adds a contains test on
    ''' Custom with the True flag.
    ''' </summary>
    Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Custom_IN_List(ByVal values As List(Of String))
        ' An empty list leaves the query unchanged rather than adding an IN with no values.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Custom"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Custom_IsNull()
        ' Can be combined with the value methods on the same column. This class does not check
        ' whether a null test and a value test conflict.
        m_DataQuery.AddCriteria("Custom", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Custom_IsNotNull()
        m_DataQuery.AddCriteria("Custom", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        ' Unit_Name_TX is compared as text. "EA" and " EA" are different values here because only
        ' the emptiness check trims.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' The unrecognised-code case matters here as elsewhere: a code with extra spaces, such as "C
    ''' ", is not trimmed, matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
        ' Same list handling as the other text columns; the caller's list is assigned directly to
        ' StaticInValues.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Unit_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Unit_Name_TX_IsNull()
        ' No argument and no guard, so each call reaches AddCriteria.
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Mfg_Type_Name_TX_Equals(ByVal value As String)
        ' Mfg_Type_Name_TX is the text column in this file paired with the numeric Mfg_Type_CD
        ' below. Each has its own set of methods, and neither adds a criterion on the other.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Mfg_Type_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Mfg_Type_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Mfg_Type_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Mfg_Type_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option dispatch identical to SetWhere_UPC. Passing "E" or "" gives the plain equals test,
    ''' and "ENC" gives the same operator with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Mfg_Type_Name_TX_IN_List(ByVal values As List(Of String))
        ' Entries are compared as a static value list, with the column name set to
        ' Mfg_Type_Name_TX.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Mfg_Type_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mfg_Type_Name_TX_IsNull()
        ' Tagged String, in contrast to the Decimal tag used for the Mfg_Type_CD null tests below.
        m_DataQuery.AddCriteria("Mfg_Type_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mfg_Type_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Type_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Mfg_Type_CD_Equals(ByVal value As String)
        ' Example: "7" passes both guards and adds Mfg_Type_CD = 7 as a Decimal. "0" returns at
        ' the zero check, and "seven" fails IsNumeric.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            ' The zero check uses CDbl while the value passed uses CDec. Only values that compare
            ' equal to 0 as a Double are skipped.
            If CDbl(value) = 0 Then Return
            m_DataQuery.AddCriteria("Mfg_Type_CD", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mfg_Type_CD_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' "-1" is numeric and is passed unchanged, so this adds a greater-than -1 test. The zero
        ' rule of the Equals method does not apply.
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_Type_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Mfg_Type_CD_IN_List(ByVal values As List(Of String))
        ' Entries are not run through IsNumeric, so "abc" in the list reaches the criterion
        ' unchanged.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Mfg_Type_CD"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mfg_Type_CD_IsNull()
        ' The same Decimal-tagged null test pattern as Ref_Custom_ID.
        m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mfg_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)
        ' Deposit_Item_ID uses the numeric pattern: blank, non-numeric and zero values each return
        ' before AddCriteria.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            ' Example: " 25 " passes the blank and IsNumeric checks and is converted by CDec to 25
            ' before being passed.
            m_DataQuery.AddCriteria("Deposit_Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' A value such as "2.5" is accepted as is, since nothing here requires a whole number.
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Deposit_Item_ID_IN_List(ByVal values As List(Of String))
        ' The list is checked only for a non-zero count; duplicate entries are not removed here.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Deposit_Item_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Deposit_Item_ID_IsNull()
        ' Adds a criterion on every call, with no input to validate.
        m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Deposit_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)
        ' Tax1_ID equals: "3" adds Tax1_ID = 3, while "0" and "" add nothing, so an unselected tax
        ' field can be passed without filtering.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' The string passes IsNumeric and is passed as text, tagged Decimal, with no CDec
        ' conversion.
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Tax1_ID_IN_List(ByVal values As List(Of String))
        ' An empty list is skipped. A list with one entry still becomes an in-list criterion, not
        ' an equals test.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Tax1_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Tax1_ID_IsNull()
        ' Tagged Decimal, like the other Tax1_ID methods.
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax1_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)
        ' Tax2_ID follows the same rules as Tax1_ID: blank, non-numeric or zero input adds
        ' nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then Return
            ' Example: "1.0" has a CDbl value of 1, so it passes the zero check and CDec gives 1.0
            ' for the equals test.
            m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' Negative and zero values pass the IsNumeric check here, so "0" adds Tax2_ID greater than
        ' 0.
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Tax2_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. The entries reach StaticInValues as strings without numeric
        ' checks.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Tax2_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

End Class
