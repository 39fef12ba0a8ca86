' Builds filter criteria for an invoice query that is held by the base helper. Each public method
' ties one column and one comparison to either an AddCriteria call on m_DataQuery or, for list
' membership, a criterion set up through DataQuery.NewQueryCriteria. Text columns have one setter
' per operator, plus a dispatcher that picks the operator from a short option code. The numeric
' columns have equality, greater-than, list and null setters. Every method is a Sub that only
' hands criteria to the shared query object, so a caller can combine several filters before the
' query runs. Blank, non-numeric or empty-list input is skipped silently, with no error.
Imports GalriVik

Partial Public Class InvoiceLocQueryHelper
    Inherits BaseQueryHelper

#Region "Generated Methods Where Clause Bill_To_Address_TX"

    ''' <summary>
    ''' Picks the comparison from QueryOption: "C" gives Contains, "E" or an empty code gives
    ''' case-sensitive equality, "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives
    ''' case-insensitive equality. Any other code, such as "X" or a lower-case "c" under VB's
    ''' default binary Option Compare, adds no criterion at all. A QueryOption of Nothing compares
    ''' equal to String.Empty under VB string equality, so it falls into the "E" branch.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX(value As String, QueryOption As String)
        ' The blank test uses the trimmed text, but the untrimmed value is what gets stored. "   "
        ' is skipped, while "  12 Elm " is stored with its spaces and compared with them.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then   ' Contains Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals Case Sensitive
                m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' Starts with Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' Ends with Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' Equals No Case
                m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a membership test against a fixed list of values. values must not be Nothing, because
    ''' Count is read without a null check. An empty list adds nothing. Unlike the single-value
    ''' setters, the entries are not checked for blanks.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' The criterion is configured on the object that NewQueryCriteria returns, reached
            ' through the DataQuery member rather than m_DataQuery. The column, operator and value
            ' list are each set on it here.
            With DataQuery.NewQueryCriteria
                .colname = "Bill_To_Address_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs with no guard and takes no input, so every call passes a criterion to the query.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_Address_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same as the IsNull setter except for the operator, so a caller should pick one of the two
    ''' for a given column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region '  Bill_To_Address_TX

#Region "Generated Methods Where Clause Bill_To_City_TX"

    ''' <summary>
    ''' Has the same effect as calling the dispatcher for this column with "E" or an empty code.
    ''' This is the only single-operator text setter that omits the trailing True.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_Equals(value As String)
        ' Whitespace-only input such as " " adds nothing, so a search box left empty does not
        ' narrow the results.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps._Equals) ' Equals Case Sensitive
        End If
    End Sub

    ''' <summary>
    ''' Has the same effect as the dispatcher with "C". The trailing True goes with each variant
    ''' that the existing comments label not case sensitive.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps.Contains, True) ' Contians Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Has the same effect as the dispatcher with "SW". For example, "San" with this column would
    ''' be stored as a StartsWith criterion on Bill_To_City_TX.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps.StartsWith, True)  ' Starts with Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Has the same effect as the dispatcher with "EW".
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps.EndsWith, True)  ' Ends with Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Has the same effect as the dispatcher with "ENC". It differs from the Equals setter only by
    ''' the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps._Equals, True)  ' Equals Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Example: ("Austin", "SW") adds a StartsWith criterion, ("Austin", "") adds case-sensitive
    ''' equality, and ("Austin", "e") adds nothing because the codes are matched exactly. The value
    ''' guard runs before the code is examined, so a blank value with a valid code also adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then   ' Contains Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals Case Sensitive
                m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' Starts with Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' Ends with Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' Equals No Case
                m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes each string through as given. For example, a list of "Dallas" and "Houston" becomes a
    ''' single membership criterion on Bill_To_City_TX, and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Bill_To_City_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes no value, so nothing here can skip the criterion.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_City_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Bill_To_City_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_City_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region '  Bill_To_City_TX

