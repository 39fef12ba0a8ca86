' Adds filter criteria for a user query, one column at a time, by calling AddCriteria on the
' shared m_DataQuery with a column name, the caller's value, a type label and an operator. Most
' text columns get the same set of setters: one method per operator, a dispatcher that picks the
' operator from a short option code, an IN-list builder, and null or not-null tests. The value
' setters skip null or whitespace-only input, so blank input adds nothing. Web_User_ID is handled
' as a Decimal column, with numeric checks instead of text matching.
Imports GalriVik

Partial Public Class V_UserQueryHelper
	Inherits BaseQueryHelper


#Region "Store_Name_TX"
	''' <summary>
	''' Chooses the operator from QueryOption: "C" for contains, "E" or "" for equals, "SW" for
	''' starts-with, "EW" for ends-with, and "ENC" for equals with the extra True argument. Every
	''' branch calls AddCriteria once and then exits, so a call adds at most one criterion. An
	''' option code outside these five, such as "X" or lowercase "c", matches no branch and adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)
		' The empty Then branch makes blank input a no-op. Trim is used only for this test, and
		' the untrimmed value is what gets passed on. For example, "   " is skipped, but " Main "
		' is sent with its spaces.
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			If QueryOption = "C" Then '' contains
				' The True argument is passed by the C, SW, EW and ENC branches but not by E. That
				' argument is the only difference between the E and ENC calls.
				m_DataQuery.AddCriteria("Store_Name_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
				Exit Sub
			End If
			' An empty option matches this branch first and exits here. It therefore gets plain
			' equals without the True argument, and the ENC branch below is reached only for "ENC"
			' itself.
			If QueryOption = "E" Or QueryOption = "" Then '' equals
				m_DataQuery.AddCriteria("Store_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
				Exit Sub
			End If
			If QueryOption = "SW" Then '' StartsWith
				m_DataQuery.AddCriteria("Store_Name_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
				Exit Sub
			End If
			If QueryOption = "EW" Then '' EndsWith
				m_DataQuery.AddCriteria("Store_Name_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
				Exit Sub
			End If
			If QueryOption = "ENC" Or QueryOption = "" Then '' EqualsNoCase
				m_DataQuery.AddCriteria("Store_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
				Exit Sub
			End If
		End If
	End Sub

	''' <summary>
	''' The Count check makes an empty list add nothing. A list passed as Nothing throws
	''' NullReferenceException at .Count, because there is no null guard. The criteria object comes
	''' from DataQuery.NewQueryCriteria and gets the column name, the InQuery operator and the
	''' caller's list.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
			criteria.colname = "Store_Name_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' Unlike the value setters, this method takes no argument and has no guard, so every call
	''' reaches AddCriteria. String.Empty fills the value slot.
	''' </summary>
	Public Sub SetWhere_Store_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Store_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region


