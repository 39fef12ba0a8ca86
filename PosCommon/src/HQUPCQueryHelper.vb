Option Explicit On
Imports GalriVik
Partial Public Class HQUPCQueryHelper
	Inherits BaseQueryHelper
	''' <summary>
	''' Every method in this class adds at most one criterion to m_DataQuery. Methods that take text
	''' check it first and add nothing when it is Nothing, whitespace only, or not of the column's
	''' type. Callers can therefore pass raw form fields without checking them.
	''' </summary>
	Public Sub New()
		MyBase.New()
	End Sub

#Region " Column UPC_ID "

    ''' <summary>
    ''' This Method Sets the Where for Column "UPC_ID" = value;
    ''' </summary>
    ''' <param name="value">Int64</param>
    ''' <exclude/>
    Public Sub SetWhere_UPC_ID_Equals( value As String )
        ' The AndAlso chain short-circuits in this order. Trim never runs on Nothing, and the
        ' comparison with 0 only sees text that IsNumeric accepted. "0", "0.00" and " 0 " all
        ' compare equal to 0, so this method can never add a filter for id zero.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) _
            AndAlso  IsNumeric(value) AndAlso value <> 0 Then
            ' Only Equals converts with CDec before adding, so "12.0" is stored as 12D.
            ' GreaterThan hands the text on as given.
            m_DataQuery.AddCriteria("UPC_ID", CDec(value), "Decimal", DataqueryOps._Equals )
        End If
    End Sub
    ''' <summary>
    ''' This Method Sets the Where for Column "UPC_ID" greater than value
    ''' </summary>
    ''' <param name="value">Int64</param>
    ''' <exclude/>
    Public Sub SetWhere_UPC_ID_GreaterThan( value As String )
        ' There is no zero test here, unlike Equals. "0" does add a criterion: UPC_ID greater than
        ' zero.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) _
            AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("UPC_ID", value, "Decimal", DataqueryOps.GreaterThan  )
        End If
    End Sub

	''' <summary>
	''' Adds a Range if values to the where clause for collumn UPC_ID
	''' </summary>
	''' <param name="Values">List(of Int64)</param>
	''' <exclude/>
	Public Sub SetWhere_UPC_ID_IN_List( Values As List(Of String) )
		' Values must not be Nothing, because Count throws NullReferenceException on a Nothing
		' list. An empty list skips the block.
		If Values.Count > 0 Then
			Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria( )
			qc.colname = "UPC_ID"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = Values
		End If
    End Sub

	''' <summary>
	''' There is no input to check, so every call adds a null test on UPC_ID.
	''' </summary>
	Public Sub SetWhere_UPC_ID_IsNull( )
		m_DataQuery.AddCriteria("UPC_ID", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_UPC_ID_IsNotNull( )
		m_DataQuery.AddCriteria("UPC_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub
#End Region
#Region " Column UPC_TX "

    ''' <summary>
    ''' This Method Sets the Where for Column "UPC_TX" = value;
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <exclude/>
    Public Sub SetWhere_UPC_TX_Equals( value As String )
        ' Whitespace-only text is rejected, but the untrimmed value is what gets passed. " 123 "
        ' is matched with its spaces.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals )
        End If
    End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "%value%" Case sensitive
    ''' </summary>
    ''' <param name="value">Match Contining string</param>
    ''' <exclude/>
    Public Sub SetWhere_UPC_TX_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			' The trailing True is the same flag that EqualsNoCase passes. Plain Equals leaves it
			' out.
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, true)
		End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "value&lt;-anychars -&gt;" Case sensitive
    ''' </summary>
    ''' <param name="value">Match string here&lt;-anychars -&gt;</param>
    ''' <exclude/>
    Public Sub SetWhere_UPC_TX_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, true)
		End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "&lt;-anychars -&gt;value" Case sensitive
    ''' </summary>
    ''' <param name="value">Match &lt;-anychars -&gt;string here</param>
    ''' <exclude/>
    Public Sub SetWhere_UPC_TX_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, true)
        End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "value" Case insensitive
    ''' </summary>
    ''' <param name="value">Match string here</param>
    ''' <exclude/>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, true)
        End If
	End Sub

    ''' <summary>
    ''' Sets UPC_TX to where clause using the object being passed
    ''' </summary>
    ''' <param name="QueryOption">Queriable Values: "C" Contains, "E" Equals, "SW" Starts With, "EW" Ends With, "ENC" Equals No Case</param>
    ''' <exclude/>
    Public Sub SetWhere_UPC_TX(value As String, QueryOption As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			' VB compares a Nothing string as equal to "", so a Nothing QueryOption takes the
			' Equals branch. Any code not listed matches no Case, and no criterion is added
			' without an error.
			Select Case QueryOption
				Case "C"
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, true)
				' Case clauses are tried in order and the first match wins. An empty option code
				' lands here, with plain Equals and no trailing flag.
				Case "E", ""
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
				Case "SW"
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, true)
				Case "EW"
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, true)
				Case "ENC", ""
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, true)
            End Select
		End If
	End Sub


	''' <summary>
	''' Adds a Range if values to the where clause for collumn UPC_TX
	''' </summary>
	''' <param name="Values">List(of String)</param>
	''' <exclude/>
	Public Sub SetWhere_UPC_TX_IN_List( Values As List(Of String) )
		' A Nothing list throws at Count. An empty list skips the block.
		If Values.Count > 0 Then
			Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria( )
			qc.colname = "UPC_TX"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = Values
		End If
    End Sub

	''' <summary>
	''' Each call adds an unconditional null test on UPC_TX.
	''' </summary>
	Public Sub SetWhere_UPC_TX_IsNull( )
		m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_UPC_TX_IsNotNull( )
		m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub
