' Narrows a query on item last-sold data by adding criteria on Item_ID and Last_Sale_DT to the
' DataQuery from GalriVik.BaseQueryHelper. Equality, comparison and null tests use AddCriteria. IN
' lists, BETWEEN ranges and truncated-date matches are built by filling in the object returned by
' NewQueryCriteria. Text parameters are validated, and a value that fails validation adds no
' criterion, except in SetWhere_Item_ID_IN_List2, which throws on a non-numeric entry.
Imports System.Text
Imports System.Globalization
Public Class V_ItemLastSoldLiteQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Joins normalised IDs into the NamedSubQuery text instead of passing them as StaticInValues.
    ''' For example, {" 3", "40.0"} yields "3, 40.0". An empty list adds nothing, and a Nothing list
    ''' fails at the Count check.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim WhereCrit As GalriVik.DataQueryCriteria
            WhereCrit = MyBase.DataQuery.NewQueryCriteria
            WhereCrit.colname = "Item_ID"
            WhereCrit.op = GalriVik.DataqueryOps.InQuery
            Dim DelimtStr As New StringBuilder
            ' The flag keeps the ", " separator off the front of the first entry.
            Dim FirstValue As Boolean = True
            For Each valstr As String In values
                If Not FirstValue Then
                    DelimtStr.Append(", ")
                    DelimtStr.Append(FormatItemIdLiteral(valstr))
                Else
                    DelimtStr.Append(FormatItemIdLiteral(valstr))
                    FirstValue = False
                End If
            Next
            WhereCrit.NamedSubQuery = DelimtStr.ToString
        End If

    End Sub

    ''' <summary>
    ''' Only values that Decimal.TryParse accepts under the invariant culture pass. Re-emitting the
    ''' parsed Decimal drops spaces and exponent notation, so " -2.5E1 " becomes "-25". Non-numeric
    ''' text or Nothing raises ArgumentException for the values parameter.
    ''' </summary>
    Private Shared Function FormatItemIdLiteral(ByVal valstr As String) As String
        Dim parsed As Decimal
        If valstr Is Nothing OrElse Not Decimal.TryParse(valstr.Trim, NumberStyles.Float, CultureInfo.InvariantCulture, parsed) Then
            Throw New ArgumentException("Item_ID values must be numeric.", "values")
        End If
        Return parsed.ToString(CultureInfo.InvariantCulture)
    End Function

    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
          AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Query to retrieve a Item_ID that is greater than the given value
    ''' </summary>
    ''' <param name="value">Greater Than Primary Key Value</param>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
        AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If

    End Sub

    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim WhereCrit As GalriVik.DataQueryCriteria
            WhereCrit = MyBase.DataQuery.NewQueryCriteria
            WhereCrit.colname = "Item_ID"
            WhereCrit.op = GalriVik.DataqueryOps.InQuery
            ' Stores the list without checking each entry; an empty list still adds nothing.
            WhereCrit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Last_Sale_DT_Equals(ByVal value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
          AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Last_Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If

    End Sub


    Public Sub SetWhere_Last_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Calls the three-argument overload with TruncDateField set to True.
        Me.SetWhere_Last_Sale_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' Requires a non-blank StartValue. If both bounds parse as dates, a BETWEEN criterion is
    ''' added. If only StartValue parses, an equality test on that date is added instead, and any
    ''' invalid EndValue is ignored.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) _
           Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim innerRange As GalriVik.DataQueryCriteria
                innerRange = m_DataQuery.NewQueryCriteria
                innerRange.colname = "Last_Sale_DT"
                innerRange.value = CDate(StartValue)
                innerRange.Endvalue = CDate(EndValue)
                innerRange.op = GalriVik.DataqueryOps.BETWEEN
                innerRange.TruncDate = TruncDateField
            Else
                If IsDate(StartValue) Then
                    Dim ltcrit As GalriVik.DataQueryCriteria
                    ltcrit = m_DataQuery.NewQueryCriteria
                    ltcrit.colname = "Last_Sale_DT"
                    ltcrit.value = CDate(StartValue)
                    ltcrit.op = GalriVik.DataqueryOps._Equals
                    ltcrit.TruncDate = TruncDateField
                    ltcrit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always sets TruncDate, which the AddCriteria-based SetWhere_Last_Sale_DT_Equals does not.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) _
           AndAlso IsDate(value) Then
            Dim crit As GalriVik.DataQueryCriteria
            crit = m_DataQuery.NewQueryCriteria
            crit.colname = "Last_Sale_DT"
            crit.value = CDate(value)
            crit.op = GalriVik.DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub


    ''' <summary>
    ''' Typed as DateTime, so this method does no parsing or validation, and every call adds a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Last_Sale_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub


    Public Sub SetWhere_Last_Sale_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Last_Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub


    Public Sub SetWhere_Last_Sale_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Last_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub


End Class
