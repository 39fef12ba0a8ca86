Imports GalriVik

''' <summary>
''' Builds filters for security permission records. Each SetWhere method adds at most one criterion
''' to m_DataQuery, which comes from BaseQueryHelper. Input that fails a check is dropped without
''' any error, so the caller can't tell a skipped filter from an applied one. Column names are
''' literal strings and must match the queried source.
''' </summary>
Public Class SecurityObjectQueryHelper
    Inherits BaseQueryHelper


#Region "User_Perms_ID field"


    ''' <summary>
    ''' Takes the ID as text. Blank, whitespace-only and non-numeric input add nothing. Any value
    ''' that parses to zero, such as "0", "0.00" or "-0", is also skipped, so zero can never be
    ''' matched by equality. The criterion gets CDec of the untrimmed text.
    ''' </summary>
    Public Sub SetWhere_User_Perms_ID_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' is this a valid number? if not exit sub
        If Not IsNumeric(value) Then
            ' IsNumeric has to pass before CDbl and CDec run below. Those conversions would throw
            ' on text such as "abc".
            Exit Sub
        End If

        '   decimal primary key, cant be 0
        If CDbl(value) = 0 Then Exit Sub

        ' add the criterion to the query object
        m_DataQuery.AddCriteria("User_Perms_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Unlike Equals, zero is accepted, so "0" gives a greater-than-zero filter. The value is
    ''' passed as the original string and not converted to Decimal.
    ''' </summary>
    Public Sub SetWhere_User_Perms_ID_GreaterThan(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' is this a valid number? if not exit sub
        If Not IsNumeric(value) Then
            Exit Sub
        End If

        ' add the criterion to the query object
        m_DataQuery.AddCriteria("User_Perms_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub


    ''' <summary>
    ''' values must not be Nothing. Count is read before any other check, so a Nothing list throws a
    ''' NullReferenceException. An empty list returns without building a criterion. The entries stay
    ''' strings and get none of the numeric checks the Equals filter applies.
    ''' </summary>
    Public Sub SetWhere_User_Perms_ID_IN_List(ByVal values As List(Of String))
        ' Suppress zero-length lists
        If values.Count <= 0 Then Return

        Dim qcrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qcrit.colname = "User_Perms_ID"
        qcrit.op = DataqueryOps.InQuery
        qcrit.StaticInValues = values
    End Sub


    ''' <summary>
    ''' Takes no input, so every call adds a criterion. The type string must stay "Decimal" to match
    ''' the other filters on this column.
    ''' </summary>
    Public Sub SetWhere_User_Perms_ID_IsNull()
        m_DataQuery.AddCriteria("User_Perms_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_User_Perms_ID_IsNotNull()
        m_DataQuery.AddCriteria("User_Perms_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region ' User_Perms_ID field


#Region "User_ID field"


    ''' <summary>
    ''' Same checks as User_Perms_ID. Blank, non-numeric or zero-valued text adds nothing.
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' is this a valid number? if not exit sub
        If Not IsNumeric(value) Then
            Exit Sub
        End If

        '   decimal primary key, cant be 0
        If CDbl(value) = 0 Then Exit Sub

        ' add the criterion to the query object
        m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Zero is accepted here, unlike Equals. The value is passed as text.
    ''' </summary>
    Public Sub SetWhere_User_ID_GreaterThan(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' is this a valid number? if not exit sub
        If Not IsNumeric(value) Then
            Exit Sub
        End If

        ' add the criterion to the query object
        m_DataQuery.AddCriteria("User_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub


    ''' <summary>
    ''' Same as the User_Perms_ID list. A Nothing list throws, an empty list is skipped, and entries
    ''' are not checked as numbers.
    ''' </summary>
    Public Sub SetWhere_User_ID_IN_List(ByVal values As List(Of String))
        ' Suppress zero-length lists
        If values.Count <= 0 Then Return

        Dim qcrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qcrit.colname = "User_ID"
        qcrit.op = DataqueryOps.InQuery
        qcrit.StaticInValues = values
    End Sub


    Public Sub SetWhere_User_ID_IsNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region ' User_ID field


#Region "Ref_User_Action_CD field"


    ''' <summary>
    ''' Blank or whitespace-only text adds nothing. The untrimmed value is matched as given.
    ''' </summary>
    Public Sub SetWhere_Ref_User_Action_CD_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Trim is used only to spot blank input. The value passed on keeps its spaces, so " A" and
        ' "A" are different filters.
        m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Blank or whitespace-only text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_User_Action_CD_Contains(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' Partial matches pass True as the fifth argument, and plain Equals does not.
        m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_Ref_User_Action_CD_StartsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps.Startswith, True)
    End Sub


    Public Sub SetWhere_Ref_User_Action_CD_EndsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Same as Equals except for the trailing True, which is the only difference between the two
    ''' calls.
    ''' </summary>
    Public Sub SetWhere_Ref_User_Action_CD_EqualsNoCase(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Option codes are compared exactly. A lowercase code, or any code not listed, adds no
    ''' criterion and raises no error. In Visual Basic a Nothing option compares equal to
    ''' String.Empty, so it takes the "E" branch. Only the first matching branch runs.
    ''' </summary>
    Public Sub SetWhere_Ref_User_Action_CD(ByVal value As String, ByVal QueryOption As String)
        ' QueryOption Values:
        ' C - Contains
        ' E - Equals
        ' SW - Starts With
        ' EW - Ends With
        ' ENC - Equals No Case (no case)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            ' "E" is the only option that leaves off the trailing True. All partial matches and
            ' "ENC" pass it.
            m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_User_Action_CD", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws at Count, and an empty list adds nothing. Entries are used as given,
    ''' with no blank check.
    ''' </summary>
    Public Sub SetWhere_Ref_User_Action_CD_IN_List(ByVal values As List(Of String))
        ' Suppress zero-length lists
        If values.Count <= 0 Then Return

        Dim qcrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qcrit.colname = "Ref_User_Action_CD"
        qcrit.op = DataqueryOps.InQuery
        qcrit.StaticInValues = values
    End Sub


    ''' <summary>
    ''' Takes no input, so each call adds a criterion. The type string must match the column's other
    ''' filters.
    ''' </summary>
    Public Sub SetWhere_Ref_User_Action_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_User_Action_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Ref_User_Action_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_User_Action_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Ref_User_Action_CD field


#Region "User_Object_ID field"


    ''' <summary>
    ''' Blank, non-numeric or zero-valued text adds nothing. "0.0" counts as zero.
    ''' </summary>
    Public Sub SetWhere_User_Object_ID_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' is this a valid number? if not exit sub
        If Not IsNumeric(value) Then
            Exit Sub
        End If

        '   decimal primary key, cant be 0
        If CDbl(value) = 0 Then Exit Sub

        ' add the criterion to the query object
        m_DataQuery.AddCriteria("User_Object_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Zero is accepted here. The value is passed as text.
    ''' </summary>
    Public Sub SetWhere_User_Object_ID_GreaterThan(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' is this a valid number? if not exit sub
        If Not IsNumeric(value) Then
            Exit Sub
        End If

        ' add the criterion to the query object
        m_DataQuery.AddCriteria("User_Object_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub


    ''' <summary>
    ''' Same list rules. Nothing throws, empty is skipped, entries are not checked as numbers.
    ''' </summary>
    Public Sub SetWhere_User_Object_ID_IN_List(ByVal values As List(Of String))
        ' Suppress zero-length lists
        If values.Count <= 0 Then Return

        Dim qcrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qcrit.colname = "User_Object_ID"
        qcrit.op = DataqueryOps.InQuery
        qcrit.StaticInValues = values
    End Sub


    Public Sub SetWhere_User_Object_ID_IsNull()
        m_DataQuery.AddCriteria("User_Object_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_User_Object_ID_IsNotNull()
        m_DataQuery.AddCriteria("User_Object_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region ' User_Object_ID field


#Region "Creat_By field"


    ''' <summary>
    ''' Blank input adds nothing. Spaces around the value are kept.
    ''' </summary>
    Public Sub SetWhere_Creat_By_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_By", value, "String", DataqueryOps._Equals)
    End Sub


    Public Sub SetWhere_Creat_By_Contains(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_By", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_Creat_By_StartsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_By", value, "String", DataqueryOps.Startswith, True)
    End Sub


    Public Sub SetWhere_Creat_By_EndsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_By", value, "String", DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Differs from Creat_By_Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_By_EqualsNoCase(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Creat_By", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Same option codes and rules as the other dispatchers. An unlisted or lowercase code adds
    ''' nothing, and Nothing or empty acts as "E".
    ''' </summary>
    Public Sub SetWhere_Creat_By(ByVal value As String, ByVal QueryOption As String)
        ' QueryOption Values:
        ' C - Contains
        ' E - Equals
        ' SW - Starts With
        ' EW - Ends With
        ' ENC - Equals No Case (no case)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_By", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_By", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_By", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_By", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_By", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    Public Sub SetWhere_Creat_By_IN_List(ByVal values As List(Of String))
        ' Suppress zero-length lists
        If values.Count <= 0 Then Return

        Dim qcrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qcrit.colname = "Creat_By"
        qcrit.op = DataqueryOps.InQuery
        qcrit.StaticInValues = values
    End Sub


    Public Sub SetWhere_Creat_By_IsNull()
        m_DataQuery.AddCriteria("Creat_By", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Creat_By_IsNotNull()
        m_DataQuery.AddCriteria("Creat_By", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Creat_By field


#Region "Creat_Dt field"


    ''' <summary>
    ''' Blank or unparseable text adds nothing. CDate uses the current culture, so the same string
    ''' can mean different days under different regional settings.
    ''' </summary>
    Public Sub SetWhere_Creat_Dt_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' is this a valid date? if not exit sub
        If Not IsDate(value) Then
            Exit Sub
        End If

#If ORACLEDB Then
        ' Oracle builds pass False as the fifth argument, and other builds use the overload
        ' without it. Change both branches together.
        m_DataQuery.AddCriteria("Creat_Dt", CDate(value), "DateTime", DataqueryOps._Equals, False)
#Else
        m_DataQuery.AddCriteria("Creat_Dt", CDate(value), "DateTime", DataqueryOps._Equals)
#End If
    End Sub


    ''' <summary>
    ''' This two-argument form always passes True for TruncDateField. Use the three-argument
    ''' overload to compare full date and time values.
    ''' </summary>
    Public Sub SetWhere_Creat_Dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' default to trunc the date values
        SetWhere_Creat_Dt_Range(StartValue, EndValue, True)

    End Sub


    ''' <summary>
    ''' The start value controls everything here. A blank or unparseable start adds nothing, even
    ''' when the end is a valid date. A valid start with a blank, Nothing or unparseable end falls
    ''' back to an equals match on the start date, because IsDate returns False for all three. Both
    ''' bounds are parsed with CDate under the current culture.
    ''' </summary>
    Public Sub SetWhere_Creat_Dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' is this an empty query?, empty or null
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub

        ' is this a valid date? if not exit sub
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Do a range query
            ' add the criterion to the query object
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "Creat_Dt"
            qcrit.value = CDate(StartValue)
            qcrit.Endvalue = CDate(EndValue)
            qcrit.op = DataqueryOps.Between
            ' Between carries both bounds on one criterion. TruncDate follows the caller's flag
            ' and is not fixed.
            qcrit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Only have start value, treat as equals query
            Dim qcrit2 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit2.colname = "Creat_Dt"
            qcrit2.value = CDate(StartValue)
            qcrit2.op = DataqueryOps._Equals
            qcrit2.TruncDate = TruncDateField
            ' The start-only fallback sets DataType to "DateTime" itself, the same type the
            ' AddCriteria date filters pass.
            qcrit2.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Gives the same criterion as the start-only fallback of the range method, except that
    ''' TruncDate is always True here. Blank or unparseable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_Dt_DateTrunc(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' is this a valid date? if not exit sub
        If Not IsDate(value) Then
            Exit Sub
        End If

        Dim qcrit2 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        qcrit2.colname = "Creat_Dt"
        qcrit2.value = CDate(value)
        qcrit2.op = DataqueryOps._Equals
        qcrit2.TruncDate = True
        qcrit2.DataType = "DateTime"

    End Sub


    ''' <summary>
    ''' Date is a value type, so this method can't check for empty input. An unset Date is still
    ''' added as a real lower bound.
    ''' </summary>
    Public Sub SetWhere_Creat_Dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_Dt", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub


    ''' <summary>
    ''' An unset Date is still added as a real upper bound, because no check is possible.
    ''' </summary>
    Public Sub SetWhere_Creat_Dt_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_Dt", value, "DateTime", DataqueryOps.LessThan)

    End Sub


    ''' <summary>
    ''' The type string must stay "DateTime" to match the other Creat_Dt filters.
    ''' </summary>
    Public Sub SetWhere_Creat_Dt_IsNull()
        m_DataQuery.AddCriteria("Creat_Dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Creat_Dt_IsNotNull()
        m_DataQuery.AddCriteria("Creat_Dt", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Creat_Dt field


#Region "Mod_By field"


    ''' <summary>
    ''' Blank input adds nothing. Spaces around the value are kept.
    ''' </summary>
    Public Sub SetWhere_Mod_By_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals)
    End Sub


    Public Sub SetWhere_Mod_By_Contains(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_Mod_By_StartsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Startswith, True)
    End Sub


    Public Sub SetWhere_Mod_By_EndsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Differs from Mod_By_Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_By_EqualsNoCase(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Same option handling as the Creat_By dispatcher.
    ''' </summary>
    Public Sub SetWhere_Mod_By(ByVal value As String, ByVal QueryOption As String)
        ' QueryOption Values:
        ' C - Contains
        ' E - Equals
        ' SW - Starts With
        ' EW - Ends With
        ' ENC - Equals No Case (no case)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_By", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    Public Sub SetWhere_Mod_By_IN_List(ByVal values As List(Of String))
        ' Suppress zero-length lists
        If values.Count <= 0 Then Return

        Dim qcrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qcrit.colname = "Mod_By"
        qcrit.op = DataqueryOps.InQuery
        qcrit.StaticInValues = values
    End Sub


    Public Sub SetWhere_Mod_By_IsNull()
        m_DataQuery.AddCriteria("Mod_By", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Mod_By_IsNotNull()
        m_DataQuery.AddCriteria("Mod_By", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Mod_By field


#Region "Mod_Dt field"


    ''' <summary>
    ''' Blank or unparseable text adds nothing. Parsing depends on the current culture.
    ''' </summary>
    Public Sub SetWhere_Mod_Dt_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' is this a valid date? if not exit sub
        If Not IsDate(value) Then
            Exit Sub
        End If

#If ORACLEDB Then
        ' Oracle builds pass False explicitly here. Keep this branch in step with the one below.
        m_DataQuery.AddCriteria("Mod_Dt", CDate(value), "DateTime", DataqueryOps._Equals, False)
#Else
        m_DataQuery.AddCriteria("Mod_Dt", CDate(value), "DateTime", DataqueryOps._Equals)
#End If
    End Sub


    ''' <summary>
    ''' Always truncates. Call the three-argument overload to keep the time part.
    ''' </summary>
    Public Sub SetWhere_Mod_Dt_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' default to trunc the date values
        SetWhere_Mod_Dt_Range(StartValue, EndValue, True)

    End Sub


    ''' <summary>
    ''' Same rules as the Creat_Dt range. A blank or unparseable start adds nothing. A valid start
    ''' with no usable end becomes an equals match on the start date. Parsing uses the current
    ''' culture.
    ''' </summary>
    Public Sub SetWhere_Mod_Dt_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' is this an empty query?, empty or null
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Exit Sub

        ' is this a valid date? if not exit sub
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' Do a range query
            ' add the criterion to the query object
            Dim qcrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit.colname = "Mod_Dt"
            qcrit.value = CDate(StartValue)
            qcrit.Endvalue = CDate(EndValue)
            qcrit.op = DataqueryOps.Between
            qcrit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Only have start value, treat as equals query
            Dim qcrit2 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qcrit2.colname = "Mod_Dt"
            qcrit2.value = CDate(StartValue)
            qcrit2.op = DataqueryOps._Equals
            qcrit2.TruncDate = TruncDateField
            qcrit2.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Equals on Mod_Dt with TruncDate always True. Blank or unparseable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_Dt_DateTrunc(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' is this a valid date? if not exit sub
        If Not IsDate(value) Then
            Exit Sub
        End If

        Dim qcrit2 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
        qcrit2.colname = "Mod_Dt"
        qcrit2.value = CDate(value)
        qcrit2.op = DataqueryOps._Equals
        qcrit2.TruncDate = True
        qcrit2.DataType = "DateTime"

    End Sub


    ''' <summary>
    ''' Takes a Date, so there is no empty or parse check. An unset Date is still added.
    ''' </summary>
    Public Sub SetWhere_Mod_Dt_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_Dt", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub


    ''' <summary>
    ''' Takes a Date, so there is no empty or parse check. An unset Date is still added.
    ''' </summary>
    Public Sub SetWhere_Mod_Dt_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_Dt", value, "DateTime", DataqueryOps.LessThan)

    End Sub


    Public Sub SetWhere_Mod_Dt_IsNull()
        m_DataQuery.AddCriteria("Mod_Dt", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Mod_Dt_IsNotNull()
        m_DataQuery.AddCriteria("Mod_Dt", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Mod_Dt field


#Region "Activ_YN field"


    ''' <summary>
    ''' Nothing here limits the value to particular letters. Any non-blank text is matched as given.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub


    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
    End Sub


    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Differs from Activ_YN_Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Same option handling as the other dispatchers.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' QueryOption Values:
        ' C - Contains
        ' E - Equals
        ' SW - Starts With
        ' EW - Ends With
        ' ENC - Equals No Case (no case)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' Suppress zero-length lists
        If values.Count <= 0 Then Return

        Dim qcrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qcrit.colname = "Activ_YN"
        qcrit.op = DataqueryOps.InQuery
        qcrit.StaticInValues = values
    End Sub


    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Activ_YN field


#Region "ObjectName field"


    ''' <summary>
    ''' Blank input adds nothing. Spaces around the value are kept.
    ''' </summary>
    Public Sub SetWhere_ObjectName_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("ObjectName", value, "String", DataqueryOps._Equals)
    End Sub


    Public Sub SetWhere_ObjectName_Contains(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("ObjectName", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_ObjectName_StartsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("ObjectName", value, "String", DataqueryOps.Startswith, True)
    End Sub


    Public Sub SetWhere_ObjectName_EndsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("ObjectName", value, "String", DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Differs from ObjectName_Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_ObjectName_EqualsNoCase(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("ObjectName", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Same option handling as the other dispatchers.
    ''' </summary>
    Public Sub SetWhere_ObjectName(ByVal value As String, ByVal QueryOption As String)
        ' QueryOption Values:
        ' C - Contains
        ' E - Equals
        ' SW - Starts With
        ' EW - Ends With
        ' ENC - Equals No Case (no case)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ObjectName", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ObjectName", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ObjectName", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ObjectName", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ObjectName", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    Public Sub SetWhere_ObjectName_IN_List(ByVal values As List(Of String))
        ' Suppress zero-length lists
        If values.Count <= 0 Then Return

        Dim qcrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qcrit.colname = "ObjectName"
        qcrit.op = DataqueryOps.InQuery
        qcrit.StaticInValues = values
    End Sub


    Public Sub SetWhere_ObjectName_IsNull()
        m_DataQuery.AddCriteria("ObjectName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_ObjectName_IsNotNull()
        m_DataQuery.AddCriteria("ObjectName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' ObjectName field


#Region "Dept_ID field"


    ''' <summary>
    ''' Blank, non-numeric or zero-valued text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' is this a valid number? if not exit sub
        If Not IsNumeric(value) Then
            Exit Sub
        End If

        '   decimal primary key, cant be 0
        If CDbl(value) = 0 Then Exit Sub

        ' add the criterion to the query object
        m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub


    ''' <summary>
    ''' Zero is accepted here. The value is passed as text.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        ' is this a valid number? if not exit sub
        If Not IsNumeric(value) Then
            Exit Sub
        End If

        ' add the criterion to the query object
        m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub


    ''' <summary>
    ''' Same list rules. Nothing throws, empty is skipped, entries are not checked as numbers.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        ' Suppress zero-length lists
        If values.Count <= 0 Then Return

        Dim qcrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qcrit.colname = "Dept_ID"
        qcrit.op = DataqueryOps.InQuery
        qcrit.StaticInValues = values
    End Sub


    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region ' Dept_ID field


#Region "ActionName field"


    ''' <summary>
    ''' Blank input adds nothing. Spaces around the value are kept.
    ''' </summary>
    Public Sub SetWhere_ActionName_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("ActionName", value, "String", DataqueryOps._Equals)
    End Sub


    Public Sub SetWhere_ActionName_Contains(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("ActionName", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_ActionName_StartsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("ActionName", value, "String", DataqueryOps.Startswith, True)
    End Sub


    Public Sub SetWhere_ActionName_EndsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("ActionName", value, "String", DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Differs from ActionName_Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_ActionName_EqualsNoCase(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("ActionName", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Same option handling as the other dispatchers.
    ''' </summary>
    Public Sub SetWhere_ActionName(ByVal value As String, ByVal QueryOption As String)
        ' QueryOption Values:
        ' C - Contains
        ' E - Equals
        ' SW - Starts With
        ' EW - Ends With
        ' ENC - Equals No Case (no case)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("ActionName", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ActionName", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("ActionName", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("ActionName", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("ActionName", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    Public Sub SetWhere_ActionName_IN_List(ByVal values As List(Of String))
        ' Suppress zero-length lists
        If values.Count <= 0 Then Return

        Dim qcrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qcrit.colname = "ActionName"
        qcrit.op = DataqueryOps.InQuery
        qcrit.StaticInValues = values
    End Sub


    Public Sub SetWhere_ActionName_IsNull()
        m_DataQuery.AddCriteria("ActionName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_ActionName_IsNotNull()
        m_DataQuery.AddCriteria("ActionName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' ActionName field


#Region "UserFullName field"


    ''' <summary>
    ''' Blank input adds nothing. Spaces around the value are kept.
    ''' </summary>
    Public Sub SetWhere_UserFullName_Equals(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps._Equals)
    End Sub


    Public Sub SetWhere_UserFullName_Contains(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps.Contains, True)
    End Sub


    Public Sub SetWhere_UserFullName_StartsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps.Startswith, True)
    End Sub


    Public Sub SetWhere_UserFullName_EndsWith(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps.EndsWith, True)
    End Sub


    ''' <summary>
    ''' Differs from UserFullName_Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_UserFullName_EqualsNoCase(ByVal value As String)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Same option handling as the other dispatchers.
    ''' </summary>
    Public Sub SetWhere_UserFullName(ByVal value As String, ByVal QueryOption As String)
        ' QueryOption Values:
        ' C - Contains
        ' E - Equals
        ' SW - Starts With
        ' EW - Ends With
        ' ENC - Equals No Case (no case)

        ' is this an empty query?, empty or null
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("UserFullName", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    Public Sub SetWhere_UserFullName_IN_List(ByVal values As List(Of String))
        ' Suppress zero-length lists
        If values.Count <= 0 Then Return

        Dim qcrit As DataQueryCriteria = DataQuery.NewQueryCriteria
        qcrit.colname = "UserFullName"
        qcrit.op = DataqueryOps.InQuery
        qcrit.StaticInValues = values
    End Sub


    Public Sub SetWhere_UserFullName_IsNull()
        m_DataQuery.AddCriteria("UserFullName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_UserFullName_IsNotNull()
        m_DataQuery.AddCriteria("UserFullName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region ' UserFullName field


End Class