#End Region
#Region " Column Item_ID "

    ''' <summary>
    ''' This Method Sets the Where for Column "Item_ID" = value;
    ''' </summary>
    ''' <param name="value">Int64</param>
    ''' <exclude/>
    Public Sub SetWhere_Item_ID_Equals( value As String )
        ' This is the same guard as UPC_ID. Nothing, blank, non-numeric and zero-valued input add
        ' no Item_ID filter, so a zero id can't be searched by equality.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) _
            AndAlso  IsNumeric(value) AndAlso value <> 0 Then
            ' CDec is reached only after IsNumeric passed, so it cannot fail on non-numeric text
            ' here.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals )
        End If
    End Sub
    ''' <summary>
    ''' This Method Sets the Where for Column "Item_ID" greater than value
    ''' </summary>
    ''' <param name="value">Int64</param>
    ''' <exclude/>
    Public Sub SetWhere_Item_ID_GreaterThan( value As String )
        ' Zero is accepted here. "0" yields Item_ID greater than zero.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) _
            AndAlso IsNumeric(value) Then
            ' The text is forwarded without conversion, unlike Equals.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan  )
        End If
    End Sub

	''' <summary>
	''' Adds a Range if values to the where clause for collumn Item_ID
	''' </summary>
	''' <param name="Values">List(of Int64)</param>
	''' <exclude/>
	Public Sub SetWhere_Item_ID_IN_List( Values As List(Of String) )
		' Values must be non-Nothing, and an empty list skips the block.
		If Values.Count > 0 Then
			Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria( )
			qc.colname = "Item_ID"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = Values
		End If
    End Sub

	''' <summary>
	''' Unconditional; every call adds an Item_ID null test.
	''' </summary>
	Public Sub SetWhere_Item_ID_IsNull( )
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_Item_ID_IsNotNull( )
		m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub
