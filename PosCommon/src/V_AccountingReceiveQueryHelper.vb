' Turns optional search inputs into filter criteria on a query over receive-side accounting
' entries. Each public method handles one column and adds at most one criterion to m_DataQuery,
' which is inherited from GalriVik.BaseQueryHelper. Inputs arrive as strings. Numeric columns are
' tagged "Decimal" and text columns "String". Nothing, blank input and, for numeric equality,
' non-numeric or zero input are skipped without error, so a caller can pass every search field
' unchecked. The methods share only m_DataQuery, so calls can come in any order, and the IN_List
' methods fill a DataQueryCriteria from DataQuery.NewQueryCriteria rather than going through
' AddCriteria.
Option Strict On
Option Explicit On
Option Infer Off
Imports GalriVik
''' <summary>
''' Keeps no fields of its own. Every criterion goes to the inherited m_DataQuery, which is used
''' without a check, so it has to be set up before any SetWhere method runs.
''' </summary>
Public Class V_AccountingReceiveQueryHelper
    Inherits GalriVik.BaseQueryHelper
#Region "Query Where Criteria Methods"
    'Debit_Accounting_Account_ID
    Public  Sub SetWhere_Debit_Accounting_Account_ID_Equals(byval value as String)
        ' AndAlso short-circuits, so Trim is never called on Nothing and CDbl is never reached for
        ' text that IsNumeric rejects. Input " 12 " passes every test. Input "abc" stops at
        ' IsNumeric. Input "0" or "0.00" stops at the zero test, so equality with zero is never
        ' added through this method.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The criterion gets the converted Decimal, not the raw string, so " 12 " arrives as
            ' 12D. Text such as "1E30" passes IsNumeric and CDbl, but it is beyond the Decimal
            ' range, so CDec raises OverflowException here instead of skipping.
            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID", Cdec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, this has no zero test, so "0" adds a GreaterThan 0 criterion and "-5" adds
    ''' GreaterThan -5. Blank, Nothing and non-numeric input still add nothing.
    ''' </summary>
    Public  Sub SetWhere_Debit_Accounting_Account_ID_GreaterThan(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The original string is passed, with surrounding spaces and all. Only the "Decimal"
            ' tag marks it as numeric, while Equals converts with CDec first.
            m_DataQuery.AddCriteria("Debit_Accounting_Account_ID",value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing. The list is read through Count without a Nothing check, so
    ''' passing Nothing raises NullReferenceException before any criterion is made.
    ''' </summary>
    Public  Sub SetWhere_Debit_Accounting_Account_ID_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            ' The criteria object comes from the shared DataQuery.NewQueryCriteria factory, not
            ' from m_DataQuery, and it is filled through the With block below.
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Debit_Accounting_Account_ID" 
                    .op = DataQueryOps.InQuery
                    ' The caller's list is assigned as is. Unlike the single-value methods, its
                    ' items are not trimmed, numeric-checked or converted, even though the column
                    ' is treated as Decimal elsewhere.
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and has no guard, so every call reaches AddCriteria. String.Empty is what
    ''' goes in the value slot, with the "Decimal" tag that the column's other methods use.
    ''' </summary>
    Public  Sub SetWhere_Debit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID",String.Empty,"Decimal",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mirrors IsNull with the opposite operator. Nothing here stops a caller from adding both
    ''' tests for the same column.
    ''' </summary>
    Public  Sub SetWhere_Debit_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Account_ID",String.Empty,"Decimal",DataQueryOps.IsNotNull)
    End Sub
    'Credit_Accounting_Account_ID
    Public  Sub SetWhere_Credit_Accounting_Account_ID_Equals(byval value as String)
        ' Same guard as the debit account equality. Input "007" passes and becomes 7D, while "0.0"
        ' fails the zero test and adds nothing.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The Decimal from CDec is what gets compared, so "7" and "7.00" give the same
            ' criterion value.
            m_DataQuery.AddCriteria("Credit_Accounting_Account_ID", Cdec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub
    Public  Sub SetWhere_Credit_Accounting_Account_ID_GreaterThan(byval value as String)
        ' No zero test here, so "0" is accepted and becomes a GreaterThan criterion on the
        ' untouched string.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Account_ID",value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list raises on Count, and an empty list leaves m_DataQuery alone.
    ''' </summary>
    Public  Sub SetWhere_Credit_Accounting_Account_ID_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Credit_Accounting_Account_ID" 
                    .op = DataQueryOps.InQuery
                    ' The list items go in unchecked, so text that isn't numeric can sit in a list
                    ' for this Decimal column.
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Unconditional, like the other IsNull methods, and it uses the same "Decimal" tag as the
    ''' column's comparison methods.
    ''' </summary>
    Public  Sub SetWhere_Credit_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID",String.Empty,"Decimal",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional as well, and it adds a fresh criterion on each call.
    ''' </summary>
    Public  Sub SetWhere_Credit_Accounting_Account_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Account_ID",String.Empty,"Decimal",DataQueryOps.IsNotNull)
    End Sub
    'Amnt_NR
    Public  Sub SetWhere_Amnt_NR_Equals(byval value as String)
        ' IsNumeric and CDbl follow the current culture. Under en-US, "1,250.00" passes and
        ' becomes 1250D, but under a culture with a comma decimal separator the same text may
        ' parse differently or fail. Also, "0.00" is skipped, so an amount of exactly zero is
        ' never matched this way.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The amount is compared as a Decimal, so "12.5" and "12.50" both give 12.5D.
            m_DataQuery.AddCriteria("Amnt_NR", Cdec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Negative amounts pass, so "-1" adds GreaterThan "-1" as a string tagged "Decimal". "0" is
    ''' accepted here too, even though Equals rejects it.
    ''' </summary>
    Public  Sub SetWhere_Amnt_NR_GreaterThan(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_NR",value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Needs a non-Nothing list. An empty list is a no-op, not a filter that matches nothing.
    ''' </summary>
    Public  Sub SetWhere_Amnt_NR_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Amnt_NR" 
                    .op = DataQueryOps.InQuery
                    ' The amounts stay strings exactly as the caller gave them. No culture parsing
                    ' happens here, unlike the CDbl and CDec steps in Equals.
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test for the amount column with no input check.
    ''' </summary>
    Public  Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR",String.Empty,"Decimal",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the not-null test for the amount column, once per call.
    ''' </summary>
    Public  Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR",String.Empty,"Decimal",DataQueryOps.IsNotNull)
    End Sub
    'Accounting_Batch_ID
    Public  Sub SetWhere_Accounting_Batch_ID_Equals(byval value as String)
        ' A batch ID of "0" is skipped like the other numeric equality inputs. Fractional input
        ' such as "3.5" passes all tests and is converted to 3.5D with no whole-number check.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Accounting_Batch_ID", Cdec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Takes any numeric text, including "0" and negative values, with no conversion.
    ''' </summary>
    Public  Sub SetWhere_Accounting_Batch_ID_GreaterThan(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Batch_ID",value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The same list handling as the other columns: Nothing raises, empty is ignored, and items are
    ''' passed unchecked.
    ''' </summary>
    Public  Sub SetWhere_Accounting_Batch_ID_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Accounting_Batch_ID" 
                    .op = DataQueryOps.InQuery
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' No argument, so the criterion is added every time this is called.
    ''' </summary>
    Public  Sub SetWhere_Accounting_Batch_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID",String.Empty,"Decimal",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The not-null counterpart, also unconditional.
    ''' </summary>
    Public  Sub SetWhere_Accounting_Batch_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Batch_ID",String.Empty,"Decimal",DataQueryOps.IsNotNull)
    End Sub
    'Imported_YN
    Public  Sub SetWhere_Imported_YN_Equals(byval value as String)
        ' Text columns only reject Nothing and all-blank input, with no numeric or zero test.
        ' Input " Y" passes, and its leading space is kept in the value sent on, because only the
        ' test used the trimmed copy.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Plain equality is the only string operation here that omits the fifth True argument,
            ' which is also how it differs from EqualsNoCase.
            m_DataQuery.AddCriteria("Imported_YN", value, "String", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the fifth argument, as do StartsWith, EndsWith and EqualsNoCase. Only the
    ''' operator differs among those four.
    ''' </summary>
    Public  Sub SetWhere_Imported_YN_Contains(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Imported_YN",value, "String", DataQueryOps.Contains,true)
        End If
    End Sub
    ''' <summary>
    ''' Same guard as Equals. Input "   " adds nothing, while " N" is sent with its space.
    ''' </summary>
    Public  Sub SetWhere_Imported_YN_StartsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Imported_YN",value, "String", DataQueryOps.Startswith,true)
        End If
    End Sub
    ''' <summary>
    ''' The end-match version of the same pattern, with the value passed untrimmed.
    ''' </summary>
    Public  Sub SetWhere_Imported_YN_EndsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Imported_YN",value, "String", DataQueryOps.EndsWith,true)
        End If
    End Sub
    ''' <summary>
    ''' Matches Equals except for the fifth argument True, so the two methods produce different
    ''' criteria for the same input.
    ''' </summary>
    Public  Sub SetWhere_Imported_YN_EqualsNoCase(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Imported_YN",value, "String", DataQueryOps._Equals, true)
        End If
    End Sub
        
    ''' <summary>
    ''' Picks the operation from a short code. "C" is contains, "E" or empty is plain equality, "SW"
    ''' is starts-with, "EW" is ends-with and "ENC" is equality with the True flag. Any other code,
    ''' such as "c" or "X", matches no branch, so valid input is dropped without error.
    ''' </summary>
    Public  Sub SetWhere_Imported_YN(byval value as String, byval QueryOption as String)
        ' The value guard runs before the code is looked at, so a blank value adds nothing
        ' whatever the code is.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' A plain String comparison, so under the default Option Compare Binary the codes are
            ' case-sensitive and "sw" does not match "SW".
            if QueryOption = "C" Then
                m_DataQuery.AddCriteria("Imported_YN",value, "String", DataQueryOps.Contains,true)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
                m_DataQuery.AddCriteria("Imported_YN", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Imported_YN",value, "String", DataQueryOps.Startswith,true)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Imported_YN",value, "String", DataQueryOps.EndsWith,true)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Imported_YN",value, "String", DataQueryOps._Equals,true)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Needs a non-Nothing list, and an empty one is ignored. The items are used exactly as given,
    ''' with no trimming.
    ''' </summary>
    Public  Sub SetWhere_Imported_YN_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Imported_YN" 
                    .op = DataQueryOps.InQuery
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Uses the "String" tag, matching the column's comparison methods, and adds the null test on
    ''' every call.
    ''' </summary>
    Public  Sub SetWhere_Imported_YN_IsNull()
        m_DataQuery.AddCriteria("Imported_YN",String.Empty,"String",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The not-null test for the same column, also unconditional.
    ''' </summary>
    Public  Sub SetWhere_Imported_YN_IsNotNull()
        m_DataQuery.AddCriteria("Imported_YN",String.Empty,"String",DataQueryOps.IsNotNull)
    End Sub
    'Accounting_Link_ID
    Public  Sub SetWhere_Accounting_Link_ID_Equals(byval value as String)
        ' Same text guard as above. An ID given with stray spaces, such as "A12 ", passes and
        ' keeps those spaces in the comparison.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the True flag. A blank value is the only input refused.
    ''' </summary>
    Public  Sub SetWhere_Accounting_Link_ID_Contains(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID",value, "String", DataQueryOps.Contains,true)
        End If
    End Sub
    ''' <summary>
    ''' The value is sent untrimmed, so a leading space becomes part of the prefix that is matched.
    ''' </summary>
    Public  Sub SetWhere_Accounting_Link_ID_StartsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID",value, "String", DataQueryOps.Startswith,true)
        End If
    End Sub
    ''' <summary>
    ''' The same untrimmed handling applies to the suffix.
    ''' </summary>
    Public  Sub SetWhere_Accounting_Link_ID_EndsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID",value, "String", DataQueryOps.EndsWith,true)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the True flag, and the only difference from the Equals method above.
    ''' </summary>
    Public  Sub SetWhere_Accounting_Link_ID_EqualsNoCase(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Link_ID",value, "String", DataQueryOps._Equals, true)
        End If
    End Sub
        
    ''' <summary>
    ''' Uses the same code table as the other text columns. For example, ("A1", "SW") adds a
    ''' starts-with criterion, ("A1", "") or ("A1", Nothing) adds plain equality, and ("A1", "S")
    ''' adds nothing.
    ''' </summary>
    Public  Sub SetWhere_Accounting_Link_ID(byval value as String, byval QueryOption as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Each branch makes one AddCriteria call, so at most one criterion comes from one
            ' call.
            if QueryOption = "C" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID",value, "String", DataQueryOps.Contains,true)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
                m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID",value, "String", DataQueryOps.Startswith,true)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Accounting_Link_ID",value, "String", DataQueryOps.EndsWith,true)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Accounting_Link_ID",value, "String", DataQueryOps._Equals,true)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Needs a non-Nothing list. The items are passed as the caller's strings.
    ''' </summary>
    Public  Sub SetWhere_Accounting_Link_ID_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Accounting_Link_ID" 
                    .op = DataQueryOps.InQuery
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test with no guard.
    ''' </summary>
    Public  Sub SetWhere_Accounting_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID",String.Empty,"String",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the not-null test with no guard.
    ''' </summary>
    Public  Sub SetWhere_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID",String.Empty,"String",DataQueryOps.IsNotNull)
    End Sub
    'Credit_Account_TX
    Public  Sub SetWhere_Credit_Account_TX_Equals(byval value as String)
        ' The usual text guard. Whitespace-only input adds nothing, and anything else passes
        ' through unchanged.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the credit account text, with the True flag.
    ''' </summary>
    Public  Sub SetWhere_Credit_Account_TX_Contains(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Account_TX",value, "String", DataQueryOps.Contains,true)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with, with the flag. The value is not trimmed.
    ''' </summary>
    Public  Sub SetWhere_Credit_Account_TX_StartsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Account_TX",value, "String", DataQueryOps.Startswith,true)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with, with the flag. The value is not trimmed.
    ''' </summary>
    Public  Sub SetWhere_Credit_Account_TX_EndsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Account_TX",value, "String", DataQueryOps.EndsWith,true)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the flag, unlike Equals above.
    ''' </summary>
    Public  Sub SetWhere_Credit_Account_TX_EqualsNoCase(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Account_TX",value, "String", DataQueryOps._Equals, true)
        End If
    End Sub
        
    ''' <summary>
    ''' Dispatches on QueryOption as in the other text columns. The codes are matched exactly, and
    ''' an unknown code adds nothing.
    ''' </summary>
    Public  Sub SetWhere_Credit_Account_TX(byval value as String, byval QueryOption as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "C" is checked first, and the branches cannot overlap, because each code is a
            ' distinct literal.
            if QueryOption = "C" Then
                m_DataQuery.AddCriteria("Credit_Account_TX",value, "String", DataQueryOps.Contains,true)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
                m_DataQuery.AddCriteria("Credit_Account_TX", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Credit_Account_TX",value, "String", DataQueryOps.Startswith,true)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Credit_Account_TX",value, "String", DataQueryOps.EndsWith,true)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Credit_Account_TX",value, "String", DataQueryOps._Equals,true)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list is skipped and a Nothing list raises. Otherwise a criteria object is built
    ''' from the list.
    ''' </summary>
    Public  Sub SetWhere_Credit_Account_TX_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Credit_Account_TX" 
                    .op = DataQueryOps.InQuery
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test on the credit account text.
    ''' </summary>
    Public  Sub SetWhere_Credit_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Account_TX",String.Empty,"String",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional not-null test on the credit account text.
    ''' </summary>
    Public  Sub SetWhere_Credit_Account_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Account_TX",String.Empty,"String",DataQueryOps.IsNotNull)
    End Sub
    'Credit_Name_TX
    Public  Sub SetWhere_Credit_Name_TX_Equals(byval value as String)
        ' Names get the same blank-only guard as the other text columns. No length or character
        ' checks are made.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains match on the credit name, with the True flag.
    ''' </summary>
    Public  Sub SetWhere_Credit_Name_TX_Contains(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Name_TX",value, "String", DataQueryOps.Contains,true)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with on the credit name. Input " Smi" keeps its leading space.
    ''' </summary>
    Public  Sub SetWhere_Credit_Name_TX_StartsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Name_TX",value, "String", DataQueryOps.Startswith,true)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with on the credit name, with the value passed as given.
    ''' </summary>
    Public  Sub SetWhere_Credit_Name_TX_EndsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Name_TX",value, "String", DataQueryOps.EndsWith,true)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the flag, matching Equals apart from that argument.
    ''' </summary>
    Public  Sub SetWhere_Credit_Name_TX_EqualsNoCase(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Name_TX",value, "String", DataQueryOps._Equals, true)
        End If
    End Sub
        
    ''' <summary>
    ''' Same dispatch table. With input ("Lee", "EW"), an ends-with criterion is added, and with
    ''' ("Lee", "ew") nothing is added.
    ''' </summary>
    Public  Sub SetWhere_Credit_Name_TX(byval value as String, byval QueryOption as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Unknown codes fall through every branch here without raising.
            if QueryOption = "C" Then
                m_DataQuery.AddCriteria("Credit_Name_TX",value, "String", DataQueryOps.Contains,true)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
                m_DataQuery.AddCriteria("Credit_Name_TX", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Credit_Name_TX",value, "String", DataQueryOps.Startswith,true)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Credit_Name_TX",value, "String", DataQueryOps.EndsWith,true)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Credit_Name_TX",value, "String", DataQueryOps._Equals,true)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list items are not trimmed or blank-checked, unlike single values. An empty string
    ''' inside the list is kept.
    ''' </summary>
    Public  Sub SetWhere_Credit_Name_TX_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Credit_Name_TX" 
                    .op = DataQueryOps.InQuery
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on the credit name with no input check.
    ''' </summary>
    Public  Sub SetWhere_Credit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Name_TX",String.Empty,"String",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the not-null test on the credit name with no input check.
    ''' </summary>
    Public  Sub SetWhere_Credit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Name_TX",String.Empty,"String",DataQueryOps.IsNotNull)
    End Sub
    'Debit_Account_TX
    Public  Sub SetWhere_Debit_Account_TX_Equals(byval value as String)
        ' The debit account text follows the credit account text rules exactly, only with the
        ' debit column name.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the True flag on the debit account text.
    ''' </summary>
    Public  Sub SetWhere_Debit_Account_TX_Contains(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Account_TX",value, "String", DataQueryOps.Contains,true)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with with the flag. The value is not trimmed.
    ''' </summary>
    Public  Sub SetWhere_Debit_Account_TX_StartsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Account_TX",value, "String", DataQueryOps.Startswith,true)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with with the flag. The value is not trimmed.
    ''' </summary>
    Public  Sub SetWhere_Debit_Account_TX_EndsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Account_TX",value, "String", DataQueryOps.EndsWith,true)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the flag.
    ''' </summary>
    Public  Sub SetWhere_Debit_Account_TX_EqualsNoCase(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Account_TX",value, "String", DataQueryOps._Equals, true)
        End If
    End Sub
        
    ''' <summary>
    ''' The same code table. A blank value is refused before QueryOption is read.
    ''' </summary>
    Public  Sub SetWhere_Debit_Account_TX(byval value as String, byval QueryOption as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            if QueryOption = "C" Then
                m_DataQuery.AddCriteria("Debit_Account_TX",value, "String", DataQueryOps.Contains,true)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
                m_DataQuery.AddCriteria("Debit_Account_TX", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Debit_Account_TX",value, "String", DataQueryOps.Startswith,true)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Debit_Account_TX",value, "String", DataQueryOps.EndsWith,true)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Debit_Account_TX",value, "String", DataQueryOps._Equals,true)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A non-Nothing list is required, and an empty list is a no-op.
    ''' </summary>
    Public  Sub SetWhere_Debit_Account_TX_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Debit_Account_TX" 
                    .op = DataQueryOps.InQuery
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test on the debit account text.
    ''' </summary>
    Public  Sub SetWhere_Debit_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Account_TX",String.Empty,"String",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional not-null test on the debit account text.
    ''' </summary>
    Public  Sub SetWhere_Debit_Account_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Account_TX",String.Empty,"String",DataQueryOps.IsNotNull)
    End Sub
    'Debit_Name_TX
    Public  Sub SetWhere_Debit_Name_TX_Equals(byval value as String)
        ' The debit name uses the same blank-only guard. Input "  " adds nothing, while " Lee"
        ' adds equality on " Lee".
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the flag.
    ''' </summary>
    Public  Sub SetWhere_Debit_Name_TX_Contains(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Name_TX",value, "String", DataQueryOps.Contains,true)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with with the flag.
    ''' </summary>
    Public  Sub SetWhere_Debit_Name_TX_StartsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Name_TX",value, "String", DataQueryOps.Startswith,true)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with with the flag.
    ''' </summary>
    Public  Sub SetWhere_Debit_Name_TX_EndsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Name_TX",value, "String", DataQueryOps.EndsWith,true)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the flag.
    ''' </summary>
    Public  Sub SetWhere_Debit_Name_TX_EqualsNoCase(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Name_TX",value, "String", DataQueryOps._Equals, true)
        End If
    End Sub
        
    ''' <summary>
    ''' The same dispatcher pattern. Exactly one of "C", "E", "", Nothing, "SW", "EW" or "ENC" is
    ''' needed for anything to be added.
    ''' </summary>
    Public  Sub SetWhere_Debit_Name_TX(byval value as String, byval QueryOption as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            if QueryOption = "C" Then
                m_DataQuery.AddCriteria("Debit_Name_TX",value, "String", DataQueryOps.Contains,true)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
                m_DataQuery.AddCriteria("Debit_Name_TX", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Debit_Name_TX",value, "String", DataQueryOps.Startswith,true)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Debit_Name_TX",value, "String", DataQueryOps.EndsWith,true)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Debit_Name_TX",value, "String", DataQueryOps._Equals,true)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The caller's strings go into StaticInValues unchanged.
    ''' </summary>
    Public  Sub SetWhere_Debit_Name_TX_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Debit_Name_TX" 
                    .op = DataQueryOps.InQuery
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the null test on the debit name.
    ''' </summary>
    Public  Sub SetWhere_Debit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Name_TX",String.Empty,"String",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Adds the not-null test on the debit name.
    ''' </summary>
    Public  Sub SetWhere_Debit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Name_TX",String.Empty,"String",DataQueryOps.IsNotNull)
    End Sub
    'Debit_Accounting_Dept_ID
    Public  Sub SetWhere_Debit_Accounting_Dept_ID_Equals(byval value as String)
        ' A department ID uses the numeric guard, so "0" and non-numeric text are skipped. Input
        ' "4.0" becomes 4D.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec can still raise OverflowException for numeric text past the Decimal range,
            ' because the guard only uses CDbl.
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID", Cdec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative values are accepted, and they are passed as unconverted strings.
    ''' </summary>
    Public  Sub SetWhere_Debit_Accounting_Dept_ID_GreaterThan(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID",value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Needs a non-Nothing list. The items are not checked for being numeric.
    ''' </summary>
    Public  Sub SetWhere_Debit_Accounting_Dept_ID_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Debit_Accounting_Dept_ID" 
                    .op = DataQueryOps.InQuery
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test, tagged "Decimal".
    ''' </summary>
    Public  Sub SetWhere_Debit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID",String.Empty,"Decimal",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional not-null test, tagged "Decimal".
    ''' </summary>
    Public  Sub SetWhere_Debit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Accounting_Dept_ID",String.Empty,"Decimal",DataQueryOps.IsNotNull)
    End Sub
    'Credit_Accounting_Dept_ID
    Public  Sub SetWhere_Credit_Accounting_Dept_ID_Equals(byval value as String)
        ' The credit department ID follows the same zero-skipping numeric equality as the debit
        ' one.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The converted Decimal is sent, not the input text.
            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID", Cdec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' No zero test here, unlike Equals.
    ''' </summary>
    Public  Sub SetWhere_Credit_Accounting_Dept_ID_GreaterThan(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID",value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list is ignored and a Nothing list raises on Count.
    ''' </summary>
    Public  Sub SetWhere_Credit_Accounting_Dept_ID_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Credit_Accounting_Dept_ID" 
                    .op = DataQueryOps.InQuery
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public  Sub SetWhere_Credit_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID",String.Empty,"Decimal",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional not-null test.
    ''' </summary>
    Public  Sub SetWhere_Credit_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Accounting_Dept_ID",String.Empty,"Decimal",DataQueryOps.IsNotNull)
    End Sub
    'Debit_Dept_TX
    Public  Sub SetWhere_Debit_Dept_TX_Equals(byval value as String)
        ' Department text uses the text guard. Only Nothing and all-blank input are refused.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the flag.
    ''' </summary>
    Public  Sub SetWhere_Debit_Dept_TX_Contains(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX",value, "String", DataQueryOps.Contains,true)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with with the flag.
    ''' </summary>
    Public  Sub SetWhere_Debit_Dept_TX_StartsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX",value, "String", DataQueryOps.Startswith,true)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with with the flag.
    ''' </summary>
    Public  Sub SetWhere_Debit_Dept_TX_EndsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX",value, "String", DataQueryOps.EndsWith,true)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the flag.
    ''' </summary>
    Public  Sub SetWhere_Debit_Dept_TX_EqualsNoCase(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Debit_Dept_TX",value, "String", DataQueryOps._Equals, true)
        End If
    End Sub
        
    ''' <summary>
    ''' The same code table as the other text columns. An unrecognised code adds nothing.
    ''' </summary>
    Public  Sub SetWhere_Debit_Dept_TX(byval value as String, byval QueryOption as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            if QueryOption = "C" Then
                m_DataQuery.AddCriteria("Debit_Dept_TX",value, "String", DataQueryOps.Contains,true)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
                m_DataQuery.AddCriteria("Debit_Dept_TX", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Debit_Dept_TX",value, "String", DataQueryOps.Startswith,true)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Debit_Dept_TX",value, "String", DataQueryOps.EndsWith,true)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Debit_Dept_TX",value, "String", DataQueryOps._Equals,true)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The items are passed unchanged, and an empty list is skipped.
    ''' </summary>
    Public  Sub SetWhere_Debit_Dept_TX_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Debit_Dept_TX" 
                    .op = DataQueryOps.InQuery
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test on the debit department text.
    ''' </summary>
    Public  Sub SetWhere_Debit_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Debit_Dept_TX",String.Empty,"String",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional not-null test on the debit department text.
    ''' </summary>
    Public  Sub SetWhere_Debit_Dept_TX_IsNotNull()
        m_DataQuery.AddCriteria("Debit_Dept_TX",String.Empty,"String",DataQueryOps.IsNotNull)
    End Sub
    'Credit_Dept_TX
    Public  Sub SetWhere_Credit_Dept_TX_Equals(byval value as String)
        ' The credit department text mirrors the debit department text rules.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the flag.
    ''' </summary>
    Public  Sub SetWhere_Credit_Dept_TX_Contains(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX",value, "String", DataQueryOps.Contains,true)
        End If
    End Sub
    ''' <summary>
    ''' Starts-with with the flag.
    ''' </summary>
    Public  Sub SetWhere_Credit_Dept_TX_StartsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX",value, "String", DataQueryOps.Startswith,true)
        End If
    End Sub
    ''' <summary>
    ''' Ends-with with the flag.
    ''' </summary>
    Public  Sub SetWhere_Credit_Dept_TX_EndsWith(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX",value, "String", DataQueryOps.EndsWith,true)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the flag.
    ''' </summary>
    Public  Sub SetWhere_Credit_Dept_TX_EqualsNoCase(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Credit_Dept_TX",value, "String", DataQueryOps._Equals, true)
        End If
    End Sub
        
    ''' <summary>
    ''' Dispatches as the other text columns do. For example, ("Sales", "C") adds a contains
    ''' criterion.
    ''' </summary>
    Public  Sub SetWhere_Credit_Dept_TX(byval value as String, byval QueryOption as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            if QueryOption = "C" Then
                m_DataQuery.AddCriteria("Credit_Dept_TX",value, "String", DataQueryOps.Contains,true)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty  Then
                m_DataQuery.AddCriteria("Credit_Dept_TX", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Credit_Dept_TX",value, "String", DataQueryOps.Startswith,true)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Credit_Dept_TX",value, "String", DataQueryOps.EndsWith,true)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Credit_Dept_TX",value, "String", DataQueryOps._Equals,true)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list raises and an empty list does nothing.
    ''' </summary>
    Public  Sub SetWhere_Credit_Dept_TX_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Credit_Dept_TX" 
                    .op = DataQueryOps.InQuery
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null test.
    ''' </summary>
    Public  Sub SetWhere_Credit_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Credit_Dept_TX",String.Empty,"String",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Unconditional not-null test.
    ''' </summary>
    Public  Sub SetWhere_Credit_Dept_TX_IsNotNull()
        m_DataQuery.AddCriteria("Credit_Dept_TX",String.Empty,"String",DataQueryOps.IsNotNull)
    End Sub
'Inventory_Receive_ID
    Public  Sub SetWhere_Inventory_Receive_ID_Equals(byval value as String)
        ' The receive ID uses the numeric equality guard, so "0" adds nothing and "15" adds
        ' equality with 15D.
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Numeric text too large for Decimal gets past the guard and makes CDec raise here.
            m_DataQuery.AddCriteria("Inventory_Receive_ID", Cdec(value), "Decimal", DataQueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts "0" and negative values, and passes the string without converting it.
    ''' </summary>
    Public  Sub SetWhere_Inventory_Receive_ID_GreaterThan(byval value as String)
        If Not value is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Receive_ID",value, "Decimal", DataQueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Like every IN_List method, it reads Count first, so Nothing raises and an empty list is
    ''' ignored.
    ''' </summary>
    Public  Sub SetWhere_Inventory_Receive_ID_IN_List(byval values as List(Of String))
        If values.Count > 0 Then
            Dim crit as DataQueryCriteria = DataQuery.NewQueryCriteria
            With crit
                    .colname = "Inventory_Receive_ID" 
                    .op = DataQueryOps.InQuery
                    .StaticInValues = values
            End With
        End If
    End Sub
    ''' <summary>
    ''' The null test on the receive ID, added on every call.
    ''' </summary>
    Public  Sub SetWhere_Inventory_Receive_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Receive_ID",String.Empty,"Decimal",DataQueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The not-null test on the receive ID, added on every call.
    ''' </summary>
    Public  Sub SetWhere_Inventory_Receive_ID_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Receive_ID",String.Empty,"Decimal",DataQueryOps.IsNotNull)
    End Sub


#End Region

End Class
