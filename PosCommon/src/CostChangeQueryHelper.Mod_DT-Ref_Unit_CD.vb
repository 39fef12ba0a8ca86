' Builds filter conditions for a query by adding criteria for a fixed set of columns to the query
' object the class holds in m_DataQuery (the IN-list helpers reach it through DataQuery). Each
' public method covers one column and one comparison. Most of them check their input first and add
' nothing if it is Nothing, blank, not a date or not numeric, so callers can pass raw entry text
' without testing it. Text columns get equals, contains, starts-with, ends-with, a flagged equals
' and a QueryOption dispatcher. Date columns get range, date-only and bound comparisons, and
' numeric columns get equals and greater-than. No method here removes a criteria, so each call
' only adds a condition.
Imports GalriVik.DataSchema
Imports GalriVik
Imports System.Data.SqlClient
Partial Public Class CostChangeQueryHelper
    Inherits BaseQueryHelper
#Region "Partial Method signatures for Class"
#Region "Query For all Mod_DT Values between a Date Range"
    ''' <summary>
    ''' Adds a Between criteria when both strings parse as dates. Otherwise it adds equality on
    ''' StartValue alone when only the start parses. Example: a valid StartValue with a blank
    ''' EndValue makes IsDate(EndValue) False, so the second block adds Mod_DT equal to the start
    ''' date. A Nothing or blank StartValue adds nothing, even if EndValue is a valid date.
    ''' TruncDateField is copied onto the criteria in both paths.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If StartValue.Trim() <> String.Empty Then
            ' IsDate returns False for Nothing, so a missing end never reaches CDate and cannot
            ' throw here.
            If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
                ' The criteria object comes from NewQueryCriteria and is then filled in field by
                ' field. No AddCriteria call follows, so the column, both bounds and the operator
                ' all have to be set on this object.
                Dim d As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                d.colname = "Mod_DT"
                    d.value = CDate(StartValue)
                d.Endvalue = CDate(EndValue)

d.op = GalriVik.DataqueryOps.Between
                    d.TruncDate = TruncDateField
' Returning here stops the equality block below from adding a second criteria for the same start
' value.
Return
            End If

            ' Reached only when EndValue does not parse. Unlike the Between branch, this branch
            ' also sets DataType.
            If IsDate(StartValue) = True Then
                Dim d As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                d.colname = "Mod_DT"
                    d.value = CDate(StartValue)
                    d.op = GalriVik.DataqueryOps._Equals
                    d.TruncDate = TruncDateField
                    d.DataType="DateTime"
            End If
         End If
        End If
    End Sub
#End Region
#Region "Query on all Mod_DT based on Value passed in and Ignore Time"
    ''' <summary>
    ''' Date-only equality on Mod_DT that forces TruncDate to True whatever the caller wants. It
    ''' matches the fallback branch of SetWhere_Mod_DT_Range called with TruncDateField True, but it
    ''' has no range path.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then

                If IsDate(value) = True Then
                    Dim d As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    d.colname = "Mod_DT"
                    d.value = CDate(value)
                    d.op = GalriVik.DataqueryOps._Equals
                    d.TruncDate = True
                    d.DataType="DateTime"
           End If
            End If
        End If
    End Sub
