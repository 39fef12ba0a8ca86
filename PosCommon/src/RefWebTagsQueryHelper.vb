' Turns caller-supplied strings, dates and lists into filter criteria on the columns
' Ref_Web_Tags_ID, Name_TX, Creat_DT, Creat_BY, Mod_DT, Mod_BY and Activ_YN. Each public method
' covers one column and one operator, and all of them write to the query object inherited from
' BaseQueryHelper (m_DataQuery, or MyBase.DataQuery), so the filters from successive calls all go
' to that one query. String inputs are screened first: Nothing, empty or whitespace-only values
' add nothing, so the caller can pass blank fields without checking them. Simple comparisons go
' through AddCriteria, while ranges, date truncation and IN lists fill in the fields of a
' criterion object returned by NewQueryCriteria.
Imports GalriVik

''' <summary>
''' Column names and data-type strings are written out by hand in every method. Renaming a column or
''' changing its type means editing each method that names it.
''' </summary>
Public Class RefWebTagsQueryHelper

    Inherits BaseQueryHelper



    ''' <summary>
    ''' Adds an equality test on the ID only after four checks pass: the value is not Nothing, not
    ''' blank, numeric, and not zero. A zero means no filter, so "0" or "0.00" adds nothing, while
    ''' "42" adds the Decimal 42.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Tags_ID_Equals(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                If IsNumeric(value) = True Then
                    ' CDbl is used only for the zero test. The value stored in the criterion comes
                    ' from CDec, which matches the "Decimal" type name.
                    If CDbl(value) <> 0 Then
                        m_DataQuery.AddCriteria("Ref_Web_Tags_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals variant, this one accepts zero and passes the raw string rather than a
    ''' converted Decimal. For example, "0" adds a GreaterThan criterion whose value is the text
    ''' "0".
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Tags_ID_GreaterThan(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                If IsNumeric(value) = True Then
                    m_DataQuery.AddCriteria("Ref_Web_Tags_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing, because Count is read directly. An empty list adds nothing. The
    ''' IN criterion is built by setting fields on the object from NewQueryCriteria, not by calling
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Tags_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc.colname = "Ref_Web_Tags_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' String.Empty only fills the value argument of AddCriteria. The IsNull and IsNotNull
    ''' operators take no operand from the caller.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Tags_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Web_Tags_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Web_Tags_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Web_Tags_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The value is passed untrimmed, so " abc " is compared with its spaces. Trim is used only to
    ''' decide whether the input is blank.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase pass a trailing True to AddCriteria. That
    ''' flag is the only difference between EqualsNoCase and plain Equals.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on a short option code: "C" gives contains, "E" or empty gives plain equality,
    ''' "SW" gives starts-with, "EW" gives ends-with, and "ENC" gives equality with the True flag.
    ''' Any other code, including lowercase "c", adds nothing. In VB a Nothing string compares equal
    ''' to String.Empty with =, so a Nothing option also selects plain equality.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same list rules as the ID list: a Nothing list is not allowed, and an empty list
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc.colname = "Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' IsDate guards the CType conversion, which would throw on text it cannot parse. Both calls
    ''' read the string under the current culture, so the same text can give different days on
    ''' machines with different regional settings.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                If IsDate(value) = True Then
                    m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue must be non-blank and a valid date, or nothing is added even when EndValue is
    ''' valid. EndValue is only tested with IsDate, so an end that is Nothing, blank or unparseable
    ''' drops to the single-date branch. With both dates valid, a Between criterion spans them.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing = False Then
            If String.IsNullOrEmpty(StartValue.Trim) = False Then
                If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
                    Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    qc.colname = "Creat_DT"
                    qc.value = CType(StartValue, Date)
                    qc.Endvalue = CType(EndValue, Date)
                    qc.op = DataqueryOps.Between
                    ' Start and end are used in the order given. No check swaps them, so an end
                    ' earlier than the start is passed on as is.
                    qc.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) = True Then
                    ' With only the start valid, the range becomes an equality test on that start.
                    ' TruncDate follows the caller's flag.
                    Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    qc.colname = "Creat_DT"
                    qc.value = CType(StartValue, Date)
                    qc.op = DataqueryOps._Equals
                    qc.TruncDate = TruncDateField
                    qc.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives the same result as the range method called with a valid start, no end and
    ''' TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                If IsDate(value) = True Then
                    Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    qc.colname = "Creat_DT"
                    qc.value = CType(value, Date)
                    qc.op = DataqueryOps._Equals
                    qc.TruncDate = True
                    qc.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The parameter is typed as Date, so there is no blank or parse screening. Every call adds a
    ''' criterion, even for Date's default value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' As with the other null tests, String.Empty only fills the value slot, even though the column
    ''' type is DateTime.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Creat_BY methods repeat the Name_TX set with only the column name changed. Keeping the
    ''' text filters in step means editing each copy.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX. For example, ("bob", "SW") adds a
    ''' starts-with criterion with the True flag, while ("bob", "x") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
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
        End If
    End Sub
    ''' <summary>
    ''' Reads Count directly, so a Nothing list raises an error, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc.colname = "Creat_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Only text that passes IsDate is converted and added. Blank or unparseable input is skipped
    ''' without error.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                If IsDate(value) = True Then
                    m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form defaults TruncDateField to True, as the Creat_DT range does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A valid start with an EndValue of "" gives an equality criterion on the start. A valid start
    ''' with a valid end gives a Between criterion. TruncDate follows the flag in both cases.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing = False Then
            If String.IsNullOrEmpty(StartValue.Trim) = False Then
                If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
                    Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    qc.colname = "Mod_DT"
                    qc.value = CType(StartValue, Date)
                    qc.Endvalue = CType(EndValue, Date)
                    qc.op = DataqueryOps.Between
                    qc.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) = True Then
                    Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    qc.colname = "Mod_DT"
                    qc.value = CType(StartValue, Date)
                    qc.op = DataqueryOps._Equals
                    qc.TruncDate = TruncDateField
                    qc.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Gives the same result as SetWhere_Mod_DT_Range with a valid start, no end and truncation
    ''' forced on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                If IsDate(value) = True Then
                    Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    qc.colname = "Mod_DT"
                    qc.value = CType(value, Date)
                    qc.op = DataqueryOps._Equals
                    qc.TruncDate = True
                    qc.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The Date parameter skips all screening. GreaterThan and LessThan each add a separate
    ''' criterion, so calling both sets two bounds on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' String.Empty fills the value slot only. The IsNull and IsNotNull operators take no operand
    ''' from the caller.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The value is passed as given, untrimmed. Only Nothing or whitespace-only input is skipped.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unrecognised option codes add nothing. A Nothing or empty option falls to the plain "E"
    ''' equality branch.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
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
        End If
    End Sub
    ''' <summary>
    ''' The list must not be Nothing. An empty list adds no IN criterion, so it does not filter
    ''' everything out.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc.colname = "Mod_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Activ_YN is filtered as free text. No check limits the value to particular letters, so "yes"
    ''' is passed through as is.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same option dispatch as the other text columns. For example, ("Y", "E") adds
    ''' plain equality, and ("Y", "ENC") adds equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing = False Then
            If String.IsNullOrEmpty(value.Trim) = False Then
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
        End If
    End Sub
    ''' <summary>
    ''' Follows the same IN-list rules as the other columns: a non-Nothing list, with an empty list
    ''' adding nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc.colname = "Activ_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The null tests need no input value. String.Empty only satisfies the AddCriteria signature.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

End Class