#Region "Generated Methods Where Clause Bill_To_State_TX"

    ''' <summary>
    ''' Equality that respects case. A value such as "tx" is stored as typed, with no upper-casing
    ''' first.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps._Equals) ' Equals Case Sensitive
        End If
    End Sub

    ''' <summary>
    ''' Matches the value anywhere in the column text, ignoring case.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps.Contains, True) ' Contians Not case sensitive
        End If
    End Sub

    Public Sub SetWhere_Bill_To_State_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps.StartsWith, True)  ' Starts with Not case sensitive
        End If
    End Sub

    Public Sub SetWhere_Bill_To_State_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps.EndsWith, True)  ' Ends with Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Use this instead of the Equals setter when stored states may differ only in letter case.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps._Equals, True)  ' Equals Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Follows the same option-code rules as the other dispatchers. A Nothing or empty QueryOption
    ''' gives case-sensitive equality, not "ENC".
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then   ' Contains Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals Case Sensitive
                m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' Starts with Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' Ends with Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' Equals No Case
                m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. A list with zero entries adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Bill_To_State_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Always passes a criterion, with String.Empty in the value argument and "String" as the type.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_State_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Bill_To_State_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_State_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region '  Bill_To_State_TX

#Region "Generated Methods Where Clause Bill_To_Zip_TX"

    ''' <summary>
    ''' The column is tagged "String", so the comparison is on text. A value like "02134" is stored
    ''' with its leading zero and is never converted to a number.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps._Equals) ' Equals Case Sensitive
        End If
    End Sub

    Public Sub SetWhere_Bill_To_Zip_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps.Contains, True) ' Contians Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' A textual prefix match. For example, "787" with this setter stores a StartsWith criterion on
    ''' Bill_To_Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps.StartsWith, True)  ' Starts with Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Matches a text suffix, ignoring case.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps.EndsWith, True)  ' Ends with Not case sensitive
        End If
    End Sub

    Public Sub SetWhere_Bill_To_Zip_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps._Equals, True)  ' Equals Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Mapping example: ("9021", "C") gives Contains, ("90210", "E") gives case-sensitive equality,
    ''' and ("90210", "ZZ") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then   ' Contains Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals Case Sensitive
                m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' Starts with Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' Ends with Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' Equals No Case
                m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the given strings unchanged as the membership set for the zip column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Bill_To_Zip_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Always passes a criterion, because it has no guard.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Bill_To_Zip_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region '  Bill_To_Zip_TX

#Region "Generated Methods Where Clause Bill_To_Country_TX"

    ''' <summary>
    ''' Case-sensitive equality on the country text, with the value passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps._Equals) ' Equals Case Sensitive
        End If
    End Sub

    ''' <summary>
    ''' Contains, ignoring case.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps.Contains, True) ' Contians Not case sensitive
        End If
    End Sub

    Public Sub SetWhere_Bill_To_Country_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps.StartsWith, True)  ' Starts with Not case sensitive
        End If
    End Sub

    Public Sub SetWhere_Bill_To_Country_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps.EndsWith, True)  ' Ends with Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Equality that ignores case. It gives the same criterion as the dispatcher with "ENC".
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps._Equals, True)  ' Equals Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Unrecognised codes fall through every branch without adding a criterion, so a caller cannot
    ''' tell from here that nothing was filtered.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then   ' Contains Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals Case Sensitive
                m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' Starts with Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' Ends with Not case sensitive
                m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' Equals No Case
                m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The membership criterion is built only when values holds at least one entry.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Bill_To_Country_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' The column test is passed with "String" as its type tag.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_Country_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Bill_To_Country_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_Country_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region '  Bill_To_Country_TX

