' Adds WHERE criteria for one report query to the query object inherited from
' GalriVik.BaseQueryHelper, one column at a time. Each column has its own group of SetWhere_
' methods. Numeric columns take strings checked with IsNumeric. Text columns offer equals,
' contains, starts-with, ends-with and no-case variants, plus a dispatcher driven by a short
' option code. Sale_DT takes date strings or Date values. Blank or unparseable input is ignored,
' so a caller can pass every filter field through and only the filled ones add criteria; the class
' keeps no state of its own, and criteria are added in the order the methods are called.
Imports GalriVik

''' <summary>
''' No fields are declared here: m_DataQuery and DataQuery both come from BaseQueryHelper. No method
''' in this class reads, replaces or removes a criterion, so repeated calls on the same instance
''' only ever add more.
''' </summary>
Public Class V_WithPriorYearComparisonReportQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "       Item_ID"
#Region "       Item_ID Equals"
    ''' <summary>
    ''' Zero means no filter here. "0" or "0.00" passes IsNumeric, but CDbl gives 0, so nothing is
    ''' added. "15" becomes the Decimal 15 and yields an Item_ID equality criterion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' AndAlso short-circuits left to right, so Trim never runs on Nothing and CDbl never sees
        ' non-numeric text. A numeric string too large for Decimal, such as thirty-two nines,
        ' passes CDbl and then overflows in CDec.
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Item_ID Greater Than"
    ''' <summary>
    ''' Unlike the Equals form, zero is accepted and the original string, not a converted Decimal,
    ''' is passed to AddCriteria with the "Decimal" type tag. So "0" adds Item_ID greater-than "0".
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
#End Region
#Region "       Item_ID In List"
    ''' <summary>
    ''' Count is read before anything else, so values must not be Nothing. An empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' The criterion comes from the inherited DataQuery property and is filled in field by
            ' field instead of through AddCriteria. No data type tag is set, so the entries stay
            ' strings even though the other Item_ID filters tag this column Decimal.
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Item_ID"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Item_ID Is Null"
    ''' <summary>
    ''' Has no guard and takes no value, so every call adds an Item_ID null test. The "Decimal" tag
    ''' keeps it consistent with the other Item_ID criteria.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Item_ID Is Not Null"
    ''' <summary>
    ''' Also unconditional; calling both this and SetWhere_Item_ID_IsNull on one query asks for a
    ''' column that is both null and not null.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       SKU_TX"
#Region "       SKU_TX Equals"
    ''' <summary>
    ''' The blank test looks at the trimmed text, but the untrimmed value is what gets stored, so "
    ''' A12 " goes into the criterion with its spaces. A whitespace-only value adds nothing.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       SKU_TX Contains"
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria; the
    ''' plain Equals form leaves it out.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region
#Region "       SKU_TX Starts With"
    ''' <summary>
    ''' Same guard as the other SKU_TX text filters; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region
#Region "       SKU_TX Ends With"
    ''' <summary>
    ''' Same guard again, with the EndsWith operator and the trailing True.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region
#Region "       SKU_TX Equals No Case"
    ''' <summary>
    ''' Differs from SetWhere_SKU_TX_Equals only in the trailing True argument; the operator is
    ''' still _Equals.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       SKU_TX With Query Option"
    ''' <summary>
    ''' Maps an option code to the same call one of the single-operator methods above would make: C
    ''' is contains, E or empty is equals, SW is starts-with, EW is ends-with and ENC is equals with
    ''' the True flag. Any other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_SKU_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before the option is looked at, so a blank value adds nothing
        ' whatever code is passed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        ' A QueryOption of Nothing compares equal to String.Empty under VB string equality, so it
        ' reaches the plain-equals branch just like an empty code.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       SKU_TX In List"
    ''' <summary>
    ''' Same shape as the Item_ID list filter: a Nothing list throws on Count, an empty one adds
    ''' nothing, and the strings are assigned as given with no type tag.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "SKU_TX"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       SKU_TX Is Null"
    ''' <summary>
    ''' Unconditional like every null test in this class; the "String" tag matches the other SKU_TX
    ''' criteria.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IsNull()
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       SKU_TX Is Not Null"
    ''' <summary>
    ''' Unconditional as well; adds the not-null test on every call.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IsNotNull()
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Account_Tx"
#Region "       Account_Tx Equals"
    ''' <summary>
    ''' Follows the SKU_TX rules: Nothing or whitespace-only input is ignored, and the value is
    ''' stored untrimmed with no case flag.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Account_Tx Contains"
    ''' <summary>
    ''' Contains on Account_Tx, flagged with the trailing True like the other partial matches.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region
#Region "       Account_Tx Starts With"
    ''' <summary>
    ''' A starts-with test with the same blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region
#Region "       Account_Tx Ends With"
    ''' <summary>
    ''' An ends-with test with the same blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region
#Region "       Account_Tx Equals No Case"
    ''' <summary>
    ''' The same equality as SetWhere_Account_Tx_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Account_Tx With Query Option"
    ''' <summary>
    ''' Uses the same option codes as SetWhere_SKU_TX. The branch order matters: the E branch claims
    ''' both the empty code and Nothing before ENC is tested.
    ''' </summary>
    Public Sub SetWhere_Account_Tx(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Account_Tx In List"
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty one adds nothing. Account values are assigned
    ''' as the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Account_Tx"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Account_Tx Is Null"
    ''' <summary>
    ''' Adds an Account_Tx null test on every call, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_IsNull()
        m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Account_Tx Is Not Null"
    Public Sub SetWhere_Account_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Dept_ID"