#End Region
#Region " Column Primary_YN "

    ''' <summary>
    ''' This Method Sets the Where for Column "Primary_YN" = value;
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <exclude/>
    Public Sub SetWhere_Primary_YN_Equals( value As String )
        ' The value is matched as text, so "Y", "y" and "Y " are different inputs here. The
        ' leading and trailing spaces survive because only the check trims.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals )
        End If
    End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "%value%" Case sensitive
    ''' </summary>
    ''' <param name="value">Match Contining string</param>
    ''' <exclude/>
    Public Sub SetWhere_Primary_YN_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.Contains, true)
		End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "value&lt;-anychars -&gt;" Case sensitive
    ''' </summary>
    ''' <param name="value">Match string here&lt;-anychars -&gt;</param>
    ''' <exclude/>
    Public Sub SetWhere_Primary_YN_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.StartsWith, true)
		End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "&lt;-anychars -&gt;value" Case sensitive
    ''' </summary>
    ''' <param name="value">Match &lt;-anychars -&gt;string here</param>
    ''' <exclude/>
    Public Sub SetWhere_Primary_YN_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.EndsWith, true)
        End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "value" Case insensitive
    ''' </summary>
    ''' <param name="value">Match string here</param>
    ''' <exclude/>
    Public Sub SetWhere_Primary_YN_EqualsNoCase(value As String)
		' The only difference from SetWhere_Primary_YN_Equals is the trailing True flag.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals, true)
        End If
	End Sub

    ''' <summary>
    ''' Sets Primary_YN to where clause using the object being passed
    ''' </summary>
    ''' <param name="QueryOption">Queriable Values: "C" Contains, "E" Equals, "SW" Starts With, "EW" Ends With, "ENC" Equals No Case</param>
    ''' <exclude/>
    Public Sub SetWhere_Primary_YN(value As String, QueryOption As String)
		' An empty or Nothing QueryOption reaches Equals. An unknown code adds nothing.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			Select Case QueryOption
				Case "C"
                    m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.Contains, true)
				Case "E", ""
                    m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals)
				Case "SW"
                    m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.StartsWith, true)
				Case "EW"
                    m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.EndsWith, true)
				Case "ENC", ""
                    m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals, true)
            End Select
		End If
	End Sub


	''' <summary>
	''' Adds a Range if values to the where clause for collumn Primary_YN
	''' </summary>
	''' <param name="Values">List(of String)</param>
	''' <exclude/>
	Public Sub SetWhere_Primary_YN_IN_List( Values As List(Of String) )
		' A Nothing list throws at Count, and an empty one skips the block.
		If Values.Count > 0 Then
			Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria( )
			qc.colname = "Primary_YN"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = Values
		End If
    End Sub

	''' <summary>
	''' Every call adds a Primary_YN null test. There is no input to reject.
	''' </summary>
	Public Sub SetWhere_Primary_YN_IsNull( )
		m_DataQuery.AddCriteria("Primary_YN", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_Primary_YN_IsNotNull( )
		m_DataQuery.AddCriteria("Primary_YN", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub
#End Region
#Region " Column Ref_UPC_CD "

    ''' <summary>
    ''' This Method Sets the Where for Column "Ref_UPC_CD" = value;
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <exclude/>
    Public Sub SetWhere_Ref_UPC_CD_Equals( value As String )
        ' Whitespace-only input is ignored, and other input is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
            m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps._Equals )
        End If
    End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "%value%" Case sensitive
    ''' </summary>
    ''' <param name="value">Match Contining string</param>
    ''' <exclude/>
    Public Sub SetWhere_Ref_UPC_CD_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps.Contains, true)
		End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "value&lt;-anychars -&gt;" Case sensitive
    ''' </summary>
    ''' <param name="value">Match string here&lt;-anychars -&gt;</param>
    ''' <exclude/>
    Public Sub SetWhere_Ref_UPC_CD_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps.StartsWith, true)
		End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "&lt;-anychars -&gt;value" Case sensitive
    ''' </summary>
    ''' <param name="value">Match &lt;-anychars -&gt;string here</param>
    ''' <exclude/>
    Public Sub SetWhere_Ref_UPC_CD_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps.EndsWith, true)
        End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "value" Case insensitive
    ''' </summary>
    ''' <param name="value">Match string here</param>
    ''' <exclude/>
    Public Sub SetWhere_Ref_UPC_CD_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps._Equals, true)
        End If
	End Sub

    ''' <summary>
    ''' Sets Ref_UPC_CD to where clause using the object being passed
    ''' </summary>
    ''' <param name="QueryOption">Queriable Values: "C" Contains, "E" Equals, "SW" Starts With, "EW" Ends With, "ENC" Equals No Case</param>
    ''' <exclude/>
    Public Sub SetWhere_Ref_UPC_CD(value As String, QueryOption As String)
		' The dispatch is the same as UPC_TX: the first matching Case wins, and an unrecognised
		' code adds no criterion.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			Select Case QueryOption
				Case "C"
                    m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps.Contains, true)
				Case "E", ""
                    m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps._Equals)
				Case "SW"
                    m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps.StartsWith, true)
				Case "EW"
                    m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps.EndsWith, true)
				Case "ENC", ""
                    m_DataQuery.AddCriteria("Ref_UPC_CD", value, "String", DataqueryOps._Equals, true)
            End Select
		End If
	End Sub


	''' <summary>
	''' Adds a Range if values to the where clause for collumn Ref_UPC_CD
	''' </summary>
	''' <param name="Values">List(of String)</param>
	''' <exclude/>
	Public Sub SetWhere_Ref_UPC_CD_IN_List( Values As List(Of String) )
		' Values must not be Nothing. An empty list skips the block.
		If Values.Count > 0 Then
			Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria( )
			qc.colname = "Ref_UPC_CD"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = Values
		End If
    End Sub

	''' <summary>
	''' Every call adds a Ref_UPC_CD null test.
	''' </summary>
	Public Sub SetWhere_Ref_UPC_CD_IsNull( )
		m_DataQuery.AddCriteria("Ref_UPC_CD", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_Ref_UPC_CD_IsNotNull( )
		m_DataQuery.AddCriteria("Ref_UPC_CD", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub
#End Region
#Region " Column Creat_DT "

    ''' <summary>
    ''' This Method Sets the Where for Column "Creat_DT" = value;
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <exclude/>
    Public Sub SetWhere_Creat_DT_Equals( value As String )
        ' IsDate runs before CDate, so CDate is never reached with unparseable text. Both parse
        ' with the current culture, so day and month order follows the machine's regional
        ' settings. TruncDate is not set here, unlike DateTrunc, so the time part of the value is
        ' kept.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) _
            AndAlso  IsDate( value ) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate( value ), "DateTime", DataqueryOps._Equals )
        End If
    End Sub

    ''' <summary>
    ''' Creates a date range for coltype DateTime, if only StartValue is given, the EndValue will default to Equals
    ''' </summary>
    ''' <param name="StartValue">Start of search</param>
    ''' <param name="EndValue">End of Search</param>
    ''' <remarks> Date Field will be Truncated to remove time</remarks>
    ''' <exclude/>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
		' This two-argument form always truncates. Pass False to the three-argument overload to
		' compare full timestamps.
		SetWhere_Creat_DT_Range(StartValue, EndValue, true)
	End Sub

    ''' <summary>
    ''' Creates a date range for coltype DateTime, if only StartValue is given, the EndValue will default to Equals
    ''' </summary>
    ''' <param name="StartValue">Start of search</param>
    ''' <param name="EndValue">End of Search</param>
    ''' <remarks> Date field is truncated only when TruncDateField is True</remarks>
    ''' <exclude/>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		' A start value is required. With a blank or Nothing start, nothing is added, even when
		' EndValue is a valid date.
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty( StartValue.Trim ) Then
			' Both ends must parse to get Between. IsDate(Nothing) is False, so a Nothing or
			' unparseable EndValue drops to the Equals branch below. The order of the two ends is
			' not checked: an end earlier than the start is passed as given.
			If IsDate( StartValue ) AndAlso IsDate( EndValue ) Then
				Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname= "Creat_DT"
				qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            Else
				' An unparseable start with any end adds nothing at all.
				If IsDate( StartValue ) Then
					Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    qc.colname = "Creat_DT"
                    qc.value = CDate(StartValue)
					qc.op = DataqueryOps._Equals
					qc.TruncDate = TruncDateField
                    qc.DataType = "DateTime"
                End If
			End If
		End If
	End Sub

    ''' <summary>
    ''' Sets the Where Clause for Column "Creat_DT = value" truncated to remove the time
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <exclude/>
    Public Sub SetWhere_Creat_DT_DateTrunc( value As String )
        ' This works like SetWhere_Creat_DT_Equals, except TruncDate is always True. A value with
        ' a time part is matched on its date only.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) _
            AndAlso  IsDate( value ) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' This Method Sets the Where for Column "Creat_DT" greater than value
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <exclude/>
    Public Sub SetWhere_Creat_DT_GreaterThan( value As DateTime )
        ' DateTime is a value type, so passing Nothing gives DateTime.MinValue, and no check is
        ' made. With MinValue, the filter only rules out values at or below it.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan )
    End Sub

    ''' <summary>
    ''' This Method Sets the Where for Column "Creat_DT" less than value
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <exclude/>
    Public Sub SetWhere_Creat_DT_LessThan( value As DateTime )
        ' Nothing here is also DateTime.MinValue. The criterion is added unconditionally.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

	Public Sub SetWhere_Creat_DT_IsNull( )
		' Each call adds a Creat_DT null test regardless of any other Creat_DT criteria already
		' added.
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_Creat_DT_IsNotNull( )
		m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull )
	End Sub