#Region "Generated Methods Where Clause FullName"

    ''' <summary>
    ''' Case-sensitive equality on FullName. A value with surrounding spaces is compared including
    ''' those spaces.
    ''' </summary>
    Public Sub SetWhere_FullName_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals) ' Equals Case Sensitive
        End If
    End Sub

    Public Sub SetWhere_FullName_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True) ' Contians Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' StartsWith, ignoring case. For example, "Jo" stores a prefix criterion on FullName.
    ''' </summary>
    Public Sub SetWhere_FullName_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.StartsWith, True)  ' Starts with Not case sensitive
        End If
    End Sub

    Public Sub SetWhere_FullName_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)  ' Ends with Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Like the Equals setter above, but with the trailing True that goes with the case-insensitive
    ''' variants.
    ''' </summary>
    Public Sub SetWhere_FullName_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)  ' Equals Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Follows the same option-code mapping as the other text dispatchers: "C", "E" or empty, "SW",
    ''' "EW" and "ENC".
    ''' </summary>
    Public Sub SetWhere_FullName(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then   ' Contains Not case sensitive
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals Case Sensitive
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' Starts with Not case sensitive
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' Ends with Not case sensitive
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' Equals No Case
                m_DataQuery.AddCriteria("FullName", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_FullName_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "FullName"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_FullName_IsNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region '  FullName

#Region "Generated Methods Where Clause Taxable_Amnt_NR"

    ''' <summary>
    ''' Accepts text, and adds a criterion only when the text is non-blank, numeric and not zero.
    ''' "12.50" becomes the Decimal 12.50 compared for equality, while "0", "0.00" and "abc" add
    ''' nothing. So a zero amount cannot be matched through this setter.
    ''' </summary>
    Public Sub SetWhere_Taxable_Amnt_NR_Equals(value As String)
        ' AndAlso short-circuits, so CDbl runs only after IsNumeric has accepted the text and
        ' cannot fail on something like "abc".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Unlike GreaterThan, this setter converts the text with CDec before handing it over.
            m_DataQuery.AddCriteria("Taxable_Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero check here, so "0" adds a criterion for amounts greater than zero. The raw string is
    ''' passed, with "Decimal" as its type tag, rather than a converted number.
    ''' </summary>
    Public Sub SetWhere_Taxable_Amnt_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Taxable_Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The entries are strings even though the column is numeric. They are passed as given, with no
    ''' IsNumeric check.
    ''' </summary>
    Public Sub SetWhere_Taxable_Amnt_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Taxable_Amnt_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Passes "Decimal" as the type tag, matching this column's other setters.
    ''' </summary>
    Public Sub SetWhere_Taxable_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Taxable_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Taxable_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Taxable_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region '  Taxable_Amnt_NR

#Region "Generated Methods Where Clause Non_Taxable_Amnt_NR"

    ''' <summary>
    ''' Same rules as the taxable-amount equality: numeric, non-blank and non-zero. "7" becomes 7D,
    ''' and "0" is ignored.
    ''' </summary>
    Public Sub SetWhere_Non_Taxable_Amnt_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Non_Taxable_Amnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The text needs only to be non-blank and numeric. Zero and negative values, such as "-3", are
    ''' both accepted.
    ''' </summary>
    Public Sub SetWhere_Non_Taxable_Amnt_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Non_Taxable_Amnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' values must be non-Nothing. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Non_Taxable_Amnt_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Non_Taxable_Amnt_NR"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Always passes a criterion, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Non_Taxable_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Non_Taxable_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Non_Taxable_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Non_Taxable_Amnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region '  Non_Taxable_Amnt_NR

#Region "Generated Methods Where Clause Sale_ID"

    ''' <summary>
    ''' A Sale_ID of 0 cannot be selected here, because a zero value is skipped. "0" is still
    ''' accepted by GreaterThan and the list setter. "15" becomes 15D for the equality test.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes the untrimmed string. For example, " 100 " passes IsNumeric and is stored with its
    ''' spaces, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The IDs are supplied as strings and are passed through without any numeric check.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Sale_ID"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Runs unconditionally, with "Decimal" as the type tag.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region '  Sale_ID

#Region "Generated Methods Where Clause Note_TX"

    ''' <summary>
    ''' Case-sensitive equality on the note text. The whole note must match exactly, apart from how
    ''' the query object applies the comparison.
    ''' </summary>
    Public Sub SetWhere_Note_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps._Equals) ' Equals Case Sensitive
        End If
    End Sub

    ''' <summary>
    ''' Finds the value anywhere in the note, ignoring case. For example, "refund" stores a Contains
    ''' criterion on Note_TX.
    ''' </summary>
    Public Sub SetWhere_Note_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.Contains, True) ' Contians Not case sensitive
        End If
    End Sub

    Public Sub SetWhere_Note_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.StartsWith, True)  ' Starts with Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' EndsWith, ignoring case.
    ''' </summary>
    Public Sub SetWhere_Note_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.EndsWith, True)  ' Ends with Not case sensitive
        End If
    End Sub

    Public Sub SetWhere_Note_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps._Equals, True)  ' Equals Not case sensitive
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code mapping as the other dispatchers. An empty code or Nothing gives
    ''' case-sensitive equality, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Note_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then   ' Contains Not case sensitive
                m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals Case Sensitive
                m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then  ' Starts with Not case sensitive
                m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then  ' Ends with Not case sensitive
                m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then   ' Equals No Case
                m_DataQuery.AddCriteria("Note_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing. An empty list is skipped, and each entry is passed as given,
    ''' blanks included.
    ''' </summary>
    Public Sub SetWhere_Note_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            With DataQuery.NewQueryCriteria
                .colname = "Note_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

#End Region '  Note_TX

End Class