#Region "       Dept_ID Equals"
    ''' <summary>
    ''' Zero means no filter, so "0" adds nothing and "7" adds Dept_ID equal to the Decimal 7.
    ''' Non-numeric text such as "abc" fails IsNumeric and is skipped before CDbl can throw.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Dept_ID Greater Than"
    ''' <summary>
    ''' Zero and negative thresholds pass here: "-1" adds Dept_ID greater-than "-1", stored as the
    ''' unconverted string.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
#End Region
#Region "       Dept_ID In List"
    ''' <summary>
    ''' Values are assigned as strings with no type tag, unlike the Decimal tag on the other Dept_ID
    ''' filters; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Dept_ID"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Dept_ID Is Null"
    ''' <summary>
    ''' Unconditional Dept_ID null test tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Dept_ID Is Not Null"
    ''' <summary>
    ''' Unconditional Dept_ID not-null test tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       ExtPrice"
#Region "       ExtPrice Equals"
    ''' <summary>
    ''' Fractional input is kept: "19.95" passes IsNumeric, CDbl gives 19.95, which is not zero, and
    ''' CDec stores 19.95. A price of exactly zero cannot be selected through this method.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("ExtPrice", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       ExtPrice Greater Than"
    ''' <summary>
    ''' Zero is accepted, so "0" adds ExtPrice greater-than "0". The value reaches AddCriteria as
    ''' the original string, so "19.950" is not normalised to 19.95.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("ExtPrice", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
#End Region
#Region "       ExtPrice In List"
    ''' <summary>
    ''' List entries are the caller's strings; nothing checks that they are numeric before they go
    ''' into the criterion.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "ExtPrice"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       ExtPrice Is Null"
    ''' <summary>
    ''' Unconditional ExtPrice null test.
    ''' </summary>
    Public Sub SetWhere_ExtPrice_IsNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       ExtPrice Is Not Null"
    Public Sub SetWhere_ExtPrice_IsNotNull()
        m_DataQuery.AddCriteria("ExtPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Dept"
#Region "       Dept Equals"
    ''' <summary>
    ''' Dept is the text column, separate from the numeric Dept_ID above. Blank or Nothing input is
    ''' ignored, and the value is stored untrimmed.
    ''' </summary>
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Dept Contains"
    ''' <summary>
    ''' Contains on Dept, flagged with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region
#Region "       Dept Starts With"
    ''' <summary>
    ''' Starts-with on Dept, with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region
#Region "       Dept Ends With"
    ''' <summary>
    ''' Ends-with on Dept, with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region
#Region "       Dept Equals No Case"
    ''' <summary>
    ''' The same equality as SetWhere_Dept_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Dept With Query Option"
    ''' <summary>
    ''' Uses the same option table as the other text dispatchers; an unrecognised code silently adds
    ''' nothing, so a typo in the code looks like an empty filter.
    ''' </summary>
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Dept", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Dept In List"
    ''' <summary>
    ''' A Nothing list throws on Count; department names go into StaticInValues as given.
    ''' </summary>
    Public Sub SetWhere_Dept_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Dept"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Dept Is Null"
    ''' <summary>
    ''' Unconditional Dept null test tagged String.
    ''' </summary>
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Dept Is Not Null"
    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Category_ID"
#Region "       Category_ID Equals"
    ''' <summary>
    ''' Zero is skipped as no filter. " 12 " passes both the trim check and IsNumeric, and CDec
    ''' turns it into 12.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Category_ID Greater Than"
    ''' <summary>
    ''' Zero and negative values pass, and the unconverted string is handed on with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
#End Region
#Region "       Category_ID In List"
    ''' <summary>
    ''' Same list rules as the other numeric columns: strings as given, no type tag, and an empty
    ''' list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Category_ID"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Category_ID Is Null"
    ''' <summary>
    ''' Unconditional Category_ID null test tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Category_ID Is Not Null"
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Sub_Category_ID"
#Region "       Sub_Category_ID Equals"
    ''' <summary>
    ''' Same zero-means-no-filter rule: "0" adds nothing, and "3" adds Sub_Category_ID equal to 3.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Sub_Category_ID Greater Than"
    ''' <summary>
    ''' Accepts zero, so "0" adds Sub_Category_ID greater-than "0" as a string.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
#End Region
#Region "       Sub_Category_ID In List"
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Sub_Category_ID"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Sub_Category_ID Is Null"
    ''' <summary>
    ''' Unconditional Sub_Category_ID null test.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Sub_Category_ID Is Not Null"
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Category"
#Region "       Category Equals"
    ''' <summary>
    ''' Category is the text counterpart of Category_ID. Whitespace-only input adds nothing, and
    ''' other input is stored untrimmed.
    ''' </summary>
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Category Contains"
    ''' <summary>
    ''' Contains on Category with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region
#Region "       Category Starts With"
    ''' <summary>
    ''' Starts-with on Category with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region
#Region "       Category Ends With"
    ''' <summary>
    ''' Ends-with on Category with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region
#Region "       Category Equals No Case"
    ''' <summary>
    ''' The same equality as SetWhere_Category_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Category With Query Option"
    ''' <summary>
    ''' Option-code dispatcher for Category with the same table and branch order as the other text
    ''' columns; a Nothing code means plain equals.
    ''' </summary>
    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Category", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Category In List"
    ''' <summary>
    ''' Category names are assigned as the caller's list; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Category"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Category Is Null"
    ''' <summary>
    ''' Unconditional Category null test.
    ''' </summary>
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Category Is Not Null"
    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       SubCategory"
#Region "       SubCategory Equals"
    ''' <summary>
    ''' Blank or Nothing input is ignored; the untrimmed value is stored with the plain equality and
    ''' no True flag.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       SubCategory Contains"
    ''' <summary>
    ''' Contains on SubCategory with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SubCategory_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region
#Region "       SubCategory Starts With"
    ''' <summary>
    ''' Starts-with on SubCategory with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_SubCategory_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region
#Region "       SubCategory Ends With"
    ''' <summary>
    ''' Ends-with on SubCategory with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_SubCategory_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region
#Region "       SubCategory Equals No Case"
    ''' <summary>
    ''' The same equality as SetWhere_SubCategory_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_SubCategory_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       SubCategory With Query Option"
    ''' <summary>
    ''' Dispatcher for SubCategory. "SW" with "Bo" gives the same criterion as
    ''' SetWhere_SubCategory_StartsWith("Bo").
    ''' </summary>
    Public Sub SetWhere_SubCategory(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("SubCategory", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       SubCategory In List"
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_SubCategory_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "SubCategory"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       SubCategory Is Null"
    ''' <summary>
    ''' Unconditional SubCategory null test.
    ''' </summary>
    Public Sub SetWhere_SubCategory_IsNull()
        m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       SubCategory Is Not Null"
    Public Sub SetWhere_SubCategory_IsNotNull()
        m_DataQuery.AddCriteria("SubCategory", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Style_TX"
#Region "       Style_TX Equals"
    ''' <summary>
    ''' Style_TX equality; the guard ignores whitespace-only text, and the value is stored as given.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Style_TX Contains"
    ''' <summary>
    ''' Contains on Style_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region
#Region "       Style_TX Starts With"
    ''' <summary>
    ''' Starts-with on Style_TX with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region
#Region "       Style_TX Ends With"
    ''' <summary>
    ''' Ends-with on Style_TX with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region
#Region "       Style_TX Equals No Case"
    ''' <summary>
    ''' The same equality as SetWhere_Style_TX_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Style_TX With Query Option"
    ''' <summary>
    ''' Same option codes and branch order as the other text dispatchers; lowercase "c" is a
    ''' different string from "C" in these comparisons.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Style_TX In List"
    ''' <summary>
    ''' Style values are assigned as given; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Style_TX"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Style_TX Is Null"
    ''' <summary>
    ''' Unconditional Style_TX null test.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Style_TX Is Not Null"
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Name_TX"
#Region "       Name_TX Equals"
    ''' <summary>
    ''' Name_TX equality with the usual blank guard; " Bolt" keeps its leading space in the stored
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Name_TX Contains"
    ''' <summary>
    ''' Contains on Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region
#Region "       Name_TX Starts With"
    ''' <summary>
    ''' Starts-with on Name_TX with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region
#Region "       Name_TX Ends With"
    ''' <summary>
    ''' Ends-with on Name_TX with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region
#Region "       Name_TX Equals No Case"
    ''' <summary>
    ''' The same equality as SetWhere_Name_TX_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Name_TX With Query Option"
    ''' <summary>
    ''' Dispatcher for Name_TX. "EW" with "kit" produces the same criterion as
    ''' SetWhere_Name_TX_EndsWith("kit").
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Name_TX In List"
    ''' <summary>
    ''' A Nothing list throws on Count; names are stored as the caller's strings.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Name_TX"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Name_TX Is Null"
    ''' <summary>
    ''' Unconditional Name_TX null test.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Name_TX Is Not Null"
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Store_ID"
#Region "       Store_ID Equals"
    ''' <summary>
    ''' Zero means no filter for Store_ID as well: "0" adds nothing, and "4" adds Store_ID equal to
    ''' the Decimal 4.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Store_ID Greater Than"
    ''' <summary>
    ''' Zero and negative values are allowed, and the threshold is passed as the original string.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
#End Region
#Region "       Store_ID In List"
    ''' <summary>
    ''' Store identifiers go in as strings with no type tag; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Store_ID"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Store_ID Is Null"
    ''' <summary>
    ''' Unconditional Store_ID null test tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Store_ID Is Not Null"
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Mfg_ID"
#Region "       Mfg_ID Equals"
    ''' <summary>
    ''' Mfg_ID follows the numeric Equals rule: the value must be numeric and non-zero, and it is
    ''' stored as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Mfg_ID Greater Than"
    ''' <summary>
    ''' Accepts zero, so "0" adds Mfg_ID greater-than "0" as an unconverted string.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
#End Region
#Region "       Mfg_ID In List"
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Mfg_ID"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Mfg_ID Is Null"
    ''' <summary>
    ''' Unconditional Mfg_ID null test.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Mfg_ID Is Not Null"
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Qty"
#Region "       Qty Equals"
    ''' <summary>
    ''' A quantity of exactly zero cannot be selected here, because CDbl("0") is 0. Negative text
    ''' such as "-2" passes and is stored as the Decimal -2.
    ''' </summary>
    Public Sub SetWhere_Qty_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Qty Greater Than"
    ''' <summary>
    ''' Zero is accepted, so "0" adds Qty greater-than "0", with the string passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
#End Region
#Region "       Qty In List"
    ''' <summary>
    ''' Quantities go in as strings; nothing checks that they are numeric.
    ''' </summary>
    Public Sub SetWhere_Qty_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Qty"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Qty Is Null"
    ''' <summary>
    ''' Unconditional Qty null test tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Qty_IsNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Qty Is Not Null"
    Public Sub SetWhere_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Sale_DT"
#Region "       Sale_DT Equals"
    ''' <summary>
    ''' IsDate guards CDate, so unparseable text adds nothing; both use the current culture's date
    ''' rules. No TruncDate flag is set here, unlike the DateTrunc and Range forms.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Sale_DT Range (Between statement), Default to TRUNC SQL function of date field to midnight"
    ''' <summary>
    ''' Passes True for TruncDateField, so callers of this overload always get the truncating form
    ''' of the range.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub
#End Region
#Region "   Sale_DT Range (Between statement), Explicit option for TRUNC SQL function on field to midnight"
    ''' <summary>
    ''' Builds a between criterion, or a single-date equality when only the start parses. Nothing is
    ''' added when StartValue is blank or not a date, even if EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not (String.IsNullOrEmpty(StartValue.Trim)) Then
            ' IsDate(Nothing) is False, so a missing EndValue falls through to the single-date
            ' branch instead of throwing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Uses m_DataQuery.NewQueryCriteria and fills fields directly instead of calling
                ' AddCriteria. Start and end are neither compared nor swapped, and this branch
                ' sets no DataType, unlike the equality branch below.
                Dim Crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Crit.colname = "Sale_DT"
                Crit.value = CDate(StartValue)
                Crit.Endvalue = CDate(EndValue)
                Crit.op = DataqueryOps.between
                Crit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim Crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                Crit.colname = "Sale_DT"
                Crit.value = CDate(StartValue)
                Crit.op = DataqueryOps._Equals
                Crit.TruncDate = TruncDateField
                Crit.DataType = "DateTime"
            End If
        End If
    End Sub
#End Region
#Region "   Sale_DT with Trunc Date Set"
    ''' <summary>
    ''' Same as the single-date branch of the range method with truncation forced on; it differs
    ''' from SetWhere_Sale_DT_Equals only in setting TruncDate and in building the criterion field
    ''' by field.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            Dim Crit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            Crit.colname = "Sale_DT"
            Crit.value = CDate(value)
            Crit.op = DataqueryOps._Equals
            Crit.TruncDate = True
            Crit.DataType = "DateTime"
        End If
    End Sub
#End Region
#Region "       Sale_DT Greater Than"
    ''' <summary>
    ''' Takes a Date, not a string, so nothing is validated and every call adds a criterion. Passing
    ''' Nothing gives Date.MinValue. Pairing this with SetWhere_Sale_DT_LessThan bounds both sides
    ''' without the TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
#End Region
#Region "       Sale_DT Less Than"
    ''' <summary>
    ''' Like the greater-than form, there is no guard, and the Date is stored with the DateTime tag
    ''' as given.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
#End Region
#Region "       Sale_DT Is Null"
    ''' <summary>
    ''' Unconditional Sale_DT null test tagged DateTime.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Sale_DT Is Not Null"
    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Exclude_From_Report_YN"
#Region "       Exclude_From_Report_YN Equals"
    ''' <summary>
    ''' Compares against whatever text the caller supplies; nothing restricts the value to
    ''' particular letters. Whitespace-only input is still ignored.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Exclude_From_Report_YN Contains"
    ''' <summary>
    ''' Contains on Exclude_From_Report_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region
#Region "       Exclude_From_Report_YN Starts With"
    ''' <summary>
    ''' Starts-with with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region
#Region "       Exclude_From_Report_YN Ends With"
    ''' <summary>
    ''' Ends-with with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region
#Region "       Exclude_From_Report_YN Equals No Case"
    ''' <summary>
    ''' The same equality as SetWhere_Exclude_From_Report_YN_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Exclude_From_Report_YN With Query Option"
    ''' <summary>
    ''' Option-code dispatcher with the same table as the other text columns; an empty or Nothing
    ''' code gives plain equality on the flag column.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Exclude_From_Report_YN In List"
    ''' <summary>
    ''' An empty list adds nothing, and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Exclude_From_Report_YN"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Exclude_From_Report_YN Is Null"
    ''' <summary>
    ''' Unconditional Exclude_From_Report_YN null test.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_IsNull()
        m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Exclude_From_Report_YN Is Not Null"
    Public Sub SetWhere_Exclude_From_Report_YN_IsNotNull()
        m_DataQuery.AddCriteria("Exclude_From_Report_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Item_Count_NR"
#Region "       Item_Count_NR Equals"
    ''' <summary>
    ''' Zero means no filter: "0" adds nothing. "2.5" passes and is stored as the Decimal 2.5, since
    ''' nothing requires a whole number.
    ''' </summary>
    Public Sub SetWhere_Item_Count_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_Count_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Item_Count_NR Greater Than"
    ''' <summary>
    ''' Zero and negatives are accepted, and the threshold reaches AddCriteria as the original
    ''' string.
    ''' </summary>
    Public Sub SetWhere_Item_Count_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_Count_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
#End Region
#Region "       Item_Count_NR In List"
    ''' <summary>
    ''' Counts are assigned as the caller's strings with no type tag.
    ''' </summary>
    Public Sub SetWhere_Item_Count_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Item_Count_NR"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Item_Count_NR Is Null"
    ''' <summary>
    ''' Unconditional Item_Count_NR null test tagged Decimal.
    ''' </summary>
    Public Sub SetWhere_Item_Count_NR_IsNull()
        m_DataQuery.AddCriteria("Item_Count_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Item_Count_NR Is Not Null"
    Public Sub SetWhere_Item_Count_NR_IsNotNull()
        m_DataQuery.AddCriteria("Item_Count_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
#Region "       Modifiers_TX"
#Region "       Modifiers_TX Equals"
    ''' <summary>
    ''' Modifiers_TX equality with the standard blank guard; the value is stored untrimmed and
    ''' without the True flag.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "       Modifiers_TX Contains"
    ''' <summary>
    ''' Contains on Modifiers_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region
#Region "       Modifiers_TX Starts With"
    ''' <summary>
    ''' Starts-with on Modifiers_TX with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
#End Region
#Region "       Modifiers_TX Ends With"
    ''' <summary>
    ''' Ends-with on Modifiers_TX with the blank guard and True flag.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region
#Region "       Modifiers_TX Equals No Case"
    ''' <summary>
    ''' The same equality as SetWhere_Modifiers_TX_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not (String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Modifiers_TX With Query Option"
    ''' <summary>
    ''' Last of the text dispatchers, with identical branch order: C, then E or empty, then SW, EW
    ''' and ENC. Any unmatched code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "       Modifiers_TX In List"
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty one adds nothing; modifier strings are assigned
    ''' as given.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            newCrit.colname = "Modifiers_TX"
            newCrit.op = DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub
#End Region
#Region "       Modifiers_TX Is Null"
    ''' <summary>
    ''' Unconditional Modifiers_TX null test.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IsNull()
        m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "       Modifiers_TX Is Not Null"
    ''' <summary>
    ''' Unconditional Modifiers_TX not-null test, added on every call.
    ''' </summary>
    Public Sub SetWhere_Modifiers_TX_IsNotNull()
        m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#End Region
End Class
