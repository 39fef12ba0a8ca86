Imports GalriVik


Partial Public Class LocalItemQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region " Amnt_NR "

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Amnt_NR
    ''' using the greater than operator: [Amnt_NR greater than value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)


        ' Whitespace-only or non-numeric input adds nothing, and the caller is not told.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) _
         AndAlso IsNumeric(value) Then

            ' IsNumeric is the only check. The original string, not a converted number, is what is
            ' stored, tagged "Decimal".
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Amnt_NR
    ''' using the IS NULL operator: [Amnt_NR IS NULL]
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()

        ' String.Empty fills the value slot only, since IS NULL takes no operand.
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region " PriceChange_DT "

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PriceChange_DT
    ''' using the equality operator: [PriceChange_DT equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_PriceChange_DT_Equals(ByVal value As String)
        
        ' Whitespace-only and non-date strings add no condition, and the caller gets no sign that
        ' the filter was skipped.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) _
         AndAlso IsDate(value) Then
            
            ' CType on a String is the same conversion as CDate. No truncation is requested, so a
            ' date-only string converts to midnight of that day. Use the DateTrunc method to
            ' compare by day.
            m_DataQuery.AddCriteria("PriceChange_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
            
        End If
    
    End Sub
    
    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PriceChange_DT
    ''' </summary>
    ''' <param name="StartValue">
    ''' The value to use as the start of the range: greater-than-or-equal when
    ''' <paramref name="EndValue" /> is non-empty, or exact equality when it is
    ''' empty.
    ''' </param>
    ''' <param name="EndValue">
    ''' The value to use as the end of the range: less-than-or-equal when
    ''' non-empty, or ignored when empty.
    ''' </param>
    ''' <remarks>
    ''' If <paramref name="EndValue" /> is not empty, this method adds a
    ''' predicate equivalent to the SQL BETWEEN operator: [PriceChange_DT]
    ''' is greater than or equal to <paramref name="StartValue" />, and less
    ''' than or equal to <paramref name="EndValue" />.
    ''' If <paramref name="EndValue" /> is empty, the predicate simplifies to
    ''' exact equality.
    ''' </remarks>
    Public Sub SetWhere_PriceChange_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' This form always truncates the time part. A caller whose data store cannot truncate a
        ' date field has to use the three-argument overload with False.
        SetWhere_PriceChange_DT_Range(StartValue, EndValue, TruncDateField:=True)

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PriceChange_DT
    ''' </summary>
    ''' <param name="StartValue">
    ''' The value to use as the start of the range: greater-than-or-equal when
    ''' <paramref name="EndValue" /> is non-empty, or exact equality when it is
    ''' empty.
    ''' </param>
    ''' <param name="EndValue">
    ''' The value to use as the end of the range: less-than-or-equal when
    ''' non-empty, or ignored when empty.
    ''' </param>
    ''' <param name="TruncDateField">
    ''' If true, the default, the query truncates the time portion of the
    ''' date field by using a SQL BETWEEN operator; otherwise, the condition does
    ''' not truncate the time portion of the date field. Not all data stores
    ''' can truncate a date field.
    ''' </param>
    ''' <remarks>
    ''' If <paramref name="EndValue" /> is not empty, this method adds a
    ''' predicate equivalent to the SQL BETWEEN operator: [PriceChange_DT]
    ''' is greater than or equal to <paramref name="StartValue" />, and less
    ''' than or equal to <paramref name="EndValue" />.
    ''' If <paramref name="EndValue" /> is empty, the predicate simplifies to
    ''' exact equality.
    ''' </remarks>
    Public Sub SetWhere_PriceChange_DT_Range(ByVal StartValue As String, ByVal EndValue As String, _
                                        ByVal TruncDateField As Boolean)

        ' A blank or Nothing StartValue adds no condition at all, even when EndValue holds a valid
        ' date. An end date on its own never filters.
        if not ((StartValue Is Nothing) OrElse String.IsNullOrEmpty(StartValue.Trim())) Then

           ' IsDate returns False for Nothing, for "" and for unparseable text. An empty, missing
           ' or bad EndValue therefore falls to the equality branch below without any error. For
           ' example, a valid start with EndValue "" gives PriceChange_DT = start rather than a
           ' range.
           if isdate(StartValue) andalso isdate(EndValue) then

                dim LocalCriteria as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                LocalCriteria.colname="PriceChange_DT"
                ' IsDate and CDate read the string with the same current-culture rules, so text
                ' that passed the check converts here without throwing. The same text can name a
                ' different day under another culture.
                LocalCriteria.value = CDate(StartValue)
                ' Start and end are not compared. A start later than the end is passed through
                ' unchanged.
                LocalCriteria.EndValue = CDate(EndValue)
                LocalCriteria.op = DataqueryOps.Between
                ' The caller chooses truncation here. The two-argument overload always passes
                ' True.
                LocalCriteria.TruncDate = TruncDateField

            Elseif IsDate(StartValue) then

                ' Reached only when StartValue is a date and EndValue is not, including an empty
                ' EndValue.
                dim LocalCriteria as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                LocalCriteria.colname="PriceChange_DT"
                LocalCriteria.value = CDate(StartValue)
                LocalCriteria.op = DataqueryOps._Equals
                LocalCriteria.TruncDate = TruncDateField
                LocalCriteria.DataType="DateTime"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PriceChange_DT
    ''' using the equality operator on the trunc(): [trunc(PriceChange_DT) equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_PriceChange_DT_DateTrunc(ByVal value As String)

        ' The trimmed text is used only for the blank test. IsDate and CDate see the original
        ' string.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) _
         AndAlso IsDate(value) Then
                
            Dim LocalDataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            LocalDataQueryCriteria.colname = "PriceChange_DT"
            LocalDataQueryCriteria.value = CDate(value)
            LocalDataQueryCriteria.op = DataqueryOps._Equals
            ' Truncation is forced on here whatever the caller wants. This is what separates this
            ' method from the Equals method, which passes no truncation setting.
            LocalDataQueryCriteria.TruncDate = True
            LocalDataQueryCriteria.DataType = "DateTime"
            
        End If

    End Sub
    
    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PriceChange_DT
    ''' using the greater than operator: [PriceChange_DT greater than value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_PriceChange_DT_GreaterThan(ByVal value As DateTime)

        ' DateTime is a value type, so there is no missing-value case here. An unset argument
        ' arrives as DateTime.MinValue and is used as the bound.
        m_DataQuery.AddCriteria("PriceChange_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PriceChange_DT
    ''' using the IS NULL operator: [PriceChange_DT IS NULL]
    ''' </summary>
    Public Sub SetWhere_PriceChange_DT_IsNull()

        ' String.Empty fills the value slot only, since IS NULL takes no operand.
        m_DataQuery.AddCriteria("PriceChange_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

#End Region

#Region " PriceEnd_DT "

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PriceEnd_DT
    ''' using the equality operator: [PriceEnd_DT equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_PriceEnd_DT_Equals(ByVal value As String)
        
        ' Blank or non-date input is dropped without an error.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) _
         AndAlso IsDate(value) Then
            
            ' Same conversion as CDate, with no truncation requested. A date-only string becomes
            ' midnight of that day.
            m_DataQuery.AddCriteria("PriceEnd_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
            
        End If
    
    End Sub
    
    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PriceEnd_DT
    ''' </summary>
    ''' <param name="StartValue">
    ''' The value to use as the start of the range: greater-than-or-equal when
    ''' <paramref name="EndValue" /> is non-empty, or exact equality when it is
    ''' empty.
    ''' </param>
    ''' <param name="EndValue">
    ''' The value to use as the end of the range: less-than-or-equal when
    ''' non-empty, or ignored when empty.
    ''' </param>
    ''' <remarks>
    ''' If <paramref name="EndValue" /> is not empty, this method adds a
    ''' predicate equivalent to the SQL BETWEEN operator: [PriceEnd_DT]
    ''' is greater than or equal to <paramref name="StartValue" />, and less
    ''' than or equal to <paramref name="EndValue" />.
    ''' If <paramref name="EndValue" /> is empty, the predicate simplifies to
    ''' exact equality.
    ''' </remarks>
    Public Sub SetWhere_PriceEnd_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' Always truncates; pass False through the three-argument overload for stores that cannot
        ' truncate a date field.
        SetWhere_PriceEnd_DT_Range(StartValue, EndValue, TruncDateField:=True)

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PriceEnd_DT
    ''' </summary>
    ''' <param name="StartValue">
    ''' The value to use as the start of the range: greater-than-or-equal when
    ''' <paramref name="EndValue" /> is non-empty, or exact equality when it is
    ''' empty.
    ''' </param>
    ''' <param name="EndValue">
    ''' The value to use as the end of the range: less-than-or-equal when
    ''' non-empty, or ignored when empty.
    ''' </param>
    ''' <param name="TruncDateField">
    ''' If true, the default, the query truncates the time portion of the
    ''' date field by using a SQL BETWEEN operator; otherwise, the condition does
    ''' not truncate the time portion of the date field. Not all data stores
    ''' can truncate a date field.
    ''' </param>
    ''' <remarks>
    ''' If <paramref name="EndValue" /> is not empty, this method adds a
    ''' predicate equivalent to the SQL BETWEEN operator: [PriceEnd_DT]
    ''' is greater than or equal to <paramref name="StartValue" />, and less
    ''' than or equal to <paramref name="EndValue" />.
    ''' If <paramref name="EndValue" /> is empty, the predicate simplifies to
    ''' exact equality.
    ''' </remarks>
    Public Sub SetWhere_PriceEnd_DT_Range(ByVal StartValue As String, ByVal EndValue As String, _
                                        ByVal TruncDateField As Boolean)

        ' As with PriceChange_DT, a blank StartValue adds nothing, whatever EndValue holds.
        if not ((StartValue Is Nothing) OrElse String.IsNullOrEmpty(StartValue.Trim())) Then

           ' An empty, Nothing or unparseable EndValue fails IsDate and drops to plain equality on
           ' the start date.
           if isdate(StartValue) andalso isdate(EndValue) then

                dim LocalCriteria as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                LocalCriteria.colname="PriceEnd_DT"
                LocalCriteria.value = CDate(StartValue)
                ' No check that the end follows the start; reversed bounds are passed on as given.
                LocalCriteria.EndValue = CDate(EndValue)
                LocalCriteria.op = DataqueryOps.Between
                LocalCriteria.TruncDate = TruncDateField

            Elseif IsDate(StartValue) then

                ' Reached only when the start parses as a date and the end does not.
                dim LocalCriteria as GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                LocalCriteria.colname="PriceEnd_DT"
                LocalCriteria.value = CDate(StartValue)
                LocalCriteria.op = DataqueryOps._Equals
                LocalCriteria.TruncDate = TruncDateField
                LocalCriteria.DataType="DateTime"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PriceEnd_DT
    ''' using the equality operator on the trunc(): [trunc(PriceEnd_DT) equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_PriceEnd_DT_DateTrunc(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) _
         AndAlso IsDate(value) Then
                
            Dim LocalDataQueryCriteria As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            LocalDataQueryCriteria.colname = "PriceEnd_DT"
            LocalDataQueryCriteria.value = CDate(value)
            LocalDataQueryCriteria.op = DataqueryOps._Equals
            ' Forced on, as in the PriceChange_DT version. Use the Equals method for a comparison
            ' that keeps the time part.
            LocalDataQueryCriteria.TruncDate = True
            LocalDataQueryCriteria.DataType = "DateTime"
            
        End If

    End Sub
    
    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PriceEnd_DT
    ''' using the greater than operator: [PriceEnd_DT greater than value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_PriceEnd_DT_GreaterThan(ByVal value As DateTime)

        ' No validation: any DateTime, including DateTime.MinValue, becomes the lower bound.
        m_DataQuery.AddCriteria("PriceEnd_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PriceEnd_DT
    ''' using the IS NULL operator: [PriceEnd_DT IS NULL]
    ''' </summary>
    Public Sub SetWhere_PriceEnd_DT_IsNull()

        ' String.Empty fills the value slot only, since IS NULL takes no operand.
        m_DataQuery.AddCriteria("PriceEnd_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub

#End Region

#Region " Mix_Name_TX "

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mix_Name_TX
    ''' using the equality operator: [Mix_Name_TX equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Mix_Name_TX_Equals(ByVal value As String)

        ' A whitespace-only value adds nothing. The value itself is passed untrimmed, so leading
        ' or trailing spaces take part in the match.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' No case flag is passed here, unlike EqualsNoCase below.
            m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mix_Name_TX
    ''' using the contains operator: [Mix_Name_TX contains value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Mix_Name_TX_Contains(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' The same True flag that EqualsNoCase uses, so the substring match is requested
            ' without regard to case.
            m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub


    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mix_Name_TX
    ''' using the starts with operator: [Mix_Name_TX starts with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Mix_Name_TX_StartsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mix_Name_TX
    ''' using the ends with operator: [Mix_Name_TX ends with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Mix_Name_TX_EndsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mix_Name_TX
    ''' using the equality operator without regard to case: [Mix_Name_TX equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Mix_Name_TX_EqualsNoCase(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' The trailing True is the only difference from SetWhere_Mix_Name_TX_Equals.
            m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub
    
    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mix_Name_TX
    ''' </summary>
    ''' <param name="value">The value to use in the condition</param>
    ''' <param name="QueryOption">
    ''' The type of SQL WHERE condition to add to the query for Mix_Name_TX:
    ''' "C" adds the contains operator ([Mix_Name_TX contains value]); 
    ''' "E" or String.Empty adds the equality operator ([Mix_Name_TX equals value]); 
    ''' "SW" adds the starts with operator ([Mix_Name_TX starts with value]); 
    ''' "EW" adds the ends with operator ([Mix_Name_TX ends with value]); 
    ''' "ENC" adds the equality operator without regard to case ([Mix_Name_TX equals value])
    ''' </param>
    Public Sub SetWhere_Mix_Name_TX(ByVal value As String, ByVal QueryOption As String)
        
        ' A blank value adds nothing, whatever QueryOption says.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' QueryOption is compared with the VB = operator, under which Nothing equals
            ' String.Empty. An option that matches no branch adds no condition and raises no
            ' error.
            If QueryOption = "C" Then

                ' The trailing True is the flag that separates EqualsNoCase from Equals. Contains,
                ' starts-with and ends-with are therefore all requested without regard to case.
                m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                ' This branch takes "E", "" and Nothing. A missing option gives the same call as
                ' SetWhere_Mix_Name_TX_Equals, without the trailing True flag.
                m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" gets here, because the "E" test earlier in the chain already takes
                ' the empty option.
                m_DataQuery.AddCriteria("Mix_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mix_Name_TX
    ''' using the IS NULL operator: [Mix_Name_TX IS NULL]
    ''' </summary>
    Public Sub SetWhere_Mix_Name_TX_IsNull()

        ' The text filters above reject blank values, so this is the only method here that filters
        ' on a missing Mix_Name_TX.
        m_DataQuery.AddCriteria("Mix_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region " UPC "

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for UPC
    ''' using the equality operator: [UPC equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_UPC_Equals(ByVal value As String)

        ' Blank input adds nothing. Non-blank input is passed untrimmed, spaces included.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' Exact match with no case flag. UPC is treated as text, so leading zeros are kept.
            m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for UPC
    ''' using the contains operator: [UPC contains value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_UPC_Contains(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub


    ''' <summary>
    ''' Add a SQL WHERE condition to the query for UPC
    ''' using the starts with operator: [UPC starts with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_UPC_StartsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for UPC
    ''' using the ends with operator: [UPC ends with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_UPC_EndsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for UPC
    ''' using the equality operator without regard to case: [UPC equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_UPC_EqualsNoCase(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' The trailing True is the only difference from SetWhere_UPC_Equals.
            m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for UPC
    ''' </summary>
    ''' <param name="value">The value to use in the condition</param>
    ''' <param name="QueryOption">
    ''' The type of SQL WHERE condition to add to the query for UPC:
    ''' "C" adds the contains operator ([UPC contains value]); 
    ''' "E" or String.Empty adds the equality operator ([UPC equals value]); 
    ''' "SW" adds the starts with operator ([UPC starts with value]); 
    ''' "EW" adds the ends with operator ([UPC ends with value]); 
    ''' "ENC" adds the equality operator without regard to case ([UPC equals value])
    ''' </param>
    Public Sub SetWhere_UPC(ByVal value As String, ByVal QueryOption As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' Options are tested in order. Nothing or "" is taken by the "E" branch, and an
            ' unknown option adds no condition.
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" reaches this branch; the earlier "E" test takes the empty option.
                m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for UPC
    ''' using the IS NULL operator: [UPC IS NULL]
    ''' </summary>
    Public Sub SetWhere_UPC_IsNull()

        ' The only way here to filter on a missing UPC, since blank values are rejected elsewhere.
        m_DataQuery.AddCriteria("UPC", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region " PLU "

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PLU
    ''' using the equality operator: [PLU equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_PLU_Equals(ByVal value As String)

        ' Blank input adds nothing. Non-blank input is passed untrimmed.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' PLU is tagged "String", so values such as "0042" and "42" are distinct.
            m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PLU
    ''' using the contains operator: [PLU contains value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_PLU_Contains(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub


    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PLU
    ''' using the starts with operator: [PLU starts with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_PLU_StartsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PLU
    ''' using the ends with operator: [PLU ends with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_PLU_EndsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PLU
    ''' using the equality operator without regard to case: [PLU equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_PLU_EqualsNoCase(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' The trailing True is the only difference from SetWhere_PLU_Equals.
            m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PLU
    ''' </summary>
    ''' <param name="value">The value to use in the condition</param>
    ''' <param name="QueryOption">
    ''' The type of SQL WHERE condition to add to the query for PLU:
    ''' "C" adds the contains operator ([PLU contains value]); 
    ''' "E" or String.Empty adds the equality operator ([PLU equals value]); 
    ''' "SW" adds the starts with operator ([PLU starts with value]); 
    ''' "EW" adds the ends with operator ([PLU ends with value]); 
    ''' "ENC" adds the equality operator without regard to case ([PLU equals value])
    ''' </param>
    Public Sub SetWhere_PLU(ByVal value As String, ByVal QueryOption As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' Nothing and "" select the "E" branch. An unrecognised option adds nothing.
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" reaches this branch; the earlier "E" test takes the empty option.
                m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for PLU
    ''' using the IS NULL operator: [PLU IS NULL]
    ''' </summary>
    Public Sub SetWhere_PLU_IsNull()

        ' The only way here to filter on a missing PLU.
        m_DataQuery.AddCriteria("PLU", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region " AutoSku "

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for AutoSku
    ''' using the equality operator: [AutoSku equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_AutoSku_Equals(ByVal value As String)

        ' Blank input adds nothing. Non-blank input is passed untrimmed.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for AutoSku
    ''' using the contains operator: [AutoSku contains value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_AutoSku_Contains(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub


    ''' <summary>
    ''' Add a SQL WHERE condition to the query for AutoSku
    ''' using the starts with operator: [AutoSku starts with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_AutoSku_StartsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for AutoSku
    ''' using the ends with operator: [AutoSku ends with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_AutoSku_EndsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for AutoSku
    ''' using the equality operator without regard to case: [AutoSku equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_AutoSku_EqualsNoCase(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' The trailing True is the only difference from SetWhere_AutoSku_Equals.
            m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for AutoSku
    ''' </summary>
    ''' <param name="value">The value to use in the condition</param>
    ''' <param name="QueryOption">
    ''' The type of SQL WHERE condition to add to the query for AutoSku:
    ''' "C" adds the contains operator ([AutoSku contains value]); 
    ''' "E" or String.Empty adds the equality operator ([AutoSku equals value]); 
    ''' "SW" adds the starts with operator ([AutoSku starts with value]); 
    ''' "EW" adds the ends with operator ([AutoSku ends with value]); 
    ''' "ENC" adds the equality operator without regard to case ([AutoSku equals value])
    ''' </param>
    Public Sub SetWhere_AutoSku(ByVal value As String, ByVal QueryOption As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' Nothing and "" select the "E" branch. An unrecognised option adds nothing.
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" reaches this branch; the earlier "E" test takes the empty option.
                m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for AutoSku
    ''' using the IS NULL operator: [AutoSku IS NULL]
    ''' </summary>
    Public Sub SetWhere_AutoSku_IsNull()

        ' The only way here to filter on a missing AutoSku.
        m_DataQuery.AddCriteria("AutoSku", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region " Ref_Custom_ID "

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Ref_Custom_ID
    ''' using the equality operator: [Ref_Custom_ID equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)

        ' Only the blank test uses the trimmed text. The untrimmed string goes to IsNumeric and to
        ' both conversions.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) _
         AndAlso IsNumeric(value) Then

            ' Zero counts as "no filter". "0", "0.00" and "-0" all add nothing, so this method
            ' cannot select rows whose Ref_Custom_ID is zero. CDbl serves only this test; the
            ' stored value is converted separately.
            If CDbl(value) <> 0 Then

                ' IsNumeric and CDbl accept a string of digits far beyond Decimal's range, such as
                ' 1 followed by 40 zeros. Converting that to Decimal here throws instead of
                ' skipping the filter.
                m_DataQuery.AddCriteria("Ref_Custom_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Ref_Custom_ID
    ''' using the greater than operator: [Ref_Custom_ID greater than value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)


        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) _
         AndAlso IsNumeric(value) Then

            ' The text is passed as is and tagged "Decimal"; no conversion happens in this method.
            ' Unlike Equals, zero is accepted as a bound.
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Ref_Custom_ID
    ''' using the IS NULL operator: [Ref_Custom_ID IS NULL]
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IsNull()

        ' String.Empty fills the value slot only; the condition needs no operand.
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region " Custom "

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Custom
    ''' using the equality operator: [Custom equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Custom_Equals(ByVal value As String)

        ' Blank input adds nothing. Non-blank input is passed untrimmed.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Custom
    ''' using the contains operator: [Custom contains value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Custom_Contains(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub


    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Custom
    ''' using the starts with operator: [Custom starts with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Custom_StartsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Custom
    ''' using the ends with operator: [Custom ends with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Custom_EndsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Custom
    ''' using the equality operator without regard to case: [Custom equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' The trailing True is the only difference from SetWhere_Custom_Equals.
            m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Custom
    ''' </summary>
    ''' <param name="value">The value to use in the condition</param>
    ''' <param name="QueryOption">
    ''' The type of SQL WHERE condition to add to the query for Custom:
    ''' "C" adds the contains operator ([Custom contains value]); 
    ''' "E" or String.Empty adds the equality operator ([Custom equals value]); 
    ''' "SW" adds the starts with operator ([Custom starts with value]); 
    ''' "EW" adds the ends with operator ([Custom ends with value]); 
    ''' "ENC" adds the equality operator without regard to case ([Custom equals value])
    ''' </param>
    Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' Nothing and "" select the "E" branch. An unrecognised option adds nothing.
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" reaches this branch; the earlier "E" test takes the empty option.
                m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Custom
    ''' using the IS NULL operator: [Custom IS NULL]
    ''' </summary>
    Public Sub SetWhere_Custom_IsNull()

        ' The only way here to filter on a missing Custom value.
        m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region " Unit_Name_TX "

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Unit_Name_TX
    ''' using the equality operator: [Unit_Name_TX equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)

        ' Blank input adds nothing. Non-blank input is passed untrimmed.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Unit_Name_TX
    ''' using the contains operator: [Unit_Name_TX contains value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub


    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Unit_Name_TX
    ''' using the starts with operator: [Unit_Name_TX starts with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Unit_Name_TX
    ''' using the ends with operator: [Unit_Name_TX ends with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Unit_Name_TX
    ''' using the equality operator without regard to case: [Unit_Name_TX equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' The trailing True is the only difference from SetWhere_Unit_Name_TX_Equals.
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Unit_Name_TX
    ''' </summary>
    ''' <param name="value">The value to use in the condition</param>
    ''' <param name="QueryOption">
    ''' The type of SQL WHERE condition to add to the query for Unit_Name_TX:
    ''' "C" adds the contains operator ([Unit_Name_TX contains value]); 
    ''' "E" or String.Empty adds the equality operator ([Unit_Name_TX equals value]); 
    ''' "SW" adds the starts with operator ([Unit_Name_TX starts with value]); 
    ''' "EW" adds the ends with operator ([Unit_Name_TX ends with value]); 
    ''' "ENC" adds the equality operator without regard to case ([Unit_Name_TX equals value])
    ''' </param>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' Nothing and "" select the "E" branch. An unrecognised option adds nothing.
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" reaches this branch; the earlier "E" test takes the empty option.
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Unit_Name_TX
    ''' using the IS NULL operator: [Unit_Name_TX IS NULL]
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()

        ' The only way here to filter on a missing Unit_Name_TX.
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region " Mfg_Type_Name_TX "

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mfg_Type_Name_TX
    ''' using the equality operator: [Mfg_Type_Name_TX equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Mfg_Type_Name_TX_Equals(ByVal value As String)

        ' Blank input adds nothing. Non-blank input is passed untrimmed.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mfg_Type_Name_TX
    ''' using the contains operator: [Mfg_Type_Name_TX contains value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Mfg_Type_Name_TX_Contains(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub


    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mfg_Type_Name_TX
    ''' using the starts with operator: [Mfg_Type_Name_TX starts with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Mfg_Type_Name_TX_StartsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mfg_Type_Name_TX
    ''' using the ends with operator: [Mfg_Type_Name_TX ends with value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Mfg_Type_Name_TX_EndsWith(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mfg_Type_Name_TX
    ''' using the equality operator without regard to case: [Mfg_Type_Name_TX equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Mfg_Type_Name_TX_EqualsNoCase(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' The trailing True is the only difference from SetWhere_Mfg_Type_Name_TX_Equals.
            m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mfg_Type_Name_TX
    ''' </summary>
    ''' <param name="value">The value to use in the condition</param>
    ''' <param name="QueryOption">
    ''' The type of SQL WHERE condition to add to the query for Mfg_Type_Name_TX:
    ''' "C" adds the contains operator ([Mfg_Type_Name_TX contains value]); 
    ''' "E" or String.Empty adds the equality operator ([Mfg_Type_Name_TX equals value]); 
    ''' "SW" adds the starts with operator ([Mfg_Type_Name_TX starts with value]); 
    ''' "EW" adds the ends with operator ([Mfg_Type_Name_TX ends with value]); 
    ''' "ENC" adds the equality operator without regard to case ([Mfg_Type_Name_TX equals value])
    ''' </param>
    Public Sub SetWhere_Mfg_Type_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' Nothing and "" select the "E" branch. An unrecognised option adds nothing.
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" reaches this branch; the earlier "E" test takes the empty option.
                m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mfg_Type_Name_TX
    ''' using the IS NULL operator: [Mfg_Type_Name_TX IS NULL]
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_Name_TX_IsNull()

        ' The only way here to filter on a missing Mfg_Type_Name_TX.
        m_DataQuery.AddCriteria("Mfg_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region " Mfg_Type_CD "

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mfg_Type_CD
    ''' using the equality operator: [Mfg_Type_CD equals value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Mfg_Type_CD_Equals(ByVal value As String)

        ' Mfg_Type_CD offers only equality and contains. There is no prefix, suffix, no-case or IS
        ' NULL method for it.
        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' Exact match with no case flag. Blank input was rejected above.
            m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Add a SQL WHERE condition to the query for Mfg_Type_CD
    ''' using the contains operator: [Mfg_Type_CD contains value]
    ''' </summary>
    ''' <param name="value">The value to compare against</param>
    Public Sub SetWhere_Mfg_Type_CD_Contains(ByVal value As String)

        If Not ((value Is Nothing) OrElse String.IsNullOrEmpty(value.Trim())) Then

            ' Passes the True flag, so this substring match is requested without regard to case,
            ' while Equals is not.
            m_DataQuery.AddCriteria("Mfg_Type_CD", value, "String", DataqueryOps.Contains, True)

        End If

    End Sub


#End Region

End Class
