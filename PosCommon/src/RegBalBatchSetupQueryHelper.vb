' Builds filter criteria for one table query by adding entries to the m_DataQuery object inherited
' from GalriVik.BaseQueryHelper, one column and one operator per call. A caller creates the helper
' and then calls any mix of SetWhere methods. Each accepted call adds one criterion, and nothing
' in this class removes or replaces one already added. Most methods first check their input and
' add nothing, without an error, when it is null, blank, not numeric or not a date. Text columns
' have equals, contains, starts-with, ends-with and no-case forms plus a dispatcher keyed by an
' option code. Numeric columns have equals and greater-than, date columns have equals, range and
' truncated-date forms, and every column has an IsNull form.
Option Explicit On
''' <summary>
''' Holds no state of its own; every method writes into the inherited m_DataQuery, so calling two
''' methods for the same column leaves two criteria side by side.
''' </summary>
Public Class RegBalBatchSetupQueryHelper
    Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' Runs only the base constructor; this class does nothing to prepare m_DataQuery.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Adds nothing for input that is null, blank, not numeric or equal to zero, so "0" or "0.00"
    ''' can't be used as an exact filter here. An input of "42" passes every test and is added as
    ''' the Decimal 42. A numeric string beyond the Decimal range passes IsNumeric and CDbl but
    ''' makes CDec raise an OverflowException.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_Equals(ByVal value As String)
        ' Trim is used only for the blank test; IsNumeric and CDec see the original string,
        ' surrounding spaces included.
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals form, zero is accepted, so "0" adds a greater-than-zero test. The raw
    ''' string, not a converted Decimal, is handed to AddCriteria along with the Decimal type name.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and always adds a criterion; String.Empty fills the value argument and the
    ''' ISNULL operator carries the test.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Batch_Setup_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Batch_Setup_ID", [String].Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Adds an exact match with no trailing flag. Whitespace-only input counts as blank and adds
    ''' nothing, but a non-blank value is passed with its surrounding spaces kept.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the last AddCriteria argument, while the
    ''' plain Equals form leaves that argument off.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Name_TX_Equals and differs from it only by the
    ''' trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short option code to one criterion. "C" gives contains, "E" or an empty code gives
    ''' exact, "SW" gives starts-with, "EW" gives ends-with, and "ENC" gives exact with the True
    ''' flag. The branches are tested in order and the first match wins, so an empty code takes the
    ''' exact branch. A Nothing code compares equal to "" under VB string equality and lands there
    ''' too. Any other code, such as "X", adds nothing, and so does a blank value whatever the code.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always adds the null test for Name_TX, with no input to check.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", [String].Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Exact Desc_TX match with no trailing flag; blank or whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the last argument, the same as the other partial-match forms.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Desc_TX_Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes and branch order as SetWhere_Name_TX, applied to Desc_TX. For
    ''' example, ("abc", "SW") adds a single starts-with criterion, and ("abc", "") adds a plain
    ''' exact match.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always adds the Desc_TX null test.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Desc_TX", [String].Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Exact Url_TX match; the value is passed exactly as given, with no trimming or case change.
    ''' </summary>
    Public Sub SetWhere_Url_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the trailing argument, like every partial-match form in this class.
    ''' </summary>
    Public Sub SetWhere_Url_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Url_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Url_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as SetWhere_Url_TX_Equals, plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Url_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same code table as SetWhere_Name_TX. ("x", "EW") adds one ends-with criterion on
    ''' Url_TX, and ("x", "ZZ") adds none.
    ''' </summary>
    Public Sub SetWhere_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always adds the Url_TX null test.
    ''' </summary>
    Public Sub SetWhere_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Url_TX", [String].Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Applies the same zero rule as the ID filters: "0" adds nothing, so an exact match on zero
    ''' isn't possible here, while "3" is added as the Decimal 3.
    ''' </summary>
    Public Sub SetWhere_Order_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Order_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero and passes the unconverted string with the Decimal type name, like the other
    ''' GreaterThan forms taking text.
    ''' </summary>
    Public Sub SetWhere_Order_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Order_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Always adds the Order_NR null test, whatever has already been added.
    ''' </summary>
    Public Sub SetWhere_Order_NR_IsNull()
        m_DataQuery.AddCriteria("Order_NR", [String].Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Exact match on the code column; only null or whitespace-only input is rejected.
    ''' </summary>
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the trailing argument, as the other partial-match forms do.
    ''' </summary>
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Same _Equals operator as the plain Equals form, with the True flag added.
    ''' </summary>
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the option-code table of SetWhere_Name_TX on Ref_Reg_Bal_Batch_Setup_CD; an empty or
    ''' Nothing code takes the exact branch.
    ''' </summary>
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always adds the null test for the code column.
    ''' </summary>
    Public Sub SetWhere_Ref_Reg_Bal_Batch_Setup_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Reg_Bal_Batch_Setup_CD", [String].Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' IsDate screens the text before CDate, so unparseable text adds nothing instead of throwing.
    ''' Both functions follow the current culture when reading day and month order. This form sets
    ''' no TruncDate flag, while the Range and DateTrunc forms do.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument overload with TruncDateField set to True, so callers who
    ''' don't choose get truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Needs a non-blank StartValue; EndValue is optional. If both parse as dates, a BETWEEN
    ''' criterion spans them. If only the start parses, it falls back to an equality on the start
    ''' alone; that covers an EndValue that is blank, Nothing or not a date, since IsDate returns
    ''' False for each. A StartValue that isn't a date adds nothing even when EndValue is valid.
    ''' Start and end are not compared, so they go in whatever order the caller gives.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not [String].IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Fields are set directly on the object NewQueryCriteria returns, and no
                ' AddCriteria call follows, so any field not assigned here is not supplied by this
                ' method.
                Dim tdqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tdqc.colname = "Creat_DT"
                tdqc.value = CDate(StartValue)
                tdqc.Endvalue = CDate(EndValue)
                tdqc.op = GalriVik.DataqueryOps.BETWEEN
                ' TruncDate follows the caller's flag, which is True when the two-argument
                ' overload is used.
                tdqc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim tdqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tdqc.colname = "Creat_DT"
                tdqc.value = CDate(StartValue)
                tdqc.op = GalriVik.DataqueryOps._Equals
                tdqc.TruncDate = TruncDateField
                tdqc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the same equality criterion as the Range fallback branch but with TruncDate fixed at
    ''' True. SetWhere_Creat_DT_Equals leaves that flag unset.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim tdqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            tdqc.colname = "Creat_DT"
            tdqc.value = CDate(value)
            tdqc.op = GalriVik.DataqueryOps._Equals
            tdqc.TruncDate = True
            tdqc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a typed Date, so there is no parsing or blank check and a criterion is always added.
    ''' An unassigned Date argument passes its default value, Date.MinValue, rather than being
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Always adds the Creat_DT null test.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", [String].Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Exact Creat_BY match; only null or whitespace-only input is skipped.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the trailing argument, like the other partial-match forms.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Exact match with the trailing True flag, the only difference from SetWhere_Creat_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Follows the option-code table of SetWhere_Name_TX on Creat_BY. ("ab", "C") adds a contains
    ''' criterion, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always adds the Creat_BY null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", [String].Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Works like SetWhere_Creat_DT_Equals on Mod_DT: it is skipped unless IsDate accepts the text,
    ''' and it sets no TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards with TruncDateField set to True, the same default as the Creat_DT range.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Uses the same branching as the Creat_DT range. Both dates valid gives BETWEEN, only the
    ''' start valid gives equality on the start, and a start that isn't a date gives nothing. A
    ''' blank StartValue adds nothing even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not [String].IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Populates the returned criterion object in place; no AddCriteria call follows.
                Dim tdqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tdqc.colname = "Mod_DT"
                tdqc.value = CDate(StartValue)
                tdqc.Endvalue = CDate(EndValue)
                tdqc.op = GalriVik.DataqueryOps.BETWEEN
                tdqc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim tdqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tdqc.colname = "Mod_DT"
                tdqc.value = CDate(StartValue)
                tdqc.op = GalriVik.DataqueryOps._Equals
                tdqc.TruncDate = TruncDateField
                tdqc.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forces TruncDate to True regardless of the caller, unlike SetWhere_Mod_DT_Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim tdqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            tdqc.colname = "Mod_DT"
            tdqc.value = CDate(value)
            tdqc.op = GalriVik.DataqueryOps._Equals
            tdqc.TruncDate = True
            tdqc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes no string and has no guard, so every call adds a criterion, including one for a
    ''' default Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Always adds the Mod_DT null test.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", [String].Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Exact Mod_BY match with no trailing flag; whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the trailing argument, as the other partial-match forms do.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as the Equals form, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Applies the SetWhere_Name_TX option-code table to Mod_BY; the first matching branch decides,
    ''' and an empty code means exact.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always adds the Mod_BY null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", [String].Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Compared as text like the other string columns. Equals with "Y" adds one exact criterion,
    ''' while blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Only the trailing True sets this apart from SetWhere_Activ_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Applies the same option-code table to Activ_YN. Because each call adds independently,
    ''' calling this after SetWhere_Activ_YN_Equals leaves two Activ_YN criteria.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always adds the Activ_YN null test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", [String].Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Applies the zero-skipping numeric rule: "0" adds nothing, and a valid non-zero string is
    ''' converted with CDec, which raises an OverflowException past the Decimal range.
    ''' </summary>
    Public Sub SetWhere_Source_Accounting_Account_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Source_Accounting_Account_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero and passes the unconverted string, unlike the Equals form.
    ''' </summary>
    Public Sub SetWhere_Source_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Source_Accounting_Account_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Always adds the Source_Accounting_Account_ID null test.
    ''' </summary>
    Public Sub SetWhere_Source_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Source_Accounting_Account_ID", [String].Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Skips null, blank, non-numeric and zero input; "15" is added as the Decimal 15.
    ''' </summary>
    Public Sub SetWhere_Dest_Accounting_Account_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Dest_Accounting_Account_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Hands the raw string to AddCriteria with the Decimal type name; "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Dest_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dest_Accounting_Account_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Always adds the Dest_Accounting_Account_ID null test.
    ''' </summary>
    Public Sub SetWhere_Dest_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Dest_Accounting_Account_ID", [String].Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Follows the same rule as the other ID equality filters: zero or non-numeric text is skipped,
    ''' and anything else becomes a Decimal through CDec.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric string, zero included, and passes it unconverted.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not [String].IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Always adds the Vendor_ID null test.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", [String].Empty, "Decimal", GalriVik.DataqueryOps.ISNULL)
    End Sub
End Class