#End Region
#Region " Column Creat_BY "

    ''' <summary>
    ''' This Method Sets the Where for Column "Creat_BY" = value;
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <exclude/>
    Public Sub SetWhere_Creat_BY_Equals( value As String )
        ' Only the presence check trims. The value is forwarded with any surrounding spaces.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals )
        End If
    End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "%value%" Case sensitive
    ''' </summary>
    ''' <param name="value">Match Contining string</param>
    ''' <exclude/>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, true)
		End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "value&lt;-anychars -&gt;" Case sensitive
    ''' </summary>
    ''' <param name="value">Match string here&lt;-anychars -&gt;</param>
    ''' <exclude/>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, true)
		End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "&lt;-anychars -&gt;value" Case sensitive
    ''' </summary>
    ''' <param name="value">Match &lt;-anychars -&gt;string here</param>
    ''' <exclude/>
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, true)
        End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "value" Case insensitive
    ''' </summary>
    ''' <param name="value">Match string here</param>
    ''' <exclude/>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, true)
        End If
	End Sub

    ''' <summary>
    ''' Sets Creat_BY to where clause using the object being passed
    ''' </summary>
    ''' <param name="QueryOption">Queriable Values: "C" Contains, "E" Equals, "SW" Starts With, "EW" Ends With, "ENC" Equals No Case</param>
    ''' <exclude/>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
		' A Nothing or empty option falls to case-sensitive Equals. An unlisted code silently adds
		' nothing.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			Select Case QueryOption
				Case "C"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, true)
				Case "E", ""
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
				Case "SW"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, true)
				Case "EW"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, true)
				Case "ENC", ""
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, true)
            End Select
		End If
	End Sub


	''' <summary>
	''' Adds a Range if values to the where clause for collumn Creat_BY
	''' </summary>
	''' <param name="Values">List(of String)</param>
	''' <exclude/>
	Public Sub SetWhere_Creat_BY_IN_List( Values As List(Of String) )
		' Values must not be Nothing. An empty list skips the block.
		If Values.Count > 0 Then
			Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria( )
			qc.colname = "Creat_BY"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = Values
		End If
    End Sub

	''' <summary>
	''' Every call adds a Creat_BY null test.
	''' </summary>
	Public Sub SetWhere_Creat_BY_IsNull( )
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_Creat_BY_IsNotNull( )
		m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub
#End Region
#Region " Column Mod_DT "

    ''' <summary>
    ''' This Method Sets the Where for Column "Mod_DT" = value;
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <exclude/>
    Public Sub SetWhere_Mod_DT_Equals( value As String )
        ' IsDate guards CDate, and parsing follows the current culture. The time part is kept
        ' because TruncDate is not set.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) _
            AndAlso  IsDate( value ) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate( value ), "DateTime", DataqueryOps._Equals )
        End If
    End Sub

    ''' <summary>
    ''' Creates a date range for coltype DateTime, if only StartValue is given, the EndValue will default to Equals
    ''' </summary>
    ''' <param name="StartValue">Start of search</param>
    ''' <param name="EndValue">End of Search</param>
    ''' <remarks> Date Field will be Truncated to remove time</remarks>
    ''' <exclude/>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
		' This defaults to truncation, the same as the Creat_DT two-argument range.
		SetWhere_Mod_DT_Range(StartValue, EndValue, true)
	End Sub

    ''' <summary>
    ''' Creates a date range for coltype DateTime, if only StartValue is given, the EndValue will default to Equals
    ''' </summary>
    ''' <param name="StartValue">Start of search</param>
    ''' <param name="EndValue">End of Search</param>
    ''' <remarks> Date field is truncated only when TruncDateField is True</remarks>
    ''' <exclude/>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		' A blank start adds nothing, even if EndValue is a date.
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty( StartValue.Trim ) Then
			' Between is used only when both ends parse. A Nothing or bad end falls back to Equals
			' on the start alone, and the order of the ends is not checked.
			If IsDate( StartValue ) AndAlso IsDate( EndValue ) Then
				Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname= "Mod_DT"
				qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            Else
				' If the start does not parse, no criterion is added.
				If IsDate( StartValue ) Then
					Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    qc.colname = "Mod_DT"
                    qc.value = CDate(StartValue)
					qc.op = DataqueryOps._Equals
					qc.TruncDate = TruncDateField
                    qc.DataType = "DateTime"
                End If
			End If
		End If
	End Sub

    ''' <summary>
    ''' Sets the Where Clause for Column "Mod_DT = value" truncated to remove the time
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <exclude/>
    Public Sub SetWhere_Mod_DT_DateTrunc( value As String )
        ' TruncDate is forced to True, so only the date part of the value matters.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) _
            AndAlso  IsDate( value ) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' This Method Sets the Where for Column "Mod_DT" greater than value
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <exclude/>
    Public Sub SetWhere_Mod_DT_GreaterThan( value As DateTime )
        ' Nothing arrives as DateTime.MinValue, and it is added without a check.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan )
    End Sub

    ''' <summary>
    ''' This Method Sets the Where for Column "Mod_DT" less than value
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <exclude/>
    Public Sub SetWhere_Mod_DT_LessThan( value As DateTime )
        ' This is unconditional; a Nothing argument becomes DateTime.MinValue.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

	Public Sub SetWhere_Mod_DT_IsNull( )
		' Every call adds a Mod_DT null test.
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_Mod_DT_IsNotNull( )
		m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull )
	End Sub
#End Region
#Region " Column Mod_BY "

    ''' <summary>
    ''' This Method Sets the Where for Column "Mod_BY" = value;
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <exclude/>
    Public Sub SetWhere_Mod_BY_Equals( value As String )
        ' Whitespace-only input adds nothing. Other input keeps its spaces.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals )
        End If
    End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "%value%" Case sensitive
    ''' </summary>
    ''' <param name="value">Match Contining string</param>
    ''' <exclude/>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, true)
		End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "value&lt;-anychars -&gt;" Case sensitive
    ''' </summary>
    ''' <param name="value">Match string here&lt;-anychars -&gt;</param>
    ''' <exclude/>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, true)
		End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "&lt;-anychars -&gt;value" Case sensitive
    ''' </summary>
    ''' <param name="value">Match &lt;-anychars -&gt;string here</param>
    ''' <exclude/>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, true)
        End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "value" Case insensitive
    ''' </summary>
    ''' <param name="value">Match string here</param>
    ''' <exclude/>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, true)
        End If
	End Sub

    ''' <summary>
    ''' Sets Mod_BY to where clause using the object being passed
    ''' </summary>
    ''' <param name="QueryOption">Queriable Values: "C" Contains, "E" Equals, "SW" Starts With, "EW" Ends With, "ENC" Equals No Case</param>
    ''' <exclude/>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
		' The first matching Case wins, so "" always goes to Equals. Unknown codes add nothing.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			Select Case QueryOption
				Case "C"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, true)
				Case "E", ""
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
				Case "SW"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, true)
				Case "EW"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, true)
				Case "ENC", ""
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, true)
            End Select
		End If
	End Sub


	''' <summary>
	''' Adds a Range if values to the where clause for collumn Mod_BY
	''' </summary>
	''' <param name="Values">List(of String)</param>
	''' <exclude/>
	Public Sub SetWhere_Mod_BY_IN_List( Values As List(Of String) )
		' A Nothing list throws at Count. An empty list skips the block.
		If Values.Count > 0 Then
			Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria( )
			qc.colname = "Mod_BY"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = Values
		End If
    End Sub

	''' <summary>
	''' Every call adds a Mod_BY null test.
	''' </summary>
	Public Sub SetWhere_Mod_BY_IsNull( )
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_Mod_BY_IsNotNull( )
		m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub
#End Region
#Region " Column Activ_YN "

    ''' <summary>
    ''' This Method Sets the Where for Column "Activ_YN" = value;
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <exclude/>
    Public Sub SetWhere_Activ_YN_Equals( value As String )
        ' This is a plain text comparison, so case and surrounding spaces in the input are part of
        ' the match value.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals )
        End If
    End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "%value%" Case sensitive
    ''' </summary>
    ''' <param name="value">Match Contining string</param>
    ''' <exclude/>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, true)
		End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "value&lt;-anychars -&gt;" Case sensitive
    ''' </summary>
    ''' <param name="value">Match string here&lt;-anychars -&gt;</param>
    ''' <exclude/>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, true)
		End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "&lt;-anychars -&gt;value" Case sensitive
    ''' </summary>
    ''' <param name="value">Match &lt;-anychars -&gt;string here</param>
    ''' <exclude/>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, true)
        End If
	End Sub

    ''' <summary>
    ''' This will add a like clause to the where statement. "value" Case insensitive
    ''' </summary>
    ''' <param name="value">Match string here</param>
    ''' <exclude/>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, true)
        End If
	End Sub

    ''' <summary>
    ''' Sets Activ_YN to where clause using the object being passed
    ''' </summary>
    ''' <param name="QueryOption">Queriable Values: "C" Contains, "E" Equals, "SW" Starts With, "EW" Ends With, "ENC" Equals No Case</param>
    ''' <exclude/>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
		' Nothing or "" as the option picks Equals. An unrecognised option adds no criterion.
		If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) Then
			Select Case QueryOption
				Case "C"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, true)
				Case "E", ""
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
				Case "SW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, true)
				Case "EW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, true)
				Case "ENC", ""
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, true)
            End Select
		End If
	End Sub


	''' <summary>
	''' Adds a Range if values to the where clause for collumn Activ_YN
	''' </summary>
	''' <param name="Values">List(of String)</param>
	''' <exclude/>
	Public Sub SetWhere_Activ_YN_IN_List( Values As List(Of String) )
		' Values must be non-Nothing, and an empty list skips the block.
		If Values.Count > 0 Then
			Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria( )
			qc.colname = "Activ_YN"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = Values
		End If
    End Sub

	''' <summary>
	''' Every call adds an Activ_YN null test.
	''' </summary>
	Public Sub SetWhere_Activ_YN_IsNull( )
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_Activ_YN_IsNotNull( )
		m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull )
	End Sub
#End Region
#Region " Column StoreLiveCloud_UPC_ID "

    ''' <summary>
    ''' This Method Sets the Where for Column "StoreLiveCloud_UPC_ID" = value;
    ''' </summary>
    ''' <param name="value">Int64</param>
    ''' <exclude/>
    Public Sub SetWhere_StoreLiveCloud_UPC_ID_Equals( value As String )
        ' The guard is the same as the other id columns. Blank, non-numeric and zero-valued text
        ' is dropped, so a zero StoreLiveCloud_UPC_ID can't be matched by equality here; IsNull is
        ' a separate test.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) _
            AndAlso  IsNumeric(value) AndAlso value <> 0 Then
            ' CDec runs only after IsNumeric succeeded.
            m_DataQuery.AddCriteria("StoreLiveCloud_UPC_ID", CDec(value), "Decimal", DataqueryOps._Equals )
        End If
    End Sub
    ''' <summary>
    ''' This Method Sets the Where for Column "StoreLiveCloud_UPC_ID" greater than value
    ''' </summary>
    ''' <param name="value">Int64</param>
    ''' <exclude/>
    Public Sub SetWhere_StoreLiveCloud_UPC_ID_GreaterThan( value As String )
        ' There is no zero test. "0" adds a greater-than-zero criterion, and the text is passed
        ' unconverted.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) _
            AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("StoreLiveCloud_UPC_ID", value, "Decimal", DataqueryOps.GreaterThan  )
        End If
    End Sub

	''' <summary>
	''' Adds a Range if values to the where clause for collumn StoreLiveCloud_UPC_ID
	''' </summary>
	''' <param name="Values">List(of Int64)</param>
	''' <exclude/>
	Public Sub SetWhere_StoreLiveCloud_UPC_ID_IN_List( Values As List(Of String) )
		' A Nothing list throws at Count. An empty list skips the block.
		If Values.Count > 0 Then
			Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria( )
			qc.colname = "StoreLiveCloud_UPC_ID"
			qc.op = DataqueryOps.InQuery
			qc.StaticInValues = Values
		End If
    End Sub

	''' <summary>
	''' Every call adds a StoreLiveCloud_UPC_ID null test.
	''' </summary>
	Public Sub SetWhere_StoreLiveCloud_UPC_ID_IsNull( )
		m_DataQuery.AddCriteria("StoreLiveCloud_UPC_ID", String.Empty, "Decimal", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_StoreLiveCloud_UPC_ID_IsNotNull( )
		m_DataQuery.AddCriteria("StoreLiveCloud_UPC_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull )
	End Sub
#End Region
#Region " Column StoreLiveCloud_LastLocalUpdate_DT "

    ''' <summary>
    ''' This Method Sets the Where for Column "StoreLiveCloud_LastLocalUpdate_DT" = value;
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <exclude/>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals( value As String )
        ' Parsing is culture-dependent through IsDate and CDate. Without TruncDate the full
        ' timestamp is compared.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) _
            AndAlso  IsDate( value ) Then
            m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CDate( value ), "DateTime", DataqueryOps._Equals )
        End If
    End Sub

    ''' <summary>
    ''' Creates a date range for coltype DateTime, if only StartValue is given, the EndValue will default to Equals
    ''' </summary>
    ''' <param name="StartValue">Start of search</param>
    ''' <param name="EndValue">End of Search</param>
    ''' <remarks> Date Field will be Truncated to remove time</remarks>
    ''' <exclude/>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue As String, EndValue As String)
		' The two-argument range always truncates the date field.
		SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, true)
	End Sub

    ''' <summary>
    ''' Creates a date range for coltype DateTime, if only StartValue is given, the EndValue will default to Equals
    ''' </summary>
    ''' <param name="StartValue">Start of search</param>
    ''' <param name="EndValue">End of Search</param>
    ''' <remarks> Date field is truncated only when TruncDateField is True</remarks>
    ''' <exclude/>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
		' StartValue is mandatory. A blank start adds no criterion whatever EndValue holds.
		If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty( StartValue.Trim ) Then
			' Both ends parse: Between. Otherwise only the start is used, as an Equals, and
			' end-before-start is not rejected.
			If IsDate( StartValue ) AndAlso IsDate( EndValue ) Then
				Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
				qc.colname= "StoreLiveCloud_LastLocalUpdate_DT"
				qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            Else
				' An unparseable start adds nothing.
				If IsDate( StartValue ) Then
					Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    qc.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    qc.value = CDate(StartValue)
					qc.op = DataqueryOps._Equals
					qc.TruncDate = TruncDateField
                    qc.DataType = "DateTime"
                End If
			End If
		End If
	End Sub

    ''' <summary>
    ''' Sets the Where Clause for Column "StoreLiveCloud_LastLocalUpdate_DT = value" truncated to remove the time
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <exclude/>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc( value As String )
        ' TruncDate is always True here, so this matches on the date only.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty( value.Trim ) _
            AndAlso  IsDate( value ) Then
            Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            qc.colname = "StoreLiveCloud_LastLocalUpdate_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' This Method Sets the Where for Column "StoreLiveCloud_LastLocalUpdate_DT" greater than value
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <exclude/>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan( value As DateTime )
        ' There is no check on the argument; Nothing becomes DateTime.MinValue.
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.GreaterThan )
    End Sub

    ''' <summary>
    ''' This Method Sets the Where for Column "StoreLiveCloud_LastLocalUpdate_DT" less than value
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <exclude/>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan( value As DateTime )
        ' This is added unconditionally. A Nothing argument is DateTime.MinValue.
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull( )
		' Every call adds a null test on StoreLiveCloud_LastLocalUpdate_DT.
		m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNull )
	End Sub

	Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull( )
		m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull )
	End Sub
#End Region
End Class
