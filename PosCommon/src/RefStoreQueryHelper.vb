Imports System
Imports GalriVik
Imports System.Collections.Generic

''' <summary>
''' Adds where criteria for the store reference columns to the m_DataQuery inherited from
''' BaseQueryHelper. Each SetWhere method adds at most one criterion per call. Blank, non-numeric or
''' non-date text adds nothing instead of raising, so form fields can be passed straight in.
''' </summary>
Public Class RefStoreQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region " Query Methods: Store_ID Column (Decimal) "
    ''' <summary>
    ''' Sets the where clause as: Store_ID == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO, cannot be 0, and must be a valid numeric.  Ignored otherwise.</remarks>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' IsNumeric is tested before the comparison with 0 so that the string-to-number conversion
        ' in that comparison cannot throw; AndAlso stops at the first False. The comparison
        ' converts the text to a number, so "0", "0.00" and " 0" are all skipped, while "-3" still
        ' adds a criterion. CDec then stores "12.50" as 12.5D.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub 'SetWhere_Store_ID_Equals 
    ''' <summary>
    ''' Sets the where clause as: Store_ID > value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) GREATER THAN, must be a valid numeric.  Ignored otherwise.</remarks>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        ' Unlike the equals method, zero is not excluded here, so "0" adds Store_ID > 0. The value
        ' goes on as the original string tagged "Decimal", without passing through CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub 'SetWhere_Store_ID_GreaterThan 
    ''' <summary>
    ''' Sets the where clause as: Store_ID IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing. Callers pass an empty list rather than Nothing to skip the
        ' filter, since Count is read directly. The fields are set on the object NewQueryCriteria
        ' returns, and that object is not handed to AddCriteria. The list is assigned as is, with
        ' no trimming, numeric or blank check on its items.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Store_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Store_ID_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Store_ID is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Store_ID] is null.</remarks>
    Public Sub SetWhere_Store_ID_IsNull()
        ' IsNull and IsNotNull take no operand, so String.Empty only fills the value argument. The
        ' "Decimal" tag matches the column's other criteria.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Store_ID_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Store_ID is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Store_ID] is not null.</remarks>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Store_ID_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Name_TX Column (String) "
    ''' <summary>
    ''' Sets the where clause as: Name_TX == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' The Nothing test comes first because Trim on Nothing would throw. Whitespace-only text
        ' is skipped. A value that passes is stored untrimmed, so " North " keeps its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Name_TX contains value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    ''' a) CONTAINS (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Contains" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True is passed by the contains, starts-with, ends-with and no-case
            ' calls. The plain equals call does not pass it.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Name_TX startswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) STARTS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Startwith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Name_TX endswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) ENDS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Endswith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: upper(Name_TX) == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO NO CASE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Equals No Case" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The Nothing operator together with the trailing True is what separates this no-case
            ' match from SetWhere_Name_TX_Equals, which passes neither.
            m_DataQuery.AddCriteria("Name_TX", value, "String", Nothing, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Name_TX = value (QueryOption = "E"), varchar LIKE value % (QueryOption = "SW") See 1., or integer Name_TX = value (QueryOption = "E")
    ''' </summary>
    ''' <remarks>Notes:
    '''    1) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Option codes are checked in this order: "C" contains, "E" or "" equals, "SW" starts
            ' with, "EW" ends with, "ENC" equals ignoring case. An empty code is taken by the
            ' equals branch, so the "" alternative on the ENC branch is never reached and only
            ' "ENC" itself gives the no-case match. A code matching none of these adds no
            ' criterion and raises nothing. A Nothing code compares equal to "" under Visual Basic
            ' string comparison, so it also gives plain equals.
            If QueryOption = "C" Then
                'contains
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                'Equals
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'ends with
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                'Equals No Case
                m_DataQuery.AddCriteria("Name_TX", value, "String", Nothing, True)
            End If
        End If
    End Sub 'SetWhere_Name_TX
    ''' <summary>
    ''' Sets the where clause as: Name_TX IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' Same shape as the Store_ID list. An empty list adds nothing, and the items are not
        ' checked or trimmed here.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Name_TX_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Name_TX is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Name_TX] is null.</remarks>
    Public Sub SetWhere_Name_TX_IsNull()
        ' String.Empty fills the unused value argument; the null test needs no operand.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Name_TX_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Name_TX is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Name_TX] is not null.</remarks>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Name_TX_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Creat_DT Column (Date, Time) "
    ''' <summary>
    ''' Sets the where clause as: Creat_DT == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO, cannot be 0, and must be a valid Date/Time.  Ignored otherwise.
    '''    Per the TruncDate property, if the type is a Date/Time column, querying without the time portion will result in: 
    '''       TruncDate = True  + value of the start of that day (00:00) through just before the start of the next day (00:00)
    '''       TruncDate = False + exact match</remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' IsDate guards CDate, so text that will not parse adds nothing rather than throwing. Both
        ' functions read the text with the current culture.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub 'SetWhere_Creat_DT_Equals 
    ''' <summary>
    ''' Sets the where clause as: [Creat_DT] >= StartValue [Creat_DT] &lt;= EndValue.  If both are null, an empty string or 0, the clause will be ignored.  If EndValue is null, this will be skipped.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) StartValue and EndValue are inclusive  
    '''    c) StartValue and EndValue must be a valid Date/Time.  
    '''    
    '''    Per the TruncDate property, if the type is a Date/Time column, querying without the time portion will result in: 
    '''       TruncDate = True  + value of the start of that day (00:00) through just before the start of the next day (00:00)
    '''       TruncDate = False + exact match</remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This form defaults TruncDateField to True, so it always sets TruncDate. Use the
        ' three-argument overload to pass False.
        Call SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub 'SetWhere_Creat_DT_Range 
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
        ' Only StartValue gates the call. A blank or Nothing start adds nothing even when EndValue
        ' holds a valid date. The Nothing test must come before Trim, which would throw on
        ' Nothing.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both bounds must parse as dates to build the between criterion. When EndValue is
            ' Nothing, blank or not a date, IsDate returns False, and the ElseIf below narrows the
            ' criterion to StartValue alone with Equals. A bad end date therefore becomes a
            ' single-date match rather than an open-ended range. The bounds are passed in the
            ' order given and are not swapped. IsDate and CDate both read the text with the
            ' current culture, so a value that passes here converts without an exception. Under
            ' that same culture, "03/04/2020" may mean either March 4 or April 3.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                qc.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub 'SetWhere_Creat_DT_Range 
    ''' <summary>
    ''' Sets the where clause as: Creat_DT for a number of days, equals value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) value must be castable to a Date/Time; otherwise the clause is skipped. 
    '''    b)  TruncDate is true.  This assumes the query will be made using an exact date (no time portion); therefore the value of 
    '''       the time portion is truncated from the criteria and the db column.  This allows a query for 02/29/08 to also return
    '''       02/29/08  01:23:45PM and not just 02/29/08 00:00:00</remarks>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            ' This method always truncates, whatever the caller wants. It is the fixed-True form
            ' of the single-date branch of SetWhere_Creat_DT_Range.
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub 'SetWhere_Creat_DT_DateTrunc 
    ''' <summary>
    ''' Sets the where clause as: Creat_DT > value.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) GREATER THAN, no time portion.  This assumes the query will be made using an exact date (no time portion); therefore the value of 
    '''       the time portion is truncated from the criteria and the db column.  This allows a query for 02/29/08 to also return
    '''       02/29/08  01:23:45PM and not just 02/29/08 00:00:00</remarks>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' The DateTime is used as given, with no blank or range check. DateTime.MinValue is passed
        ' on like any other value.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub 'SetWhere_Creat_DT_GreaterThan 
    ''' <summary>
    ''' Sets the where clause as: Creat_DT &lt; value.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) LESS THAN, no time portion.  This assumes the query will be made using an exact date (no time portion); therefore the value of 
    '''       the time portion is truncated from the criteria and the db column.  This allows a query for 02-29-08 to also return
    '''       02/29/08  01:23:45PM and not just 02-29-08 00:00:00</remarks>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        ' The DateTime is used as given, with no validation, so DateTime.MinValue still adds a
        ' criterion.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub 'SetWhere_Creat_DT_LessThan 
    ''' <summary>
    ''' Sets the where clause as: Creat_DT is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Creat_DT] is null.</remarks>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' String.Empty fills the unused value argument even though the column is tagged
        ' "DateTime".
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Creat_DT_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Creat_DT is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Creat_DT] is not null.</remarks>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Creat_DT_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Creat_BY Column (String) "
    ''' <summary>
    ''' Sets the where clause as: Creat_BY == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Creat_BY contains value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    ''' a) CONTAINS (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Contains" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Creat_BY startswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) STARTS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Startwith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Creat_BY endswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) ENDS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Endswith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: upper(Creat_BY) == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO NO CASE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Equals No Case" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", Nothing, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Creat_BY = value (QueryOption = "E"), varchar LIKE value % (QueryOption = "SW") See 1., or integer Creat_BY = value (QueryOption = "E")
    ''' </summary>
    ''' <remarks>Notes:
    '''    1) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same option dispatch as SetWhere_Name_TX. "" and Nothing give plain equals before
            ' the ENC branch is tested, and an unknown code adds nothing.
            If QueryOption = "C" Then
                'contains
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                'Equals
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'ends with
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                'Equals No Case
                m_DataQuery.AddCriteria("Creat_BY", value, "String", Nothing, True)
            End If
        End If
    End Sub 'SetWhere_Creat_BY
    ''' <summary>
    ''' Sets the where clause as: Creat_BY IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' Same shape as the Store_ID list. The list is read with Count, so an empty one, not
        ' Nothing, skips the filter.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Creat_BY"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Creat_BY_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Creat_BY is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Creat_BY] is null.</remarks>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Creat_BY_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Creat_BY is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Creat_BY] is not null.</remarks>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Creat_BY_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Mod_DT Column (Date, Time) "
    ''' <summary>
    ''' Sets the where clause as: Mod_DT == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO, cannot be 0, and must be a valid Date/Time.  Ignored otherwise.
    '''    Per the TruncDate property, if the type is a Date/Time column, querying without the time portion will result in: 
    '''       TruncDate = True  + value of the start of that day (00:00) through just before the start of the next day (00:00)
    '''       TruncDate = False + exact match</remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' IsDate guards CDate, so unparseable text is skipped. The reading of day and month
        ' follows the current culture.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub 'SetWhere_Mod_DT_Equals 
    ''' <summary>
    ''' Sets the where clause as: [Mod_DT] >= StartValue [Mod_DT] &lt;= EndValue.  If both are null, an empty string or 0, the clause will be ignored.  If EndValue is null, this will be skipped.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) StartValue and EndValue are inclusive  
    '''    c) StartValue and EndValue must be a valid Date/Time.  
    '''    
    '''    Per the TruncDate property, if the type is a Date/Time column, querying without the time portion will result in: 
    '''       TruncDate = True  + value of the start of that day (00:00) through just before the start of the next day (00:00)
    '''       TruncDate = False + exact match</remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This form defaults TruncDateField to True; the three-argument overload lets the caller
        ' choose.
        Call SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub 'SetWhere_Mod_DT_Range 
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, TruncDateField As Boolean)
        ' A blank start adds nothing here, whatever EndValue holds. The Nothing test guards the
        ' Trim call.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Same rule as the Creat_DT range. Both dates valid gives a between criterion; a valid
            ' start with any unusable end falls back to an Equals on the start alone.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                qc.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub 'SetWhere_Mod_DT_Range 
    ''' <summary>
    ''' Sets the where clause as: Mod_DT for a number of days, equals value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) value must be castable to a Date/Time; otherwise the clause is skipped. 
    '''    b)  TruncDate is true.  This assumes the query will be made using an exact date (no time portion); therefore the value of 
    '''       the time portion is truncated from the criteria and the db column.  This allows a query for 02/29/08 to also return
    '''       02/29/08  01:23:45PM and not just 02/29/08 00:00:00</remarks>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            ' This method always truncates, matching the single-date branch of
            ' SetWhere_Mod_DT_Range with TruncDateField True.
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub 'SetWhere_Mod_DT_DateTrunc 
    ''' <summary>
    ''' Sets the where clause as: Mod_DT > value.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) GREATER THAN, no time portion.  This assumes the query will be made using an exact date (no time portion); therefore the value of 
    '''       the time portion is truncated from the criteria and the db column.  This allows a query for 02/29/08 to also return
    '''       02/29/08  01:23:45PM and not just 02/29/08 00:00:00</remarks>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' The DateTime is used as given, with no validation.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub 'SetWhere_Mod_DT_GreaterThan 
    ''' <summary>
    ''' Sets the where clause as: Mod_DT &lt; value.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) LESS THAN, no time portion.  This assumes the query will be made using an exact date (no time portion); therefore the value of 
    '''       the time portion is truncated from the criteria and the db column.  This allows a query for 02-29-08 to also return
    '''       02/29/08  01:23:45PM and not just 02-29-08 00:00:00</remarks>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        ' The DateTime is used as given, with no validation.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub 'SetWhere_Mod_DT_LessThan 
    ''' <summary>
    ''' Sets the where clause as: Mod_DT is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Mod_DT] is null.</remarks>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Mod_DT_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Mod_DT is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Mod_DT] is not null.</remarks>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Mod_DT_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Mod_BY Column (String) "
    ''' <summary>
    ''' Sets the where clause as: Mod_BY == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Mod_BY contains value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    ''' a) CONTAINS (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Contains" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Mod_BY startswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) STARTS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Startwith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Mod_BY endswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) ENDS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Endswith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: upper(Mod_BY) == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO NO CASE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Equals No Case" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", Nothing, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Mod_BY = value (QueryOption = "E"), varchar LIKE value % (QueryOption = "SW") See 1., or integer Mod_BY = value (QueryOption = "E")
    ''' </summary>
    ''' <remarks>Notes:
    '''    1) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same option dispatch as SetWhere_Name_TX. An empty code gives case-sensitive equals,
            ' not the no-case match, and an unrecognised code is silently dropped.
            If QueryOption = "C" Then
                'contains
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                'Equals
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'ends with
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                'Equals No Case
                m_DataQuery.AddCriteria("Mod_BY", value, "String", Nothing, True)
            End If
        End If
    End Sub 'SetWhere_Mod_BY
    ''' <summary>
    ''' Sets the where clause as: Mod_BY IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' Same shape as the Store_ID list. The fields are set on the criterion returned by
        ' NewQueryCriteria.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Mod_BY"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Mod_BY_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Mod_BY is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Mod_BY] is null.</remarks>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Mod_BY_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Mod_BY is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Mod_BY] is not null.</remarks>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Mod_BY_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Activ_YN Column (String) "
    ''' <summary>
    ''' Sets the where clause as: Activ_YN == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Activ_YN contains value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    ''' a) CONTAINS (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Contains" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Activ_YN startswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) STARTS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Startwith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Activ_YN endswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) ENDS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Endswith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: upper(Activ_YN) == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO NO CASE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Equals No Case" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", Nothing, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Activ_YN = value (QueryOption = "E"), varchar LIKE value % (QueryOption = "SW") See 1., or integer Activ_YN = value (QueryOption = "E")
    ''' </summary>
    ''' <remarks>Notes:
    '''    1) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same option dispatch as SetWhere_Name_TX. Only the exact codes "C", "E", "", "SW",
            ' "EW" and "ENC" add a criterion.
            If QueryOption = "C" Then
                'contains
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                'Equals
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'ends with
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                'Equals No Case
                m_DataQuery.AddCriteria("Activ_YN", value, "String", Nothing, True)
            End If
        End If
    End Sub 'SetWhere_Activ_YN
    ''' <summary>
    ''' Sets the where clause as: Activ_YN IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' Same shape as the Store_ID list. Blank items in the list are passed on like any other.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Activ_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Activ_YN_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Activ_YN is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Activ_YN] is null.</remarks>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Activ_YN_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Activ_YN is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Activ_YN] is not null.</remarks>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Activ_YN_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Default_Warehouse_ID Column (Decimal) "
    ''' <summary>
    ''' Sets the where clause as: Default_Warehouse_ID == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO, cannot be 0, and must be a valid numeric.  Ignored otherwise.</remarks>
    Public Sub SetWhere_Default_Warehouse_ID_Equals(ByVal value As String)
        ' Same checks as SetWhere_Store_ID_Equals. IsNumeric runs before the numeric comparison,
        ' and any text equal to zero, such as "0.0", adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Default_Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub 'SetWhere_Default_Warehouse_ID_Equals 
    ''' <summary>
    ''' Sets the where clause as: Default_Warehouse_ID > value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) GREATER THAN, must be a valid numeric.  Ignored otherwise.</remarks>
    Public Sub SetWhere_Default_Warehouse_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, unlike the equals method. The text is passed unconverted with the
        ' "Decimal" tag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Default_Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub 'SetWhere_Default_Warehouse_ID_GreaterThan 
    ''' <summary>
    ''' Sets the where clause as: Default_Warehouse_ID IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Default_Warehouse_ID_IN_List(ByVal values As List(Of String))
        ' Same shape as the Store_ID list. Items are not tested with IsNumeric, unlike the
        ' single-value methods.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Default_Warehouse_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Default_Warehouse_ID_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Default_Warehouse_ID is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Default_Warehouse_ID] is null.</remarks>
    Public Sub SetWhere_Default_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Default_Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Default_Warehouse_ID_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Default_Warehouse_ID is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Default_Warehouse_ID] is not null.</remarks>
    Public Sub SetWhere_Default_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Default_Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Default_Warehouse_ID_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Zone_ID Column (Decimal) "
    ''' <summary>
    ''' Sets the where clause as: Zone_ID == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO, cannot be 0, and must be a valid numeric.  Ignored otherwise.</remarks>
    Public Sub SetWhere_Zone_ID_Equals(ByVal value As String)
        ' Same checks as SetWhere_Store_ID_Equals. Zero in any numeric spelling is skipped, and
        ' the value is stored after CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Zone_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub 'SetWhere_Zone_ID_Equals 
    ''' <summary>
    ''' Sets the where clause as: Zone_ID > value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) GREATER THAN, must be a valid numeric.  Ignored otherwise.</remarks>
    Public Sub SetWhere_Zone_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, unlike the equals method. The text is passed unconverted with the
        ' "Decimal" tag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Zone_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub 'SetWhere_Zone_ID_GreaterThan 
    ''' <summary>
    ''' Sets the where clause as: Zone_ID IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Zone_ID_IN_List(ByVal values As List(Of String))
        ' Same shape as the Store_ID list. Items are not tested with IsNumeric, unlike the
        ' single-value methods.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Zone_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Zone_ID_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Zone_ID is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Zone_ID] is null.</remarks>
    Public Sub SetWhere_Zone_ID_IsNull()
        m_DataQuery.AddCriteria("Zone_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Zone_ID_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Zone_ID is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Zone_ID] is not null.</remarks>
    Public Sub SetWhere_Zone_ID_IsNotNull()
        m_DataQuery.AddCriteria("Zone_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Zone_ID_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Cust_ID Column (Decimal) "
    ''' <summary>
    ''' Sets the where clause as: Cust_ID == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO, cannot be 0, and must be a valid numeric.  Ignored otherwise.</remarks>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' Same checks as SetWhere_Store_ID_Equals. The order of the AndAlso terms keeps the zero
        ' comparison from seeing non-numeric text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub 'SetWhere_Cust_ID_Equals 
    ''' <summary>
    ''' Sets the where clause as: Cust_ID > value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) GREATER THAN, must be a valid numeric.  Ignored otherwise.</remarks>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, unlike the equals method. The text is passed unconverted with the
        ' "Decimal" tag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub 'SetWhere_Cust_ID_GreaterThan 
    ''' <summary>
    ''' Sets the where clause as: Cust_ID IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        ' Same shape as the Store_ID list. Items are not tested with IsNumeric, unlike the
        ' single-value methods.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Cust_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Cust_ID_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Cust_ID is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Cust_ID] is null.</remarks>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Cust_ID_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Cust_ID is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Cust_ID] is not null.</remarks>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Cust_ID_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Accounting_Dept_ID Column (Decimal) "
    ''' <summary>
    ''' Sets the where clause as: Accounting_Dept_ID == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO, cannot be 0, and must be a valid numeric.  Ignored otherwise.</remarks>
    Public Sub SetWhere_Accounting_Dept_ID_Equals(ByVal value As String)
        ' Same checks as SetWhere_Store_ID_Equals. "0" and "0.00" add nothing, and "7" is stored
        ' as 7D.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub 'SetWhere_Accounting_Dept_ID_Equals 
    ''' <summary>
    ''' Sets the where clause as: Accounting_Dept_ID > value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) GREATER THAN, must be a valid numeric.  Ignored otherwise.</remarks>
    Public Sub SetWhere_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, unlike the equals method. The text is passed unconverted with the
        ' "Decimal" tag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub 'SetWhere_Accounting_Dept_ID_GreaterThan 
    ''' <summary>
    ''' Sets the where clause as: Accounting_Dept_ID IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))
        ' Same shape as the Store_ID list. Items are not tested with IsNumeric, unlike the
        ' single-value methods.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Accounting_Dept_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Accounting_Dept_ID_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Accounting_Dept_ID is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Accounting_Dept_ID] is null.</remarks>
    Public Sub SetWhere_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Accounting_Dept_ID_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Accounting_Dept_ID is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Accounting_Dept_ID] is not null.</remarks>
    Public Sub SetWhere_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Accounting_Dept_ID_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Store_Mailing_Name_TX Column (String) "
    ''' <summary>
    ''' Sets the where clause as: Store_Mailing_Name_TX == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Store_Mailing_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Mailing_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Store_Mailing_Name_TX contains value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    ''' a) CONTAINS (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Contains" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Store_Mailing_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Mailing_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Store_Mailing_Name_TX startswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) STARTS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Startwith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Store_Mailing_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Mailing_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Store_Mailing_Name_TX endswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) ENDS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Endswith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Store_Mailing_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Mailing_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: upper(Store_Mailing_Name_TX) == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO NO CASE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Equals No Case" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Store_Mailing_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Mailing_Name_TX", value, "String", Nothing, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Store_Mailing_Name_TX = value (QueryOption = "E"), varchar LIKE value % (QueryOption = "SW") See 1., or integer Store_Mailing_Name_TX = value (QueryOption = "E")
    ''' </summary>
    ''' <remarks>Notes:
    '''    1) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Store_Mailing_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same option dispatch as SetWhere_Name_TX. The "" alternative on the ENC branch is
            ' unreachable because the equals branch tests "" first.
            If QueryOption = "C" Then
                'contains
                m_DataQuery.AddCriteria("Store_Mailing_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                'Equals
                m_DataQuery.AddCriteria("Store_Mailing_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Store_Mailing_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'ends with
                m_DataQuery.AddCriteria("Store_Mailing_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                'Equals No Case
                m_DataQuery.AddCriteria("Store_Mailing_Name_TX", value, "String", Nothing, True)
            End If
        End If
    End Sub 'SetWhere_Store_Mailing_Name_TX
    ''' <summary>
    ''' Sets the where clause as: Store_Mailing_Name_TX IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Store_Mailing_Name_TX_IN_List(ByVal values As List(Of String))
        ' Same shape as the Store_ID list. An empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Store_Mailing_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Store_Mailing_Name_TX_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Store_Mailing_Name_TX is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Store_Mailing_Name_TX] is null.</remarks>
    Public Sub SetWhere_Store_Mailing_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Mailing_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Store_Mailing_Name_TX_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Store_Mailing_Name_TX is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Store_Mailing_Name_TX] is not null.</remarks>
    Public Sub SetWhere_Store_Mailing_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Mailing_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Store_Mailing_Name_TX_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Sales_Accounting_Dept_Id Column (Decimal) "
    ''' <summary>
    ''' Sets the where clause as: Sales_Accounting_Dept_Id == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO, cannot be 0, and must be a valid numeric.  Ignored otherwise.</remarks>
    Public Sub SetWhere_Sales_Accounting_Dept_Id_Equals(ByVal value As String)
        ' Same checks as SetWhere_Store_ID_Equals. Blank, non-numeric or zero text adds no
        ' criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Sales_Accounting_Dept_Id", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub 'SetWhere_Sales_Accounting_Dept_Id_Equals 
    ''' <summary>
    ''' Sets the where clause as: Sales_Accounting_Dept_Id > value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) GREATER THAN, must be a valid numeric.  Ignored otherwise.</remarks>
    Public Sub SetWhere_Sales_Accounting_Dept_Id_GreaterThan(ByVal value As String)
        ' Zero is accepted here, unlike the equals method. The text is passed unconverted with the
        ' "Decimal" tag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sales_Accounting_Dept_Id", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub 'SetWhere_Sales_Accounting_Dept_Id_GreaterThan 
    ''' <summary>
    ''' Sets the where clause as: Sales_Accounting_Dept_Id IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Sales_Accounting_Dept_Id_IN_List(ByVal values As List(Of String))
        ' Same shape as the Store_ID list. Items are not tested with IsNumeric, unlike the
        ' single-value methods.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Sales_Accounting_Dept_Id"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Sales_Accounting_Dept_Id_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Sales_Accounting_Dept_Id is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Sales_Accounting_Dept_Id] is null.</remarks>
    Public Sub SetWhere_Sales_Accounting_Dept_Id_IsNull()
        m_DataQuery.AddCriteria("Sales_Accounting_Dept_Id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Sales_Accounting_Dept_Id_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Sales_Accounting_Dept_Id is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Sales_Accounting_Dept_Id] is not null.</remarks>
    Public Sub SetWhere_Sales_Accounting_Dept_Id_IsNotNull()
        m_DataQuery.AddCriteria("Sales_Accounting_Dept_Id", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Sales_Accounting_Dept_Id_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Store_Number_TX Column (String) "
    ''' <summary>
    ''' Sets the where clause as: Store_Number_TX == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Store_Number_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Store_Number_TX contains value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    ''' a) CONTAINS (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Contains" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Store_Number_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Store_Number_TX startswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) STARTS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Startwith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Store_Number_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Store_Number_TX endswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) ENDS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Endswith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Store_Number_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: upper(Store_Number_TX) == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO NO CASE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Equals No Case" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Store_Number_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Number_TX", value, "String", Nothing, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Store_Number_TX = value (QueryOption = "E"), varchar LIKE value % (QueryOption = "SW") See 1., or integer Store_Number_TX = value (QueryOption = "E")
    ''' </summary>
    ''' <remarks>Notes:
    '''    1) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Store_Number_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same option dispatch as SetWhere_Name_TX. The order of the branches decides which
            ' operator an empty code gets.
            If QueryOption = "C" Then
                'contains
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                'Equals
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'ends with
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                'Equals No Case
                m_DataQuery.AddCriteria("Store_Number_TX", value, "String", Nothing, True)
            End If
        End If
    End Sub 'SetWhere_Store_Number_TX
    ''' <summary>
    ''' Sets the where clause as: Store_Number_TX IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Store_Number_TX_IN_List(ByVal values As List(Of String))
        ' Same shape as the Store_ID list. An empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Store_Number_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Store_Number_TX_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Store_Number_TX is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Store_Number_TX] is null.</remarks>
    Public Sub SetWhere_Store_Number_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Number_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Store_Number_TX_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Store_Number_TX is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Store_Number_TX] is not null.</remarks>
    Public Sub SetWhere_Store_Number_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Number_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Store_Number_TX_IsNotNull 
#End Region 'Query Methods 

#Region " Query Methods: Tax_Provider_Location_ID Column (String) "
    ''' <summary>
    ''' Sets the where clause as: Tax_Provider_Location_ID == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Tax_Provider_Location_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_Provider_Location_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Tax_Provider_Location_ID contains value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    ''' a) CONTAINS (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Contains" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Tax_Provider_Location_ID_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_Provider_Location_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Tax_Provider_Location_ID startswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) STARTS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Startwith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Tax_Provider_Location_ID_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_Provider_Location_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Tax_Provider_Location_ID endswith value.  If value is null, an empty string, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''  a) ENDS WITH (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Endswith" defers to the "equals" clause.</remarks>
    Public Sub SetWhere_Tax_Provider_Location_ID_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_Provider_Location_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: upper(Tax_Provider_Location_ID) == value.  If value is null, an empty string or 0, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    a) EQUAL TO NO CASE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "Equals No Case" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Tax_Provider_Location_ID_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_Provider_Location_ID", value, "String", Nothing, True)
        End If
    End Sub
    ''' <summary>
    ''' Sets the where clause as: Tax_Provider_Location_ID = value (QueryOption = "E"), varchar LIKE value % (QueryOption = "SW") See 1., or integer Tax_Provider_Location_ID = value (QueryOption = "E")
    ''' </summary>
    ''' <remarks>Notes:
    '''    1) LIKE (1) - not flagged as a character only column and (2) is not flagged as a non character column.  In this case "like" defers to the "equals" clause</remarks>
    Public Sub SetWhere_Tax_Provider_Location_ID(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same option dispatch as SetWhere_Name_TX. A code outside the listed set leaves the
            ' query unchanged without any error.
            If QueryOption = "C" Then
                'contains
                m_DataQuery.AddCriteria("Tax_Provider_Location_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                'Equals
                m_DataQuery.AddCriteria("Tax_Provider_Location_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                'Starts with
                m_DataQuery.AddCriteria("Tax_Provider_Location_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                'ends with
                m_DataQuery.AddCriteria("Tax_Provider_Location_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                'Equals No Case
                m_DataQuery.AddCriteria("Tax_Provider_Location_ID", value, "String", Nothing, True)
            End If
        End If
    End Sub 'SetWhere_Tax_Provider_Location_ID
    ''' <summary>
    ''' Sets the where clause as: Tax_Provider_Location_ID IN (values).  If the list of values has 0 items, the clause will be ignored.
    ''' </summary>
    ''' <remarks>Notes:
    '''    And then instantiates the StaticInValues collection, casting the 
    '''    values in the 'values' collection to a string.</remarks>
    Public Sub SetWhere_Tax_Provider_Location_ID_IN_List(ByVal values As List(Of String))
        ' Same shape as the Store_ID list. An empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Tax_Provider_Location_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub 'SetWhere_Tax_Provider_Location_ID_IN_List 
    ''' <summary>
    ''' Sets the where clause as: Tax_Provider_Location_ID is null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Tax_Provider_Location_ID] is null.</remarks>
    Public Sub SetWhere_Tax_Provider_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Tax_Provider_Location_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub 'SetWhere_Tax_Provider_Location_ID_IsNull 
    ''' <summary>
    ''' Sets the where clause as: Tax_Provider_Location_ID is not null.
    ''' </summary>
    ''' <remarks>Sets the where clause [Tax_Provider_Location_ID] is not null.</remarks>
    Public Sub SetWhere_Tax_Provider_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax_Provider_Location_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub 'SetWhere_Tax_Provider_Location_ID_IsNotNull 
#End Region 'Query Methods 
End Class 'RefStoreQueryHelper
