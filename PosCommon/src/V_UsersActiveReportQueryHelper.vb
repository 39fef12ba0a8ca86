Imports System.Collections.Generic
Imports Microsoft.VisualBasic
Imports GalriVik
''' <summary>
''' Each SetWhere method adds at most one condition to m_DataQuery from BaseQueryHelper. Blank
''' input, and input that fails the numeric or date check, adds nothing and raises no error.
''' </summary>
Public Class V_UsersActiveReportQueryHelper
       Inherits BaseQueryHelper

#Region " Properties "

#Region " property users_userid "

       ''' <summary>
       ''' Sets the users_userid
       ''' </summary>
       ''' <param name="value"></param>
       ''' <remarks></remarks>
       Public Sub SetWhere_users_userid_Equals(ByVal value As String)
           ' The two checks are needed together. IsNullOrEmpty alone lets a whitespace-only value
           ' through, and Trim on Nothing would throw, so the null test must come first.
           If Not String.IsNullOrEmpty(value) Then
               If Not String.IsNullOrEmpty(value.Trim) Then
                   ' IsNumeric runs before any conversion, so text like "abc" exits here instead
                   ' of reaching the CDbl and CType calls below.
                   If Not IsNumeric(value) Then
                       'do not trim.  We require an exact match
                       Exit Sub                                'A numeric data type is required
                   End If
                   ' Zero means "no filter". "0" or "0.00" adds no condition, so an equality
                   ' match on users_userid = 0 cannot be built with this method.
                   If CDbl(value) <> 0 Then
                       ' The value that was tested is also the value converted. The untrimmed
                       ' string is used, not the trimmed copy.
                       Me.m_DataQuery.AddCriteria("users_userid", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                   End If
               End If
           End If

       End Sub

       'Sets the users_userid using the specified relational operator
       Public Sub SetWhere_users_userid_GreaterThan(ByVal value As String)
           ' Unlike Equals, zero is not skipped here: "0" adds users_userid > 0.
           If Not String.IsNullOrEmpty(value) Then
               If Not String.IsNullOrEmpty(value.Trim) Then
                   If Not IsNumeric(value) Then
                       Exit Sub
                   End If
                   'Next line is for numeric value
                   Me.m_DataQuery.AddCriteria("users_userid", value, "Decimal", DataqueryOps.GreaterThan)

               End If
           End If

       End Sub

       ''' <summary>
       ''' An empty list adds nothing. Count is read first, so values must not be Nothing.
       ''' </summary>
       Public Sub SetWhere_users_userid_IN_List(ByVal values As List(Of String))
           If Not values.Count = 0 Then
               Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
               crit.colname = "users_userid"
               crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

       'Null Value Check
       Public Sub SetWhere_users_userid_IsNull()
           ' Null checks take no input, so every call adds a condition. The empty string only
           ' fills the value argument.
           Me.m_DataQuery.AddCriteria("users_userid", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       'Not Null Value Check
       Public Sub SetWhere_users_userid_IsNotNull()
           Me.m_DataQuery.AddCriteria("users_userid", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub


#End Region

#Region " property User_Name_TX "

	''' <summary>
	''' Sets the User_Name_TX using the value and operator specified
	''' </summary>
	''' <param name="value"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_User_Name_TX_Equals(ByVal value As String)
		If Not String.IsNullOrEmpty(value) Then
			If Not String.IsNullOrEmpty(value.Trim) Then
                   ' This differs from EqualsNoCase only in the last argument: False here, True
                   ' there. The text matchers (Contains, StartsWith, EndsWith) also pass True.
                   Me.m_DataQuery.AddCriteria("User_Name_TX", value, "String", DataqueryOps._Equals, False)
               End If

		End If
	End Sub

	'Sets the User_Name_TX using the specified relational operator
	Public Sub SetWhere_User_Name_TX_Contains(ByVal value As String)
		If Not String.IsNullOrEmpty(value) Then
			If Not String.IsNullOrEmpty(value.Trim) Then
				Me.m_DataQuery.AddCriteria("User_Name_TX", value, "String", DataqueryOps.Contains, True)
			End If
		End If

	End Sub
	'Sets the User_Name_TX using the specified relational operator
	Public Sub SetWhere_User_Name_TX_StartsWith(ByVal value As String)
		If Not String.IsNullOrEmpty(value) Then
			If Not String.IsNullOrEmpty(value.Trim) Then
				Me.m_DataQuery.AddCriteria("User_Name_TX", value, "String", DataqueryOps.StartsWith, True)
			End If
		End If

	End Sub
	'Sets the User_Name_TX using the specified relational operator
	Public Sub SetWhere_User_Name_TX_EndsWith(ByVal value As String)
		If Not String.IsNullOrEmpty(value) Then
			If Not String.IsNullOrEmpty(value.Trim) Then
				Me.m_DataQuery.AddCriteria("User_Name_TX", value, "String", DataqueryOps.EndsWith, True)
			End If
		End If

	End Sub
	'Sets the User_Name_TX using the specified relational operator
	Public Sub SetWhere_User_Name_TX_EqualsNoCase(ByVal value As String)
		If Not String.IsNullOrEmpty(value) Then
			If Not String.IsNullOrEmpty(value.Trim) Then
				Me.m_DataQuery.AddCriteria("User_Name_TX", value, "String", DataqueryOps._Equals, True)
			End If
		End If

	End Sub
	''' <summary>
	''' Sets the User_Name_TX using the value and operator specified
	''' </summary>
	''' <param name="value"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_User_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If Not String.IsNullOrEmpty(value) Then
			If Not String.IsNullOrEmpty(value.Trim) Then
				' QueryOption codes are "C" for contains, "E" or empty for exact, "SW" for
				' starts with, "EW" for ends with and "ENC" for exact with the True flag. Any
				' other code adds no condition. VB string "=" treats Nothing as empty, so a
				' Nothing option takes the "E" branch.
				If QueryOption = "C" Then
					Me.m_DataQuery.AddCriteria("User_Name_TX", value, "String", DataqueryOps.Contains, True)
				ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
					Me.m_DataQuery.AddCriteria("User_Name_TX", value, "String", DataqueryOps._Equals, False)
				ElseIf QueryOption = "SW" Then
					Me.m_DataQuery.AddCriteria("User_Name_TX", value, "String", DataqueryOps.StartsWith, True)
				ElseIf QueryOption = "EW" Then
					Me.m_DataQuery.AddCriteria("User_Name_TX", value, "String", DataqueryOps.EndsWith, True)
				ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
					Me.m_DataQuery.AddCriteria("User_Name_TX", value, "String", DataqueryOps._Equals, True)
				End If
			End If
		End If
	End Sub
       ''' <summary>
       ''' The rules match SetWhere_users_userid_IN_List: an empty list adds nothing, and a Nothing
       ''' list throws on Count.
       ''' </summary>
       Public Sub SetWhere_User_Name_TX_IN_List(ByVal values As List(Of String))
           If Not values.Count = 0 Then
               Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
               crit.colname = "User_Name_TX"
               crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

       'Null Value Check
       Public Sub SetWhere_User_Name_TX_IsNull()
           Me.m_DataQuery.AddCriteria("User_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

       'Not Null Value Check
       Public Sub SetWhere_User_Name_TX_IsNotNull()
           Me.m_DataQuery.AddCriteria("User_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub


#End Region

#Region " property Total_NR "

       ''' <summary>
       ''' Sets the Total_NR
       ''' </summary>
       ''' <param name="value"></param>
       ''' <remarks></remarks>
       Public Sub SetWhere_Total_NR_Equals(ByVal value As String)
           ' The same rules as users_userid Equals apply. Blank or non-numeric input exits, and
           ' zero adds no condition, so a sale total of exactly 0 cannot be selected here.
           If Not String.IsNullOrEmpty(value) Then
               If Not String.IsNullOrEmpty(value.Trim) Then
                   If Not IsNumeric(value) Then
                       'do not trim.  We require an exact match
                       Exit Sub                                'A numeric data type is required
                   End If
                   If CDbl(value) <> 0 Then
                       Me.m_DataQuery.AddCriteria("Total_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                   End If
               End If
           End If

       End Sub

       'Sets the Total_NR using the specified relational operator
       Public Sub SetWhere_Total_NR_GreaterThan(ByVal value As String)
           ' Zero is accepted here: "0" adds Total_NR > 0.
           If Not String.IsNullOrEmpty(value) Then
               If Not String.IsNullOrEmpty(value.Trim) Then
                   If Not IsNumeric(value) Then
                       Exit Sub
                   End If
                   'Next line is for numeric value
                   Me.m_DataQuery.AddCriteria("Total_NR", value, "Decimal", DataqueryOps.GreaterThan)

               End If
           End If

       End Sub

       Public Sub SetWhere_Total_NR_IN_List(ByVal values As List(Of String))
           If Not values.Count = 0 Then
               Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
               crit.colname = "Total_NR"
               crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

       'Null Value Check
       Public Sub SetWhere_Total_NR_IsNull()
           Me.m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       'Not Null Value Check
       Public Sub SetWhere_Total_NR_IsNotNull()
           Me.m_DataQuery.AddCriteria("Total_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub


#End Region

#Region " property Store_ID "

       ''' <summary>
       ''' Sets the Store_ID
       ''' </summary>
       ''' <param name="value"></param>
       ''' <remarks></remarks>
       Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
           ' Store_ID follows the numeric pattern, so "0" adds no store condition and "12" adds
           ' Store_ID = 12.
           If Not String.IsNullOrEmpty(value) Then
               If Not String.IsNullOrEmpty(value.Trim) Then
                   If Not IsNumeric(value) Then
                       'do not trim.  We require an exact match
                       Exit Sub                                'A numeric data type is required
                   End If
                   If CDbl(value) <> 0 Then
                       Me.m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                   End If
               End If
           End If

       End Sub

       'Sets the Store_ID using the specified relational operator
       Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
           If Not String.IsNullOrEmpty(value) Then
               If Not String.IsNullOrEmpty(value.Trim) Then
                   If Not IsNumeric(value) Then
                       Exit Sub
                   End If
                   'Next line is for numeric value
                   Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)

               End If
           End If

       End Sub

       Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
           If Not values.Count = 0 Then
               Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
               crit.colname = "Store_ID"
               crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

       'Null Value Check
       Public Sub SetWhere_Store_ID_IsNull()
           Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       'Not Null Value Check
       Public Sub SetWhere_Store_ID_IsNotNull()
           Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub


#End Region

#Region " property Sale_DT "

       ''' <summary>
       ''' Sets the Sale_DT
       ''' </summary>
       ''' <param name="value"></param>
       ''' <remarks></remarks>
       Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
           If Not String.IsNullOrEmpty(value) Then
               If Not String.IsNullOrEmpty(value.Trim) Then
                   ' IsDate guards the CType below, which would throw on text that is not a date.
                   ' Both use the current culture to read the string.
                   If Not IsDate(value) Then
                       'do not trim.  We require an exact match
                       Exit Sub                                'A date data type is required
                   End If
                   ' This compares the full date and time. For a whole-day match use
                   ' SetWhere_Sale_DT_DateTrunc, or Range with the truncation flag.
                   Me.m_DataQuery.AddCriteria("Sale_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
               End If
           End If

       End Sub

       ''' <summary>
       ''' Sets a Data Criteria using the TruncDate logic.
       ''' </summary>
       ''' <param name="StartValue"></param>
       ''' <param name="EndValue"></param>
       ''' <remarks></remarks>
       Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
           ' The two-argument form always truncates the column, the same as passing True.
           SetWhere_Sale_DT_Range(StartValue, EndValue, True)
       End Sub

       ''' <summary>
       ''' Sets a Data Criteria using the TruncDate logic.
       ''' </summary>
       ''' <param name="StartValue"></param>
       ''' <param name="EndValue"></param>
       ''' <param name="TruncDateField"></param>
       ''' <remarks></remarks>
       Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
           ' Only StartValue is checked for blank. A blank or non-date StartValue adds nothing
           ' even when EndValue is a valid date.
           If Not String.IsNullOrEmpty(StartValue) Then
               If Not String.IsNullOrEmpty(StartValue.Trim) Then
                   ' When both are dates, the condition is Between start and end. When EndValue
                   ' is blank or not a date, the ElseIf branch gives an equality match on
                   ' StartValue alone.
                   If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                       ' The criteria is filled in place after NewQueryCriteria. No AddCriteria
                       ' call follows in this method.
                       Dim dc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                       dc.colname = "Sale_DT"
                       dc.value = CType(StartValue, Date)
                       dc.Endvalue = CType(EndValue, Date)
                       dc.op = DataqueryOps.Between
                       ' TruncDateField is passed through in both branches, so False compares
                       ' full date-time values.
                       dc.TruncDate = TruncDateField
                   ElseIf IsDate(StartValue) Then
                       Dim dc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                       dc.colname = "Sale_DT"
                       dc.value = CType(StartValue, Date)
                       dc.op = DataqueryOps._Equals
                       dc.TruncDate = TruncDateField
                       dc.DataType = "DateTime"
                   End If

               End If
           End If
       End Sub

       ''' <summary>
       ''' This is the same as SetWhere_Sale_DT_Range with only a start value and the truncation
       ''' flag True.
       ''' </summary>
       Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
           If Not String.IsNullOrEmpty(value) Then
               If Not String.IsNullOrEmpty(value.Trim) Then
                   If IsDate(value) Then

                       Dim dc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                       dc.colname = "Sale_DT"
                       dc.value = CType(value, Date)
                       dc.op = DataqueryOps._Equals
                       dc.TruncDate = True
                       dc.DataType = "DateTime"
                   End If
               End If
           End If
       End Sub



       ''' <summary>
       ''' Sets the Sale_DT using the specified relational operator
       ''' </summary>
       ''' <param name="value"></param>
       ''' <remarks></remarks>
       Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
           ' The parameter is a Date, not a String, so there is no blank or parse check and every
           ' call adds a condition. Passing Nothing gives Date.MinValue, which still adds Sale_DT
           ' > that value.
           Me.m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.GreaterThan)

       End Sub

       ''' <summary>
       ''' As with GreaterThan, there is no validation, and every call adds Sale_DT &lt; value.
       ''' </summary>
       Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
           Me.m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", DataqueryOps.LessThan)

       End Sub

       'Null Value Check
       Public Sub SetWhere_Sale_DT_IsNull()
           ' The type tag is "DateTime" to match the other Sale_DT conditions, though no date
           ' value is supplied.
           Me.m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
       End Sub

       'Not Null Value Check
       Public Sub SetWhere_Sale_DT_IsNotNull()
           Me.m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
       End Sub


#End Region

#Region " property UserNum "

	''' <summary>
	''' Sets the UserNum using the value and operator specified
	''' </summary>
	''' <param name="value"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_UserNum_Equals(ByVal value As String)
		If Not String.IsNullOrEmpty(value) Then
			If Not String.IsNullOrEmpty(value.Trim) Then
                   ' UserNum is a "String" column, so there is no numeric check or zero skip: "0"
                   ' adds UserNum = "0".
                   Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, False)
               End If

		End If
	End Sub

	'Sets the UserNum using the specified relational operator
	Public Sub SetWhere_UserNum_Contains(ByVal value As String)
		If Not String.IsNullOrEmpty(value) Then
			If Not String.IsNullOrEmpty(value.Trim) Then
				Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.Contains, True)
			End If
		End If

	End Sub
	'Sets the UserNum using the specified relational operator
	Public Sub SetWhere_UserNum_StartsWith(ByVal value As String)
		If Not String.IsNullOrEmpty(value) Then
			If Not String.IsNullOrEmpty(value.Trim) Then
				Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.StartsWith, True)
			End If
		End If

	End Sub
	'Sets the UserNum using the specified relational operator
	Public Sub SetWhere_UserNum_EndsWith(ByVal value As String)
		If Not String.IsNullOrEmpty(value) Then
			If Not String.IsNullOrEmpty(value.Trim) Then
				Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.EndsWith, True)
			End If
		End If

	End Sub
	'Sets the UserNum using the specified relational operator
	Public Sub SetWhere_UserNum_EqualsNoCase(ByVal value As String)
		If Not String.IsNullOrEmpty(value) Then
			If Not String.IsNullOrEmpty(value.Trim) Then
				Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, True)
			End If
		End If

	End Sub
	''' <summary>
	''' Sets the UserNum using the value and operator specified
	''' </summary>
	''' <param name="value"></param>
	''' <remarks></remarks>
	Public Sub SetWhere_UserNum(ByVal value As String, ByVal QueryOption As String)
		If Not String.IsNullOrEmpty(value) Then
			If Not String.IsNullOrEmpty(value.Trim) Then
				' The option codes match SetWhere_User_Name_TX. Any unknown code adds nothing,
				' and Nothing or empty gives an exact match with the False flag.
				If QueryOption = "C" Then
					Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.Contains, True)
				ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
					Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, False)
				ElseIf QueryOption = "SW" Then
					Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.StartsWith, True)
				ElseIf QueryOption = "EW" Then
					Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps.EndsWith, True)
				ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
					Me.m_DataQuery.AddCriteria("UserNum", value, "String", DataqueryOps._Equals, True)
				End If
			End If
		End If
	End Sub
       ''' <summary>
       ''' An empty list adds nothing, and a Nothing list throws on Count.
       ''' </summary>
       Public Sub SetWhere_UserNum_IN_List(ByVal values As List(Of String))
           If Not values.Count = 0 Then
               Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
               crit.colname = "UserNum"
               crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

       'Null Value Check
       Public Sub SetWhere_UserNum_IsNull()
           Me.m_DataQuery.AddCriteria("UserNum", String.Empty, "String", DataqueryOps.IsNull)
       End Sub

       'Not Null Value Check
       Public Sub SetWhere_UserNum_IsNotNull()
           Me.m_DataQuery.AddCriteria("UserNum", String.Empty, "String", DataqueryOps.IsNotNull)
       End Sub


