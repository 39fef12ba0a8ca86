' Builds the WHERE filters for a user query by adding criteria to the DataQuery held by the
' GalriVik base class, with one public method for each column and comparison. Most methods pass a
' column name, a value, a data-type name and an operator to m_DataQuery.AddCriteria. The others
' take a criterion from NewQueryCriteria and set its fields in place; that is how IN lists,
' subqueries, ranges, parenthesised pairs and truncated dates are expressed. Each guarded method
' adds nothing when its input is Nothing, blank, not numeric or not a date, except the IN_List
' methods, which read Count on the list first. All methods share the one query object, and none of
' them removes or replaces a criterion already set.
Partial Public Class V_UserQueryHelper
    Inherits GalriVik.BaseQueryHelper


#Region "UserId"

    ''' <summary>
    ''' Adds two InQuery criteria on UserId: users with a non-void sale at this date and store, and
    ''' users with a register balance at this date and store. A Store_ID of zero or less adds
    ''' nothing at all. The two subqueries get the date in different ways. The sale subquery
    ''' receives Sale_Dt unchanged, with no TruncDate flag set, while the reg_bal subquery embeds
    ''' only the date text.
    ''' </summary>
    Public Sub SetWhere_UserID_IN_Sales_Or_IN_Reg_Bal(ByVal Sale_Dt As DateTime, ByVal Store_ID As Integer)
        If Store_ID > 0 Then
            ' The outer criterion comes from NewQueryCriteria and is filled in place. Its own
            ' filters are built as separate objects and attached through NameSubQueryCriteria.
            Dim InSQLCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            InSQLCriteria.colname = "UserId"
            InSQLCriteria.op = GalriVik.DataqueryOps.InQuery
            ' This subquery text has no WHERE clause of its own. Its conditions are the three
            ' criteria objects added to NameSubQueryCriteria below.
            InSQLCriteria.NamedSubQuery = "select distinct users_userid from sale "
            ' _Or is the connector stored on this first UserId criterion, and the second criterion
            ' below stores _And.
            InSQLCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
            ' Sub-criteria are made with New rather than NewQueryCriteria, so they reach the query
            ' only through NameSubQueryCriteria.Add on the outer criterion.
            Dim sqlcriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria
            sqlcriteria.colname = "Sale_DT"
            ' The full DateTime, time of day included, is compared with _Equals here, unlike the
            ' date-only text used in the reg_bal subquery.
            sqlcriteria.value = Sale_Dt
            sqlcriteria.op = GalriVik.DataqueryOps._Equals
            InSQLCriteria.NameSubQueryCriteria.Add(sqlcriteria)

            sqlcriteria = New GalriVik.DataQueryCriteria
            sqlcriteria.colname = "Store_ID"
            ' Store_ID is the same positive value that passed the guard above.
            sqlcriteria.value = Store_ID
            sqlcriteria.op = GalriVik.DataqueryOps._Equals
            InSQLCriteria.NameSubQueryCriteria.Add(sqlcriteria)

            sqlcriteria = New GalriVik.DataQueryCriteria
            sqlcriteria.colname = "Void_YN"
            ' Only sale rows with Void_YN equal to N are considered, so a user whose sales for
            ' that day and store are all voided is not matched by this subquery.
            sqlcriteria.value = "N"
            sqlcriteria.op = GalriVik.DataqueryOps._Equals
            InSQLCriteria.NameSubQueryCriteria.Add(sqlcriteria)

            ' The variable now points to a second, separate criterion, and the first is not
            ' touched again. Any further setting on the sale criterion must therefore be made
            ' before this line.
            InSQLCriteria = Me.DataQuery.NewQueryCriteria
            InSQLCriteria.colname = "UserId"
            InSQLCriteria.op = GalriVik.DataqueryOps.InQuery
            ' This subquery is one literal string with no NameSubQueryCriteria. The date is
            ' embedded as yyyy-MM-dd with the invariant culture, which drops the time and does
            ' not depend on the current culture. The store id is embedded as its integer text.
            InSQLCriteria.NamedSubQuery = "select distinct user_id from reg_bal where reg_bal.Reg_Bal_Summary_ID in (select reg_bal_summary_id from reg_bal_summary where trans_dt =  '" & Sale_Dt.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & "' and store_id = " & Store_ID & ") "
            ' _And is stored on this second criterion, in contrast to _Or on the first.
            InSQLCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And

        End If
    End Sub

    ''' <summary>
    ''' Compares one text against both UserName and UserNum. StartParen on the first criterion and
    ''' EndParen on the second bracket the pair, and _Or is stored on the opening one. Removing
    ''' either flag leaves the parentheses unbalanced.
    ''' </summary>
    Public Sub SetWhere_UserName_Or_Num_Equals(value As String)

        ' Input that is only whitespace is rejected, but the untrimmed value is what gets
        ' compared. A value such as " bob" with a leading space is therefore matched as written.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Dim sqlcriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            sqlcriteria.colname = "UserName"
            sqlcriteria.value = value
            sqlcriteria.op = GalriVik.DataqueryOps._Equals
            sqlcriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
            sqlcriteria.StartParen = True

            ' The variable is reused for the second criterion, which carries the closing
            ' parenthesis and the _And connector.
            sqlcriteria = Me.DataQuery.NewQueryCriteria
            sqlcriteria.colname = "UserNum"
            sqlcriteria.value = value
            sqlcriteria.op = GalriVik.DataqueryOps._Equals
            sqlcriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And

            sqlcriteria.EndParen = True

        End If
    End Sub

    ''' <summary>
    ''' Input is accepted only if it is numeric and not zero. AndAlso runs IsNumeric before value
    ''' &lt;&gt; 0, so the implicit string-to-number conversion in that comparison never sees
    ''' non-numeric text. Example: "0" or "0.00" adds nothing, while "12" adds UserId = 12 as a
    ''' Decimal through CDec.
    ''' </summary>
    Public Sub SetWhere_UserId_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("UserId", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Unlike the Equals method, zero is allowed, and the raw string, not a converted Decimal, is
    ''' passed with the Decimal type name. For example, "0" adds UserId &gt; 0.
    ''' </summary>
    Public Sub SetWhere_UserId_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            Me.m_DataQuery.AddCriteria("UserId", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

	''' <summary>
	''' Adds one InQuery criterion whose values come from a fixed list instead of a subquery. An
	''' empty list adds nothing, and a Nothing list throws on the Count check before any criterion
	''' is created. The entries are strings whatever the column type is.
	''' </summary>
	Public Sub SetWhere_UserId_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim InSQLCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            InSQLCriteria.colname = "UserId"
            InSQLCriteria.op = GalriVik.DataqueryOps.InQuery
            InSQLCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and has no guard, so every call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_UserId_IsNull()
        Me.m_DataQuery.AddCriteria("UserId", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unguarded IsNotNull counterpart of SetWhere_UserId_IsNull.
    ''' </summary>
    Public Sub SetWhere_UserId_IsNotNull()
        Me.m_DataQuery.AddCriteria("UserId", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Name"

    ''' <summary>
    ''' Blank input adds nothing. Otherwise the string is passed with _Equals and no fifth
    ''' AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Name_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument. Of the single-operator Name methods, only SetWhere_Name_Equals omits it.
    ''' </summary>
    Public Sub SetWhere_Name_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Name_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Name_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If

    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Name_Equals only by passing True as the fifth AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Name_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' Picks the Name comparison from a short code: C is contains, E or empty is equals, SW is
    ''' starts with, EW is ends with, and ENC is equals with the True flag. VB string comparison
    ''' treats Nothing as equal to the empty string, so a Nothing QueryOption also gives plain
    ''' equals. A code that matches none of the branches adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
	''' <summary>
	''' Same fixed-list IN pattern as SetWhere_UserId_IN_List, applied to Name. A Nothing list
	''' throws on Count.
	''' </summary>
	Public Sub SetWhere_Name_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim InSQLCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            InSQLCriteria.colname = "Name"
            InSQLCriteria.op = GalriVik.DataqueryOps.InQuery
            InSQLCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded: every call reaches AddCriteria with IsNull on Name.
    ''' </summary>
    Public Sub SetWhere_Name_IsNull()
        Me.m_DataQuery.AddCriteria("Name", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "POS_Security_GP"

    ''' <summary>
    ''' Same guard as SetWhere_UserId_Equals: the value must be numeric and non-zero, and it is
    ''' converted with CDec. A group value of 0 therefore cannot be matched through this method.
    ''' </summary>
    Public Sub SetWhere_POS_Security_GP_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("POS_Security_GP", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Passes the raw string with the Decimal type name and, unlike the Equals method, accepts
    ''' zero.
    ''' </summary>
    Public Sub SetWhere_POS_Security_GP_GreaterThan(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            Me.m_DataQuery.AddCriteria("POS_Security_GP", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

	''' <summary>
	''' Fixed-list IN on POS_Security_GP. An empty list adds nothing and a Nothing list throws.
	''' </summary>
	Public Sub SetWhere_POS_Security_GP_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim InSQLCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            InSQLCriteria.colname = "POS_Security_GP"
            InSQLCriteria.op = GalriVik.DataqueryOps.InQuery
            InSQLCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded null test on POS_Security_GP.
    ''' </summary>
    Public Sub SetWhere_POS_Security_GP_IsNull()
        Me.m_DataQuery.AddCriteria("POS_Security_GP", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_POS_Security_GP_IsNotNull()
        Me.m_DataQuery.AddCriteria("POS_Security_GP", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "UserName"

    ''' <summary>
    ''' Blank input adds nothing, and the untrimmed value is compared with _Equals and no fifth
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_UserName_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' Passes True as the fifth AddCriteria argument, as do the StartsWith, EndsWith and
    ''' EqualsNoCase variants below.
    ''' </summary>
    Public Sub SetWhere_UserName_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_UserName_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_UserName_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If

    End Sub
    ''' <summary>
    ''' Differs from SetWhere_UserName_Equals only by the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_UserName_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' Uses the same option codes and the same branch order as SetWhere_Name, so an empty or
    ''' Nothing code gives plain equals and ENC is reached only by its own code. Only UserName is
    ''' searched here, unlike SetWhere_UserName_Or_Num_Equals.
    ''' </summary>
    Public Sub SetWhere_UserName(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UserName", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
	''' <summary>
	''' Fixed-list IN on UserName. An empty list adds nothing and a Nothing list throws on Count.
	''' </summary>
	Public Sub SetWhere_UserName_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim InSQLCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            InSQLCriteria.colname = "UserName"
            InSQLCriteria.op = GalriVik.DataqueryOps.InQuery
            InSQLCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded: each call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_UserName_IsNull()
        Me.m_DataQuery.AddCriteria("UserName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UserName_IsNotNull()
        Me.m_DataQuery.AddCriteria("UserName", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Change_Dt"

    ''' <summary>
    ''' IsDate and CDate both follow the current culture, unlike the invariant yyyy-MM-dd text built
    ''' in the first method. The same text such as "03/04" can therefore give different dates on
    ''' differently configured machines. The full DateTime is compared, with no TruncDate flag set.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Change_Dt", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    Public Sub SetWhere_Change_Dt_Range(StartValue As String, EndValue As String)

        'by default use trunc date for the first date criteria
        SetWhere_Change_Dt_Range(StartValue, EndValue, True)

    End Sub
    ''' <summary>
    ''' The start text decides whether anything is added: if it is blank or not a date, nothing is
    ''' added. If EndValue is also a date, the criterion is Between start and end. Otherwise,
    ''' including an EndValue of Nothing, which IsDate reports as not a date, it falls back to
    ''' _Equals on the start alone. Example: a valid start with end "xyz" adds Change_Dt = start.
    ''' TruncDateField is applied in both branches.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim sqlcriteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                sqlcriteria.colname = "Change_Dt"
                sqlcriteria.value = CDate(StartValue)
                sqlcriteria.Endvalue = CDate(EndValue)
                sqlcriteria.op = GalriVik.DataqueryOps.Between

                ' The Between branch sets TruncDate but not DataType.
                sqlcriteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim sqlcriteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                sqlcriteria.colname = "Change_Dt"
                sqlcriteria.value = CDate(StartValue)
                sqlcriteria.op = GalriVik.DataqueryOps._Equals


                sqlcriteria.TruncDate = TruncDateField
                ' Only this single-date branch sets DataType. The Between branch above leaves it
                ' as NewQueryCriteria returned it.
                sqlcriteria.DataType = "DateTime"
            End If


        End If

    End Sub
    ''' <summary>
    ''' Always sets TruncDate to True. By contrast, SetWhere_Change_Dt_Equals goes through
    ''' AddCriteria and never sets it.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_DateTrunc(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            Dim sqlcriteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            sqlcriteria.colname = "Change_Dt"
            sqlcriteria.value = CDate(value)
            sqlcriteria.op = GalriVik.DataqueryOps._Equals


            sqlcriteria.TruncDate = True
            sqlcriteria.DataType = "DateTime"


        End If

    End Sub

    ''' <summary>
    ''' Takes a DateTime, so no parsing or guard runs. Passing Nothing from VB gives
    ''' DateTime.MinValue, which becomes a Change_Dt &gt; minimum-date criterion.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Change_Dt", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Unguarded LessThan counterpart. Calling both this and GreaterThan adds two separate criteria
    ''' rather than one Between criterion.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_LessThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Change_Dt", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Unguarded null test on Change_Dt.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_IsNull()
        Me.m_DataQuery.AddCriteria("Change_Dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unguarded not-null test on Change_Dt.
    ''' </summary>
    Public Sub SetWhere_Change_Dt_IsNotNull()
        Me.m_DataQuery.AddCriteria("Change_Dt", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Creat_BY"

    ''' <summary>
    ''' Blank input adds nothing. This is the only single-operator Creat_BY method without the True
    ''' fifth argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    Public Sub SetWhere_Creat_BY_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If

    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Creat_BY_Equals only by the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' Same code table and branch order as SetWhere_Name: empty or Nothing gives plain equals, and
    ''' a code that matches no branch adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
	''' <summary>
	''' Fixed-list IN on Creat_BY. An empty list adds nothing and a Nothing list throws on Count.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim InSQLCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            InSQLCriteria.colname = "Creat_BY"
            InSQLCriteria.op = GalriVik.DataqueryOps.InQuery
            InSQLCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Mod_BY"

    ''' <summary>
    ''' Blank input adds nothing, and the untrimmed value is compared with _Equals and no fifth
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    Public Sub SetWhere_Mod_BY_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If

    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Mod_BY_Equals only by the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' Same code table and branch order as SetWhere_Name, applied to Mod_BY. An empty code never
    ''' reaches the ENC branch.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
	''' <summary>
	''' Fixed-list IN on Mod_BY. An empty list adds nothing and a Nothing list throws on Count.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim InSQLCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            InSQLCriteria.colname = "Mod_BY"
            InSQLCriteria.op = GalriVik.DataqueryOps.InQuery
            InSQLCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Creat_DT"

    ''' <summary>
    ''' Parses with the current culture through IsDate and CDate, and compares the full DateTime
    ''' with no TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)

        'by default use trunc date for the first date criteria
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)

    End Sub
    ''' <summary>
    ''' Same flow as the Change_Dt range: blank or invalid start adds nothing, two valid dates give
    ''' Between, and a valid start alone gives _Equals. TruncDateField applies in both branches.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim sqlcriteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                sqlcriteria.colname = "Creat_DT"
                sqlcriteria.value = CDate(StartValue)
                sqlcriteria.Endvalue = CDate(EndValue)
                sqlcriteria.op = GalriVik.DataqueryOps.Between

                ' The Between criterion gets TruncDate but no DataType.
                sqlcriteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim sqlcriteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                sqlcriteria.colname = "Creat_DT"
                sqlcriteria.value = CDate(StartValue)
                sqlcriteria.op = GalriVik.DataqueryOps._Equals


                sqlcriteria.TruncDate = TruncDateField
                ' As in the Change_Dt range, only the single-date branch sets DataType.
                sqlcriteria.DataType = "DateTime"
            End If


        End If

    End Sub
    ''' <summary>
    ''' Always truncates, whereas SetWhere_Creat_DT_Equals goes through AddCriteria without the
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            Dim sqlcriteria As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            sqlcriteria.colname = "Creat_DT"
            sqlcriteria.value = CDate(value)
            sqlcriteria.op = GalriVik.DataqueryOps._Equals


            sqlcriteria.TruncDate = True
            sqlcriteria.DataType = "DateTime"


        End If

    End Sub

    ''' <summary>
    ''' Unguarded, and a Nothing argument from VB becomes DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Unguarded LessThan counterpart. Pairing it with GreaterThan adds two criteria, not one
    ''' Between.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Unguarded null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region


#Region "Activ_YN"

    ''' <summary>
    ''' Blank input adds nothing, and the value is compared as written with _Equals and no fifth
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If

    End Sub
    Public Sub SetWhere_Activ_YN_Contains(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If

    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Activ_YN_Equals only by the True fifth argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' Same code table and branch order as SetWhere_Name, applied to Activ_YN. An empty or Nothing
    ''' code gives plain equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
	''' <summary>
	''' Fixed-list IN on Activ_YN. An empty list adds nothing and a Nothing list throws on Count.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim InSQLCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            InSQLCriteria.colname = "Activ_YN"
            InSQLCriteria.op = GalriVik.DataqueryOps.InQuery
            InSQLCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded null test on Activ_YN: each call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub


#End Region




End Class