#End Region
#Region "Query on all Mod_DT that are Greater than the Value Passed in"
    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing or blank check. Every call adds a
    ''' strict greater-than criteria, including when the default Date value is passed.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
#End Region
#Region "Query on all Mod_DT that are Less than the Value passed in"
    ''' <summary>
    ''' Each bound helper adds its own criteria, so calling it together with
    ''' SetWhere_Mod_DT_GreaterThan gives an exclusive window without going through the Between
    ''' path.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
#End Region
#Region "Is Null Query on Mod_DT"
    ''' <summary>
    ''' The null tests pass String.Empty as the value. Across these helpers only the column name,
    ''' the declared type and the operator change.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Is Not Null Query on Mod_DT"
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query on all Activ_YN Values that Equals  value passed"
    ''' <summary>
    ''' The Trim test rejects whitespace-only input, but a value that passes is sent untrimmed, so "
    ''' Y " is compared with its spaces. This plain equals leaves off the fifth AddCriteria
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
#End Region
#Region "Query on all Activ_YN Values that Contain  value passed"
    ''' <summary>
    ''' Passes True as the fifth AddCriteria argument, as the starts-with, ends-with and
    ''' EqualsNoCase helpers also do. Only plain equals omits it.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on all Activ_YN Values that Start With  value passed"
    ''' <summary>
    ''' Same screening and flag as the contains helper. Only the operator changes, to StartsWith.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on all Activ_YN that End With  value passed"
    ''' <summary>
    ''' Same as the starts-with helper, with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on Activ_YN that Equals value but No Case"
    ''' <summary>
    ''' Differs from SetWhere_Activ_YN_Equals only by the True fifth argument, which the region
    ''' title links to ignoring case.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on Activ_YN Using QueryOption to determine Equals, Contains, Starts or Ends"
    ''' <summary>
    ''' Maps QueryOption codes to operators: C gives contains, E or empty gives plain equals, SW
    ''' gives starts-with, EW gives ends-with and ENC gives flagged equals. A code outside these,
    ''' such as "X", matches no branch and adds nothing. The value screening happens before
    ''' QueryOption is looked at, so a blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
