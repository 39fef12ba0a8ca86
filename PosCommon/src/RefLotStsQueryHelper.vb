''' <summary>
''' Turns per-column filter requests into criteria on the m_DataQuery inherited from
''' GalriVik.BaseQueryHelper, one group of setters per column: Ref_Lot_Sts_CD, Name_TX, Creat_DT,
''' Creat_BY, Mod_DT, Mod_BY and Activ_YN. Each call either adds one criterion or returns without
''' touching the query, and calls pile up on the same inherited query, so the filter is built by
''' calling setters one after another before the base class runs it. Text setters drop Nothing,
''' empty or all-whitespace input. Date setters also drop text that IsDate rejects, and they convert
''' accepted text with CDate. The null tests and the Date-typed comparison setters add their
''' criterion on every call.
''' </summary>
Public Class RefLotStsQueryHelper
    Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' Adds an equality criterion on Ref_Lot_Sts_CD. Nothing, empty or whitespace-only input adds
    ''' nothing, so callers can pass raw form fields without checking them first. Trim is used only
    ''' for the blank test: a non-blank value such as " A " is passed to AddCriteria with its spaces
    ''' intact.
    ''' </summary>
    Sub SetWhere_Ref_Lot_Sts_CD_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Ref_Lot_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same blank guard as the equality setter. The trailing True passed to AddCriteria
    ''' appears in the contains, starts-with, ends-with and no-case calls, but not in the plain
    ''' equality call.
    ''' </summary>
    Sub SetWhere_Ref_Lot_Sts_CD_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Ref_Lot_Sts_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and argument pattern as the contains setter, with only the operator changed to
    ''' STARTSWITH.
    ''' </summary>
    Sub SetWhere_Ref_Lot_Sts_CD_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Ref_Lot_Sts_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and argument pattern as the contains setter, with only the operator changed to
    ''' ENDSWITH.
    ''' </summary>
    Sub SetWhere_Ref_Lot_Sts_CD_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Ref_Lot_Sts_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Ref_Lot_Sts_CD_Equals only by the trailing True argument. The operator
    ''' stays _Equals, so both setters produce an equality criterion on the same column.
    ''' </summary>
    Sub SetWhere_Ref_Lot_Sts_CD_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Ref_Lot_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code instead of the method name: "C" contains, "E" or empty
    ''' equals, "SW" starts-with, "EW" ends-with, "ENC" equals with the trailing True. Any other
    ''' code, including lowercase "c" or a padded "E ", adds nothing and raises no error. A VB
    ''' string = comparison treats Nothing as equal to String.Empty, so a Nothing QueryOption
    ''' selects plain equality.
    ''' </summary>
    Sub SetWhere_Ref_Lot_Sts_CD(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The branches are tested top to bottom and the first match wins, which matters
            ' because String.Empty appears in two conditions.
            If QueryOption = "C" Then
                MyBase.m_DataQuery.AddCriteria("Ref_Lot_Sts_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty QueryOption always lands here, so leaving the option blank gives the
                ' same result as SetWhere_Ref_Lot_Sts_CD_Equals.
                MyBase.m_DataQuery.AddCriteria("Ref_Lot_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                MyBase.m_DataQuery.AddCriteria("Ref_Lot_Sts_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                MyBase.m_DataQuery.AddCriteria("Ref_Lot_Sts_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' The "E" branch above has already taken an empty QueryOption, so only the exact
                ' code "ENC" reaches this call.
                MyBase.m_DataQuery.AddCriteria("Ref_Lot_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion from a list of codes. values must not be Nothing, because Count is
    ''' read before any check. An empty list adds nothing. Unlike the single-value setters, the
    ''' items are not checked for blanks, so a list holding "" or Nothing entries keeps them.
    ''' </summary>
    Sub SetWhere_Ref_Lot_Sts_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' This method reaches the query through the DataQuery member. The single-value setters
            ' use m_DataQuery. The criterion is filled in field by field on the object that
            ' NewQueryCriteria returns, and no AddCriteria call follows.
            Dim dataqry As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dataqry.colname = "Ref_Lot_Sts_CD"
            dataqry.op = GalriVik.DataqueryOps.InQuery
            dataqry.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and calls AddCriteria with the ISNULL operator on every call. String.Empty
    ''' goes in the value argument because this operator compares against no caller value.
    ''' </summary>
    Sub SetWhere_Ref_Lot_Sts_CD_IsNull()
        MyBase.m_DataQuery.AddCriteria("Ref_Lot_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Mirror of the null test with ISNOTNULL. Calling both setters adds both criteria, because
    ''' neither checks what the query already holds.
    ''' </summary>
    Sub SetWhere_Ref_Lot_Sts_CD_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Ref_Lot_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' The Name_TX setters repeat the Ref_Lot_Sts_CD setters line for line with only the column
    ''' name changed. A change to the guards or arguments in one group is not carried over to the
    ''' others automatically.
    ''' </summary>
    Sub SetWhere_Name_TX_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Sub SetWhere_Name_TX_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Sub SetWhere_Name_TX_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Sub SetWhere_Name_TX_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as SetWhere_Ref_Lot_Sts_CD. An unknown code adds nothing, an empty or Nothing
    ''' code gives plain equality, and "ENC" is the only way to reach the last branch.
    ''' </summary>
    Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                MyBase.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same contract as the Ref_Lot_Sts_CD list setter: Nothing must not be passed, an empty list
    ''' is ignored, and the items go through unchecked.
    ''' </summary>
    Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dataqry As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dataqry.colname = "Name_TX"
            dataqry.op = GalriVik.DataqueryOps.InQuery
            dataqry.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_Name_TX_IsNull()
        MyBase.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Sub SetWhere_Name_TX_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Accepts the date as text. The value must be non-blank and must pass IsDate, otherwise
    ''' nothing is added and no error is raised. CDate parses the text under the current culture
    ''' settings, so the same text can give a different date, or be rejected, on a machine with
    ''' other regional settings.
    ''' </summary>
    Sub SetWhere_Creat_DT_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            MyBase.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument overload that calls the three-argument version with TruncDateField set to True.
    ''' </summary>
    Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Three outcomes. A blank or Nothing StartValue adds nothing, even when EndValue is a valid
    ''' date. If both values parse, the result is a BETWEEN criterion from start to end. If only
    ''' StartValue parses, the result is an _Equals criterion on the start date. For example,
    ''' StartValue valid and EndValue "" gives IsDate("") = False, so the Else path adds a single
    ''' equality on the start date.
    ''' </summary>
    Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) returns False, so a missing EndValue falls through to the Else path
            ' instead of throwing when CDate is called.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dataqry As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                dataqry.colname = "Creat_DT"
                ' The start and end dates are stored exactly as given. A start later than the end
                ' is not swapped or rejected here.
                dataqry.value = CDate(StartValue)
                dataqry.Endvalue = CDate(EndValue)
                dataqry.op = GalriVik.DataqueryOps.BETWEEN
                ' The caller's flag goes straight onto the criterion. The two-argument overload
                ' always passes True here.
                dataqry.TruncDate = TruncDateField
            Else
                ' A non-blank StartValue that IsDate rejects ends up here with this test False, so
                ' nothing is added even if EndValue is a valid date.
                If IsDate(StartValue) Then
                    Dim dataqry As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                    dataqry.colname = "Creat_DT"
                    dataqry.value = CDate(StartValue)
                    dataqry.op = GalriVik.DataqueryOps._Equals
                    dataqry.TruncDate = TruncDateField
                    dataqry.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always sets TruncDate to True and builds the criterion directly. SetWhere_Creat_DT_Equals
    ''' uses AddCriteria and never sets TruncDate, so these two setters can build different criteria
    ''' from the same text.
    ''' </summary>
    Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim dataqry As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
            dataqry.colname = "Creat_DT"
            dataqry.value = CDate(value)
            dataqry.op = GalriVik.DataqueryOps._Equals
            dataqry.TruncDate = True
            dataqry.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so there is no blank or IsDate guard. Passing Nothing in VB
    ''' gives Date.MinValue, which is added like any other date.
    ''' </summary>
    Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        MyBase.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same shape as the greater-than setter with the LessThan operator. Calling both adds two
    ''' separate criteria on Creat_DT.
    ''' </summary>
    Sub SetWhere_Creat_DT_LessThan(value As Date)
        MyBase.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds the criterion on every call. It passes the "DateTime" type tag used by the other
    ''' Creat_DT setters, with String.Empty in the value argument.
    ''' </summary>
    Sub SetWhere_Creat_DT_IsNull()
        MyBase.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Mirror of the Creat_DT null test with the ISNOTNULL operator.
    ''' </summary>
    Sub SetWhere_Creat_DT_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' The Creat_BY text setters follow the same pattern as the Ref_Lot_Sts_CD group: a blank-input
    ''' guard, and the untrimmed value passed through.
    ''' </summary>
    Sub SetWhere_Creat_BY_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Sub SetWhere_Creat_BY_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Sub SetWhere_Creat_BY_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Sub SetWhere_Creat_BY_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the Ref_Lot_Sts_CD dispatch rules for Creat_BY. The codes are case-sensitive, and an
    ''' empty code chooses plain equality.
    ''' </summary>
    Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                MyBase.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing, and the entries are used without
    ''' blank checks.
    ''' </summary>
    Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dataqry As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dataqry.colname = "Creat_BY"
            dataqry.op = GalriVik.DataqueryOps.InQuery
            dataqry.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_Creat_BY_IsNull()
        MyBase.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Sub SetWhere_Creat_BY_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Works like SetWhere_Creat_DT_Equals on Mod_DT: the text must be non-blank and pass IsDate,
    ''' and CDate converts it under the current culture.
    ''' </summary>
    Sub SetWhere_Mod_DT_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            MyBase.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same three-way logic as the Creat_DT range. Both dates valid gives BETWEEN, only the start
    ''' valid gives equality on the start, and a blank start adds nothing regardless of EndValue.
    ''' </summary>
    Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dataqry As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                dataqry.colname = "Mod_DT"
                dataqry.value = CDate(StartValue)
                dataqry.Endvalue = CDate(EndValue)
                dataqry.op = GalriVik.DataqueryOps.BETWEEN
                dataqry.TruncDate = TruncDateField
            Else
                If IsDate(StartValue) Then
                    Dim dataqry As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
                    dataqry.colname = "Mod_DT"
                    dataqry.value = CDate(StartValue)
                    dataqry.op = GalriVik.DataqueryOps._Equals
                    dataqry.TruncDate = TruncDateField
                    dataqry.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always sets TruncDate to True, like SetWhere_Creat_DT_DateTrunc. SetWhere_Mod_DT_Equals does
    ''' not set TruncDate.
    ''' </summary>
    Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim dataqry As GalriVik.DataQueryCriteria = MyBase.m_DataQuery.NewQueryCriteria
            dataqry.colname = "Mod_DT"
            dataqry.value = CDate(value)
            dataqry.op = GalriVik.DataqueryOps._Equals
            dataqry.TruncDate = True
            dataqry.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Adds the Date-typed criterion on every call, with no guard. Date.MinValue is accepted like
    ''' any other date.
    ''' </summary>
    Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        MyBase.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Sub SetWhere_Mod_DT_LessThan(value As Date)
        MyBase.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds the criterion on every call. It pairs with SetWhere_Mod_DT_IsNotNull, and the two
    ''' setters do not cancel each other.
    ''' </summary>
    Sub SetWhere_Mod_DT_IsNull()
        MyBase.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Sub SetWhere_Mod_DT_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' The Mod_BY text setters follow the same guard and argument pattern as the other text
    ''' columns.
    ''' </summary>
    Sub SetWhere_Mod_BY_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Sub SetWhere_Mod_BY_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Sub SetWhere_Mod_BY_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Sub SetWhere_Mod_BY_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same operator codes and branch order as the other dispatchers. An unknown code adds
    ''' nothing.
    ''' </summary>
    Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                MyBase.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same list rules as the other columns: Nothing must not be passed, an empty list is ignored,
    ''' and the items go through unchecked.
    ''' </summary>
    Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dataqry As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dataqry.colname = "Mod_BY"
            dataqry.op = GalriVik.DataqueryOps.InQuery
            dataqry.StaticInValues = values
        End If
    End Sub

    Sub SetWhere_Mod_BY_IsNull()
        MyBase.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub

    Sub SetWhere_Mod_BY_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

    ''' <summary>
    ''' Activ_YN is handled as a free-text column. Nothing restricts the value to a fixed set, so
    ''' any non-blank text becomes an equality criterion.
    ''' </summary>
    Sub SetWhere_Activ_YN_Equals(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Sub SetWhere_Activ_YN_Contains(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Sub SetWhere_Activ_YN_StartsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Sub SetWhere_Activ_YN_EndsWith(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Activ_YN. It follows the same rules as SetWhere_Ref_Lot_Sts_CD, including
    ''' plain equality when the code is empty or Nothing.
    ''' </summary>
    Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                MyBase.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing, and the entries are passed through
    ''' without blank checks.
    ''' </summary>
    Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim dataqry As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dataqry.colname = "Activ_YN"
            dataqry.op = GalriVik.DataqueryOps.InQuery
            dataqry.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the criterion on every call, with no input. A second call adds the same ISNULL
    ''' criterion again through AddCriteria.
    ''' </summary>
    Sub SetWhere_Activ_YN_IsNull()
        MyBase.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Adds the criterion on every call. Pairing it with SetWhere_Activ_YN_IsNull puts both tests
    ''' on the same query.
    ''' </summary>
    Sub SetWhere_Activ_YN_IsNotNull()
        MyBase.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)
    End Sub

End Class
