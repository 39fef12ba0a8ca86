' Adds WHERE-clause criteria to the query object m_DataQuery for a set of scale-related item
' columns: a transmit flag, the scale description, wrapped and unwrapped tare weights, a
' force-tare flag, shelf and product life text, store ingredients, and two overwrite flags. Each
' column has a family of SetWhere methods. Each method either ignores blank input or makes one
' AddCriteria call with the column name, the value, a type name ("String" or "Decimal") and an
' operator. String columns get fixed-operator variants plus one dispatcher keyed by a short option
' code, while the tare-weight columns check that the text is numeric first. Every method targets
' the same m_DataQuery object, so several calls in a row all feed one query.
Imports GalriVik

Partial Public Class HQItemQueryHelper
    Inherits BaseQueryHelper


#Region " Query Helper Methods "

    ''' <summary>
    ''' Dispatches on QueryOption to one AddCriteria call for TransmitToScale_YN: "C" is contains,
    ''' "E" or an empty code is plain equals, "SW" is starts-with, "EW" is ends-with, and "ENC" is
    ''' equals with True as the fifth argument. Any other code, such as "X", adds nothing and raises
    ''' no error.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN(ByVal value As [String], ByVal QueryOption As [String])
        ' Blank input does not become a criterion: Nothing, "" and all-whitespace text such as "
        ' " fail this test. A value like " Y " passes and is sent untrimmed, spaces included.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an IN criterion by asking the query object for a new criteria entry and filling in
    ''' the column, the operator and the list itself, instead of going through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IN_List(ByVal values As List(Of String))
        ' An empty list creates no entry. The list must not be Nothing, because reading Count on
        ' Nothing throws NullReferenceException.
        If values.Count > 0 Then
            ' This goes through the DataQuery member, while the single-value methods use
            ' m_DataQuery directly.
            Dim q As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            q.colname = "TransmitToScale_YN"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null tests take no user value, so String.Empty goes in the value position together with the
    ''' column's type name.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", [String].Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
        m_DataQuery.AddCriteria("TransmitToScale_YN", [String].Empty, "String", DataqueryOps.IsNOTNULL)
    End Sub

    ''' <summary>
    ''' Fixed-operator form of the "E" branch of the dispatcher below, with the same blank-input
    ''' rule and no fifth AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as a fifth argument to
    ''' AddCriteria, while the plain Equals form leaves it out.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes and branch order as the TransmitToScale_YN dispatcher. For
    ''' example, ("Fresh", "SW") adds a starts-with test on Scale_Desc_TX, and ("Fresh", "Q") adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX(ByVal value As [String], ByVal QueryOption As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The values go in as the given List(Of String). No item is trimmed or checked for blanks
    ''' here, unlike the single-value methods.
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            q.colname = "Scale_Desc_TX"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", [String].Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", [String].Empty, "String", DataqueryOps.IsNOTNULL)
    End Sub

    ''' <summary>
    ''' Equality on a numeric column works in three steps. The text must be non-blank and pass
    ''' IsNumeric; a value of zero is then dropped; any other value is converted to Decimal before
    ''' it reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Zero counts as no filter: "0", "0.0" and "-0" all give CDbl 0 and add nothing, so a
            ' tare of exactly zero is never matched through this method. "0.25" gives 0.25 and
            ' goes on.
            If CDbl(value) <> 0 Then
                ' CDbl and CDec follow the current culture, so "1,5" may parse differently from
                ' one locale to another. Text such as "1E300" passes IsNumeric and CDbl but does
                ' not fit in a Decimal, so CDec throws OverflowException here.
                m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, this passes the original string rather than a Decimal and has no
    ''' zero check. So "0" adds a greater-than criterion with value "0" and type name "Decimal".
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The IN list for a numeric column still carries strings; no IsNumeric check or Decimal
    ''' conversion is applied to its items.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            q.colname = "Wrapped_Tare_Wght_NR"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Uses the type name "Decimal" to match the column, again with String.Empty in the value slot.
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", [String].Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", [String].Empty, "Decimal", DataqueryOps.IsNOTNULL)
    End Sub

    ''' <summary>
    ''' Mirrors the wrapped-tare Equals method for Unwrapped_Tare_Wght_NR, including the zero skip.
    ''' For example, "2.5" adds Unwrapped_Tare_Wght_NR equals 2.5 as a Decimal, and "0.00" adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like the wrapped GreaterThan: IsNumeric only decides whether the call happens, and the
    ''' text itself, not a converted number, is what AddCriteria receives.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            q.colname = "Unwrapped_Tare_Wght_NR"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [String].Empty, "Decimal", DataqueryOps.IsNULL)
    End Sub

    ''' <summary>
    ''' Both null tests for this column take no arguments, so they add a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", [String].Empty, "Decimal", DataqueryOps.IsNOTNULL)
    End Sub

    ''' <summary>
    ''' Force_Tare_YN gets the full string family: fixed-operator methods, a dispatcher, an IN list
    ''' and null tests. Each one repeats the column name literal, so renaming the column means
    ''' editing every call.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_Equals(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Force_Tare_YN_Contains(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Force_Tare_YN_StartsWith(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Force_Tare_YN_EndsWith(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Force_Tare_YN_EqualsNoCase(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Force_Tare_YN. ("Y", "") and ("Y", "E") add the same plain equals criterion,
    ''' and ("Y", "ENC") adds the equals call with True.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN(ByVal value As [String], ByVal QueryOption As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list pattern: for an empty list, NewQueryCriteria is never called.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            q.colname = "Force_Tare_YN"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Force_Tare_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Tare_YN", [String].Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Force_Tare_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Tare_YN", [String].Empty, "String", DataqueryOps.IsNOTNULL)
    End Sub

    ''' <summary>
    ''' Shelf_Life_TX is passed with type name "String", so values here are never checked as
    ''' numbers, unlike the tare-weight methods.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_StartsWith(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_EndsWith(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Makes the same call as the "ENC" branch of the dispatcher below.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_EqualsNoCase(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Shelf_Life_TX with the same codes. The option is tested only after the value
    ''' passes the blank check, so ("", "C") adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX(ByVal value As [String], ByVal QueryOption As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing, and the items are not filtered for blanks.
    ''' </summary>
    Public Sub SetWhere_Shelf_Life_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            q.colname = "Shelf_Life_TX"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", [String].Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Shelf_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Shelf_Life_TX", [String].Empty, "String", DataqueryOps.IsNOTNULL)
    End Sub

    ''' <summary>
    ''' Product_Life_TX follows the same pattern as Shelf_Life_TX; only the column literal differs.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_Equals(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_Contains(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_StartsWith(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_EndsWith(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_EqualsNoCase(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Branch order matters only for the empty code, which the "E" branch claims first. Putting the
    ''' "ENC" branch earlier would move empty codes to the equals call that passes True.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX(ByVal value As [String], ByVal QueryOption As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Product_Life_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list is handed over as given, with the same Nothing precondition as the other IN-list
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Product_Life_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            q.colname = "Product_Life_TX"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Product_Life_TX_IsNull()
        m_DataQuery.AddCriteria("Product_Life_TX", [String].Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Product_Life_TX_IsNotNull()
        m_DataQuery.AddCriteria("Product_Life_TX", [String].Empty, "String", DataqueryOps.IsNOTNULL)
    End Sub

    ''' <summary>
    ''' Store_Ingredients_TX methods repeat the string pattern. Text values are sent whole, with no
    ''' length limit applied here.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_Equals(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_Contains(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_StartsWith(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_EndsWith(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_EqualsNoCase(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Store_Ingredients_TX. For example, ("milk", "C") adds a contains criterion,
    ''' and ("milk", "EW") adds an ends-with criterion.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX(ByVal value As [String], ByVal QueryOption As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("Store_Ingredients_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list construction as above, keyed to the Store_Ingredients_TX column.
    ''' </summary>
    Public Sub SetWhere_Store_Ingredients_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            q.colname = "Store_Ingredients_TX"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Ingredients_TX", [String].Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_Store_Ingredients_TX_IsNotNull()
        m_DataQuery.AddCriteria("Store_Ingredients_TX", [String].Empty, "String", DataqueryOps.IsNOTNULL)
    End Sub

    ''' <summary>
    ''' No_Name_Overwrite_YN is handled as a text column. Nothing restricts its values to "Y" or
    ''' "N", so any non-blank text is accepted.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN_Equals(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_No_Name_Overwrite_YN_Contains(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_No_Name_Overwrite_YN_StartsWith(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_No_Name_Overwrite_YN_EndsWith(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_No_Name_Overwrite_YN_EqualsNoCase(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for No_Name_Overwrite_YN. An unknown code adds nothing and raises no error, so
    ''' callers must pass exactly one of the listed codes to get a filter.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN(ByVal value As [String], ByVal QueryOption As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = [String].Empty Then
                m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same IN-list construction; a list like {"Y", "N"} goes through unchanged.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim q As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            q.colname = "No_Name_Overwrite_YN"
            q.op = DataqueryOps.InQuery
            q.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_No_Name_Overwrite_YN_IsNull()
        m_DataQuery.AddCriteria("No_Name_Overwrite_YN", [String].Empty, "String", DataqueryOps.IsNULL)
    End Sub

    Public Sub SetWhere_No_Name_Overwrite_YN_IsNotNull()
        m_DataQuery.AddCriteria("No_Name_Overwrite_YN", [String].Empty, "String", DataqueryOps.IsNOTNULL)
    End Sub

    ''' <summary>
    ''' Equals on No_Ingredients_Overwrite_YN, without the fifth AddCriteria argument, under the
    ''' usual blank-input rule.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_Equals(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on No_Ingredients_Overwrite_YN passes True as the fifth argument. For example, "N"
    ''' adds a contains-"N" criterion, while "  " adds none.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_Contains(ByVal value As [String])
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

#End Region

End Class
