Imports GalriVik

''' <summary>
''' Adds filter criteria for the settings view to the query held by the base class. Each call adds
''' to that same query. Most methods silently add nothing when their input is Nothing, blank or
''' unparsable. The list methods instead require a non-Nothing list, and the numeric Equals methods
''' throw when CDec overflows.
''' </summary>
Public Class V_Pos_Settings_ManagerQueryHelper
    Inherits BaseQueryHelper


#Region "Criteria"
    ''' <summary>
    ''' Setzt gezielt auf ein Feld ein Criteria das Alle Datensätze findet welche in diesem Feld den angegebenen Wert enthalten oder eben nicht gesetzt (leer) sind
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Store_ID_IsOrIsNull(value As String)

        ' Two criteria are built in a fixed order. The first opens a parenthesis and carries the
        ' OR link; the second closes the parenthesis. Read together, with value "5" they express
        ' (Store_ID = 5 OR Store_ID IS NULL), so records tied to that store and records tied to no
        ' store both match. Swapping the two blocks or dropping either paren flag changes how the
        ' OR groups with the other criteria in the query.
        Dim cr = DataQuery.NewQueryCriteria()
        With cr
            .colname = "Store_ID"
            .op = DataqueryOps._Equals
            ' value is not checked. Nothing, an empty string or non-numeric text still produces
            ' both criteria, and the text is passed as given, without the CDec conversion that
            ' SetWhere_Store_ID_Equals applies.
            .value = value
            .StartParen = True
            ' The OR is set on the opening criterion, which links it to the IS NULL criterion that
            ' follows. The closing criterion sets no link of its own.
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        End With

        ' cr is reused for the closing half. Nothing below touches the first criterion again, so
        ' its settings stay as made above.
        cr = DataQuery.NewQueryCriteria()
        With cr
            .colname = "Store_ID"
            .op = DataqueryOps.isnull
            ' EndParen must sit on the last criterion of the pair. Putting it on the first would
            ' leave the IS NULL test outside the group.
            .EndParen = True
        End With

    End Sub

    ''' <summary>
    ''' Setzt gezielt auf ein Feld ein Criteria das Alle Datensätze findet welche in diesem Feld den angegebenen Wert enthalten oder eben nicht gesetzt (leer) sind
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    Public Sub SetWhere_Reg_No_NR_IsOrIsNull(value As String)

        ' Same two-part pattern as SetWhere_Store_ID_IsOrIsNull, applied to Reg_No_NR. With value
        ' "3" the pair reads (Reg_No_NR = 3 OR Reg_No_NR IS NULL). An empty or Nothing value is
        ' not filtered out here either.
        Dim cr = DataQuery.NewQueryCriteria()
        With cr
            .colname = "Reg_No_NR"
            .op = DataqueryOps._Equals
            .value = value
            .StartParen = True
            ' The OR link on the opening criterion is what joins it to the IS NULL test. Without
            ' it the two criteria would no longer form an either-or.
            .DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        End With

        ' The closing half carries EndParen. Keep it after the opening half so the parentheses
        ' pair up.
        cr = DataQuery.NewQueryCriteria()
        With cr
            .colname = "Reg_No_NR"
            .op = DataqueryOps.isnull
            .EndParen = True
        End With

    End Sub

    ''' <summary>
    ''' Setzt gezielt auf SETTING_ID eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_SETTING_ID_Equals(value As String)
        ' Null, empty, whitespace-only, non-numeric and zero input add no criterion, so an ID of 0
        ' cannot be searched for through this method. AndAlso short-circuits, so CDbl only runs on
        ' text that IsNumeric accepted. CDec converts using the current culture, for example "42"
        ' becomes 42D. A numeric string beyond the Decimal range, such as "1E+30", passes
        ' IsNumeric and CDbl, and then CDec throws OverflowException.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("SETTING_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf SETTING_ID eine GreaterThan-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_SETTING_ID_GreaterThan(value As String)
        ' Same null, empty and numeric checks as Equals, but zero is accepted, so "0" yields
        ' SETTING_ID > 0. The text itself is handed on, not the CDec result, so the Decimal
        ' overflow in Equals does not arise here.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("SETTING_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf SETTING_ID eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von SETTING_IDs in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_SETTING_ID_IN_List(values As List(Of String))
        ' values must not be Nothing, because Count is read before anything else. An empty list
        ' adds no criterion at all rather than an IN with no members.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "SETTING_ID"
            cr.op = DataqueryOps.InQuery
            ' The caller's list object is stored, not a copy. Adding to or clearing it after this
            ' call changes what this criterion holds. Entries are not trimmed, checked for numbers
            ' or deduplicated here.
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf SETTING_ID eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_SETTING_ID_IsNull()
        ' Takes no input. String.Empty only fills the value argument of AddCriteria, and the
        ' isnull operator carries the test.
        m_DataQuery.AddCriteria("SETTING_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf SETTING_ID eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_SETTING_ID_IsNotNull()
        ' Counterpart of SetWhere_SETTING_ID_IsNull with the notnull operator. Calling both adds
        ' two contradictory criteria, and nothing here prevents that.
        m_DataQuery.AddCriteria("SETTING_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf Name_TX eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        ' A whitespace-only value adds nothing. Any other value is passed untrimmed, so " abc " is
        ' compared with its spaces. No case flag is passed, which is what separates this from
        ' SetWhere_Name_TX_EqualsNoCase.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Name_TX eine Contains-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains, StartsWith and EndsWith all pass the same trailing True that EqualsNoCase
            ' uses. The value is passed untrimmed, so surrounding spaces become part of the
            ' pattern.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Name_TX eine StartsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same emptiness rule and trailing flag as SetWhere_Name_TX_Contains, with the
            ' startswith operator.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Name_TX eine EndsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same emptiness rule and trailing flag as SetWhere_Name_TX_Contains, with the
            ' endssswith operator.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Name_TX eine EqualsNoCase-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Same operator as SetWhere_Name_TX_Equals. The trailing True is the only difference
            ' and makes this the case-insensitive form.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Evaluates provided values to create a matching search Query
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para>
    ''' </summary>
    ''' <param name="value">The value</param>
    ''' <param name="QueryOption">This will define how to build the Query</param>
    ''' <remarks>The Query Option Options as String values are:
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para></remarks>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        ' A null or whitespace-only value adds nothing, whatever QueryOption says. Options are
        ' compared exactly and case-sensitively, so "c" is not "C". An option that matches no case
        ' adds no criterion.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                ' Select Case takes the first case that matches. An empty or Nothing QueryOption
                ' (VB string comparison treats Nothing as "") therefore lands here as an exact,
                ' case-sensitive match.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Name_TX eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von Name_TXs in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        ' values must not be Nothing, because Count is read first. An empty list adds nothing.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "Name_TX"
            cr.op = DataqueryOps.InQuery
            ' Stores the caller's list itself. Later changes to that list show up in this
            ' criterion.
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Name_TX eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Name_TX_IsNull()
        ' No input. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Name_TX eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf Value_Tx eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Value_Tx_Equals(value As String)
        ' Same rules as SetWhere_Name_TX_Equals. Whitespace-only input adds nothing, otherwise the
        ' value goes in untrimmed and case-sensitive.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Value_Tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Value_Tx eine Contains-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Value_Tx_Contains(value As String)
        ' Untrimmed value with the same trailing flag as SetWhere_Value_Tx_EqualsNoCase.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Value_Tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Value_Tx eine StartsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Value_Tx_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Value_Tx", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Value_Tx eine EndsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Value_Tx_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Value_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Value_Tx eine EqualsNoCase-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Value_Tx_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the trailing True differs from SetWhere_Value_Tx_Equals.
            m_DataQuery.AddCriteria("Value_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Evaluates provided values to create a matching search Query
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para>
    ''' </summary>
    ''' <param name="value">The value</param>
    ''' <param name="QueryOption">This will define how to build the Query</param>
    ''' <remarks>The Query Option Options as String values are:
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para></remarks>
    Public Sub SetWhere_Value_Tx(value As String, QueryOption As String)
        ' Nothing or blank value adds nothing regardless of QueryOption. Unknown or differently
        ' cased options add nothing too.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Value_Tx", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing QueryOption is served by this first matching case, giving an
                ' exact, case-sensitive match.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Value_Tx", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Value_Tx", value, "String", DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Value_Tx", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Value_Tx", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Value_Tx eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von Value_Txs in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_Value_Tx_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing, and a non-empty one is stored by
        ' reference, not copied.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "Value_Tx"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Value_Tx eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Value_Tx_IsNull()
        m_DataQuery.AddCriteria("Value_Tx", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Value_Tx eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Value_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Value_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf Store_ID eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Store_ID_Equals(value As String)
        ' Same checks as SetWhere_SETTING_ID_Equals. Zero and non-numeric text add nothing, and
        ' "7" becomes 7D. A string beyond the Decimal range throws OverflowException in CDec.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Store_ID eine GreaterThan-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Store_ID_GreaterThan(value As String)
        ' Zero is accepted here, unlike Equals, so "0" gives Store_ID > 0. The text is passed on
        ' without CDec.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Store_ID eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von Store_IDs in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing. The list is stored by reference,
        ' so later edits by the caller are seen.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "Store_ID"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Store_ID eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Store_ID_IsNull()
        ' Matches only records with no store. To match a given store or no store in one step, use
        ' SetWhere_Store_ID_IsOrIsNull.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Store_ID eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf REG_NO_NR eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_REG_NO_NR_Equals(value As String)
        ' Same checks as SetWhere_SETTING_ID_Equals: zero, blank and non-numeric input add
        ' nothing, and overflow beyond Decimal throws in CDec.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("REG_NO_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf REG_NO_NR eine GreaterThan-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_REG_NO_NR_GreaterThan(value As String)
        ' Zero is accepted, so "0" gives REG_NO_NR > 0. The value stays text.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("REG_NO_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf REG_NO_NR eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von REG_NO_NRs in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_REG_NO_NR_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing. The caller's list is kept, not
        ' copied.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "REG_NO_NR"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf REG_NO_NR eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_REG_NO_NR_IsNull()
        ' Matches only records with no register number. For a given number or none, use
        ' SetWhere_Reg_No_NR_IsOrIsNull.
        m_DataQuery.AddCriteria("REG_NO_NR", String.Empty, "Decimal", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf REG_NO_NR eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_REG_NO_NR_IsNotNull()
        m_DataQuery.AddCriteria("REG_NO_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf ENCRYPT_YN eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_ENCRYPT_YN_Equals(value As String)
        ' Same emptiness rule as SetWhere_Name_TX_Equals. The value is not restricted to any set
        ' of letters here and is compared untrimmed and case-sensitively.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ENCRYPT_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf ENCRYPT_YN eine Contains-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_ENCRYPT_YN_Contains(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ENCRYPT_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf ENCRYPT_YN eine StartsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_ENCRYPT_YN_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ENCRYPT_YN", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf ENCRYPT_YN eine EndsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_ENCRYPT_YN_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("ENCRYPT_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf ENCRYPT_YN eine EqualsNoCase-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_ENCRYPT_YN_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the trailing True differs from SetWhere_ENCRYPT_YN_Equals.
            m_DataQuery.AddCriteria("ENCRYPT_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Evaluates provided values to create a matching search Query
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para>
    ''' </summary>
    ''' <param name="value">The value</param>
    ''' <param name="QueryOption">This will define how to build the Query</param>
    ''' <remarks>The Query Option Options as String values are:
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para></remarks>
    Public Sub SetWhere_ENCRYPT_YN(value As String, QueryOption As String)
        ' Blank value adds nothing. QueryOption must match one of the listed codes exactly, or
        ' nothing is added.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("ENCRYPT_YN", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing QueryOption falls into this case first, so it means exact,
                ' case-sensitive equality.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("ENCRYPT_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("ENCRYPT_YN", value, "String", DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("ENCRYPT_YN", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("ENCRYPT_YN", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf ENCRYPT_YN eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von ENCRYPT_YNs in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_ENCRYPT_YN_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing, and the list is stored by
        ' reference.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "ENCRYPT_YN"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf ENCRYPT_YN eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_ENCRYPT_YN_IsNull()
        m_DataQuery.AddCriteria("ENCRYPT_YN", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf ENCRYPT_YN eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_ENCRYPT_YN_IsNotNull()
        m_DataQuery.AddCriteria("ENCRYPT_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf Ref_POS_Settings_Type_CD eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_Equals(value As String)
        ' Same rules as SetWhere_Name_TX_Equals: whitespace-only input adds nothing, other input
        ' is compared untrimmed and case-sensitively.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Ref_POS_Settings_Type_CD eine Contains-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_Contains(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Ref_POS_Settings_Type_CD eine StartsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Ref_POS_Settings_Type_CD eine EndsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Ref_POS_Settings_Type_CD eine EqualsNoCase-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the trailing True differs from SetWhere_Ref_POS_Settings_Type_CD_Equals.
            m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Evaluates provided values to create a matching search Query
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para>
    ''' </summary>
    ''' <param name="value">The value</param>
    ''' <param name="QueryOption">This will define how to build the Query</param>
    ''' <remarks>The Query Option Options as String values are:
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para></remarks>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD(value As String, QueryOption As String)
        ' Blank value adds nothing. Option codes are case-sensitive, and an unknown code adds
        ' nothing.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", DataqueryOps.Contains, True)
                ' The first case to match an empty or Nothing QueryOption, so that input means
                ' exact, case-sensitive equality.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Ref_POS_Settings_Type_CD eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von Ref_POS_Settings_Type_CDs in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing. The stored list is the caller's
        ' own instance.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "Ref_POS_Settings_Type_CD"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Ref_POS_Settings_Type_CD eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Ref_POS_Settings_Type_CD eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf Creat_DT eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        ' Blank or unparsable text adds nothing. IsDate and CDate parse using the current culture,
        ' so the same string can be accepted on one machine and rejected on another. No TruncDate
        ' flag is set, in contrast to SetWhere_Creat_DT_DateTrunc, which sets it for the same
        ' equality.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Setzt gezielt auf Creat_DT eine Range-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="StartValue">Value to search for as start of range.</param>
    ''' <param name="EndValue">Value to search for as end of range.</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        ' The two-argument form always passes True for truncation. Call the three-argument form to
        ' leave truncation off.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Creat_DT eine Range-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="StartValue">Value to search for as start of range.</param>
    ''' <param name="EndValue">Value to search for as end of range.</param>
    ''' <param name="TruncDateField">Flag indicating if date should be truncated before evaluating</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' StartValue decides everything. If it is Nothing or blank, nothing is added even when
        ' EndValue is a valid date. If it is not a date, nothing is added either.
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' With both ends parsable, a single range criterion spans StartValue to EndValue.
            ' Their order is not checked here, so a start after the end is passed on as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim cr = m_DataQuery.NewQueryCriteria()
                cr.colname = "Creat_DT"
                cr.value = CDate(StartValue)
                cr.Endvalue = CDate(EndValue)
                cr.op = DataqueryOps.Between
                cr.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim cr = m_DataQuery.NewQueryCriteria()
                cr.colname = "Creat_DT"
                cr.value = CDate(StartValue)
                cr.op = DataqueryOps._Equals
                cr.TruncDate = TruncDateField
                ' DataType is set on this single-date path. The range path above leaves it unset.
                cr.DataType = "DateTime"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Setzt gezielt auf Creat_DT eine DateTrunc-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        ' Same criterion as the single-date branch of SetWhere_Creat_DT_Range with truncation
        ' forced on. Blank or unparsable text adds nothing.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            Dim cr = m_DataQuery.NewQueryCriteria()
            cr.colname = "Creat_DT"
            cr.value = CDate(value)
            cr.op = DataqueryOps._Equals
            cr.TruncDate = True
            cr.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Creat_DT eine GreaterThan-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        ' A Date parameter cannot be Nothing, so every call adds a criterion with no input check.
        ' The bound itself is excluded by gt.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Creat_DT eine LessThan-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        ' Strict lt, so the given moment itself does not match. Combined with GreaterThan, both
        ' ends are exclusive.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Creat_DT eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' No input. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Creat_DT eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf Creat_By eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_creat_by_Equals(value As String)
        ' Same rules as SetWhere_Name_TX_Equals, applied to the column name creat_by: blank input
        ' adds nothing, and other input is compared untrimmed and case-sensitively.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Creat_By eine Contains-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_creat_by_Contains(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Creat_By eine StartsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_creat_by_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Creat_By eine EndsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_creat_by_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Creat_By eine EqualsNoCase-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_creat_by_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the trailing True differs from SetWhere_creat_by_Equals.
            m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Evaluates provided values to create a matching search Query
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para>
    ''' </summary>
    ''' <param name="value">The value</param>
    ''' <param name="QueryOption">This will define how to build the Query</param>
    ''' <remarks>The Query Option Options as String values are:
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para></remarks>
    Public Sub SetWhere_creat_by(value As String, QueryOption As String)
        ' Blank value adds nothing. QueryOption codes must match exactly, or nothing is added.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.Contains, True)
                ' The first match for an empty or Nothing QueryOption, which therefore selects
                ' exact, case-sensitive equality.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("creat_by", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Creat_By eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von Creat_Bys in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_creat_by_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing, and the caller's list is stored
        ' by reference.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "creat_by"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Creat_By eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_creat_by_IsNull()
        m_DataQuery.AddCriteria("creat_by", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Creat_By eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_creat_by_IsNotNull()
        m_DataQuery.AddCriteria("creat_by", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf MOD_DT eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_MOD_DT_Equals(value As String)
        ' Same parsing rules as SetWhere_Creat_DT_Equals: culture-dependent, blank or unparsable
        ' input adds nothing, no TruncDate flag.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("MOD_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Setzt gezielt auf MOD_DT eine Range-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="StartValue">Value to search for as start of range.</param>
    ''' <param name="EndValue">Value to search for as end of range.</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_MOD_DT_Range(StartValue As String, EndValue As String)
        ' Defaults truncation to True. Use the three-argument overload to compare without
        ' truncation.
        SetWhere_MOD_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf MOD_DT eine Range-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="StartValue">Value to search for as start of range.</param>
    ''' <param name="EndValue">Value to search for as end of range.</param>
    ''' <param name="TruncDateField">Flag indicating if date should be truncated before evaluating</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_MOD_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' Without a non-blank StartValue nothing is added, even if EndValue is a date.
        If (Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Both ends parsable gives one range criterion. The order of the two dates is not
            ' checked.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim cr = m_DataQuery.NewQueryCriteria()
                cr.colname = "MOD_DT"
                cr.value = CDate(StartValue)
                cr.Endvalue = CDate(EndValue)
                cr.op = DataqueryOps.Between
                cr.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim cr = m_DataQuery.NewQueryCriteria()
                cr.colname = "MOD_DT"
                cr.value = CDate(StartValue)
                cr.op = DataqueryOps._Equals
                cr.TruncDate = TruncDateField
                cr.DataType = "DateTime"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Setzt gezielt auf MOD_DT eine DateTrunc-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_MOD_DT_DateTrunc(value As String)
        ' Equality on MOD_DT with truncation always on. Blank or unparsable text adds nothing.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            Dim cr = m_DataQuery.NewQueryCriteria()
            cr.colname = "MOD_DT"
            cr.value = CDate(value)
            cr.op = DataqueryOps._Equals
            cr.TruncDate = True
            cr.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf MOD_DT eine GreaterThan-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_MOD_DT_GreaterThan(value As Date)
        ' Date is a value type, so no empty case exists and a criterion is always added. The bound
        ' is excluded.
        m_DataQuery.AddCriteria("MOD_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf MOD_DT eine LessThan-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_MOD_DT_LessThan(value As Date)
        ' Strict lt, so the given moment is excluded.
        m_DataQuery.AddCriteria("MOD_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf MOD_DT eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_MOD_DT_IsNull()
        m_DataQuery.AddCriteria("MOD_DT", String.Empty, "DateTime", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf MOD_DT eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_MOD_DT_IsNotNull()
        m_DataQuery.AddCriteria("MOD_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf mod_by eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_mod_by_Equals(value As String)
        ' Same rules as SetWhere_Name_TX_Equals: whitespace-only input adds nothing, and other
        ' input is compared untrimmed and case-sensitively.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf mod_by eine Contains-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_mod_by_Contains(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf mod_by eine StartsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_mod_by_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf mod_by eine EndsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_mod_by_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf mod_by eine EqualsNoCase-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_mod_by_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the trailing True differs from SetWhere_mod_by_Equals.
            m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Evaluates provided values to create a matching search Query
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para>
    ''' </summary>
    ''' <param name="value">The value</param>
    ''' <param name="QueryOption">This will define how to build the Query</param>
    ''' <remarks>The Query Option Options as String values are:
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para></remarks>
    Public Sub SetWhere_mod_by(value As String, QueryOption As String)
        ' Blank value adds nothing. Unknown or differently cased option codes add nothing.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing QueryOption stops at this first matching case and gives
                ' exact, case-sensitive equality.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("mod_by", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf mod_by eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von mod_bys in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_mod_by_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing, and the list is kept by
        ' reference.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "mod_by"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf mod_by eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_mod_by_IsNull()
        m_DataQuery.AddCriteria("mod_by", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf mod_by eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_mod_by_IsNotNull()
        m_DataQuery.AddCriteria("mod_by", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf Activ_YN eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        ' Same emptiness rule as SetWhere_Name_TX_Equals. The value is compared untrimmed and
        ' case-sensitively and is not limited to particular letters here.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Activ_YN eine Contains-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Activ_YN eine StartsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Activ_YN eine EndsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Activ_YN eine EqualsNoCase-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the trailing True differs from SetWhere_Activ_YN_Equals.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Evaluates provided values to create a matching search Query
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para>
    ''' </summary>
    ''' <param name="value">The value</param>
    ''' <param name="QueryOption">This will define how to build the Query</param>
    ''' <remarks>The Query Option Options as String values are:
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para></remarks>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        ' Blank value adds nothing. Option codes must match exactly.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                ' The first match for an empty or Nothing QueryOption, meaning exact,
                ' case-sensitive equality.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Activ_YN eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von Activ_YNs in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing, and the caller's list instance
        ' is stored.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "Activ_YN"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Activ_YN eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Activ_YN eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf Default_Value_TX eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Default_Value_TX_Equals(value As String)
        ' Same rules as SetWhere_Name_TX_Equals: blank input adds nothing, and other input is
        ' compared untrimmed and case-sensitively.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Default_Value_TX eine Contains-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Default_Value_TX_Contains(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Default_Value_TX eine StartsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Default_Value_TX_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Default_Value_TX eine EndsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Default_Value_TX_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Default_Value_TX eine EqualsNoCase-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Default_Value_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the trailing True differs from SetWhere_Default_Value_TX_Equals.
            m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Evaluates provided values to create a matching search Query
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para>
    ''' </summary>
    ''' <param name="value">The value</param>
    ''' <param name="QueryOption">This will define how to build the Query</param>
    ''' <remarks>The Query Option Options as String values are:
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para></remarks>
    Public Sub SetWhere_Default_Value_TX(value As String, QueryOption As String)
        ' Blank value adds nothing whatever the option. Unknown option codes add nothing.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.Contains, True)
                ' Empty or Nothing QueryOption is taken by this first matching case, giving exact,
                ' case-sensitive equality.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Default_Value_TX eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von Default_Value_TXs in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_Default_Value_TX_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing, and the list is stored without
        ' copying.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "Default_Value_TX"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Default_Value_TX eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Default_Value_TX_IsNull()
        m_DataQuery.AddCriteria("Default_Value_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Default_Value_TX eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Default_Value_TX_IsNotNull()
        m_DataQuery.AddCriteria("Default_Value_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf Acceptable_Values_TX eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Acceptable_Values_TX_Equals(value As String)
        ' Same rules as SetWhere_Name_TX_Equals. The whole stored text must match, untrimmed and
        ' case-sensitively.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Acceptable_Values_TX eine Contains-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Acceptable_Values_TX_Contains(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains searches the stored text as a whole and does not split it into separate
            ' values. The same trailing flag as EqualsNoCase is passed.
            m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Acceptable_Values_TX eine StartsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Acceptable_Values_TX_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Acceptable_Values_TX eine EndsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Acceptable_Values_TX_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Acceptable_Values_TX eine EqualsNoCase-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Acceptable_Values_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the trailing True differs from SetWhere_Acceptable_Values_TX_Equals.
            m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Evaluates provided values to create a matching search Query
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para>
    ''' </summary>
    ''' <param name="value">The value</param>
    ''' <param name="QueryOption">This will define how to build the Query</param>
    ''' <remarks>The Query Option Options as String values are:
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para></remarks>
    Public Sub SetWhere_Acceptable_Values_TX(value As String, QueryOption As String)
        ' Blank value adds nothing. Option codes are case-sensitive, and an unknown code adds
        ' nothing.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.Contains, True)
                ' An empty or Nothing QueryOption is served here first, as exact, case-sensitive
                ' equality.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Acceptable_Values_TX eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von Acceptable_Values_TXs in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_Acceptable_Values_TX_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing. Each entry must equal a whole
        ' stored text, and the list is kept by reference.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "Acceptable_Values_TX"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Acceptable_Values_TX eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Acceptable_Values_TX_IsNull()
        m_DataQuery.AddCriteria("Acceptable_Values_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Acceptable_Values_TX eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Acceptable_Values_TX_IsNotNull()
        m_DataQuery.AddCriteria("Acceptable_Values_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Setzt gezielt auf Explanation_TX eine Equals-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Explanation_TX_Equals(value As String)
        ' Same rules as SetWhere_Name_TX_Equals: blank input adds nothing, and other input is
        ' compared untrimmed and case-sensitively.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Explanation_TX eine Contains-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Explanation_TX_Contains(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Explanation_TX eine StartsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Explanation_TX_StartsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Explanation_TX eine EndsWith-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Explanation_TX_EndsWith(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Explanation_TX eine EqualsNoCase-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="value">Value to search for</param>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Explanation_TX_EqualsNoCase(value As String)
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            ' Only the trailing True differs from SetWhere_Explanation_TX_Equals.
            m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Evaluates provided values to create a matching search Query
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para>
    ''' </summary>
    ''' <param name="value">The value</param>
    ''' <param name="QueryOption">This will define how to build the Query</param>
    ''' <remarks>The Query Option Options as String values are:
    ''' <para>C = Contains String</para>
    ''' <para>SW = StartsWith String</para>
    ''' <para>E = Exact equals String</para>
    ''' <para>ENC = Equals No Case String</para>
    ''' <para>EW = EndsWith String</para></remarks>
    Public Sub SetWhere_Explanation_TX(value As String, QueryOption As String)
        ' Blank value adds nothing. QueryOption must be one of the listed codes exactly, or
        ' nothing is added.
        If (Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.Contains, True)
                ' The first case that an empty or Nothing QueryOption matches, so that input means
                ' exact, case-sensitive equality.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Explanation_TX eine IN-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <param name="values">Liste von Explanation_TXs in denen gezielt gesucht werden sollen</param>
    Public Sub SetWhere_Explanation_TX_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing, and the caller's list is stored
        ' by reference.
        If values.Count > 0 Then
            Dim cr = DataQuery.NewQueryCriteria()
            cr.colname = "Explanation_TX"
            cr.op = DataqueryOps.InQuery
            cr.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Explanation_TX eine IsNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Explanation_TX_IsNull()
        m_DataQuery.AddCriteria("Explanation_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Setzt gezielt auf Explanation_TX eine IsNotNull-Abfrage Query Where-Criteria in die verwendete DataQuery-Instanz 
    ''' </summary>
    ''' <remarks>Value to set into Criteria</remarks>
    Public Sub SetWhere_Explanation_TX_IsNotNull()
        m_DataQuery.AddCriteria("Explanation_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
End Class
