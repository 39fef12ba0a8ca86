' Builds filter criteria for a query over mix-and-match criteria rows by turning caller-supplied
' values into column comparisons on the m_DataQuery object inherited from BaseQueryHelper. Each
' public setter targets one column and one comparison, and most of them validate first, silently
' adding nothing when the input is null, blank or not convertible, so raw form values can be
' passed unchecked. Numeric columns are sent as Decimal, date columns as DateTime and text columns
' as String. The setters keep no state of their own beyond m_DataQuery, and none of them depends
' on another having been called first.
Option Strict Off
Option Explicit On
Imports GalriVik
Public Class MixMatchCriteriaQueryHelper : Inherits BaseQueryHelper
		''' <summary>[FIELD]Mix_Match_Group_ID EQUALS X</summary>
	Public Sub SetWhere_Mix_Match_Group_ID_Equals(ByVal value As String)
        ' The null check has to come first, because calling value.Trim on Nothing would throw a
        ' NullReferenceException.
        If value IsNot Nothing Then
            ' AndAlso short-circuits, and that order matters: for "abc", IsNumeric is False, so
            ' value <> 0 is never evaluated, and that comparison would otherwise fail converting
            ' "abc" to a number. For "0", the value passes IsNumeric but fails value <> 0, so a
            ' zero ID adds no criterion. The string-to-number comparison itself relies on Option
            ' Strict Off.
            If Not String.IsNullOrEmpty(value.Trim) AndAlso _
               IsNumeric(value) AndAlso value <> 0 Then

                ' CDec turns the validated text into a Decimal, so "12.5" is added as 12.5D to
                ' match the "Decimal" type tag.
                m_DataQuery.AddCriteria("Mix_Match_Group_ID", CDec(value), "Decimal", DataqueryOps._Equals)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Mix_Match_Group_ID GREATERTHAN X</summary>
	Public Sub SetWhere_Mix_Match_Group_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            ' This guard has no zero check, so "0" is accepted and produces a greater-than-zero
            ' criterion.
            If Not String.IsNullOrEmpty(value.Trim) AndAlso _
               IsNumeric(value) Then

                ' The text is passed as it arrived, not through CDec as the Equals setter does, so
                ' the "Decimal" tag travels with a String value.
                m_DataQuery.AddCriteria("Mix_Match_Group_ID", value, "Decimal", DataqueryOps.GREATERTHAN)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Mix_Match_Group_ID IS NULL</summary>
	Public Sub SetWhere_Mix_Match_Group_ID_IsNull()
        ' This takes no input and always adds its criterion; String.Empty only fills the value
        ' slot that an IS NULL test does not compare against.
        m_DataQuery.AddCriteria("Mix_Match_Group_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)

	End Sub
	
    ''' <summary>[FIELD]Mix_Match_ID EQUALS X</summary>
	Public Sub SetWhere_Mix_Match_ID_Equals(ByVal value As String)
        If value IsNot Nothing Then
            ' This uses the same guard as the group ID setter: null, blank, non-numeric or zero
            ' input adds nothing.
            If Not String.IsNullOrEmpty(value.Trim) AndAlso _
               IsNumeric(value) AndAlso value <> 0 Then

                m_DataQuery.AddCriteria("Mix_Match_ID", CDec(value), "Decimal", DataqueryOps._Equals)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Mix_Match_ID GREATERTHAN X</summary>
	Public Sub SetWhere_Mix_Match_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            ' As with the group ID, zero passes this guard and the raw string is forwarded.
            If Not String.IsNullOrEmpty(value.Trim) AndAlso _
               IsNumeric(value) Then

                m_DataQuery.AddCriteria("Mix_Match_ID", value, "Decimal", DataqueryOps.GREATERTHAN)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Mix_Match_ID IS NULL</summary>
	Public Sub SetWhere_Mix_Match_ID_IsNull()
        ' This adds its criterion unconditionally, and the value argument is only a placeholder.
        m_DataQuery.AddCriteria("Mix_Match_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)

	End Sub
	
    ''' <summary>[FIELD]Qty EQUALS X</summary>
	Public Sub SetWhere_Qty_Equals(ByVal value As String)
        If value IsNot Nothing Then
            ' A quantity of "0" is rejected here, so an Equals filter cannot select zero-quantity
            ' rows, while the GreaterThan setter below does accept zero.
            If Not String.IsNullOrEmpty(value.Trim) AndAlso _
               IsNumeric(value) AndAlso value <> 0 Then

                m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", DataqueryOps._Equals)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Qty GREATERTHAN X</summary>
	Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) AndAlso _
               IsNumeric(value) Then

                ' The untrimmed text is forwarded, so " 5" reaches the query with its leading
                ' space.
                m_DataQuery.AddCriteria("Qty", value, "Decimal", DataqueryOps.GREATERTHAN)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Qty IS NULL</summary>
	Public Sub SetWhere_Qty_IsNull()
        ' This needs no input; each call passes the same placeholder empty string.
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", DataqueryOps.ISNULL)

	End Sub
	
    ''' <summary>[FIELD]Name_TX EQUALS X</summary>
	Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing Then
            ' Text setters reject whitespace-only input but pass the original untrimmed value, so
            ' " A " is matched with its spaces intact.
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Name_TX CONTAINS X</summary>
	Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' Contains, StartsWith and EndsWith all pass a trailing True that the plain Equals
                ' call leaves out.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.CONTAINS, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Name_TX STARTSWITH X</summary>
	Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.STARTSWITH, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Name_TX ENDSWITH X</summary>
	Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.ENDSWITH, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Name_TX EQUALSNOCASE X</summary>
	Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' This is identical to the Equals setter except for the trailing True argument,
                ' which is the only thing that separates the two equality variants.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Name_TX X</summary>
	Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The text is validated once, then QueryOption picks the operator; an unrecognised code
        ' such as "X" or lowercase "c" falls through every branch and adds nothing.
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' String = here follows the default binary, case-sensitive comparison, so the
                ' codes must match exactly.
                If QueryOption = "C" Then

                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.CONTAINS, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

                ElseIf QueryOption = "SW" Then

                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.STARTSWITH, True)

                ElseIf QueryOption = "EW" Then

                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.ENDSWITH, True)

                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                    ' An empty option is already taken by the "E" branch, so only "ENC" reaches
                    ' this flagged equality.
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

                End If

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Name_TX IS NULL</summary>
	Public Sub SetWhere_Name_TX_IsNull()
        ' This always adds its criterion, with String.Empty as the unused comparison value.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.ISNULL)

	End Sub
	
    ''' <summary>[FIELD]Creat_DT EQUALS X</summary>
	Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            ' IsDate gates CDate, so text that does not parse as a date adds nothing instead of
            ' throwing.
            If Not String.IsNullOrEmpty(value.Trim) AndAlso _
               IsDate(value) Then

                ' CDate parses using the current culture, so the same text can give a different
                ' date on a machine with other regional settings.
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Creat_DT RANGE X Y</summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' The two-argument form forwards True, so date truncation is on unless the caller uses the
		' three-argument overload.
		SetWhere_Creat_DT_Range(StartValue , EndValue , true )
	End Sub
	
    ''' <summary>[FIELD]Creat_DT X Y</summary>
	Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean )
        ' Only StartValue is checked for null or blank; if it is empty, nothing is added even when
        ' EndValue holds a valid date.
        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then

                ' With both ends valid this becomes a BETWEEN from StartValue to EndValue.
                ' IsDate(Nothing) is False, so a missing end falls to the next branch.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    ' Instead of AddCriteria, the fields are set one by one on the object returned
                    ' by NewQueryCriteria, because Endvalue and TruncDate have no slot in the
                    ' AddCriteria calls used elsewhere.
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CDate(StartValue)
                        .Endvalue = CDate(EndValue)
                        .op = DataqueryOps.BETWEEN
                        .TruncDate = TruncDateField
                    End With
                ElseIf IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If

    End Sub

    ''' <summary>[FIELD] Creat_DT DATETRUNC, X</summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' This gives the same result as the Range setter given only a start date with the default
        ' flag: an equality with TruncDate forced on.
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) AndAlso _
               IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
	
    ''' <summary>[FIELD]Creat_DT GREATERTHAN X</summary>
	Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date )
        ' This parameter is already a Date, so it is not validated; an unset Date still passes its
        ' default value to the query.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GREATERTHAN)

	End Sub
	
    ''' <summary>[FIELD]Creat_DT IS NULL</summary>
	Public Sub SetWhere_Creat_DT_IsNull()
        ' This always adds its criterion, tagged "DateTime", with an empty-string placeholder.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)

	End Sub
	
    ''' <summary>[FIELD]Creat_BY EQUALS X</summary>
	Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing Then
            ' The value must be non-blank, and the text reaches the query untrimmed.
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Creat_BY CONTAINS X</summary>
	Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' Contains carries the trailing True, just as the other partial-match setters do.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Creat_BY STARTSWITH X</summary>
	Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Creat_BY ENDSWITH X</summary>
	Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Creat_BY EQUALSNOCASE X</summary>
	Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' Only the trailing True separates this from Creat_BY Equals.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Creat_BY X</summary>
	Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' The same option codes as Name_TX apply here, so Nothing or "" mean plain
                ' equality and unknown codes add nothing.
                If QueryOption = "C" Then

                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

                ElseIf QueryOption = "SW" Then

                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)

                ElseIf QueryOption = "EW" Then

                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)

                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                    ' Only "ENC" arrives here, since an empty option was already routed to the "E"
                    ' branch.
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

                End If

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Creat_BY IS NULL</summary>
	Public Sub SetWhere_Creat_BY_IsNull()
        ' This needs no input and always adds its criterion.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.ISNULL)

	End Sub
	
    ''' <summary>[FIELD]Mod_DT EQUALS X</summary>
	Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing Then
            ' Unparsable dates are dropped silently; only text that passes IsDate is converted
            ' with CDate.
            If Not String.IsNullOrEmpty(value.Trim) AndAlso _
               IsDate(value) Then

                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Mod_DT RANGE X Y</summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
		' This forwards True, so modification-date ranges truncate by default.
		SetWhere_Mod_DT_Range(StartValue , EndValue , true )
	End Sub
	
    ''' <summary>[FIELD]Mod_DT X Y</summary>
	Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean )
        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then

                ' Both bounds valid gives BETWEEN, and a missing or bad end gives equality on the
                ' start, exactly as in the Creat_DT range.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CDate(StartValue)
                        .Endvalue = CDate(EndValue)
                        .op = DataqueryOps.BETWEEN
                        .TruncDate = TruncDateField
                    End With
                ElseIf IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If

    End Sub

    ''' <summary>[FIELD] Mod_DT DATETRUNC, X</summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' A null or blank value, or one that is not a date, adds nothing; otherwise an equality
        ' with truncation forced on is built.
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) AndAlso _
               IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
	
    ''' <summary>[FIELD]Mod_DT GREATERTHAN X</summary>
	Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date )
        ' No validation is applied; whatever Date the caller holds is compared with greater-than.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GREATERTHAN)

	End Sub
	
    ''' <summary>[FIELD]Mod_DT IS NULL</summary>
	Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)

	End Sub
	
    ''' <summary>[FIELD]Mod_BY EQUALS X</summary>
	Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing Then
            ' Blank or null input is skipped, and other text is forwarded untrimmed.
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Mod_BY CONTAINS X</summary>
	Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Mod_BY STARTSWITH X</summary>
	Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Mod_BY ENDSWITH X</summary>
	Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Mod_BY EQUALSNOCASE X</summary>
	Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' This is the Equals call plus the trailing True flag.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Mod_BY X</summary>
	Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' QueryOption selects the operator with exact, case-sensitive codes, and an
                ' unknown code adds no criterion.
                If QueryOption = "C" Then

                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

                ElseIf QueryOption = "SW" Then

                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)

                ElseIf QueryOption = "EW" Then

                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)

                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                    m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

                End If

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Mod_BY IS NULL</summary>
	Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.ISNULL)

	End Sub
	
    ''' <summary>[FIELD]Activ_YN EQUALS X</summary>
	Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing Then
            ' Activ_YN is treated as free text, so any non-blank string is accepted and the
            ' content is not checked.
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Activ_YN CONTAINS X</summary>
	Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Activ_YN STARTSWITH X</summary>
	Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Activ_YN ENDSWITH X</summary>
	Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Activ_YN EQUALSNOCASE X</summary>
	Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' Only the trailing True separates this from the Activ_YN Equals setter.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Activ_YN X</summary>
	Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' This uses the same dispatch as the other text columns: "C", "E" or empty, "SW",
                ' "EW", then "ENC".
                If QueryOption = "C" Then

                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

                ElseIf QueryOption = "SW" Then

                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)

                ElseIf QueryOption = "EW" Then

                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)

                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                    m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

                End If

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Activ_YN IS NULL</summary>
	Public Sub SetWhere_Activ_YN_IsNull()
        ' This always adds its criterion with a placeholder value.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.ISNULL)

	End Sub
	
    ''' <summary>[FIELD]Ref_Mix_Match_Criteria_CD EQUALS X</summary>
	Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_Equals(ByVal value As String)
        If value IsNot Nothing Then
            ' Any non-blank code is accepted untrimmed, and its content is not checked.
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps._Equals)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Ref_Mix_Match_Criteria_CD CONTAINS X</summary>
	Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_Contains(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.CONTAINS, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Ref_Mix_Match_Criteria_CD STARTSWITH X</summary>
	Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.STARTSWITH, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Ref_Mix_Match_Criteria_CD ENDSWITH X</summary>
	Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.ENDSWITH, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Ref_Mix_Match_Criteria_CD EQUALSNOCASE X</summary>
	Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps._Equals, True)

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Ref_Mix_Match_Criteria_CD X</summary>
	Public Sub SetWhere_Ref_Mix_Match_Criteria_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' Codes are matched exactly; Nothing or "" go to plain equality, and an
                ' unrecognised code adds nothing.
                If QueryOption = "C" Then

                    m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.CONTAINS, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                    m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps._Equals)

                ElseIf QueryOption = "SW" Then

                    m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.STARTSWITH, True)

                ElseIf QueryOption = "EW" Then

                    m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps.ENDSWITH, True)

                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                    m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", value, "String", DataqueryOps._Equals, True)

                End If

            End If

        End If

	End Sub
	
    ''' <summary>[FIELD]Ref_Mix_Match_Criteria_CD IS NULL</summary>
	Public Sub SetWhere_Ref_Mix_Match_Criteria_CD_IsNull()
        ' This takes no input and adds its criterion on every call.
        m_DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", String.Empty, "String", DataqueryOps.ISNULL)

	End Sub
	
End Class