#End Region
#Region "Activ_YN IN List"
    ''' <summary>
    ''' Adds an InQuery criteria whose StaticInValues is the caller's list, not filtered, trimmed or
    ''' deduplicated. An empty list adds nothing. A Nothing list throws when Count is read, because
    ''' there is no Nothing check.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim d As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            d.colname = "Activ_YN"
            d.op = GalriVik.DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Is Null Query on Activ_YN"
    ''' <summary>
    ''' Null test on Activ_YN, declared as String.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Is Not Null Query on Activ_YN"
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query on all UPC_TX Values that Equals  value passed"
    ''' <summary>
    ''' UPC_TX is compared as a String, so the text is used exactly as given, including any leading
    ''' zeros, with no numeric parsing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
#End Region
#Region "Query on all UPC_TX Values that Contain  value passed"
    ''' <summary>
    ''' Contains match on UPC_TX, flagged with True like the other pattern helpers.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on all UPC_TX Values that Start With  value passed"
    ''' <summary>
    ''' Starts-with match on UPC_TX, so a leading fragment of a code can select several rows.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on all UPC_TX that End With  value passed"
    ''' <summary>
    ''' Ends-with match on UPC_TX, flagged the same way.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on UPC_TX that Equals value but No Case"
    ''' <summary>
    ''' Flagged equality on UPC_TX. Apart from the column it is the same as
    ''' SetWhere_Activ_YN_EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on UPC_TX Using QueryOption to determine Equals, Contains, Starts or Ends"
    ''' <summary>
    ''' Same QueryOption mapping as SetWhere_Activ_YN. For example, ("0123", "SW") adds a
    ''' starts-with criteria on UPC_TX, while ("0123", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
#End Region
#Region "UPC_TX IN List"
    ''' <summary>
    ''' Same shape as the other IN-list helpers. Blank strings inside the list are kept as they are.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim d As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            d.colname = "UPC_TX"
            d.op = GalriVik.DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Is Null Query on UPC_TX"
    Public Sub SetWhere_UPC_TX_IsNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Is Not Null Query on UPC_TX"
    Public Sub SetWhere_UPC_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query on all Color Values that Equals  value passed"
    ''' <summary>
    ''' Plain equality on Color, with the same Nothing and whitespace screening as the other text
    ''' helpers.
    ''' </summary>
    Public Sub SetWhere_Color_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
#End Region
#Region "Query on all Color Values that Contain  value passed"
    ''' <summary>
    ''' Contains on Color with the True flag.
    ''' </summary>
    Public Sub SetWhere_Color_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on all Color Values that Start With  value passed"
    Public Sub SetWhere_Color_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on all Color that End With  value passed"
    Public Sub SetWhere_Color_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on Color that Equals value but No Case"
    Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on Color Using QueryOption to determine Equals, Contains, Starts or Ends"
    ''' <summary>
    ''' Color dispatcher with the same codes. An empty or Nothing QueryOption gives plain equals,
    ''' and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Color(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
#End Region
#Region "Color IN List"
    ''' <summary>
    ''' InQuery on Color using the caller's list. Empty adds nothing and Nothing throws on Count.
    ''' </summary>
    Public Sub SetWhere_Color_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim d As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            d.colname = "Color"
            d.op = GalriVik.DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Is Null Query on Color"
    Public Sub SetWhere_Color_IsNull()
        Me.m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Is Not Null Query on Color"
    Public Sub SetWhere_Color_IsNotNull()
        Me.m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query on all ItemType Values that Equals  value passed"
    ''' <summary>
    ''' Plain equality on ItemType. The value is sent untrimmed once it passes the blank test.
    ''' </summary>
    Public Sub SetWhere_ItemType_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
#End Region
#Region "Query on all ItemType Values that Contain  value passed"
    Public Sub SetWhere_ItemType_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on all ItemType Values that Start With  value passed"
    Public Sub SetWhere_ItemType_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on all ItemType that End With  value passed"
    Public Sub SetWhere_ItemType_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on ItemType that Equals value but No Case"
    Public Sub SetWhere_ItemType_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on ItemType Using QueryOption to determine Equals, Contains, Starts or Ends"
    ''' <summary>
    ''' ItemType dispatcher using the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_ItemType(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
#End Region
#Region "ItemType IN List"
    ''' <summary>
    ''' InQuery on ItemType built directly on a criteria object instead of through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_ItemType_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim d As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            d.colname = "ItemType"
            d.op = GalriVik.DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Is Null Query on ItemType"
    Public Sub SetWhere_ItemType_IsNull()
        Me.m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Is Not Null Query on ItemType"
    Public Sub SetWhere_ItemType_IsNotNull()
        Me.m_DataQuery.AddCriteria("ItemType", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query on all Start_Time_DT Values that Equals  value passed"
    ''' <summary>
    ''' Parses the text with CDate only after IsDate succeeds, then adds equality through
    ''' AddCriteria. It sets no TruncDate flag, whereas the DateTrunc variant sets it to True.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If IsDate(value) = True Then
                    Me.m_DataQuery.AddCriteria("Start_Time_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
#End Region
#Region "Query For all Start_Time_DT Values between a Date Range"
    ''' <summary>
    ''' The two-argument overload passes True for TruncDateField. Mod_DT has no such overload, so
    ''' Mod_DT range callers always choose the flag themselves.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Start_Time_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same logic as SetWhere_Mod_DT_Range, applied to Start_Time_DT. It adds Between when both
    ''' strings parse and start-date equality when only StartValue parses.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing Then
            If StartValue.Trim() <> String.Empty Then
            If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
                Dim d As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                d.colname = "Start_Time_DT"
                    d.value = CDate(StartValue)
                d.Endvalue = CDate(EndValue)

d.op = GalriVik.DataqueryOps.Between
                    d.TruncDate = TruncDateField
' Returning here keeps the single-date branch below from also running for the same input.
Return
            End If

            ' Only a parseable start with a non-date end gets here. The end value is then ignored
            ' completely.
            If IsDate(StartValue) = True Then
                Dim d As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                d.colname = "Start_Time_DT"
                    d.value = CDate(StartValue)
                    d.op = GalriVik.DataqueryOps._Equals
                    d.TruncDate = TruncDateField
                    d.DataType="DateTime"
            End If
         End If
        End If
    End Sub
#End Region
#Region "Query on all Start_Time_DT based on Value passed in and Ignore Time"
    ''' <summary>
    ''' Date-only equality on Start_Time_DT. TruncDate is always True, whatever the range overloads
    ''' would use.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then

                If IsDate(value) = True Then
                    Dim d As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    d.colname = "Start_Time_DT"
                    d.value = CDate(value)
                    d.op = GalriVik.DataqueryOps._Equals
                        d.TruncDate = True
                    d.DataType="DateTime"
           End If
            End If
        End If
    End Sub
#End Region
#Region "Query on all Start_Time_DT that are Greater than the Value Passed in"
    ''' <summary>
    ''' Strict greater-than on Start_Time_DT, taking an already typed Date, so nothing is checked.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
#End Region
#Region "Query on all Start_Time_DT that are Less than the Value passed in"
    ''' <summary>
    ''' Strict less-than counterpart. It can be combined with the greater-than helper to form an
    ''' exclusive window.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Start_Time_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
#End Region
#Region "Is Null Query on Start_Time_DT"
    ''' <summary>
    ''' Null test on Start_Time_DT, declared as DateTime.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Is Not Null Query on Start_Time_DT"
    Public Sub SetWhere_Start_Time_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query on all  Price Values that Equals Value Passed"
    ''' <summary>
    ''' Numeric equality that treats zero as no filter. "0" or "0.00" parses to 0 through CDbl and
    ''' adds nothing, while "12.50" adds NewPrice = 12.5 as a Decimal. IsNumeric runs first, so CDbl
    ''' and CDec never see text such as "abc".
    ''' </summary>
    Public Sub SetWhere_NewPrice_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If IsNumeric(value) = True Then
                    ' CDbl is used only for the zero test. The stored value comes from CDec, which
                    ' keeps decimal precision for the comparison.
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("NewPrice", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
#End Region
#Region "Query on all  Price Values that are Greater Than Value Passed"
    ''' <summary>
    ''' There is no zero check here, so "0" adds NewPrice &gt; 0. The original string is passed with
    ''' a declared Decimal type instead of being converted with CDec as the equals helper does.
    ''' </summary>
    Public Sub SetWhere_NewPrice_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If IsNumeric(value) = True Then
                        Me.m_DataQuery.AddCriteria("NewPrice", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
#End Region
#Region " Price IN List"
    ''' <summary>
    ''' The list entries stay strings and are not checked with IsNumeric, unlike the single-value
    ''' NewPrice helpers.
    ''' </summary>
    Public Sub SetWhere_NewPrice_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim d As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            d.colname = "NewPrice"
            d.op = GalriVik.DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Is Null Query on Price"
    ''' <summary>
    ''' Null test on NewPrice, declared as Decimal.
    ''' </summary>
    Public Sub SetWhere_NewPrice_IsNull()
        Me.m_DataQuery.AddCriteria("NewPrice", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Is Not Null Query on Price"
    Public Sub SetWhere_NewPrice_IsNotNull()
        Me.m_DataQuery.AddCriteria("NewPrice", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query on all  PriceStore Values that Equals Value Passed"
    ''' <summary>
    ''' Same rules as SetWhere_NewPrice_Equals on PriceStore. A zero or non-numeric value adds
    ''' nothing, and other values are compared as CDec Decimals.
    ''' </summary>
    Public Sub SetWhere_PriceStore_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If IsNumeric(value) = True Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("PriceStore", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
#End Region
#Region "Query on all  PriceStore Values that are Greater Than Value Passed"
    ''' <summary>
    ''' Greater-than on PriceStore with the raw string. Zero is accepted here, unlike the equals
    ''' helper.
    ''' </summary>
    Public Sub SetWhere_PriceStore_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If IsNumeric(value) = True Then
                        Me.m_DataQuery.AddCriteria("PriceStore", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
#End Region
#Region " PriceStore IN List"
    ''' <summary>
    ''' InQuery on PriceStore with unvalidated string entries.
    ''' </summary>
    Public Sub SetWhere_PriceStore_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim d As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            d.colname = "PriceStore"
            d.op = GalriVik.DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Is Null Query on PriceStore"
    Public Sub SetWhere_PriceStore_IsNull()
        Me.m_DataQuery.AddCriteria("PriceStore", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Is Not Null Query on PriceStore"
    Public Sub SetWhere_PriceStore_IsNotNull()
        Me.m_DataQuery.AddCriteria("PriceStore", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query on all Custom Values that Equals  value passed"
    ''' <summary>
    ''' Plain equality on Custom, screened for Nothing and whitespace-only input like the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Custom_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
#End Region
#Region "Query on all Custom Values that Contain  value passed"
    ''' <summary>
    ''' Contains on Custom with the True flag.
    ''' </summary>
    Public Sub SetWhere_Custom_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on all Custom Values that Start With  value passed"
    Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on all Custom that End With  value passed"
    Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on Custom that Equals value but No Case"
    Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region
#Region "Query on Custom Using QueryOption to determine Equals, Contains, Starts or Ends"
    ''' <summary>
    ''' Custom dispatcher with the shared QueryOption codes. For example, ("abc", "EW") adds an
    ''' ends-with criteria, and ("abc", "") adds plain equals.
    ''' </summary>
    Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
#End Region
#Region "Custom IN List"
    ''' <summary>
    ''' InQuery on Custom. An empty list is skipped, and the entries are used as given.
    ''' </summary>
    Public Sub SetWhere_Custom_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim d As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            d.colname = "Custom"
            d.op = GalriVik.DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Is Null Query on Custom"
    Public Sub SetWhere_Custom_IsNull()
        Me.m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Is Not Null Query on Custom"
    Public Sub SetWhere_Custom_IsNotNull()
        Me.m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query on all  Ref_Custom_ID Values that Equals Value Passed"
    ''' <summary>
    ''' Numeric equality on Ref_Custom_ID. Because of the CDbl zero test, an ID of 0 is never added
    ''' by this helper, while "42" adds Ref_Custom_ID = 42 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If IsNumeric(value) = True Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
#End Region
#Region "Query on all  Ref_Custom_ID Values that are Greater Than Value Passed"
    ''' <summary>
    ''' Greater-than on Ref_Custom_ID using the unconverted string. "0" is accepted and gives
    ''' Ref_Custom_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If IsNumeric(value) = True Then
                        Me.m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
#End Region
#Region " Ref_Custom_ID IN List"
    ''' <summary>
    ''' InQuery on Ref_Custom_ID. The string entries are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim d As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            d.colname = "Ref_Custom_ID"
            d.op = GalriVik.DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Is Null Query on Ref_Custom_ID"
    ''' <summary>
    ''' Null test on Ref_Custom_ID, declared as Decimal.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Is Not Null Query on Ref_Custom_ID"
    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Query on all  Ref_Unit_CD Values that Equals Value Passed"
    ''' <summary>
    ''' Numeric equality on Ref_Unit_CD, with the same zero-skip rule. "0" adds nothing, and "3"
    ''' adds Ref_Unit_CD = 3 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If IsNumeric(value) = True Then
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
#End Region
#Region "Query on all  Ref_Unit_CD Values that are Greater Than Value Passed"
    ''' <summary>
    ''' Greater-than on Ref_Unit_CD with the raw string and no zero check.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If value.Trim() <> String.Empty Then
                If IsNumeric(value) = True Then
                        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
#End Region
#Region " Ref_Unit_CD IN List"
    ''' <summary>
    ''' InQuery on Ref_Unit_CD using the caller's list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim d As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            d.colname = "Ref_Unit_CD"
            d.op = GalriVik.DataqueryOps.InQuery
            d.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Is Null Query on Ref_Unit_CD"
    ''' <summary>
    ''' Null test on Ref_Unit_CD, declared as Decimal.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#End Region
End Class
