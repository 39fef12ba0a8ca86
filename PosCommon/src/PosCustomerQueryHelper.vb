' Builds load criteria for customer records by appending column conditions to the query object
' m_DataQuery, which comes from BaseQueryHelper, and sets a default sort on CUST_ID. Each text
' column has a family of SetWhere_ methods: equality, contains, starts-with, ends-with, an
' equality variant that passes an extra True flag, a dispatcher keyed by a short option code, and
' an is-null test. Numeric columns get equality, greater-than and is-null, and date columns add a
' range and a truncated-date match. String-taking setters skip blank or unparseable input, so raw
' form fields can be passed straight in and only the filled ones become criteria. Each call
' appends on its own, so a caller sets several conditions on one instance before the query is
' used.
Imports System.Linq
Imports GalriVik

''' <summary>
''' This class is intended to encapsulate Load
''' criteria for the <see cref="PosCustomer"/> class
''' </summary>
Public Class PosCustomerQueryHelper
  Inherits BaseQueryHelper

  ''' <summary>
  ''' Leaves the rest of the setup to BaseQueryHelper, then sets the default sort to CUST_ID. A
  ''' helper that gets no criteria calls still carries that ordering.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    OrderBy = "CUST_ID"
  End Sub

  ''' <summary>
  ''' Adds an equality match on Cust_ID only when the text is non-blank, numeric and nonzero. The
  ''' value is converted with CDec, so the criterion carries a Decimal rather than the raw text. For
  ''' example, "42" adds Cust_ID = 42, while "0", "0.0" or "abc" add nothing.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)

    ' The AndAlso chain short-circuits, so Trim never runs on Nothing and CDbl never runs on
    ' non-numeric text. The nonzero test makes a zero entry behave like an empty filter field.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
      Me.m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Unlike the equality setter, this one has no nonzero test, so "0" adds a greater-than-zero
  ''' condition. The text is passed through unconverted, tagged only with the "Decimal" type name.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
      Me.m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataQueryOps.greaterthan)
    End If

  End Sub

  ''' <summary>
  ''' Adds a null test on Cust_ID, with String.Empty as the value argument. There is no guard, so
  ''' each call appends another identical criterion.
  ''' </summary>
  Public Sub SetWhere_Cust_ID_IsNull()

    Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Adds an exact match on First_Name_TX when the value has any non-space character. Trim is used
  ''' only for the blank check; the original text goes into the criterion, so " Ann" is compared
  ''' with its leading space.
  ''' </summary>
  Public Sub SetWhere_First_Name_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Uses the same blank guard as the equality setter but with the contains operator. It passes
  ''' True as the fifth AddCriteria argument, as every contains, starts-with and ends-with setter in
  ''' this class does.
  ''' </summary>
  Public Sub SetWhere_First_Name_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on First_Name_TX. Whitespace-only input such as "   " fails the guard and
  ''' adds nothing.
  ''' </summary>
  Public Sub SetWhere_First_Name_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on First_Name_TX, with the same blank guard and the same True flag as the
  ''' contains setter.
  ''' </summary>
  Public Sub SetWhere_First_Name_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Differs from SetWhere_First_Name_TX_Equals only in passing True as the fifth argument to
  ''' AddCriteria; the operator, column and type name are the same.
  ''' </summary>
  Public Sub SetWhere_First_Name_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Maps a short option code to one of the operators above: "C" is contains, "E" or empty is the
  ''' plain exact match, "SW" is starts-with, "EW" is ends-with, and "ENC" is the equality call with
  ''' the True flag. An unrecognised code such as "X" adds nothing, and a blank value adds nothing
  ''' whatever the code.
  ''' </summary>
  Public Sub SetWhere_First_Name_TX(ByVal value As String,
                                    ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("First_Name_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Adds a null test on First_Name_TX. It takes no value and has no guard, so calling it twice
  ''' appends two criteria.
  ''' </summary>
  Public Sub SetWhere_First_Name_TX_IsNull()

    Me.m_DataQuery.AddCriteria("First_Name_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on MI_TX when the value is not blank. Spaces around the value are kept, so " J"
  ''' and "J" produce different criteria.
  ''' </summary>
  Public Sub SetWhere_MI_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("MI_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on MI_TX, with the True flag as the fifth argument.
  ''' </summary>
  Public Sub SetWhere_MI_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("MI_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on MI_TX. Nothing and whitespace-only input are both skipped by the same
  ''' guard.
  ''' </summary>
  Public Sub SetWhere_MI_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("MI_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on MI_TX, passing the untrimmed value.
  ''' </summary>
  Public Sub SetWhere_MI_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("MI_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Same column and operator as SetWhere_MI_TX_Equals, but with True as the extra AddCriteria
  ''' argument.
  ''' </summary>
  Public Sub SetWhere_MI_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("MI_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for MI_TX, following the same mapping as the first-name dispatcher. For
  ''' example, ("J", "SW") adds a starts-with match, and ("J", "sw") is compared against the
  ''' upper-case codes under the project's string comparison setting.
  ''' </summary>
  Public Sub SetWhere_MI_TX(ByVal value As String,
                            ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("MI_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("MI_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("MI_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("MI_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("MI_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on MI_TX, with String.Empty as the value argument.
  ''' </summary>
  Public Sub SetWhere_MI_TX_IsNull()

    Me.m_DataQuery.AddCriteria("MI_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Last_Name_TX, guarded against Nothing and whitespace-only input. Trim is used
  ''' only in the test, not on the stored value.
  ''' </summary>
  Public Sub SetWhere_Last_Name_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Last_Name_TX. For example, "son" passes the guard and is added with the
  ''' contains operator and the True flag.
  ''' </summary>
  Public Sub SetWhere_Last_Name_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Last_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Last_Name_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Last_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Last_Name_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Last_Name_TX that adds True as the fifth argument. This flag is the only
  ''' difference from the plain equality setter.
  ''' </summary>
  Public Sub SetWhere_Last_Name_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Last_Name_TX. For example, ("Smi", "C") adds a contains match,
  ''' ("Smith", "") an exact match, and ("Smith", "Q") nothing at all.
  ''' </summary>
  Public Sub SetWhere_Last_Name_TX(ByVal value As String,
                                   ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Last_Name_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Last_Name_TX. It appends unconditionally on each call.
  ''' </summary>
  Public Sub SetWhere_Last_Name_TX_IsNull()

    Me.m_DataQuery.AddCriteria("Last_Name_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Company_Name_TX when the value is not blank. The original spacing is preserved
  ''' in the criterion.
  ''' </summary>
  Public Sub SetWhere_Company_Name_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Company_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Company_Name_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Company_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Company_Name_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Company_Name_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Company_Name_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Company_Name_TX with True passed as the extra argument.
  ''' </summary>
  Public Sub SetWhere_Company_Name_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Company_Name_TX. A blank value short-circuits before any code is
  ''' examined, so ("  ", "C") adds nothing.
  ''' </summary>
  Public Sub SetWhere_Company_Name_TX(ByVal value As String,
                                      ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Company_Name_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Company_Name_TX.
  ''' </summary>
  Public Sub SetWhere_Company_Name_TX_IsNull()

    Me.m_DataQuery.AddCriteria("Company_Name_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on SalesTax_FEIN_TX. The value is kept as text with the "String" type name, so any
  ''' separators the caller types are compared literally.
  ''' </summary>
  Public Sub SetWhere_SalesTax_FEIN_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on SalesTax_FEIN_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_SalesTax_FEIN_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on SalesTax_FEIN_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_SalesTax_FEIN_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on SalesTax_FEIN_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_SalesTax_FEIN_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on SalesTax_FEIN_TX with the extra True argument.
  ''' </summary>
  Public Sub SetWhere_SalesTax_FEIN_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for SalesTax_FEIN_TX, using the same code table as the other text
  ''' columns.
  ''' </summary>
  Public Sub SetWhere_SalesTax_FEIN_TX(ByVal value As String,
                                       ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("SalesTax_FEIN_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on SalesTax_FEIN_TX.
  ''' </summary>
  Public Sub SetWhere_SalesTax_FEIN_TX_IsNull()

    Me.m_DataQuery.AddCriteria("SalesTax_FEIN_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Adds an equality match on DOB_DT when the text passes IsDate. CDate then converts it using the
  ''' current culture's date rules, so the same string can parse differently under different
  ''' regional settings. No truncation flag is set here, unlike the DateTrunc setter.
  ''' </summary>
  Public Sub SetWhere_DOB_DT_Equals(ByVal value As String)

    ' IsDate comes last in the chain, so CDate on the next line only ever sees text that is
    ' already known to parse.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      Me.m_DataQuery.AddCriteria("DOB_DT", CDate(value), "DateTime", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Convenience overload that always asks for date truncation by passing True as TruncDateField.
  ''' </summary>
  Public Sub SetWhere_DOB_DT_Range(StartValue As String, EndValue As String)
    SetWhere_DOB_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Fills a criterion returned by NewQueryCriteria field by field instead of calling AddCriteria,
  ''' so that it can carry an end value and the TruncDate flag. A blank or Nothing start adds
  ''' nothing, even when the end is a valid date.
  ''' </summary>
  Public Sub SetWhere_DOB_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
      ' Both ends must parse for a between criterion. IsDate returns False for Nothing, so a valid
      ' start with a missing or unparseable end such as "n/a" skips this branch and falls to the
      ' single-date match below.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        ' The between criterion sets no DataType, unlike the single-date branch below. The start
        ' and end are stored as given, with no reordering if the end precedes the start.
        With Me.m_DataQuery.NewQueryCriteria()
          .colname = "DOB_DT"
          .value = CType(StartValue, Date)
          .Endvalue = CType(EndValue, Date)
          .op = DataQueryOps.between
          .TruncDate = TruncDateField
        End With
      ElseIf IsDate(StartValue) Then
        ' Reached only when the end is missing or unparseable. The start becomes an equality match
        ' that still honours TruncDateField and names its DataType explicitly.
        With Me.m_DataQuery.NewQueryCriteria()
          .colname = "DOB_DT"
          .value = CType(StartValue, Date)
          .op = DataQueryOps._Equals
          .TruncDate = TruncDateField
          .DataType = "DateTime"
        End With
      End If
    End If

  End Sub

  ''' <summary>
  ''' Gives the same settings as the single-date branch of the range setter with truncation on:
  ''' equality on DOB_DT, TruncDate True and DataType "DateTime". Blank or unparseable text adds
  ''' nothing.
  ''' </summary>
  Public Sub SetWhere_DOB_DT_DateTrunc(value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      With Me.m_DataQuery.NewQueryCriteria()
        .colname = "DOB_DT"
        .value = CType(value, Date)
        .op = DataQueryOps._Equals
        .TruncDate = True
        .DataType = "DateTime"
      End With
    End If

  End Sub

  ''' <summary>
  ''' Takes a Date rather than text, so there is no parsing or blank guard. Any Date, including the
  ''' default value of an unset variable, is added as it is.
  ''' </summary>
  Public Sub SetWhere_DOB_DT_GreaterThan(value As Date)
    Me.m_DataQuery.AddCriteria("DOB_DT", value, "DateTime", DataQueryOps.greaterthan)
  End Sub

  ''' <summary>
  ''' Null test on DOB_DT. The value argument is String.Empty, even though the type name is
  ''' "DateTime".
  ''' </summary>
  Public Sub SetWhere_DOB_DT_IsNull()
    Me.m_DataQuery.AddCriteria("DOB_DT", String.Empty, "DateTime", DataQueryOps.isnull)
  End Sub

  ''' <summary>
  ''' Exact match on DL_TX when the value is not blank.
  ''' </summary>
  Public Sub SetWhere_DL_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("DL_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on DL_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_DL_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("DL_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on DL_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_DL_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("DL_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on DL_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_DL_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("DL_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on DL_TX with True as the fifth argument.
  ''' </summary>
  Public Sub SetWhere_DL_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("DL_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for DL_TX. For example, ("123", "EW") adds an ends-with match on the
  ''' untrimmed "123".
  ''' </summary>
  Public Sub SetWhere_DL_TX(ByVal value As String,
                            ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("DL_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("DL_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("DL_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("DL_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("DL_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on DL_TX.
  ''' </summary>
  Public Sub SetWhere_DL_TX_IsNull()

    Me.m_DataQuery.AddCriteria("DL_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Accept_Checks_YN. Any non-blank text is accepted; nothing limits the value to a
  ''' fixed set of letters.
  ''' </summary>
  Public Sub SetWhere_Accept_Checks_YN_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Accept_Checks_YN, with the True flag; the guard is the same as for the
  ''' longer text columns.
  ''' </summary>
  Public Sub SetWhere_Accept_Checks_YN_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Accept_Checks_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Accept_Checks_YN_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Accept_Checks_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Accept_Checks_YN_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Accept_Checks_YN with the extra True argument. This is the setter that differs
  ''' from the plain equality only by that flag.
  ''' </summary>
  Public Sub SetWhere_Accept_Checks_YN_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Accept_Checks_YN. For example, ("Y", "ENC") adds equality with the
  ''' True flag, and ("Y", "") adds the plain equality.
  ''' </summary>
  Public Sub SetWhere_Accept_Checks_YN(ByVal value As String,
                                       ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Accept_Checks_YN", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Accept_Checks_YN.
  ''' </summary>
  Public Sub SetWhere_Accept_Checks_YN_IsNull()

    Me.m_DataQuery.AddCriteria("Accept_Checks_YN", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Notes_TX. The whole untrimmed value must equal the column for the criterion to
  ''' match.
  ''' </summary>
  Public Sub SetWhere_Notes_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Notes_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Notes_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Notes_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Notes_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Notes_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Notes_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Notes_TX with True as the fifth argument.
  ''' </summary>
  Public Sub SetWhere_Notes_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Notes_TX, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Notes_TX(ByVal value As String,
                               ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Notes_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Notes_TX.
  ''' </summary>
  Public Sub SetWhere_Notes_TX_IsNull()

    Me.m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Equality on Last_Sale_DT after IsDate succeeds. The parsed value keeps any time part, because
  ''' no TruncDate flag is set on this path.
  ''' </summary>
  Public Sub SetWhere_Last_Sale_DT_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      Me.m_DataQuery.AddCriteria("Last_Sale_DT", CDate(value), "DateTime", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Delegates with TruncDateField set to True, so callers of the two-argument form always get
  ''' truncated comparisons.
  ''' </summary>
  Public Sub SetWhere_Last_Sale_DT_Range(StartValue As String, EndValue As String)
    SetWhere_Last_Sale_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Range filter on Last_Sale_DT, built through NewQueryCriteria. The start is required; the end
  ''' only decides between a between match and a single-date match.
  ''' </summary>
  Public Sub SetWhere_Last_Sale_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
      ' For example, two parseable strings give a between criterion, while a parseable start with
      ' a blank end gives equality on the start alone.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        With Me.m_DataQuery.NewQueryCriteria()
          .colname = "Last_Sale_DT"
          .value = CType(StartValue, Date)
          .Endvalue = CType(EndValue, Date)
          .op = DataQueryOps.between
          .TruncDate = TruncDateField
        End With
      ElseIf IsDate(StartValue) Then
        ' Single-date fallback: an equality match on the start that honours TruncDateField and
        ' sets DataType to "DateTime".
        With Me.m_DataQuery.NewQueryCriteria()
          .colname = "Last_Sale_DT"
          .value = CType(StartValue, Date)
          .op = DataQueryOps._Equals
          .TruncDate = TruncDateField
          .DataType = "DateTime"
        End With
      End If
    End If

  End Sub

  ''' <summary>
  ''' Equality on Last_Sale_DT with truncation forced on, matching what
  ''' SetWhere_Last_Sale_DT_Range(value, "") would add.
  ''' </summary>
  Public Sub SetWhere_Last_Sale_DT_DateTrunc(value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      With Me.m_DataQuery.NewQueryCriteria()
        .colname = "Last_Sale_DT"
        .value = CType(value, Date)
        .op = DataQueryOps._Equals
        .TruncDate = True
        .DataType = "DateTime"
      End With
    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Last_Sale_DT with a Date argument. There is no validation, and each call
  ''' appends another criterion.
  ''' </summary>
  Public Sub SetWhere_Last_Sale_DT_GreaterThan(value As Date)
    Me.m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", DataQueryOps.greaterthan)
  End Sub

  ''' <summary>
  ''' Null test on Last_Sale_DT.
  ''' </summary>
  Public Sub SetWhere_Last_Sale_DT_IsNull()
    Me.m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", DataQueryOps.isnull)
  End Sub

  ''' <summary>
  ''' Equality on Balance_NR for numeric, nonzero text. For example, "150.25" becomes Decimal
  ''' 150.25, while "0" is treated like an empty field and adds nothing.
  ''' </summary>
  Public Sub SetWhere_Balance_NR_Equals(ByVal value As String)

    ' CDbl is used only for the zero test; the stored value comes from CDec, so decimal digits are
    ' kept in Decimal form.
    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
      Me.m_DataQuery.AddCriteria("Balance_NR", CDec(value), "Decimal", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Balance_NR. Zero is allowed, so "0" adds a balance-above-zero criterion, and
  ''' the value stays the original string.
  ''' </summary>
  Public Sub SetWhere_Balance_NR_GreaterThan(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
      Me.m_DataQuery.AddCriteria("Balance_NR", value, "Decimal", DataQueryOps.greaterthan)
    End If

  End Sub

  ''' <summary>
  ''' Null test on Balance_NR.
  ''' </summary>
  Public Sub SetWhere_Balance_NR_IsNull()

    Me.m_DataQuery.AddCriteria("Balance_NR", String.Empty, "Decimal", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Equality on Credit_Limit_NR for numeric, nonzero text, converted with CDec. A zero entry is
  ''' indistinguishable from leaving the field blank.
  ''' </summary>
  Public Sub SetWhere_Credit_Limit_NR_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
      Me.m_DataQuery.AddCriteria("Credit_Limit_NR", CDec(value), "Decimal", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Credit_Limit_NR. Numeric text, including "0", passes unconverted.
  ''' </summary>
  Public Sub SetWhere_Credit_Limit_NR_GreaterThan(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
      Me.m_DataQuery.AddCriteria("Credit_Limit_NR", value, "Decimal", DataQueryOps.greaterthan)
    End If

  End Sub

  ''' <summary>
  ''' Null test on Credit_Limit_NR.
  ''' </summary>
  Public Sub SetWhere_Credit_Limit_NR_IsNull()

    Me.m_DataQuery.AddCriteria("Credit_Limit_NR", String.Empty, "Decimal", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Creat_BY when the value is not blank.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Creat_BY, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Creat_BY, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Creat_BY, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Creat_BY with the extra True argument.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Creat_BY, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Creat_BY(ByVal value As String,
                               ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Creat_BY.
  ''' </summary>
  Public Sub SetWhere_Creat_BY_IsNull()

    Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Equality on Creat_DT when the text parses as a date, converted with culture-dependent CDate.
  ''' There is no truncation, so a stored time part must match exactly.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Two-argument form of the range setter; truncation defaults to True.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
    SetWhere_Creat_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Range filter on Creat_DT. The start must be non-blank and parseable; otherwise nothing is
  ''' added.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
      ' A between criterion needs both ends to parse. This branch sets value, Endvalue, op and
      ' TruncDate but no DataType.
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        With Me.m_DataQuery.NewQueryCriteria()
          .colname = "Creat_DT"
          .value = CType(StartValue, Date)
          .Endvalue = CType(EndValue, Date)
          .op = DataQueryOps.between
          .TruncDate = TruncDateField
        End With
      ElseIf IsDate(StartValue) Then
        ' A fallback when the end is absent or invalid: equality on the start with the requested
        ' truncation.
        With Me.m_DataQuery.NewQueryCriteria()
          .colname = "Creat_DT"
          .value = CType(StartValue, Date)
          .op = DataQueryOps._Equals
          .TruncDate = TruncDateField
          .DataType = "DateTime"
        End With
      End If
    End If

  End Sub

  ''' <summary>
  ''' Truncated equality on Creat_DT, giving the same settings as the single-date branch of the
  ''' range setter with TruncDateField True.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_DateTrunc(value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      With Me.m_DataQuery.NewQueryCriteria()
        .colname = "Creat_DT"
        .value = CType(value, Date)
        .op = DataQueryOps._Equals
        .TruncDate = True
        .DataType = "DateTime"
      End With
    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Creat_DT. It accepts any Date without checks.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
    Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataQueryOps.greaterthan)
  End Sub

  ''' <summary>
  ''' Null test on Creat_DT.
  ''' </summary>
  Public Sub SetWhere_Creat_DT_IsNull()
    Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataQueryOps.isnull)
  End Sub

  ''' <summary>
  ''' Exact match on Mod_BY when the value is not blank.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Mod_BY, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Mod_BY, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Mod_BY, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Mod_BY with True passed as the fifth argument.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Mod_BY. For example, ("adm", "SW") adds a starts-with match, and
  ''' ("adm", "S") adds nothing because "S" is not one of the codes.
  ''' </summary>
  Public Sub SetWhere_Mod_BY(ByVal value As String,
                             ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Mod_BY.
  ''' </summary>
  Public Sub SetWhere_Mod_BY_IsNull()

    Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Equality on Mod_DT after a successful IsDate, with no truncation flag.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Forwards to the three-argument range setter with truncation on.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
    SetWhere_Mod_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Range filter on Mod_DT. With both ends valid it adds a between criterion; with only the start
  ''' valid it adds equality on the start; with a blank start it adds nothing.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        ' This path leaves DataType unassigned; only the equality path below sets it.
        With Me.m_DataQuery.NewQueryCriteria()
          .colname = "Mod_DT"
          .value = CType(StartValue, Date)
          .Endvalue = CType(EndValue, Date)
          .op = DataQueryOps.between
          .TruncDate = TruncDateField
        End With
      ElseIf IsDate(StartValue) Then
        ' Equality fallback on the start date, honouring TruncDateField.
        With Me.m_DataQuery.NewQueryCriteria()
          .colname = "Mod_DT"
          .value = CType(StartValue, Date)
          .op = DataQueryOps._Equals
          .TruncDate = TruncDateField
          .DataType = "DateTime"
        End With
      End If
    End If

  End Sub

  ''' <summary>
  ''' Truncated equality on Mod_DT. Unparseable text such as "soon" adds nothing.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_DateTrunc(value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      With Me.m_DataQuery.NewQueryCriteria()
        .colname = "Mod_DT"
        .value = CType(value, Date)
        .op = DataQueryOps._Equals
        .TruncDate = True
        .DataType = "DateTime"
      End With
    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Mod_DT, taking a Date directly, with no guard.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
    Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataQueryOps.greaterthan)
  End Sub

  ''' <summary>
  ''' Null test on Mod_DT.
  ''' </summary>
  Public Sub SetWhere_Mod_DT_IsNull()
    Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataQueryOps.isnull)
  End Sub

  ''' <summary>
  ''' Exact match on Activ_YN. Any non-blank text is passed on, not only single letters.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Activ_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Activ_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Activ_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Activ_YN that adds the True flag.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Activ_YN. For example, ("N", "E") adds Activ_YN = "N", and
  ''' (Nothing, "E") adds nothing.
  ''' </summary>
  Public Sub SetWhere_Activ_YN(ByVal value As String,
                               ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Activ_YN.
  ''' </summary>
  Public Sub SetWhere_Activ_YN_IsNull()

    Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Email_TX when the value is not blank. The untrimmed text is compared.
  ''' </summary>
  Public Sub SetWhere_Email_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Email_TX with the True flag. For example, a domain fragment typed alone
  ''' passes the guard and is added as it is.
  ''' </summary>
  Public Sub SetWhere_Email_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Email_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Email_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Email_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Email_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Email_TX with the extra True argument.
  ''' </summary>
  Public Sub SetWhere_Email_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Email_TX, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Email_TX(ByVal value As String,
                               ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Email_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Email_TX.
  ''' </summary>
  Public Sub SetWhere_Email_TX_IsNull()

    Me.m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Web_TX when the value is not blank.
  ''' </summary>
  Public Sub SetWhere_Web_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Web_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Web_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Web_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Web_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Web_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Web_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Web_TX with the True flag.
  ''' </summary>
  Public Sub SetWhere_Web_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Web_TX, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Web_TX(ByVal value As String,
                             ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Web_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Web_TX.
  ''' </summary>
  Public Sub SetWhere_Web_TX_IsNull()

    Me.m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Address_TX when the value is not blank. Internal and surrounding spaces are
  ''' compared literally.
  ''' </summary>
  Public Sub SetWhere_Address_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Address_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Address_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Address_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Address_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Address_TX with the True flag.
  ''' </summary>
  Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Address_TX, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Address_TX(ByVal value As String,
                                 ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Address_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Address_TX.
  ''' </summary>
  Public Sub SetWhere_Address_TX_IsNull()

    Me.m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on City_TX when the value is not blank.
  ''' </summary>
  Public Sub SetWhere_City_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on City_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_City_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on City_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on City_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on City_TX with the True flag.
  ''' </summary>
  Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for City_TX, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_City_TX(ByVal value As String,
                              ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("City_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on City_TX.
  ''' </summary>
  Public Sub SetWhere_City_TX_IsNull()

    Me.m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on State_TX when the value is not blank. No length or format check is applied.
  ''' </summary>
  Public Sub SetWhere_State_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on State_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_State_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on State_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on State_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on State_TX with the True flag.
  ''' </summary>
  Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for State_TX, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_State_TX(ByVal value As String,
                               ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("State_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on State_TX.
  ''' </summary>
  Public Sub SetWhere_State_TX_IsNull()

    Me.m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Zip_TX. The value is kept as text with the "String" type name, so leading zeros
  ''' survive, unlike the numeric setters, which convert with CDec.
  ''' </summary>
  Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Zip_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Zip_TX with the True flag. For example, a three-digit prefix passes the
  ''' guard and matches by leading characters.
  ''' </summary>
  Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Zip_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Zip_TX with the True flag.
  ''' </summary>
  Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Zip_TX, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Zip_TX(ByVal value As String,
                             ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Zip_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Zip_TX.
  ''' </summary>
  Public Sub SetWhere_Zip_TX_IsNull()

    Me.m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Country_TX when the value is not blank.
  ''' </summary>
  Public Sub SetWhere_Country_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Country_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Country_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Country_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Country_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Country_TX with the True flag.
  ''' </summary>
  Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Country_TX, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Country_TX(ByVal value As String,
                                 ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Country_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Country_TX.
  ''' </summary>
  Public Sub SetWhere_Country_TX_IsNull()

    Me.m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Ref_Address_CD. The code is compared as text, not converted to a number.
  ''' </summary>
  Public Sub SetWhere_Ref_Address_CD_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Ref_Address_CD, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Ref_Address_CD_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Ref_Address_CD, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Ref_Address_CD_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Ref_Address_CD, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Ref_Address_CD_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Ref_Address_CD with the True flag.
  ''' </summary>
  Public Sub SetWhere_Ref_Address_CD_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Ref_Address_CD, using the same code table as the other text
  ''' columns.
  ''' </summary>
  Public Sub SetWhere_Ref_Address_CD(ByVal value As String,
                                     ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Ref_Address_CD.
  ''' </summary>
  Public Sub SetWhere_Ref_Address_CD_IsNull()

    Me.m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Home_Phone_TX. Punctuation and spacing in the value must match the stored text
  ''' exactly.
  ''' </summary>
  Public Sub SetWhere_Home_Phone_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Home_Phone_TX with the True flag. A run of digits finds numbers that include
  ''' it in that exact form.
  ''' </summary>
  Public Sub SetWhere_Home_Phone_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Home_Phone_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Home_Phone_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Home_Phone_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Home_Phone_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Home_Phone_TX with the True flag.
  ''' </summary>
  Public Sub SetWhere_Home_Phone_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Home_Phone_TX, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Home_Phone_TX(ByVal value As String,
                                    ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Home_Phone_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Home_Phone_TX.
  ''' </summary>
  Public Sub SetWhere_Home_Phone_TX_IsNull()

    Me.m_DataQuery.AddCriteria("Home_Phone_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Cell_Phone_TX when the value is not blank.
  ''' </summary>
  Public Sub SetWhere_Cell_Phone_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Cell_Phone_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Cell_Phone_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Cell_Phone_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Cell_Phone_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Cell_Phone_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Cell_Phone_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Cell_Phone_TX with the True flag.
  ''' </summary>
  Public Sub SetWhere_Cell_Phone_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Cell_Phone_TX, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Cell_Phone_TX(ByVal value As String,
                                    ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Cell_Phone_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Cell_Phone_TX.
  ''' </summary>
  Public Sub SetWhere_Cell_Phone_TX_IsNull()

    Me.m_DataQuery.AddCriteria("Cell_Phone_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Fax_Phone_TX when the value is not blank.
  ''' </summary>
  Public Sub SetWhere_Fax_Phone_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Fax_Phone_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Fax_Phone_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Fax_Phone_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Fax_Phone_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Fax_Phone_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Fax_Phone_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Fax_Phone_TX with the True flag.
  ''' </summary>
  Public Sub SetWhere_Fax_Phone_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Fax_Phone_TX, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Fax_Phone_TX(ByVal value As String,
                                   ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Fax_Phone_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Fax_Phone_TX.
  ''' </summary>
  Public Sub SetWhere_Fax_Phone_TX_IsNull()

    Me.m_DataQuery.AddCriteria("Fax_Phone_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Accounting_Link_ID. Despite the ID suffix, it is handled as text with the
  ''' "String" type name, not with the numeric guard and CDec conversion used for Cust_ID.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Accounting_Link_ID, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Accounting_Link_ID, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Accounting_Link_ID, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Accounting_Link_ID with the True flag.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Accounting_Link_ID. Because the column is treated as text, ("0",
  ''' "E") adds an exact match on "0", whereas the numeric setters would skip a zero.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID(ByVal value As String,
                                         ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Accounting_Link_ID.
  ''' </summary>
  Public Sub SetWhere_Accounting_Link_ID_IsNull()

    Me.m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Equality on Last_Sync_DT after IsDate succeeds, without truncation, so a stored time part
  ''' takes part in the comparison.
  ''' </summary>
  Public Sub SetWhere_Last_Sync_DT_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      Me.m_DataQuery.AddCriteria("Last_Sync_DT", CDate(value), "DateTime", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Two-argument range on Last_Sync_DT with truncation turned on.
  ''' </summary>
  Public Sub SetWhere_Last_Sync_DT_Range(StartValue As String, EndValue As String)
    SetWhere_Last_Sync_DT_Range(StartValue, EndValue, True)
  End Sub

  ''' <summary>
  ''' Range filter on Last_Sync_DT, following the same rules as the other date ranges: a blank start
  ''' adds nothing, two valid ends give a between match, and a valid start alone gives an equality
  ''' match.
  ''' </summary>
  Public Sub SetWhere_Last_Sync_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

    If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
      If IsDate(StartValue) AndAlso IsDate(EndValue) Then
        ' The between criterion; DataType is not assigned on this path.
        With Me.m_DataQuery.NewQueryCriteria()
          .colname = "Last_Sync_DT"
          .value = CType(StartValue, Date)
          .Endvalue = CType(EndValue, Date)
          .op = DataQueryOps.between
          .TruncDate = TruncDateField
        End With
      ElseIf IsDate(StartValue) Then
        ' Single-date fallback with an explicit "DateTime" DataType and the caller's truncation
        ' choice.
        With Me.m_DataQuery.NewQueryCriteria()
          .colname = "Last_Sync_DT"
          .value = CType(StartValue, Date)
          .op = DataQueryOps._Equals
          .TruncDate = TruncDateField
          .DataType = "DateTime"
        End With
      End If
    End If

  End Sub

  ''' <summary>
  ''' Truncated equality on Last_Sync_DT, the same as the range setter's single-date branch with
  ''' truncation on.
  ''' </summary>
  Public Sub SetWhere_Last_Sync_DT_DateTrunc(value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
      With Me.m_DataQuery.NewQueryCriteria()
        .colname = "Last_Sync_DT"
        .value = CType(value, Date)
        .op = DataQueryOps._Equals
        .TruncDate = True
        .DataType = "DateTime"
      End With
    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Last_Sync_DT with a Date argument, added without checks.
  ''' </summary>
  Public Sub SetWhere_Last_Sync_DT_GreaterThan(value As Date)
    Me.m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", DataQueryOps.greaterthan)
  End Sub

  ''' <summary>
  ''' Null test on Last_Sync_DT.
  ''' </summary>
  Public Sub SetWhere_Last_Sync_DT_IsNull()
    Me.m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", DataQueryOps.isnull)
  End Sub

  ''' <summary>
  ''' Equality on Default_Terms_ID for numeric, nonzero text, stored as a Decimal. For example, "3"
  ''' adds Default_Terms_ID = 3, and "0" adds nothing.
  ''' </summary>
  Public Sub SetWhere_Default_Terms_ID_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
      Me.m_DataQuery.AddCriteria("Default_Terms_ID", CDec(value), "Decimal", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Default_Terms_ID. Numeric text is passed unconverted, and zero is accepted.
  ''' </summary>
  Public Sub SetWhere_Default_Terms_ID_GreaterThan(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
      Me.m_DataQuery.AddCriteria("Default_Terms_ID", value, "Decimal", DataQueryOps.greaterthan)
    End If

  End Sub

  ''' <summary>
  ''' Null test on Default_Terms_ID.
  ''' </summary>
  Public Sub SetWhere_Default_Terms_ID_IsNull()

    Me.m_DataQuery.AddCriteria("Default_Terms_ID", String.Empty, "Decimal", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Equality on Address_ID, guarded by IsNumeric and a nonzero check, then converted with CDec.
  ''' </summary>
  Public Sub SetWhere_Address_ID_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
      Me.m_DataQuery.AddCriteria("Address_ID", CDec(value), "Decimal", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Address_ID. Any numeric text, zero included, is added as the raw string.
  ''' </summary>
  Public Sub SetWhere_Address_ID_GreaterThan(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
      Me.m_DataQuery.AddCriteria("Address_ID", value, "Decimal", DataQueryOps.greaterthan)
    End If

  End Sub

  ''' <summary>
  ''' Null test on Address_ID.
  ''' </summary>
  Public Sub SetWhere_Address_ID_IsNull()

    Me.m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Equality on Ref_Discount_Level_ID for numeric, nonzero text. The zero exclusion means this
  ''' setter cannot select rows whose level is exactly zero.
  ''' </summary>
  Public Sub SetWhere_Ref_Discount_Level_ID_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
      Me.m_DataQuery.AddCriteria("Ref_Discount_Level_ID", CDec(value), "Decimal", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Ref_Discount_Level_ID. It accepts zero and passes the text unconverted.
  ''' </summary>
  Public Sub SetWhere_Ref_Discount_Level_ID_GreaterThan(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
      Me.m_DataQuery.AddCriteria("Ref_Discount_Level_ID", value, "Decimal", DataQueryOps.greaterthan)
    End If

  End Sub

  ''' <summary>
  ''' Null test on Ref_Discount_Level_ID.
  ''' </summary>
  Public Sub SetWhere_Ref_Discount_Level_ID_IsNull()

    Me.m_DataQuery.AddCriteria("Ref_Discount_Level_ID", String.Empty, "Decimal", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Tax_Exempt_YN when the value is not blank.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_YN_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Tax_Exempt_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_YN_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Tax_Exempt_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_YN_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Tax_Exempt_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_YN_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Tax_Exempt_YN with the True flag.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_YN_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Tax_Exempt_YN, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_YN(ByVal value As String,
                                    ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Tax_Exempt_YN", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Tax_Exempt_YN.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_YN_IsNull()

    Me.m_DataQuery.AddCriteria("Tax_Exempt_YN", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Tax_Exempt_TX when the value is not blank.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_TX_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Tax_Exempt_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_TX_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Tax_Exempt_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_TX_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Tax_Exempt_TX, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_TX_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Tax_Exempt_TX with the True flag.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_TX_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Tax_Exempt_TX, using the same code table as the other text columns.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_TX(ByVal value As String,
                                    ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Tax_Exempt_TX", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Tax_Exempt_TX.
  ''' </summary>
  Public Sub SetWhere_Tax_Exempt_TX_IsNull()

    Me.m_DataQuery.AddCriteria("Tax_Exempt_TX", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on PrintReceipt_YN when the value is not blank.
  ''' </summary>
  Public Sub SetWhere_PrintReceipt_YN_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on PrintReceipt_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_PrintReceipt_YN_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on PrintReceipt_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_PrintReceipt_YN_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on PrintReceipt_YN, with the True flag.
  ''' </summary>
  Public Sub SetWhere_PrintReceipt_YN_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on PrintReceipt_YN with the True flag.
  ''' </summary>
  Public Sub SetWhere_PrintReceipt_YN_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for PrintReceipt_YN, using the same code table as the other text
  ''' columns.
  ''' </summary>
  Public Sub SetWhere_PrintReceipt_YN(ByVal value As String,
                                      ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("PrintReceipt_YN", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on PrintReceipt_YN.
  ''' </summary>
  Public Sub SetWhere_PrintReceipt_YN_IsNull()

    Me.m_DataQuery.AddCriteria("PrintReceipt_YN", String.Empty, "String", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Equality on Discount_Level_Percnt_NR for numeric, nonzero text. For example, "12.5" becomes
  ''' Decimal 12.5, while "0" or "0.00" are skipped like a blank field.
  ''' </summary>
  Public Sub SetWhere_Discount_Level_Percnt_NR_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
      Me.m_DataQuery.AddCriteria("Discount_Level_Percnt_NR", CDec(value), "Decimal", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Greater-than on Discount_Level_Percnt_NR. Zero is permitted, so "0" keeps only rows above
  ''' zero, and the string is passed as it is.
  ''' </summary>
  Public Sub SetWhere_Discount_Level_Percnt_NR_GreaterThan(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
      Me.m_DataQuery.AddCriteria("Discount_Level_Percnt_NR", value, "Decimal", DataQueryOps.greaterthan)
    End If

  End Sub

  ''' <summary>
  ''' Null test on Discount_Level_Percnt_NR.
  ''' </summary>
  Public Sub SetWhere_Discount_Level_Percnt_NR_IsNull()

    Me.m_DataQuery.AddCriteria("Discount_Level_Percnt_NR", String.Empty, "Decimal", DataQueryOps.isnull)

  End Sub

  ''' <summary>
  ''' Exact match on Ref_Customer_CD, compared as text when the value is not blank.
  ''' </summary>
  Public Sub SetWhere_Ref_Customer_CD_Equals(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataQueryOps._Equals)
    End If

  End Sub

  ''' <summary>
  ''' Contains match on Ref_Customer_CD, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Ref_Customer_CD_Contains(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataQueryOps.contains, True)
    End If

  End Sub

  ''' <summary>
  ''' Starts-with match on Ref_Customer_CD, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Ref_Customer_CD_StartsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataQueryOps.startswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Ends-with match on Ref_Customer_CD, with the True flag.
  ''' </summary>
  Public Sub SetWhere_Ref_Customer_CD_EndsWith(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataQueryOps.endswith, True)
    End If

  End Sub

  ''' <summary>
  ''' Equality on Ref_Customer_CD with the True flag.
  ''' </summary>
  Public Sub SetWhere_Ref_Customer_CD_EqualsNoCase(ByVal value As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataQueryOps._Equals, True)
    End If

  End Sub

  ''' <summary>
  ''' Option-code dispatcher for Ref_Customer_CD, using the same code table as the other text
  ''' columns. A blank value or an unknown code adds nothing.
  ''' </summary>
  Public Sub SetWhere_Ref_Customer_CD(ByVal value As String,
                                      ByVal QueryOption As String)

    If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
      If QueryOption = "C" Then
        Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataQueryOps.contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataQueryOps._Equals)
      ElseIf QueryOption = "SW" Then
        Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataQueryOps.startswith, True)
      ElseIf QueryOption = "EW" Then
        Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataQueryOps.endswith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
        Me.m_DataQuery.AddCriteria("Ref_Customer_CD", value, "String", DataQueryOps._Equals, True)
      End If
    End If

  End Sub

  ''' <summary>
  ''' Null test on Ref_Customer_CD. Like every IsNull setter here, it appends unconditionally.
  ''' </summary>
  Public Sub SetWhere_Ref_Customer_CD_IsNull()

    Me.m_DataQuery.AddCriteria("Ref_Customer_CD", String.Empty, "String", DataQueryOps.isnull)

  End Sub

End Class
