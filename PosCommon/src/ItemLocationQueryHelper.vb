' Builds the WHERE-clause filters for item-location queries by turning raw caller input into
' criteria on the query object inherited from BaseQueryHelper. Each SetWhere method screens its
' input first. Depending on the column, input that is blank, non-numeric, zero or not a date adds
' nothing, so callers can pass every form field and only the filled ones narrow the result. Simple
' filters go through m_DataQuery.AddCriteria with a column name, value, type name and operator.
' Date ranges, truncated dates and IN filters instead fill in fields on a criterion object
' returned by NewQueryCriteria. All methods write to the same base-class query, so successive
' calls each contribute their own criterion, and no call depends on another having run first.
Imports GalriVik
''' <summary>
''' Has no fields of its own; every method works through the DataQuery and m_DataQuery members of
''' the base class.
''' </summary>
Public Class ItemLocationQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Restricts Item_ID to items that have an active VendorPartNo row for the given vendor,
    ''' expressed as one parent criterion with a nested subquery. A Vendor_ID of zero or below adds
    ''' no filter at all, so 0 can be passed to mean any vendor.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_VendorPartNo(ByVal Vendor_ID As Integer)

        'Item_ID IN (Select Item_ID from VendorPartNo where Vendor_ID=1)
        If Vendor_ID > 0 Then

            ' The parent criterion comes from the base query's factory and is configured in place;
            ' no separate add call follows anywhere in this method.
            Dim Criteria_Parent = MyBase.DataQuery.NewQueryCriteria()
            Criteria_Parent.colname = "Item_ID"
            Criteria_Parent.op = DataqueryOps.InQuery
            ' NamedSubQuery holds only the inner SELECT text; its WHERE conditions are supplied
            ' separately through NameSubQueryCriteria below rather than written into this string.
            Criteria_Parent.NamedSubQuery = "Select Item_ID from VendorPartNo"

            ' Child criteria are created with New instead of NewQueryCriteria, so they reach the
            ' query only through the parent's NameSubQueryCriteria list and act inside the
            ' subquery.
            Dim Criteria_Child = New DataQueryCriteria
            Criteria_Child.colname = "Vendor_ID"
            Criteria_Child.op = DataqueryOps._Equals
            ' Example: Vendor_ID 7 gives Item_ID IN (Select Item_ID from VendorPartNo where
            ' Vendor_ID = 7 and Activ_YN = 'Y'), following the shape shown in the comment above.
            Criteria_Child.value = Vendor_ID

            'and Activ_YN='Y'
            Criteria_Parent.NameSubQueryCriteria.Add(Criteria_Child)

            Dim Activ_Criteria = New DataQueryCriteria
            Activ_Criteria.colname = "Activ_YN"
            Activ_Criteria.op = DataqueryOps._Equals
            Activ_Criteria.value = "Y"
            ' This Activ_YN test applies to VendorPartNo rows inside the subquery, not to the
            ' outer item-location rows; SetWhere_Activ_YN_Equals filters the latter.
            Criteria_Parent.NameSubQueryCriteria.Add(Activ_Criteria)
        End If

    End Sub
    ''' <summary>
    ''' set Where "Item_ID IN :List(Of String)
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        'DataValue IN (Value1,Value2).
        If values.Count > 0 Then
            ' An empty list adds nothing, which leaves Item_ID unfiltered. A Nothing list fails at
            ' values.Count with a NullReferenceException before any criterion is created.
            Dim Criteria = MyBase.DataQuery.NewQueryCriteria()
            Criteria.colname = "Item_ID"
            Criteria.op = DataqueryOps.InQuery
            ' The strings become the IN set directly as StaticInValues, with no NamedSubQuery.
            ' Nothing here checks that they are numeric, and none is trimmed.
            Criteria.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' The checks run left to right with AndAlso, so Trim is never called on Nothing, and the
    ''' &lt;&gt; 0 comparison runs only on text that IsNumeric accepts. VB converts the string to a
    ''' number for that comparison, so "0" or " 0.00 " adds no filter, while "15" adds
    ''' Item_Location_ID = 15.
    ''' </summary>
    Public Sub SetWhere_Item_Location_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' CDec converts the validated text, so the criterion value is a Decimal that matches
            ' the "Decimal" type name passed with it.
            m_DataQuery.AddCriteria("Item_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Unlike the Equals form, zero is allowed here, so "0" gives Item_Location_ID &gt; 0. The text
    ''' is passed unconverted while still tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Item_Location_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Takes no input and always adds the criterion; String.Empty is passed as the value because
    ''' there is nothing to compare against.
    ''' </summary>
    Public Sub SetWhere_Item_Location_ID_IsNull()

        m_DataQuery.AddCriteria("Item_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Uses the same zero-excluding numeric rule as the Item_Location_ID filter: blank, non-numeric
    ''' or zero text is ignored.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' IsNumeric is the only content check, so negative input passes too; "-1" adds Item_ID &gt;
    ''' -1.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Always added, with no input to validate.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()

        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Same screening as the other ID equality filters, so a caller's "0" means no location filter
    ''' rather than Location_ID = 0.
    ''' </summary>
    Public Sub SetWhere_Location_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Zero and negative values are accepted and passed as the original text.
    ''' </summary>
    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Location_ID_IsNull()

        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' String filters skip only Nothing or whitespace-only text. A non-blank value is passed
    ''' untrimmed, so " Y" is compared with its leading space.
    ''' </summary>
    Public Sub SetWhere_Receive_YN_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Receive_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Every Contains, StartsWith, EndsWith and EqualsNoCase call in this file passes a trailing
    ''' True, and no plain Equals call does. That flag is therefore the only thing separating
    ''' EqualsNoCase from Equals.
    ''' </summary>
    Public Sub SetWhere_Receive_YN_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Receive_YN", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    ''' <summary>
    ''' The value is passed as typed; this class adds no wildcard characters of its own for the
    ''' prefix match.
    ''' </summary>
    Public Sub SetWhere_Receive_YN_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Receive_YN", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Receive_YN_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Receive_YN", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
    ''' <summary>
    ''' Same _Equals operator as SetWhere_Receive_YN_Equals; only the extra True flag differs.
    ''' </summary>
    Public Sub SetWhere_Receive_YN_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Receive_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Picks the operator from a short code: "C" is contains, "E" or empty is equals, "SW" is
    ''' starts-with, "EW" is ends-with, and "ENC" is equals with the True flag. Any other code adds
    ''' nothing, even when value is filled.
    ''' </summary>
    Public Sub SetWhere_Receive_YN(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Receive_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' VB string equality treats Nothing as an empty string, so a Nothing QueryOption
                ' also lands here. Because this branch catches an empty option first, the
                ' String.Empty test in the "ENC" branch below never decides the outcome.
                m_DataQuery.AddCriteria("Receive_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Receive_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Receive_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' In practice this is reached only for "ENC".
                m_DataQuery.AddCriteria("Receive_YN", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Receive_YN_IsNull()

        m_DataQuery.AddCriteria("Receive_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' The Sale_YN filters mirror the Receive_YN ones on another column, with the same blank check
    ''' and untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Sale_YN_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sale_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Carries the trailing True flag, like every pattern match in this file.
    ''' </summary>
    Public Sub SetWhere_Sale_YN_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sale_YN", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Sale_YN_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sale_YN", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Sale_YN_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sale_YN", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Sale_YN_Equals only by the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Sale_YN_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sale_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Uses the same option codes and branch order as SetWhere_Receive_YN; an unrecognised code
    ''' such as "X" adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_YN(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sale_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sale_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sale_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sale_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sale_YN", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Sale_YN_IsNull()

        m_DataQuery.AddCriteria("Sale_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Requires IsDate, so text that does not parse as a date adds nothing. No TruncDate is set
    ''' here, unlike SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' The two-argument form defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Only StartValue decides whether anything is added: a blank start adds nothing, even when
    ''' EndValue is a valid date. With both values valid dates it adds one Between criterion. With
    ''' only the start valid, including an EndValue that is Nothing or not a date (IsDate returns
    ''' False for both), it falls back to equality on the start date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, _
                                            ByVal EndValue As String, _
                                            ByVal TruncDateField As Boolean)

        ' Non-blank but unparseable StartValue text also adds nothing, because both inner branches
        ' require IsDate(StartValue).
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim Criteria = m_DataQuery.NewQueryCriteria()
                Criteria.colname = "Creat_DT"
                Criteria.value = CDate(StartValue)
                Criteria.Endvalue = CDate(EndValue)
                Criteria.op = DataqueryOps.Between
                ' The caller's truncation choice applies to both bounds. This branch sets no
                ' DataType, while the single-date branch below sets "DateTime".
                Criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' Fallback when EndValue is missing or unparseable: equality on the start date,
                ' with truncation as requested.
                Dim Criteria_Start = m_DataQuery.NewQueryCriteria()
                Criteria_Start.colname = "Creat_DT"
                Criteria_Start.value = CDate(StartValue)
                Criteria_Start.op = DataqueryOps._Equals
                Criteria_Start.TruncDate = TruncDateField
                Criteria_Start.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Equality with TruncDate forced on. This matches what SetWhere_Creat_DT_Range adds when only
    ''' a start date is given and truncation is left at its default.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim Criteria = m_DataQuery.NewQueryCriteria()
            Criteria.colname = "Creat_DT"
            Criteria.value = CDate(value)
            Criteria.op = DataqueryOps._Equals
            Criteria.TruncDate = True
            Criteria.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' Takes a Date directly, so there is no blank or IsDate check and the criterion is always
    ''' added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Creat_BY follows the same string-filter pattern: skip when blank, otherwise pass the value
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Uses the trailing True flag, like the other pattern matches.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Same dispatch codes as the other QueryOption methods; a Nothing or empty option gives plain
    ''' equality.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()

        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' The Mod_DT filters repeat the Creat_DT logic on the Mod_DT column, including the IsDate
    ''' screen.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If

    End Sub
    ''' <summary>
    ''' The two-argument form defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A blank StartValue adds nothing. Two valid dates give Between; a valid start with a missing
    ''' or invalid end gives equality on the start date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, _
                                            ByVal EndValue As String, _
                                            ByVal TruncDateField As Boolean)

        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim Criteria = m_DataQuery.NewQueryCriteria()
                Criteria.colname = "Mod_DT"
                Criteria.value = CDate(StartValue)
                Criteria.Endvalue = CDate(EndValue)
                Criteria.op = DataqueryOps.Between
                ' This Between branch sets no DataType, unlike the single-date branch below.
                Criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim Criteria_Start = m_DataQuery.NewQueryCriteria()
                Criteria_Start.colname = "Mod_DT"
                Criteria_Start.value = CDate(StartValue)
                Criteria_Start.op = DataqueryOps._Equals
                Criteria_Start.TruncDate = TruncDateField
                Criteria_Start.DataType = "DateTime"
            End If
        End If

    End Sub
    ''' <summary>
    ''' Equality on Mod_DT with truncation always on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim Criteria = m_DataQuery.NewQueryCriteria()
            Criteria.colname = "Mod_DT"
            Criteria.value = CDate(value)
            Criteria.op = DataqueryOps._Equals
            Criteria.TruncDate = True
            Criteria.DataType = "DateTime"
        End If

    End Sub

    ''' <summary>
    ''' A Date argument needs no parsing, so this filter is added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Mod_BY uses the same blank check and untrimmed value as the other string columns.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' An option code outside C, E, SW, EW and ENC adds nothing for Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()

        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Filters the item-location row's own Activ_YN column, separate from the active test inside
    ''' the vendor subquery.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Same option handling as the other string dispatchers; Nothing or empty means plain equality.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()

        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Warehouse_ID equality ignores zero, so "0" leaves warehouses unfiltered.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Zero passes here, so "0" yields Warehouse_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()

        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Order_NR follows the ID pattern: numeric text other than zero becomes a Decimal equality.
    ''' </summary>
    Public Sub SetWhere_Order_NR_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Order_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' The text goes through unconverted, tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Order_NR_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Order_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Order_NR_IsNull()

        m_DataQuery.AddCriteria("Order_NR", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Location_Name_TX uses the shared string screening; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' The value is passed as typed; this class adds no wildcard characters itself.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Same code table as the other dispatchers, applied to Location_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Store_ID equality skips zero and non-numeric text.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Accepts zero and negative numbers.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If

    End Sub

    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()

        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Store_Name_TX uses the shared string pattern with an untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub
    Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub
    ''' <summary>
    ''' Same code table as the other dispatchers; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If

    End Sub
    ''' <summary>
    ''' Always added; no input.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
End Class
