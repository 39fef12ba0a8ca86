Imports GalriVik

''' <summary>
''' Each SetWhere method adds criteria for one column to the inherited m_DataQuery. Null, empty or
''' whitespace-only input adds nothing, so callers can pass unfilled search fields straight through.
''' The IsNull methods take no input and always add a criterion.
''' </summary>
Public Class RefCustGroupQueryHelper
    Inherits BaseQueryHelper

#Region "QueryHelper"

    
    ''' <summary>
    ''' Set where clause for Ref_Cust_Group_ID (Decimal)
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_Equals(value as String)
    ' Null and blank text add no criterion, and text that IsNumeric rejects is dropped without any
    ' error. A value equal to zero, such as "0", "0.00" or "-0", is also skipped, so this method
    ' cannot search for an id of zero.
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
            If IsNumeric(value) Then 
                If Not(CDbl(value) = 0) Then
                    ' Numeric text outside the Decimal range passes IsNumeric and the zero test
                    ' but makes CDec throw OverflowException. For example, "1E30" is above
                    ' Decimal's maximum of about 7.9E28.
                    m_DataQuery.AddCriteria("Ref_Cust_Group_ID", CDEC(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Ref_Cust_Group_ID (Decimal)
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_GreaterThan(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
            ' Unlike the equals filter, zero is accepted here. The text is passed on as given
            ' rather than converted, tagged "Decimal".
            If IsNumeric(value) then m_DataQuery.AddCriteria("Ref_Cust_Group_ID", value, "Decimal", DataqueryOps.GreaterThan)
    
    End If
    End Sub
    
    ''' <summary>
    ''' Set where clause for Ref_Cust_Group_ID for null or empty(Decimal)
    ''' </summary>
    Public Sub SetWhere_Ref_Cust_Group_ID_IsNull()
            m_DataQuery.AddCriteria("Ref_Cust_Group_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    
    ''' <summary>
    ''' Set where clause for Name_TX (String)
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value as String)
        ' The blank check trims, but the untrimmed value is passed on, so leading and trailing
        ' spaces stay part of the match. This form passes no trailing True argument. The NoCase
        ' variant differs from it only by that argument.
        If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Name_TX (String)
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        ' The Contains, StartsWith, EndsWith and EqualsNoCase filters all pass True as the last
        ' argument. Plain Equals does not.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Name_TX (String)
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Name_TX (String)
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Name_TX (String)
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        ' The only difference from SetWhere_Name_TX_Equals is the trailing True argument.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Name_TX (String)
    ''' </summary>
    Public Sub SetWhere_Name_TX(value as String, QueryOption as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        ' Option codes are "C" for contains, "E" or empty for equals, "SW" for starts with, "EW"
        ' for ends with, and "ENC" for equals with the True argument. In Visual Basic a Nothing
        ' string compares equal to "", so a Nothing option also gives plain Equals. Any other code
        ' adds no criterion.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    
        ElseIf QueryOption = "E" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" then 
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" then 
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals ,True)
        End If
    
    End If
    End Sub
    
    ''' <summary>
    ''' Set where clause for Name_TX for null or empty(String)
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
            m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    
    ''' <summary>
    ''' Set where clause for Creat_DT (DateTime)
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        ' CDate keeps any time in the text, and a date-only string becomes midnight. This
        ' criterion is therefore built from the full DateTime with no TruncDate setting.
        ' SetWhere_Creat_DT_DateTrunc is the truncating form. Text that IsDate rejects is dropped
        ' silently.
        If IsDate(value) Then m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set date range where clause for Creat_DT (DateTime)
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue as String, EndValue as String)
        ' The two-argument overload always passes True for TruncDateField.
        Call SetWhere_Creat_DT_Range(StartValue, EndValue, true)
    End Sub
    
    ''' <summary>
    ''' Set date range where clause for Creat_DT (DateTime)
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue as String, EndValue as String, TruncDateField as Boolean)
        ' Only StartValue goes through the blank check. A start that is not a date adds nothing,
        ' whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not(String.IsNullOrEmpty(StartValue.Trim))Then
        
            ' A Range needs both ends to parse. IsDate returns False for Nothing and blank text,
            ' so a missing or unreadable EndValue drops to the single-date Equals branch below
            ' rather than producing an open-ended range.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then                     
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    ' The two dates are stored in the order given. A start later than the end is
                    ' neither swapped nor rejected.
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField                                        
                End With
            ElseIf IsDate(StartValue)
                ' With only a valid start date and TruncDateField True, this builds the same
                ' criterion as SetWhere_Creat_DT_DateTrunc.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With            
            End If
        
        End If
    End Sub
    
    ''' <summary>
    ''' Set date where clause with trunc the time for Creat_DT (DateTime)
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value as String)
        ' This matches calling SetWhere_Creat_DT_Range with an unusable end date and the default
        ' truncation.
        If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(value)
                    .op = GalriVik.DataqueryOps._Equals                    
                    .TruncDate = true                    
                    .DataType = "DateTime"
                End With
            End If
        End If    
    End Sub
    
        
    ''' <summary>
    ''' Set where clause for Creat_DT (DateTime)
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value as DateTime)
                ' DateTime is a value type and cannot be Nothing, so there is no guard. An
                ' unassigned DateTime (DateTime.MinValue) still adds a criterion.
                m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    
    End Sub
    
    ''' <summary>
    ''' Set where clause for Creat_DT (DateTime)
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value as DateTime)
                ' Like GreaterThan, this has no guard and adds a criterion for any DateTime
                ' passed, including DateTime.MinValue.
                m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    
    End Sub
    
    ''' <summary>
    ''' Set where clause for Creat_DT for null or empty(DateTime)
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
            m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    
    ''' <summary>
    ''' Set where clause for Creat_BY (String)
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value as String)
        ' The untrimmed value is passed on, as in the Name_TX filters.
        If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Creat_BY (String)
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Creat_BY (String)
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Creat_BY (String)
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Creat_BY (String)
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Creat_BY (String)
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value as String, QueryOption as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        ' These are the same option codes as SetWhere_Name_TX. An empty or Nothing option means
        ' plain Equals, and an unknown code adds nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    
        ElseIf QueryOption = "E" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" then 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" then 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals ,True)
        End If
    
    End If
    End Sub
    
    ''' <summary>
    ''' Set where clause for Creat_BY for null or empty(String)
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
            m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    
    ''' <summary>
    ''' Set where clause for Mod_DT (DateTime)
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        ' As with Creat_DT, the time part from CDate is kept and no TruncDate is set.
        If IsDate(value) Then m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set date range where clause for Mod_DT (DateTime)
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue as String, EndValue as String)
        ' TruncDateField defaults to True, as for Creat_DT.
        Call SetWhere_Mod_DT_Range(StartValue, EndValue, true)
    End Sub
    
    ''' <summary>
    ''' Set date range where clause for Mod_DT (DateTime)
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue as String, EndValue as String, TruncDateField as Boolean)
        ' Only StartValue is checked for blank, and a start that is not a date adds nothing.
        If StartValue IsNot Nothing AndAlso Not(String.IsNullOrEmpty(StartValue.Trim))Then
        
            ' A Nothing, blank or unreadable EndValue turns this into a single-date Equals on the
            ' start date, not an open-ended range.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then                     
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    ' The start and end are stored as given, with no ordering check.
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField                                        
                End With
            ElseIf IsDate(StartValue)
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With            
            End If
        
        End If
    End Sub
    
    ''' <summary>
    ''' Set date where clause with trunc the time for Mod_DT (DateTime)
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value as String)
        ' This gives the same criterion as SetWhere_Mod_DT_Range with only a start date and the
        ' default truncation.
        If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(value)
                    .op = GalriVik.DataqueryOps._Equals                    
                    .TruncDate = true                    
                    .DataType = "DateTime"
                End With
            End If
        End If    
    End Sub
    
        
    ''' <summary>
    ''' Set where clause for Mod_DT (DateTime)
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value as DateTime)
                ' No guard is possible on a DateTime, so DateTime.MinValue still adds a criterion.
                m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    
    End Sub
    
    ''' <summary>
    ''' Set where clause for Mod_DT (DateTime)
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value as DateTime)
                ' This adds a criterion for any DateTime passed, including DateTime.MinValue.
                m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    
    End Sub
    
    ''' <summary>
    ''' Set where clause for Mod_DT for null or empty(DateTime)
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
            m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    
    ''' <summary>
    ''' Set where clause for Mod_BY (String)
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value as String)
        If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Mod_BY (String)
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Mod_BY (String)
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Mod_BY (String)
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Mod_BY (String)
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Mod_BY (String)
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value as String, QueryOption as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        ' These are the same option codes as SetWhere_Name_TX. The empty and Nothing cases go to
        ' plain Equals because that branch is tested first.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    
        ElseIf QueryOption = "E" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" then 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" then 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals ,True)
        End If
    
    End If
    End Sub
    
    ''' <summary>
    ''' Set where clause for Mod_BY for null or empty(String)
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
            m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    
    ''' <summary>
    ''' Set where clause for Activ_YN (String)
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value as String)
        ' Any non-blank text is accepted. The value is not checked against a fixed set of flag
        ' values before it is added.
        If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Activ_YN (String)
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Activ_YN (String)
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Activ_YN (String)
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Activ_YN (String)
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Activ_YN (String)
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value as String, QueryOption as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        ' These are the same option codes as SetWhere_Name_TX. An unknown code adds no criterion.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    
        ElseIf QueryOption = "E" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" then 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" then 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals ,True)
        End If
    
    End If
    End Sub
    
    ''' <summary>
    ''' Set where clause for Activ_YN for null or empty(String)
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
            m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    
    ''' <summary>
    ''' Set where clause for Color_TX (String)
    ''' </summary>
    Public Sub SetWhere_Color_TX_Equals(value as String)
        If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
            m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals)
        End If
    
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Color_TX (String)
    ''' </summary>
    Public Sub SetWhere_Color_TX_Contains(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.Contains,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Color_TX (String)
    ''' </summary>
    Public Sub SetWhere_Color_TX_StartsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.StartsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Color_TX (String)
    ''' </summary>
    Public Sub SetWhere_Color_TX_EndsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.EndsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Color_TX (String)
    ''' </summary>
    Public Sub SetWhere_Color_TX_EqualsNoCase(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Color_TX (String)
    ''' </summary>
    Public Sub SetWhere_Color_TX(value as String, QueryOption as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        ' These are the same option codes as SetWhere_Name_TX. Empty or Nothing means plain
        ' Equals.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.Contains, True)
    
        ElseIf QueryOption = "E" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" then 
            m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" then 
            m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals ,True)
        End If
    
    End If
    End Sub
    
    ''' <summary>
    ''' Set where clause for Color_TX for null or empty(String)
    ''' </summary>
    Public Sub SetWhere_Color_TX_IsNull()
            m_DataQuery.AddCriteria("Color_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    
    ''' <summary>
    ''' Set where clause for Formula_TX (String)
    ''' </summary>
    Public Sub SetWhere_Formula_TX_Equals(value as String)
        If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
            m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps._Equals)
        End If
    
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Formula_TX (String)
    ''' </summary>
    Public Sub SetWhere_Formula_TX_Contains(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.Contains,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Formula_TX (String)
    ''' </summary>
    Public Sub SetWhere_Formula_TX_StartsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.StartsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Formula_TX (String)
    ''' </summary>
    Public Sub SetWhere_Formula_TX_EndsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.EndsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Formula_TX (String)
    ''' </summary>
    Public Sub SetWhere_Formula_TX_EqualsNoCase(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps._Equals,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Formula_TX (String)
    ''' </summary>
    Public Sub SetWhere_Formula_TX(value as String, QueryOption as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        ' These are the same option codes as SetWhere_Name_TX. Only "ENC" reaches the
        ' True-argument equals branch.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.Contains, True)
    
        ElseIf QueryOption = "E" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" then 
            m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" then 
            m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Formula_TX", value, "String", DataqueryOps._Equals ,True)
        End If
    
    End If
    End Sub
    
    ''' <summary>
    ''' Set where clause for Formula_TX for null or empty(String)
    ''' </summary>
    Public Sub SetWhere_Formula_TX_IsNull()
            m_DataQuery.AddCriteria("Formula_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    
    ''' <summary>
    ''' Set where clause for Default_WebGroup_YN (String)
    ''' </summary>
    Public Sub SetWhere_Default_WebGroup_YN_Equals(value as String)
        ' As with Activ_YN, any non-blank text is accepted and passed untrimmed.
        If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
            m_DataQuery.AddCriteria("Default_WebGroup_YN", value, "String", DataqueryOps._Equals)
        End If
    
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Default_WebGroup_YN (String)
    ''' </summary>
    Public Sub SetWhere_Default_WebGroup_YN_Contains(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Default_WebGroup_YN", value, "String", DataqueryOps.Contains,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Default_WebGroup_YN (String)
    ''' </summary>
    Public Sub SetWhere_Default_WebGroup_YN_StartsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Default_WebGroup_YN", value, "String", DataqueryOps.StartsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Default_WebGroup_YN (String)
    ''' </summary>
    Public Sub SetWhere_Default_WebGroup_YN_EndsWith(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Default_WebGroup_YN", value, "String", DataqueryOps.EndsWith,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Default_WebGroup_YN (String)
    ''' </summary>
    Public Sub SetWhere_Default_WebGroup_YN_EqualsNoCase(value as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        m_DataQuery.AddCriteria("Default_WebGroup_YN", value, "String", DataqueryOps._Equals,True)
    
    End If
    End Sub
    
    
    ''' <summary>
    ''' Set where clause for Default_WebGroup_YN (String)
    ''' </summary>
    Public Sub SetWhere_Default_WebGroup_YN(value as String, QueryOption as String)
    If value IsNot Nothing AndAlso Not(String.IsNullOrEmpty(value.Trim))Then
    
        ' These are the same option codes as SetWhere_Name_TX. An unknown code adds no criterion,
        ' and empty or Nothing means plain Equals.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Default_WebGroup_YN", value, "String", DataqueryOps.Contains, True)
    
        ElseIf QueryOption = "E" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Default_WebGroup_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" then 
            m_DataQuery.AddCriteria("Default_WebGroup_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" then 
            m_DataQuery.AddCriteria("Default_WebGroup_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" or QueryOption = string.empty then 
            m_DataQuery.AddCriteria("Default_WebGroup_YN", value, "String", DataqueryOps._Equals ,True)
        End If
    
    End If
    End Sub
    
    ''' <summary>
    ''' Set where clause for Default_WebGroup_YN for null or empty(String)
    ''' </summary>
    Public Sub SetWhere_Default_WebGroup_YN_IsNull()
            m_DataQuery.AddCriteria("Default_WebGroup_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    
#End Region
End Class
