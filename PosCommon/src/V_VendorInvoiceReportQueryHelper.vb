' Collects filter criteria for a vendor-invoice report query. Each public method targets one
' column: it checks its input and then adds one criterion to the query object inherited from
' GalriVik.BaseQueryHelper, either through m_DataQuery.AddCriteria or by filling in a criterion
' obtained from NewQueryCriteria. Text columns get exact, contains, starts-with, ends-with,
' flagged-equals, option-driven, IN-list and null tests. Numeric columns get equals, greater-than,
' IN-list and null tests, and the two date columns add range, truncated-equals, greater-than and
' less-than forms. Most methods silently add nothing for blank, null or unparsable input. No state
' is kept here beyond the inherited query, so the methods can be called in any order and any
' number of times.
Option Explicit On
Option Strict On

Imports System.Collections.Generic
Imports GalriVik



''' <summary>
''' Declares no fields or constructor of its own. Every method reaches m_DataQuery or
''' MyBase.DataQuery from BaseQueryHelper without a null check, so those must be ready before any
''' SetWhere call.
''' </summary>
Public Class V_VendorInvoiceReportQueryHelper 
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Adds an exact-match criterion on Vendor_Name_TX. Nothing, empty and whitespace-only values
    ''' all add nothing. A value that passes is forwarded untrimmed, so " ab " reaches AddCriteria
    ''' with its spaces.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)

        ' Not value Is Nothing is tested first because AndAlso short-circuits, so value.Trim() is
        ' never called on Nothing, which would throw NullReferenceException.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This four-argument call omits the trailing True that the Contains, StartsWith,
            ' EndsWith and EqualsNoCase variants pass. That flag is the only difference between
            ' this call and EqualsNoCase.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion on Vendor_Name_TX for any non-blank value. For example, "ab" is
    ''' stored as the value with op Contains and the flag True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The method adds no wildcard characters itself. The fragment goes to AddCriteria
            ' exactly as the caller typed it.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith criterion on Vendor_Name_TX. It uses the same blank guard as the other
    ''' text filters and passes the trailing flag as True.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith criterion on Vendor_Name_TX. Whitespace-only input adds nothing, but " x"
    ''' passes and is sent with its leading space.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals op as SetWhere_Vendor_Name_TX_Equals. The extra True argument is what
    ''' distinguishes the two criteria.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the match kind from a code. "C" means Contains, "E" or empty means plain equals,
    ''' "SW" means StartsWith, "EW" means EndsWith, and "ENC" means equals with the trailing flag.
    ''' Any other code adds nothing and raises no error.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' The value guard runs before the option is examined, so a blank value adds nothing
        ' whatever QueryOption holds.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Codes are compared with VB's default binary, case-sensitive comparison. Under that
            ' setting, "c" or "sw" match no branch and nothing is added.
            If QueryOption ="C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption ="E" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption ="SW" Then
                 m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption ="EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption ="ENC" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
           End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion on Vendor_Name_TX. Passing Nothing throws NullReferenceException at
    ''' values.Count, and an empty list adds nothing. Entries are not checked for blanks, so a list
    ''' holding "" keeps it.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion comes from NewQueryCriteria and is then filled in field by field, with
            ' no AddCriteria call and no DataType set.
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Vendor_Name_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so each call adds an IS NULL test on Vendor_Name_TX. String.Empty only fills
    ''' the value argument, and "String" is the declared type.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The counterpart of the null test: it always adds an IsNotNull criterion, with String.Empty
    ''' in the value slot.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Applies the same guard and exact match to Vendor_Invoice_No_TX. The invoice number is
    ''' handled as text, so "00123" and "123" are different values to this method.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion on Vendor_Invoice_No_TX. Because the number is treated as text,
    ''' "12" is looked for as a substring rather than as a number.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith criterion on Vendor_Invoice_No_TX, skipping Nothing and whitespace-only
    ''' input.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith criterion on Vendor_Invoice_No_TX. Input such as "99" is sent untrimmed and
    ''' unconverted.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sends _Equals together with the trailing True flag for Vendor_Invoice_No_TX, unlike the
    ''' plain Equals method above it.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Works like the Vendor_Name_TX dispatcher with the same code table. For example, ("123",
    ''' "SW") becomes a StartsWith criterion, and ("123", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Codes are tried in order C, E/empty, SW, EW, ENC, and the first match wins.
            If QueryOption ="C" Then
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption ="E" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption ="SW" Then
                 m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption ="EW" Then
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption ="ENC" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
           End If
        End If
    End Sub

    ''' <summary>
    ''' Each entry in the list stays a string. Nothing passed for the list throws at Count, and an
    ''' empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Vendor_Invoice_No_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull criterion on Vendor_Invoice_No_TX. No argument is needed.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull criterion on Vendor_Invoice_No_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_No_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an equality criterion on Vendor_Invoice_ID from text. Nothing, blank, non-numeric and
    ''' zero-valued text add nothing. For example, "42" becomes the Decimal 42, while "0", "0.00"
    ''' and "abc" are dropped, so ID 0 cannot be searched for this way.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_Equals(ByVal value As String)

        ' Order matters here. IsNumeric must succeed before CDbl runs, because CDbl("abc") throws
        ' InvalidCastException, and AndAlso stops evaluation at the first False.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec stores a Decimal rather than the text, so "42" and "42.0" give equal criterion
            ' values. Text beyond Decimal's range would pass IsNumeric and CDbl, yet make CDec
            ' throw OverflowException.
            m_DataQuery.AddCriteria("Vendor_Invoice_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a GreaterThan criterion on Vendor_Invoice_ID. Unlike equals, it accepts zero and
    ''' negative numbers, so "0" adds a test against 0. The original string is passed as the value,
    ''' with "Decimal" only as the declared type.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_GreaterThan(ByVal value As String)
        ' String.IsNullOrEmpty(value) provides the null check here, so value.Trim() in the second
        ' test never sees Nothing. Whitespace-only input like "  " is rejected by that second
        ' test.
        If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN-list entries for this numeric column are neither checked with IsNumeric nor converted. A
    ''' list such as {"7", "x"} goes through unchanged.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Vendor_Invoice_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Vendor_Invoice_ID, declared as Decimal, with String.Empty as
    ''' the placeholder value.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Vendor_Invoice_ID.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Adds exact matching on Vendor_Invoice_Total_NR. "19.99" becomes the Decimal 19.99. A total
    ''' of zero is never added, because of the &lt;&gt; 0 test.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_Total_NR_Equals(ByVal value As String)

        ' IsNumeric accepts signed and decimal text, so "-5.5" passes and becomes -5.5.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Vendor_Invoice_Total_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a GreaterThan criterion on Vendor_Invoice_Total_NR. No sign or zero check is made, so
    ''' "-5" and "0" are both accepted and forwarded as strings.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_Total_NR_GreaterThan(ByVal value As String)
        If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_Invoice_Total_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion on Vendor_Invoice_Total_NR from unvalidated strings. An empty list
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_Total_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Vendor_Invoice_Total_NR"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Vendor_Invoice_Total_NR.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_Total_NR_IsNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_Total_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Vendor_Invoice_Total_NR.
    ''' </summary>
    Public Sub SetWhere_Vendor_Invoice_Total_NR_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Invoice_Total_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an exact match on Vendor_PO_TX. Only Nothing and whitespace-only text are rejected, and
    ''' the value is not otherwise normalised.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion on Vendor_PO_TX with the trailing flag set to True.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith criterion on Vendor_PO_TX. It shares its guard with the other text
    ''' filters.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith criterion on Vendor_PO_TX with the trailing flag set to True.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sends _Equals together with the True flag for Vendor_PO_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a code to a match kind for Vendor_PO_TX with the same table as the other text
    ''' dispatchers. An empty or Nothing code gives the unflagged equals.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption ="C" Then
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption ="E" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption ="SW" Then
                 m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption ="EW" Then
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption ="ENC" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Vendor_PO_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
           End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion on Vendor_PO_TX. A Nothing list throws NullReferenceException, and an
    ''' empty one is ignored.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Vendor_PO_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Vendor_PO_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_PO_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Vendor_PO_TX.
    ''' </summary>
    Public Sub SetWhere_Vendor_PO_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_PO_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds equality on Invoice_DT for any text that IsDate accepts. CDate parses with the current
    ''' culture, so the same text can mean different days under different regional settings.
    ''' TruncDate is not set here, unlike in SetWhere_Invoice_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
           m_DataQuery.AddCriteria("Invoice_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If      
    End Sub
    ''' <summary>
    ''' Delegates to the three-argument overload with TruncDateField set to True, so ranges built
    ''' through this overload truncate by default.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
       SetWhere_Invoice_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Builds either a Between or an equals criterion on Invoice_DT. Both valid dates give a
    ''' Between from StartValue to EndValue. A valid start with an end that is Nothing, blank or
    ''' unparsable gives an equals on the start alone. An unparsable or blank start adds nothing,
    ''' even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        Dim Criteria As DataQueryCriteria
        ' Only StartValue is guarded against Nothing. EndValue needs no guard, because
        ' IsDate(Nothing) returns False, which routes the call to the single-date branch.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' The bounds are used in the order given. Nothing swaps them when the start is later
            ' than the end.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Criteria = m_DataQuery.NewQueryCriteria()
                Criteria.colname = "Invoice_DT"
                Criteria.value = CDate(StartValue)
                Criteria.Endvalue = CDate(EndValue)
                Criteria.op = GalriVik.DataqueryOps.Between
                ' TruncDate follows the caller's flag, which the two-argument overload sets to
                ' True.
                Criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                'produce equals 
                Criteria = m_DataQuery.NewQueryCriteria()
                Criteria.colname = "Invoice_DT"
                Criteria.value = CDate(StartValue)
                Criteria.op = DataqueryOps._Equals
                Criteria.TruncDate = TruncDateField
                ' Only this single-date branch sets DataType. The Between branch leaves it at
                ' whatever NewQueryCriteria supplies.
                Criteria.DataType = "DateTime"                    
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds equality on Invoice_DT with TruncDate forced to True. It differs from
    ''' SetWhere_Invoice_DT_Equals in using that flag and in filling in the criterion through
    ''' NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_DateTrunc(ByVal value As String)


        Dim Criteria As DataQueryCriteria
        ' The same three-part guard as the equals method: not Nothing, not blank, and accepted by
        ' IsDate.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Criteria = m_DataQuery.NewQueryCriteria()
            Criteria.colname = "Invoice_DT"
            Criteria.value = CDate(value)
            Criteria.op = GalriVik.DataqueryOps._Equals
            Criteria.TruncDate = True
            Criteria.DataType = "DateTime"
        End If
     End Sub

    ''' <summary>
    ''' Adds a GreaterThan criterion on Invoice_DT with no validation. DateTime is a structure, so a
    ''' caller passing Nothing supplies DateTime.MinValue and a criterion is still added.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_GreaterThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Adds a LessThan criterion on Invoice_DT under the same rule: each call adds one, and no
    ''' truncation flag is set.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_LessThan(ByVal value As DateTime)

       m_DataQuery.AddCriteria("Invoice_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Invoice_DT, declared as DateTime.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_IsNull()
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Invoice_DT.
    ''' </summary>
    Public Sub SetWhere_Invoice_DT_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds equality on Due_DT when the text passes IsDate. It is parsed by CDate under the current
    ''' culture, and no TruncDate is set.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
           m_DataQuery.AddCriteria("Due_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If      
    End Sub
    ''' <summary>
    ''' The two-argument form fixes TruncDateField to True before delegating.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
       SetWhere_Due_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Uses the same decision rules as the Invoice_DT range method, applied to Due_DT. Two valid
    ''' dates give Between, a valid start alone gives equals, and a bad start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Due_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        Dim Criteria As DataQueryCriteria
        ' A whitespace-only StartValue stops here before IsDate is consulted, so nothing is added.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate is evaluated for both bounds, and CDate runs only after each has passed, so
            ' these conversions cannot throw on bad text.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Criteria = m_DataQuery.NewQueryCriteria()
                Criteria.colname = "Due_DT"
                Criteria.value = CDate(StartValue)
                Criteria.Endvalue = CDate(EndValue)
                Criteria.op = GalriVik.DataqueryOps.Between
                Criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                'produce equals 
                Criteria = m_DataQuery.NewQueryCriteria()
                Criteria.colname = "Due_DT"
                Criteria.value = CDate(StartValue)
                Criteria.op = DataqueryOps._Equals
                Criteria.TruncDate = TruncDateField
                ' DataType is set only in this single-date branch.
                Criteria.DataType = "DateTime"                    
            End If
        End If

    End Sub

    ''' <summary>
    ''' Adds truncated equality on Due_DT through NewQueryCriteria, with TruncDate fixed to True.
    ''' </summary>
    Public Sub SetWhere_Due_DT_DateTrunc(ByVal value As String)


        Dim Criteria As DataQueryCriteria
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Criteria = m_DataQuery.NewQueryCriteria()
            Criteria.colname = "Due_DT"
            Criteria.value = CDate(value)
            Criteria.op = GalriVik.DataqueryOps._Equals
            Criteria.TruncDate = True
            Criteria.DataType = "DateTime"
        End If
     End Sub

    ''' <summary>
    ''' Adds a GreaterThan criterion on Due_DT unconditionally, because a DateTime argument can
    ''' never be empty.
    ''' </summary>
    Public Sub SetWhere_Due_DT_GreaterThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("Due_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub
    ''' <summary>
    ''' Adds a LessThan criterion on Due_DT unconditionally. Combined with GreaterThan it gives an
    ''' open range with no truncation.
    ''' </summary>
    Public Sub SetWhere_Due_DT_LessThan(ByVal value As DateTime)

       m_DataQuery.AddCriteria("Due_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Due_DT.
    ''' </summary>
    Public Sub SetWhere_Due_DT_IsNull()
        m_DataQuery.AddCriteria("Due_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Due_DT.
    ''' </summary>
    Public Sub SetWhere_Due_DT_IsNotNull()
        m_DataQuery.AddCriteria("Due_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an exact match on Comments_TX. The whole comment must equal the value, so Contains is
    ''' usually the closer fit for free text.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion on Comments_TX. A value made only of spaces is rejected, but "a b"
    ''' keeps its inner space.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith criterion on Comments_TX with the trailing flag set to True.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith criterion on Comments_TX with the trailing flag set to True.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sends _Equals with the True flag for Comments_TX.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option-driven filter for Comments_TX. ("note", "C") becomes Contains, and ("note",
    ''' "ENC") becomes flagged equals.
    ''' </summary>
    Public Sub SetWhere_Comments_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption ="C" Then
                m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption ="E" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption ="SW" Then
                 m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption ="EW" Then
                m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption ="ENC" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Comments_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
           End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion on Comments_TX from the caller's strings, or does nothing for an
    ''' empty list.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Comments_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Comments_TX.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_IsNull()
        m_DataQuery.AddCriteria("Comments_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Comments_TX.
    ''' </summary>
    Public Sub SetWhere_Comments_TX_IsNotNull()
        m_DataQuery.AddCriteria("Comments_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds equality on Inventory_Amount_Nr after IsNumeric and the non-zero test. "3.25" becomes
    ''' the Decimal 3.25, while "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_Amount_Nr_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Inventory_Amount_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a GreaterThan criterion on Inventory_Amount_Nr. "0" is accepted here and sent as text.
    ''' </summary>
    Public Sub SetWhere_Inventory_Amount_Nr_GreaterThan(ByVal value As String)
        If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Amount_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion on Inventory_Amount_Nr. Entries stay strings with no numeric check.
    ''' </summary>
    Public Sub SetWhere_Inventory_Amount_Nr_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Inventory_Amount_Nr"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Inventory_Amount_Nr.
    ''' </summary>
    Public Sub SetWhere_Inventory_Amount_Nr_IsNull()
        m_DataQuery.AddCriteria("Inventory_Amount_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Inventory_Amount_Nr.
    ''' </summary>
    Public Sub SetWhere_Inventory_Amount_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Inventory_Amount_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Adds equality on Cogs_Nr under the numeric rules: the text must be non-blank, numeric and
    ''' non-zero, and is converted by CDec.
    ''' </summary>
    Public Sub SetWhere_Cogs_Nr_Equals(ByVal value As String)

        ' Because CDbl(value) <> 0 is checked before CDec, text like "0.000" is discarded even
        ' though it converts cleanly.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cogs_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a GreaterThan criterion on Cogs_Nr for any numeric text, passed on unconverted.
    ''' </summary>
    Public Sub SetWhere_Cogs_Nr_GreaterThan(ByVal value As String)
        If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cogs_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion on Cogs_Nr. An empty list adds nothing, and a Nothing list throws
    ''' NullReferenceException.
    ''' </summary>
    Public Sub SetWhere_Cogs_Nr_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Cogs_Nr"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Cogs_Nr.
    ''' </summary>
    Public Sub SetWhere_Cogs_Nr_IsNull()
        m_DataQuery.AddCriteria("Cogs_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Cogs_Nr.
    ''' </summary>
    Public Sub SetWhere_Cogs_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Cogs_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an exact match on Warehouse_Name_TX for non-blank input.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion on Warehouse_Name_TX with the trailing flag set to True.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith criterion on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith criterion on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sends _Equals with the True flag for Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption for Warehouse_Name_TX. Codes outside the table add nothing and
    ''' raise no error.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption ="C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption ="E" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption ="SW" Then
                 m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption ="EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption ="ENC" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
           End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion on Warehouse_Name_TX through NewQueryCriteria, with StaticInValues
    ''' set to the caller's list.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Warehouse_Name_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Adds equality on Account_Set_ID. "5" becomes the Decimal 5, and "0" or blank text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Account_Set_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a GreaterThan criterion on Account_Set_ID. Unlike equals it keeps zero, so "0" adds a
    ''' test against 0.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_GreaterThan(ByVal value As String)
        If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion on Account_Set_ID. The strings are not converted to Decimal first.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Account_Set_ID"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Account_Set_ID.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Account_Set_ID.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNotNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Adds an exact match on account_set_name. The column name is passed in lower case exactly as
    ''' written, and the other methods for this column use the same spelling.
    ''' </summary>
    Public Sub SetWhere_account_set_name_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("account_set_name", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion on account_set_name with the trailing flag set to True.
    ''' </summary>
    Public Sub SetWhere_account_set_name_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("account_set_name", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith criterion on account_set_name.
    ''' </summary>
    Public Sub SetWhere_account_set_name_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("account_set_name", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith criterion on account_set_name.
    ''' </summary>
    Public Sub SetWhere_account_set_name_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("account_set_name", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sends _Equals with the True flag for account_set_name.
    ''' </summary>
    Public Sub SetWhere_account_set_name_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("account_set_name", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption for account_set_name with the shared code table.
    ''' </summary>
    Public Sub SetWhere_account_set_name(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption ="C" Then
                m_DataQuery.AddCriteria("account_set_name", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption ="E" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("account_set_name", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption ="SW" Then
                 m_DataQuery.AddCriteria("account_set_name", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption ="EW" Then
                m_DataQuery.AddCriteria("account_set_name", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption ="ENC" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("account_set_name", value, "String", GalriVik.DataqueryOps._Equals, True)
           End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion on account_set_name. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_account_set_name_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "account_set_name"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on account_set_name.
    ''' </summary>
    Public Sub SetWhere_account_set_name_IsNull()
        m_DataQuery.AddCriteria("account_set_name", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on account_set_name.
    ''' </summary>
    Public Sub SetWhere_account_set_name_IsNotNull()
        m_DataQuery.AddCriteria("account_set_name", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an exact match on Remit_To_Name_TX, skipping Nothing and whitespace-only input.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion on Remit_To_Name_TX with the trailing flag set to True.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith criterion on Remit_To_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith criterion on Remit_To_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sends _Equals with the True flag for Remit_To_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption for Remit_To_Name_TX. For example, ("ab", "EW") becomes an
    ''' EndsWith criterion.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption ="C" Then
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption ="E" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption ="SW" Then
                 m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption ="EW" Then
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption ="ENC" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Remit_To_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
           End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion on Remit_To_Name_TX from the caller's list.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Remit_To_Name_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Remit_To_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Remit_To_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Remit_To_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Remit_To_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Remit_To_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an exact match on terms_name_tx. The lower-case column name is used as written
    ''' throughout this group.
    ''' </summary>
    Public Sub SetWhere_terms_name_tx_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("terms_name_tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion on terms_name_tx.
    ''' </summary>
    Public Sub SetWhere_terms_name_tx_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("terms_name_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith criterion on terms_name_tx.
    ''' </summary>
    Public Sub SetWhere_terms_name_tx_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("terms_name_tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith criterion on terms_name_tx.
    ''' </summary>
    Public Sub SetWhere_terms_name_tx_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("terms_name_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sends _Equals with the True flag for terms_name_tx.
    ''' </summary>
    Public Sub SetWhere_terms_name_tx_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("terms_name_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption for terms_name_tx. A blank value adds nothing, whatever the code.
    ''' </summary>
    Public Sub SetWhere_terms_name_tx(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption ="C" Then
                m_DataQuery.AddCriteria("terms_name_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption ="E" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("terms_name_tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption ="SW" Then
                 m_DataQuery.AddCriteria("terms_name_tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption ="EW" Then
                m_DataQuery.AddCriteria("terms_name_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption ="ENC" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("terms_name_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
           End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion on terms_name_tx. A Nothing list throws NullReferenceException at
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_terms_name_tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "terms_name_tx"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on terms_name_tx.
    ''' </summary>
    Public Sub SetWhere_terms_name_tx_IsNull()
        m_DataQuery.AddCriteria("terms_name_tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on terms_name_tx.
    ''' </summary>
    Public Sub SetWhere_terms_name_tx_IsNotNull()
        m_DataQuery.AddCriteria("terms_name_tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an exact match on status_name_tx for non-blank input.
    ''' </summary>
    Public Sub SetWhere_status_name_tx_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("status_name_tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion on status_name_tx.
    ''' </summary>
    Public Sub SetWhere_status_name_tx_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("status_name_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith criterion on status_name_tx.
    ''' </summary>
    Public Sub SetWhere_status_name_tx_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("status_name_tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith criterion on status_name_tx.
    ''' </summary>
    Public Sub SetWhere_status_name_tx_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("status_name_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sends _Equals with the True flag for status_name_tx.
    ''' </summary>
    Public Sub SetWhere_status_name_tx_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("status_name_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption for status_name_tx with the shared table, where an empty code
    ''' means the unflagged equals.
    ''' </summary>
    Public Sub SetWhere_status_name_tx(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption ="C" Then
                m_DataQuery.AddCriteria("status_name_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption ="E" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("status_name_tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption ="SW" Then
                 m_DataQuery.AddCriteria("status_name_tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption ="EW" Then
                m_DataQuery.AddCriteria("status_name_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption ="ENC" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("status_name_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
           End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion on status_name_tx, so one query can match several status names at
    ''' once.
    ''' </summary>
    Public Sub SetWhere_status_name_tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "status_name_tx"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on status_name_tx.
    ''' </summary>
    Public Sub SetWhere_status_name_tx_IsNull()
        m_DataQuery.AddCriteria("status_name_tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on status_name_tx.
    ''' </summary>
    Public Sub SetWhere_status_name_tx_IsNotNull()
        m_DataQuery.AddCriteria("status_name_tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Adds equality on Amnt_Nr. Non-numeric text and zero are skipped, and "12.50" becomes the
    ''' Decimal 12.5.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Amnt_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a GreaterThan criterion on Amnt_Nr. Negative and zero text are accepted and passed on
    ''' as strings.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_GreaterThan(ByVal value As String)
        If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso _
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Amnt_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion on Amnt_Nr from unvalidated strings.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Amnt_Nr"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Amnt_Nr.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_IsNull()
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Amnt_Nr.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an exact match on Account_Name_TX for non-blank input.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion on Account_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith criterion on Account_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith criterion on Account_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sends _Equals with the True flag for Account_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption for Account_Name_TX. Lower-case codes fall through and add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption ="C" Then
                m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption ="E" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption ="SW" Then
                 m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption ="EW" Then
                m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption ="ENC" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Account_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
           End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion on Account_Name_TX. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Account_Name_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Account_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Account_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Account_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Account_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Account_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an exact match on Accounting_Dept_Name_TX for non-blank input.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion on Accounting_Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith criterion on Accounting_Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith criterion on Accounting_Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sends _Equals with the True flag for Accounting_Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on QueryOption for Accounting_Dept_Name_TX with the same first-match order as
    ''' every other text dispatcher.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption ="C" Then
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption ="E" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption ="SW" Then
                 m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption ="EW" Then
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption ="ENC" Or QueryOption =String.Empty Then
                m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
           End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion on Accounting_Dept_Name_TX through NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            criteria.colname = "Accounting_Dept_Name_TX"
            criteria.op = GalriVik.DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds an IsNull test on Accounting_Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull test on Accounting_Dept_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
