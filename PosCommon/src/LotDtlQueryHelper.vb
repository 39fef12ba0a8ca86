' Turns loosely typed filter input, mostly strings from a caller, into query criteria on the
' m_DataQuery object inherited from BaseQueryHelper, one method per column and comparison. Numeric
' columns pass through a null, blank, numeric and non-zero guard before a Decimal value is added.
' Text columns pass through a null-or-blank guard only. Date columns are checked with IsDate and
' converted with CDate. Each method makes at most one AddCriteria or NewQueryCriteria call and
' returns nothing, so a caller builds a filter by calling several methods in turn on one helper
' before the inherited query is run.
Option Strict On
Option Explicit On

Imports GalriVik
Imports GalriVik.DataqueryOps

''' <summary>
''' Holds no state of its own; every method writes to the inherited m_DataQuery using literal column
''' names and the data-type strings "Decimal", "String" or "DateTime", so a renamed column has to be
''' changed in every method that names it.
''' </summary>
Public Class LotDtlQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Where Convenience Methods"
    ''' <summary>
    ''' The guard drops Nothing, empty or whitespace-only text, non-numeric text and any value equal
    ''' to zero: "12" adds 12D, while "0", "0.00", "  " and "abc" add nothing, so an equals filter
    ''' on zero cannot be built through this method.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_Equals(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            ' CDbl was used only for the zero test; the value handed on is converted with CDec to
            ' match the "Decimal" type string.
            Me.m_DataQuery.AddCriteria("Lot_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals form there is no zero test, so "0" adds a greater-than-zero criterion. The
    ''' value is passed on as the original string, not converted, even though the type string says
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Lot_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and always adds a criterion; the empty string only fills the value slot, and
    ''' the column, type and IsNull operator carry the meaning.
    ''' </summary>
    Public Sub SetWhere_Lot_Dtl_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Lot_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same guard and conversion as the Lot_Dtl_ID methods, applied to Lot_ID: a zero or blank
    ''' value leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_Equals(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Lot_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes the untouched string, as with the other GreaterThan methods; "0" is accepted here
    ''' although it would be dropped by SetWhere_Lot_ID_Equals.
    ''' </summary>
    Public Sub SetWhere_Lot_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Lot_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Lot_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Lot_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Item_ID follows the numeric pattern exactly: null, blank, non-numeric and zero input add
    ''' nothing, and any other number is added as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' No zero check, and the raw string goes to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Text columns only reject Nothing or whitespace-only input. The value itself is passed
    ''' untrimmed, so " A1 " is compared with its spaces.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Equals(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True that the plain
    ''' Equals method leaves off.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Contains(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Scan_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Scan_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Scan_TX_Equals only by the trailing True argument; the operator is the
    ''' same _Equals.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code: "C" contains, "E" or empty equals, "SW" starts with,
    ''' "EW" ends with, "ENC" equals with the trailing True. Any other code, such as "X", adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Scan_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'equals
                Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'equals no case
                Me.m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unconditional, like the other IsNull methods.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The zero test matters for amounts: "0.00" gives CDbl 0 and is skipped, "-5" passes and is
    ''' added as -5D. Negative values are not filtered out.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_Equals(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Amount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' "0" is accepted here and passed as the string "0" with a GreaterThan operator.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Amount_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Amount_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Same numeric guard as Amount_NR, so a quantity of zero cannot be matched through this
    ''' method, while "3" adds 3D.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) _
            AndAlso CDbl(value) <> 0 Then
            Me.m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Raw string passed; only null, blank and non-numeric input are dropped.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#Region "DateTime methods"
    ''' <summary>
    ''' IsDate and CDate both parse with the current culture, so any string accepted by the guard
    ''' converts. No TruncDate is set, unlike the DateTrunc and Range methods.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Two-argument form; it forwards with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Works only when StartValue is non-blank. If both strings parse as dates, one Between
    ''' criterion is set up with the start in value and the end in Endvalue. If only the start
    ''' parses, it falls back to an equals on the start. If the start does not parse, nothing is
    ''' added even when the end does.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, _
        ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' EndValue is never checked for Nothing separately; IsDate of Nothing or of a blank
            ' string is False, which sends the call to the single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criterion is built by setting properties on the object NewQueryCriteria
                ' returns, not through AddCriteria, because AddCriteria as used in this class
                ' takes no end value or truncation flag.
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same guard as SetWhere_Creat_DT_Equals but always sets TruncDate to True through
    ''' NewQueryCriteria, the one difference between the two methods.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than a String, so there is no guard. Date is a value type and is never
    ''' Nothing, and even the default Date value adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Unconditional null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
    ''' <summary>
    ''' Creat_BY uses the same text pattern as Scan_TX: blank or Nothing input is skipped and
    ''' anything else is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table and branch order as SetWhere_Scan_TX: empty or Nothing maps to plain equals
    ''' and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'equals
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'equals no case
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#Region "DateTime methods"
    ''' <summary>
    ''' The Mod_DT methods repeat the Creat_DT logic for the Mod_DT column, including the guards and
    ''' the fallback rules of the Range overloads.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, as the Creat_DT range overload does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Between when both strings are dates, equals on the start when only it is, nothing when the
    ''' start is blank or unparseable.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, _
        ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always truncating exact-date match on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) _
            AndAlso IsDate(value) Then
            With Me.m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    ''' <summary>
    ''' No validation; any Date, including the default, is added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
    ''' <summary>
    ''' Mod_BY text methods: input that is Nothing or only whitespace is skipped, and other input is
    ''' passed as given.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Mod_BY dispatch, using the same codes and fall-through as the Scan_TX and Creat_BY versions.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'equals
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'equals no case
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Activ_YN is handled as a free-text "String" column, so the whole text operator set,
    ''' including Contains, is offered for it as for the other text columns. Nothing limits the
    ''' value to particular letters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code-driven dispatch; with QueryOption "E" and value "Y" it adds a plain equals on
    ''' Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'equals
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'equals no case
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Session_ID_TX follows the text pattern: a blank or missing session value adds no criterion
    ''' rather than a match on empty.
    ''' </summary>
    Public Sub SetWhere_Session_ID_TX_Equals(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Session_ID_TX_Contains(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Session_ID_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Session_ID_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Session_ID_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Me.m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatch for Session_ID_TX: "SW" gives StartsWith with True, empty gives plain equals, and
    ''' an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Session_ID_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing _
            AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then 'contains
                Me.m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'equals
                Me.m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then 'starts with
                Me.m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then 'ends with
                Me.m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'equals no case
                Me.m_DataQuery.AddCriteria("Session_ID_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The only way to filter on a missing Session_ID_TX, since the other Session_ID_TX methods
    ''' ignore blank input.
    ''' </summary>
    Public Sub SetWhere_Session_ID_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Session_ID_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region
End Class
