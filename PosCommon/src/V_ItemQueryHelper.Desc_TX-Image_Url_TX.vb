' Builds filter conditions for item queries. Each public Sub targets one column: it checks its
' argument and, if the check passes, records one criterion on the m_DataQuery object inherited
' from BaseQueryHelper. A criterion holds the column name, a value, a type label ("String" or
' "Decimal") and a DataqueryOps operator. Text columns get Equals, Contains, StartsWith, EndsWith
' and EqualsNoCase setters plus a dispatcher that picks one of them from a short option code;
' numeric ID columns get Equals and GreaterThan. Most columns also get IN-list, IsNull and
' IsNotNull setters. The Subs return nothing, so a caller builds a filter by calling several
' setters on the same helper, and a value that fails its check adds nothing without any error.
Imports GalriVik

Partial Public Class V_ItemQueryHelper
    Inherits BaseQueryHelper

#Region "Setting  Criteria for each Column of V_Item"
#Region "SetWhere_Desc_TX"
    ''' <summary>
    ''' Picks the operator from QueryOption: "C" is Contains, "E" or empty is Equals, "SW" is
    ''' StartsWith, "EW" is EndsWith and "ENC" is Equals with True as the fifth argument. Any other
    ''' code falls into the empty Else and adds no criterion. Because VB treats Nothing as equal to
    ''' String.Empty in a string "=", a Nothing QueryOption also takes the Equals branch.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value is trimmed only for this test, and the untrimmed value is what gets stored, so
        ' " ab " keeps its spaces while "   " adds nothing. AndAlso stops value.Trim from running
        ' when value is Nothing.
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            ' The branches are tested in order, and an empty QueryOption already matches the "E"
            ' test. So the later "ENC" Or String.Empty test is reached with "ENC" only.
            If QueryOption = "C" Then
                'Criteria with Contains 
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Criteria with Equals 
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Criteria with StartWith 
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Criteria with EndWith 
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Criteria with EqualsNoCase
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filters Desc_TX against a fixed list of strings. An empty list leaves the query unchanged.
    ''' The list must not be Nothing, because Count is read without a check.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' No AddCriteria call follows here. The column, operator and list below are set only
            ' on the object that NewQueryCriteria returned, reached through MyBase.DataQuery
            ' rather than m_DataQuery.
            Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Criteria.colname = "Desc_TX"
            Criteria.op = DataqueryOps.InQuery
            ' The entries are not checked, so blank or duplicate strings in the list are passed on
            ' as given.
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no argument. String.Empty only fills AddCriteria's value slot, and the IsNull operator
    ''' carries the test.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNull()
        'Criteria with IsNull 
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mirrors the IsNull setter, with the same empty value and "String" label.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNotNull()
        'Criteria with IsNotNull 
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "SetWhere_Dept_ID"
    ''' <summary>
    ''' Adds Dept_ID equals n only for a non-blank, numeric, non-zero string. For example, "15"
    ''' passes IsNumeric, CDbl gives 15, and CDec stores the Decimal 15. A "0" or "0.00" is skipped,
    ''' so this setter cannot select a zero department.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' AndAlso evaluates left to right, so CDbl runs only after IsNumeric has accepted the
        ' string and cannot throw on text such as "abc".
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            'Numeric Criteria with Equals 
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, zero is allowed: "0" adds Dept_ID greater than 0. The raw string,
    ''' not a Decimal, goes in as the value, labelled "Decimal".
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value)) Then
            'Numeric Criteria with GreaterThan 
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same IN-list shape as Desc_TX. The numeric column still gets its values as strings,
    ''' and no IsNumeric or zero check is applied to the entries.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Criteria.colname = "Dept_ID"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Uses the "Decimal" label to match the column's numeric setters. The value slot is again
    ''' String.Empty.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        'Criteria with IsNull 
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull()
        'Criteria with IsNotNull 
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "SetWhere_Category_ID"
    ''' <summary>
    ''' Uses the same checks as Dept_ID_Equals. For example, "-3" is non-zero and is stored as
    ''' Decimal -3, while "abc" is dropped without a conversion error.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' IsNumeric accepts surrounding spaces, so " 7 " passes, and CDbl and CDec both read it as
        ' 7.
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            'Numeric Criteria with Equals 
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts "0" and negative values. "10" is stored as the string "10" with the "Decimal" label,
    ''' not converted.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value)) Then
            'Numeric Criteria with GreaterThan 
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list changes nothing, and a Nothing list fails at values.Count.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Criteria.colname = "Category_ID"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Selects rows whose Category_ID is null, independent of any Equals or GreaterThan criteria
    ''' added earlier.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        'Criteria with IsNull 
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        'Criteria with IsNotNull 
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "SetWhere_Sub_Category_ID"
    ''' <summary>
    ''' Zero is treated as "no filter": "0" adds nothing, and "2.5" is stored as Decimal 2.5.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            'Numeric Criteria with Equals 
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes the unconverted string. Only the IsNumeric check guards it, so "4" adds
    ''' Sub_Category_ID greater than "4".
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value)) Then
            'Numeric Criteria with GreaterThan 
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Fills the object from NewQueryCriteria with InQuery and the given strings. Nothing is filled
    ''' for an empty list.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Criteria.colname = "Sub_Category_ID"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        'Criteria with IsNull 
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The value slot carries String.Empty, and only the operator and the "Decimal" label vary from
    ''' the IsNull setter.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        'Criteria with IsNotNull 
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "SetWhere_Style_TX"
    ''' <summary>
    ''' The only call that omits the fifth argument. The Contains, StartsWith, EndsWith and
    ''' EqualsNoCase setters below pass True; the dispatcher's "E" branch also omits it.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with Equals 
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Blank or Nothing input adds nothing. Otherwise the untrimmed text goes in with Contains and
    ''' True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with Contains 
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same check as Contains, with the StartsWith operator; the text keeps any leading
    ''' spaces.
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with StartsWith 
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' A value of "XL" is passed as "XL" with EndsWith and True; "  " is ignored.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with EndsWith 
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The operator is DataqueryOps._Equals, the same as Style_TX_Equals, with True added as the
    ''' fifth argument.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with EqualsNoCase 
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps QueryOption to the same operators as the separate Style_TX setters above. "C" gives the
    ''' same criterion as SetWhere_Style_TX_Contains, and "E", empty or Nothing gives the same as
    ''' SetWhere_Style_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        ' Nothing or whitespace in value ends the call before QueryOption is looked at, whatever
        ' code was given.
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            ' Only the exact codes "C", "E", "SW", "EW" and "ENC" or an empty string add a
            ' criterion; any other code reaches the empty Else. Empty is caught by the "E" test,
            ' so the "ENC" branch is reached with "ENC" only.
            If QueryOption = "C" Then
                'Criteria with Contains 
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Criteria with Equals 
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Criteria with StartWith 
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Criteria with EndWith 
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Criteria with EqualsNoCase
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list entries go in unfiltered, and Count must be above 0 for the object from
    ''' NewQueryCriteria to be filled.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Criteria.colname = "Style_TX"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no value; the IsNull operator alone defines the test on Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        'Criteria with IsNull 
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Style_TX_IsNotNull()
        'Criteria with IsNotNull 
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "SetWhere_Size_TX"
    ''' <summary>
    ''' Passes the untrimmed value with no fifth argument; " M" and "M" are stored as different
    ''' values.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with Equals 
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True as the fifth argument. A whitespace-only value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with Contains 
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True as the fifth argument, after the same null and blank check.
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with StartsWith 
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True as the fifth argument. The check rejects Nothing before Trim runs.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with EndsWith 
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with True as the fifth argument. The operator matches Size_TX_Equals, and the fifth
    ''' argument is the only difference.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with EqualsNoCase 
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same dispatch as the other text columns: "SW" with "S" adds Size_TX StartsWith "S",
    ''' and an unknown code such as "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        ' The option code is never checked when value is blank, so no branch runs for an empty
        ' search text.
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            ' An empty option matches the "E" test first, so the later "ENC" Or String.Empty test
            ' is reached with "ENC" only.
            If QueryOption = "C" Then
                'Criteria with Contains 
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Criteria with Equals 
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Criteria with StartWith 
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Criteria with EndWith 
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Criteria with EqualsNoCase
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets up an InQuery criterion on Size_TX from the given list when it has at least one entry.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Criteria.colname = "Size_TX"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Size_TX_IsNull()
        'Criteria with IsNull 
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Like the IsNull setter, with the IsNotNull operator and the "String" label.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNotNull()
        'Criteria with IsNotNull 
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "SetWhere_Ref_Unit_CD"
    ''' <summary>
    ''' Ref_Unit_CD is filtered as a Decimal: "3" becomes Decimal 3, while "0" and non-numeric text
    ''' are skipped silently.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            'Numeric Criteria with Equals 
            m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted here, and the string value is stored as given.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value)) Then
            'Numeric Criteria with GreaterThan 
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, the list entries get no numeric check, so "0" or "abc" in the list
    ''' is passed through.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Criteria.colname = "Ref_Unit_CD"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Uses the "Decimal" label with String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        'Criteria with IsNull 
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        'Criteria with IsNotNull 
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "SetWhere_Color_ID"
    ''' <summary>
    ''' For example, "12" adds Color_ID equals Decimal 12, while "0" leaves the query unchanged, the
    ''' same as Nothing or blank input.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            'Numeric Criteria with Equals 
            m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric string, including "0", and stores it unconverted with the GreaterThan
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value)) Then
            'Numeric Criteria with GreaterThan 
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Requires a non-Nothing list; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Criteria.colname = "Color_ID"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Color_ID_IsNull()
        'Criteria with IsNull 
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds an IsNotNull test on Color_ID with no value.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNotNull()
        'Criteria with IsNotNull 
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "SetWhere_Mfg_ID"
    ''' <summary>
    ''' Runs the same four checks in order: not Nothing, not blank, numeric and non-zero. Only then
    ''' does CDec convert the string.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            'Numeric Criteria with Equals 
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "-1" passes IsNumeric and is stored as "-1" with GreaterThan, so every non-negative Mfg_ID
    ''' would satisfy it if the operator compares numerically.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) AndAlso (IsNumeric(value)) Then
            'Numeric Criteria with GreaterThan 
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Entries stay strings even though the column's other setters label it "Decimal".
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Criteria.colname = "Mfg_ID"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mfg_ID_IsNull()
        'Criteria with IsNull 
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Only the operator differs from the Mfg_ID IsNull setter.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        'Criteria with IsNotNull 
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "SetWhere_Vendor_Name_TX"
    ''' <summary>
    ''' Stores the untrimmed value with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with Equals 
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True as the fifth argument; blank or Nothing adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with Contains 
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with StartsWith 
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with EndsWith 
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with True as the fifth argument, as in the other EqualsNoCase setters.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with EqualsNoCase 
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The option codes map as in the other dispatchers. For example, ("Acme", "EW") adds
    ''' Vendor_Name_TX EndsWith "Acme" with True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Whitespace-only names stop the call before any option is tested.
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            ' The "E" test also covers an empty option, so the later "ENC" Or String.Empty test is
            ' reached with "ENC" only.
            If QueryOption = "C" Then
                'Criteria with Contains 
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Criteria with Equals 
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Criteria with StartWith 
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Criteria with EndWith 
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Criteria with EqualsNoCase
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Vendor names in the list go in as given, with no trimming or blank check per entry.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Criteria.colname = "Vendor_Name_TX"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        'Criteria with IsNull 
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Takes no argument and adds IsNotNull on Vendor_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        'Criteria with IsNotNull 
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "SetWhere_Ref_Item_CD"
    ''' <summary>
    ''' Ref_Item_CD is handled as text here, so "007" is matched as the string "007", with no
    ''' numeric conversion.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with Equals 
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True as the fifth argument, after the null and blank check.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with Contains 
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with StartsWith 
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with EndsWith 
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with EqualsNoCase 
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps QueryOption to the same operators as the other text dispatchers. Nothing, empty or "E"
    ''' gives plain Equals, and an unknown code gives no criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        ' A blank value ends the call before QueryOption is read.
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            ' Because an empty option already matches the Equals test, the "ENC" Or String.Empty
            ' test is reached with "ENC" only.
            If QueryOption = "C" Then
                'Criteria with Contains 
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Criteria with Equals 
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Criteria with StartWith 
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Criteria with EndWith 
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Criteria with EqualsNoCase
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills an InQuery criterion on Ref_Item_CD from a non-empty list of strings.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim Criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            Criteria.colname = "Ref_Item_CD"
            Criteria.op = DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        'Criteria with IsNull 
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the IsNotNull operator with an empty value and the "String" label.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        'Criteria with IsNotNull 
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "SetWhere_Image_Url_TX"
    ''' <summary>
    ''' Passes the untrimmed value with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with Equals 
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True as the fifth argument, skipped for Nothing or blank input.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with Contains 
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True as the fifth argument, for example a URL prefix such as "http".
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with StartsWith 
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True as the fifth argument, for example an extension such as ".png".
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with EndsWith 
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals with True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            'Criteria with EqualsNoCase 
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on QueryOption like the other text columns: "SW" with "http" adds Image_Url_TX
    ''' StartsWith "http", and an empty option gives plain Equals.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
        ' Nothing or whitespace in value adds nothing, whatever option is given.
        If (value IsNot Nothing) AndAlso (String.IsNullOrEmpty(value.Trim) = False) Then
            ' The "E" test already takes the empty option, so the later "ENC" Or String.Empty test
            ' is reached with "ENC" only.
            If QueryOption = "C" Then
                'Criteria with Contains 
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                'Criteria with Equals 
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Criteria with StartWith 
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'Criteria with EndWith 
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                'Criteria with EqualsNoCase
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
            Else
            End If
        End If
    End Sub
#End Region

#End Region
End Class