#End Region

#Region " property Sale_Count "

       ''' <summary>
       ''' Sets the Sale_Count
       ''' </summary>
       ''' <param name="value"></param>
       ''' <remarks></remarks>
       Public Sub SetWhere_Sale_Count_Equals(ByVal value As String)
           ' As with the other numeric Equals methods, "0" adds no condition, so a count of zero
           ' cannot be matched here. Use GreaterThan or IsNull for those rows.
           If Not String.IsNullOrEmpty(value) Then
               If Not String.IsNullOrEmpty(value.Trim) Then
                   If Not IsNumeric(value) Then
                       'do not trim.  We require an exact match
                       Exit Sub                                'A numeric data type is required
                   End If
                   If CDbl(value) <> 0 Then
                       Me.m_DataQuery.AddCriteria("Sale_Count", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                   End If
               End If
           End If

       End Sub

       'Sets the Sale_Count using the specified relational operator
       Public Sub SetWhere_Sale_Count_GreaterThan(ByVal value As String)
           ' Zero is not skipped: "0" adds Sale_Count > 0.
           If Not String.IsNullOrEmpty(value) Then
               If Not String.IsNullOrEmpty(value.Trim) Then
                   If Not IsNumeric(value) Then
                       Exit Sub
                   End If
                   'Next line is for numeric value
                   Me.m_DataQuery.AddCriteria("Sale_Count", value, "Decimal", DataqueryOps.GreaterThan)

               End If
           End If

       End Sub

       ''' <summary>
       ''' An empty list adds nothing, and values must not be Nothing.
       ''' </summary>
       Public Sub SetWhere_Sale_Count_IN_List(ByVal values As List(Of String))
           If Not values.Count = 0 Then
               Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
               crit.colname = "Sale_Count"
               crit.op = DataqueryOps.InQuery
               crit.StaticInValues = values
           End If
       End Sub

       'Null Value Check
       Public Sub SetWhere_Sale_Count_IsNull()
           Me.m_DataQuery.AddCriteria("Sale_Count", String.Empty, "Decimal", DataqueryOps.IsNull)
       End Sub

       'Not Null Value Check
       Public Sub SetWhere_Sale_Count_IsNotNull()
           Me.m_DataQuery.AddCriteria("Sale_Count", String.Empty, "Decimal", DataqueryOps.IsNotNull)
       End Sub


#End Region

#End Region '' Properties

       ''' <summary>
       ''' The constructor sets nothing itself. m_DataQuery comes from BaseQueryHelper and must
       ''' exist before any SetWhere call.
       ''' </summary>
       Public Sub New()
           
       End Sub

   End Class