#Region "Email_Username_TX"
	''' <summary>
	''' This is the same call as SetWhere_Email_Username_TX_EqualsNoCase except that the trailing
	''' True argument is left out.
	''' </summary>
	Public Sub SetWhere_Email_Username_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_Username_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	''' <summary>
	''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth argument. Equals
	''' is the only single-operator setter here that does not.
	''' </summary>
	Public Sub SetWhere_Email_Username_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_Username_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Email_Username_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_Username_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Email_Username_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_Username_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Email_Username_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_Username_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' This uses the same option codes and order as the store-name dispatcher. For example, option
	''' "SW" with value "admin" adds one StartsWith criterion and returns before the later tests
	''' run. Option "ENC" falls through the C, E, SW and EW tests before it matches.
	''' </summary>
	Public Sub SetWhere_Email_Username_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			If QueryOption = "C" Then '' contains
				m_DataQuery.AddCriteria("Email_Username_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
				Exit Sub
			End If
			If QueryOption = "E" Or QueryOption = "" Then '' equals
				m_DataQuery.AddCriteria("Email_Username_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
				Exit Sub
			End If
			If QueryOption = "SW" Then '' StartsWith
				m_DataQuery.AddCriteria("Email_Username_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
				Exit Sub
			End If
			If QueryOption = "EW" Then '' EndsWith
				m_DataQuery.AddCriteria("Email_Username_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
				Exit Sub
			End If
			If QueryOption = "ENC" Or QueryOption = "" Then '' EqualsNoCase
				m_DataQuery.AddCriteria("Email_Username_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
				Exit Sub
			End If
		End If
	End Sub

	''' <summary>
	''' The column name goes into criteria.colname rather than through AddCriteria. The operator is
	''' fixed to InQuery, so the list entries are not trimmed or checked for blanks the way single
	''' values are.
	''' </summary>
	Public Sub SetWhere_Email_Username_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
			criteria.colname = "Email_Username_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' This always adds the criterion whatever the column holds. It is the reverse test of
	''' SetWhere_Email_Username_TX_IsNotNull below.
	''' </summary>
	Public Sub SetWhere_Email_Username_TX_IsNull()
		m_DataQuery.AddCriteria("Email_Username_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Email_Username_TX_IsNotNull()
		m_DataQuery.AddCriteria("Email_Username_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region


#Region "Server_Port_TX"
	''' <summary>
	''' The port column is labelled "String", so these setters use text operators and have no
	''' numeric check. A value such as "8080" passes the same blank-only guard as any text, and a
	''' non-number such as "http" is accepted too.
	''' </summary>
	Public Sub SetWhere_Server_Port_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Server_Port_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Server_Port_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Server_Port_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	''' <summary>
	''' StartsWith on a text port compares leading characters. For example, "80" is passed as the
	''' prefix, not as a number.
	''' </summary>
	Public Sub SetWhere_Server_Port_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Server_Port_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Server_Port_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Server_Port_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Server_Port_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Server_Port_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The dispatcher for the port column behaves like the store-name one. An empty option gives
	''' plain equals, and an unknown code adds nothing.
	''' </summary>
	Public Sub SetWhere_Server_Port_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			If QueryOption = "C" Then '' contains
				m_DataQuery.AddCriteria("Server_Port_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
				Exit Sub
			End If
			If QueryOption = "E" Or QueryOption = "" Then '' equals
				m_DataQuery.AddCriteria("Server_Port_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
				Exit Sub
			End If
			If QueryOption = "SW" Then '' StartsWith
				m_DataQuery.AddCriteria("Server_Port_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
				Exit Sub
			End If
			If QueryOption = "EW" Then '' EndsWith
				m_DataQuery.AddCriteria("Server_Port_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
				Exit Sub
			End If
			If QueryOption = "ENC" Or QueryOption = "" Then '' EqualsNoCase
				m_DataQuery.AddCriteria("Server_Port_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
				Exit Sub
			End If
		End If
	End Sub

	''' <summary>
	''' This builds an InQuery criteria for the port column from a List(Of String). The values stay
	''' as strings, matching the "String" label used by the port's other setters.
	''' </summary>
	Public Sub SetWhere_Server_Port_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
			criteria.colname = "Server_Port_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Server_Port_TX_IsNull()
		m_DataQuery.AddCriteria("Server_Port_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Server_Port_TX_IsNotNull()
		m_DataQuery.AddCriteria("Server_Port_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region


#Region "Server_URL_TX"
	''' <summary>
	''' Equals passes the URL exactly as given, including any surrounding spaces that survived the
	''' trimmed blank test.
	''' </summary>
	Public Sub SetWhere_Server_URL_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Server_URL_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Server_URL_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Server_URL_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Server_URL_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Server_URL_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Server_URL_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Server_URL_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Server_URL_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Server_URL_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The option tests run in sequence without ElseIf, and each matching branch exits at once. The
	''' order matters only because "" appears in both the E and ENC tests, and the E test comes
	''' first.
	''' </summary>
	Public Sub SetWhere_Server_URL_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			If QueryOption = "C" Then '' contains
				m_DataQuery.AddCriteria("Server_URL_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
				Exit Sub
			End If
			If QueryOption = "E" Or QueryOption = "" Then '' equals
				m_DataQuery.AddCriteria("Server_URL_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
				Exit Sub
			End If
			If QueryOption = "SW" Then '' StartsWith
				m_DataQuery.AddCriteria("Server_URL_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
				Exit Sub
			End If
			If QueryOption = "EW" Then '' EndsWith
				m_DataQuery.AddCriteria("Server_URL_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
				Exit Sub
			End If
			If QueryOption = "ENC" Or QueryOption = "" Then '' EqualsNoCase
				m_DataQuery.AddCriteria("Server_URL_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
				Exit Sub
			End If
		End If
	End Sub

	''' <summary>
	''' An empty list is skipped by the Count check, while a non-empty list sets column, operator
	''' and values on a new criteria object.
	''' </summary>
	Public Sub SetWhere_Server_URL_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
			criteria.colname = "Server_URL_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Server_URL_TX_IsNull()
		m_DataQuery.AddCriteria("Server_URL_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Server_URL_TX_IsNotNull()
		m_DataQuery.AddCriteria("Server_URL_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region


#Region "Use_SSL_YN"
	''' <summary>
	''' The flag column still gets the full set of text operators. Any non-blank value is accepted,
	''' with no check that limits it to particular letters.
	''' </summary>
	Public Sub SetWhere_Use_SSL_YN_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Use_SSL_YN_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Use_SSL_YN_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Use_SSL_YN_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Use_SSL_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' With QueryOption "" and value "Y", the E branch adds an equals criterion without the True
	''' argument and exits.
	''' </summary>
	Public Sub SetWhere_Use_SSL_YN(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			If QueryOption = "C" Then '' contains
				m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
				Exit Sub
			End If
			If QueryOption = "E" Or QueryOption = "" Then '' equals
				m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
				Exit Sub
			End If
			If QueryOption = "SW" Then '' StartsWith
				m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
				Exit Sub
			End If
			If QueryOption = "EW" Then '' EndsWith
				m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
				Exit Sub
			End If
			If QueryOption = "ENC" Or QueryOption = "" Then '' EqualsNoCase
				m_DataQuery.AddCriteria("Use_SSL_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
				Exit Sub
			End If
		End If
	End Sub

	''' <summary>
	''' The list is not filtered, so blank or duplicate entries reach StaticInValues as given.
	''' </summary>
	Public Sub SetWhere_Use_SSL_YN_IN_List(ByVal values As List(Of String))
		If values.Count > 0
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
			criteria.colname = "Use_SSL_YN"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' This adds an IsNull test on the flag column. Because it is independent of
	''' SetWhere_Use_SSL_YN_IsNotNull, calling both passes both operators to AddCriteria.
	''' </summary>
	Public Sub SetWhere_Use_SSL_YN_IsNull()
		m_DataQuery.AddCriteria("Use_SSL_YN", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Use_SSL_YN_IsNotNull()
		m_DataQuery.AddCriteria("Use_SSL_YN", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region


#Region "Email_From_Display_TX"
	''' <summary>
	''' The display-name setters follow the same pattern. Blank input is ignored, and otherwise
	''' exactly one AddCriteria call is made with the operator fixed by the method.
	''' </summary>
	Public Sub SetWhere_Email_From_Display_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Email_From_Display_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Email_From_Display_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub

	''' <summary>
	''' EndsWith passes the untrimmed value. For example, a trailing space in " Sales " stays part
	''' of the suffix sent to AddCriteria.
	''' </summary>
	Public Sub SetWhere_Email_From_Display_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Email_From_Display_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' This dispatcher branches on QueryOption only after the value guard. With a blank value, even
	''' a valid option such as "C" adds nothing.
	''' </summary>
	Public Sub SetWhere_Email_From_Display_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			If QueryOption = "C" Then '' contains
				m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
				Exit Sub
			End If
			If QueryOption = "E" Or QueryOption = "" Then '' equals
				m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
				Exit Sub
			End If
			If QueryOption = "SW" Then '' StartsWith
				m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
				Exit Sub
			End If
			If QueryOption = "EW" Then '' EndsWith
				m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
				Exit Sub
			End If
			If QueryOption = "ENC" Or QueryOption = "" Then '' EqualsNoCase
				m_DataQuery.AddCriteria("Email_From_Display_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
				Exit Sub
			End If
		End If
	End Sub

	''' <summary>
	''' The check is Count &gt; 0 only. The list reference goes straight into StaticInValues without
	''' inspection.
	''' </summary>
	Public Sub SetWhere_Email_From_Display_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
			criteria.colname = "Email_From_Display_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Email_From_Display_TX_IsNull()
		m_DataQuery.AddCriteria("Email_From_Display_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Email_From_Display_TX_IsNotNull()
		m_DataQuery.AddCriteria("Email_From_Display_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region


#Region "Email_From_Name_TX"
	''' <summary>
	''' For the sender-name column, the single-operator setters are the fixed-operator versions of
	''' the dispatcher below. For example, this method matches option "E", and EqualsNoCase matches
	''' "ENC".
	''' </summary>
	Public Sub SetWhere_Email_From_Name_TX_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_Email_From_Name_TX_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_Email_From_Name_TX_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Email_From_Name_TX_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	Public Sub SetWhere_Email_From_Name_TX_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

	''' <summary>
	''' The option codes are case-sensitive string comparisons, so "sw" matches no branch and adds
	''' nothing.
	''' </summary>
	Public Sub SetWhere_Email_From_Name_TX(ByVal value As String, ByVal QueryOption As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			If QueryOption = "C" Then '' contains
				m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
				Exit Sub
			End If
			If QueryOption = "E" Or QueryOption = "" Then '' equals
				m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
				Exit Sub
			End If
			If QueryOption = "SW" Then '' StartsWith
				m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
				Exit Sub
			End If
			If QueryOption = "EW" Then '' EndsWith
				m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
				Exit Sub
			End If
			If QueryOption = "ENC" Or QueryOption = "" Then '' EqualsNoCase
				m_DataQuery.AddCriteria("Email_From_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
				Exit Sub
			End If
		End If
	End Sub

	''' <summary>
	''' The IN-list builder for the sender-name column follows the same rules. An empty list is
	''' skipped, and a null list throws at Count.
	''' </summary>
	Public Sub SetWhere_Email_From_Name_TX_IN_List(ByVal values As List(Of String))
		If values.Count > 0
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
			criteria.colname = "Email_From_Name_TX"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	Public Sub SetWhere_Email_From_Name_TX_IsNull()
		m_DataQuery.AddCriteria("Email_From_Name_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNull)
	End Sub

	''' <summary>
	''' This takes no input, so it can be called without any value from the caller.
	''' </summary>
	Public Sub SetWhere_Email_From_Name_TX_IsNotNull()
		m_DataQuery.AddCriteria("Email_From_Name_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region


#Region "Web_User_ID"
	''' <summary>
	''' Web_User_ID equality needs a numeric, non-zero value. For example, "12" becomes the Decimal
	''' 12 via CDec, while "0", "0.0" and "abc" add nothing. Zero is treated the same as blank.
	''' </summary>
	Public Sub SetWhere_Web_User_ID_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())
		Else
			' IsNumeric is tested before CDbl. Because AndAlso short-circuits, CDbl never sees a
			' non-numeric string and so cannot throw on one.
			If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
				m_DataQuery.AddCriteria("Web_User_ID", CDec(value), "Decimal", Global.GalriVik.DataqueryOps._Equals)
			End If
		End If
	End Sub

	''' <summary>
	''' Unlike Equals, this method allows zero and passes the raw string rather than a converted
	''' Decimal. For example, "0" adds a GreaterThan criterion with the value "0" under the
	''' "Decimal" label.
	''' </summary>
	Public Sub SetWhere_Web_User_ID_GreaterThan(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim())
		Else
			If IsNumeric(value)
				m_DataQuery.AddCriteria("Web_User_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
			End If
		End If
	End Sub

	''' <summary>
	''' The ID list is a List(Of String) with no IsNumeric or non-zero check on its entries, unlike
	''' SetWhere_Web_User_ID_Equals.
	''' </summary>
	Public Sub SetWhere_Web_User_ID_IN_List(ByVal values As List(Of String))
		If values.Count > 0
			Dim criteria As DataQueryCriteria = DataQuery.NewQueryCriteria
			criteria.colname = "Web_User_ID"
			criteria.op = DataqueryOps.InQuery
			criteria.StaticInValues = values
		End If
	End Sub

	''' <summary>
	''' The "Decimal" label is kept even though the value slot holds String.Empty.
	''' </summary>
	Public Sub SetWhere_Web_User_ID_IsNull()
		m_DataQuery.AddCriteria("Web_User_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNull)
	End Sub

	Public Sub SetWhere_Web_User_ID_IsNotNull()
		m_DataQuery.AddCriteria("Web_User_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.IsNotNull)
	End Sub

#End Region


#Region "RemoteMobileOrCloudUser_YN"
	''' <summary>
	''' This column has only the five single-operator setters. There is no QueryOption dispatcher,
	''' IN-list builder or null test for it.
	''' </summary>
	Public Sub SetWhere_RemoteMobileOrCloudUser_YN_Equals(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
		End If
	End Sub

	Public Sub SetWhere_RemoteMobileOrCloudUser_YN_Contains(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
		End If
	End Sub

	Public Sub SetWhere_RemoteMobileOrCloudUser_YN_StartsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", Global.GalriVik.DataqueryOps.StartsWith, True)
		End If
	End Sub

	Public Sub SetWhere_RemoteMobileOrCloudUser_YN_EndsWith(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
		End If
	End Sub

	''' <summary>
	''' This is the same as SetWhere_RemoteMobileOrCloudUser_YN_Equals apart from the trailing True
	''' argument. As with every setter here, a blank or null value adds nothing.
	''' </summary>
	Public Sub SetWhere_RemoteMobileOrCloudUser_YN_EqualsNoCase(ByVal value As String)
		If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
			Else
			m_DataQuery.AddCriteria("RemoteMobileOrCloudUser_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
		End If
	End Sub

#End Region


End Class
