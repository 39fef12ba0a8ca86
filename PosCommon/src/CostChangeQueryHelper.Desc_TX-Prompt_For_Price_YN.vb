' Builds up filter conditions on the query object m_DataQuery, one column per method group, for
' the columns Desc_TX, Style_TX, Size_TX, Color_ID, Mfg_ID, Ref_Item_CD, Image_Url_TX, Tax_YN,
' Fract_YN and Prompt_For_Price_YN. A caller invokes any number of SetWhere methods before the
' query runs, and each call that passes its guard adds one more criterion, so calling the same
' method twice adds two criteria. Text columns get equality, contains, starts-with, ends-with and
' no-case variants plus a dispatcher keyed by an option code. Numeric ID columns convert their
' text input to Decimal. Every column group also has null and not-null tests and an in-list form
' that fills a DataQueryCriteria built through DataQuery.NewQueryCriteria.
Option Explicit On
Option Strict Off

Imports System
Imports System.Collections.Generic
Imports GalriVik

Partial Public Class CostChangeQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Adds an ends-with test on Desc_TX with the trailing True flag that the other pattern matches
    ''' here also pass. Nothing is added when value is Nothing or only whitespace. The string goes
    ''' through untrimmed, so " ab" filters on " ab" rather than "ab".
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from a plain equality call only by the trailing True argument; the plain Equals
    ''' methods elsewhere in this class omit it. Trim is used only for the emptiness check, so
    ''' surrounding spaces stay in the compared value.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on a short option code: "C" is contains, "E" is equality without the flag, "SW"
    ''' is starts-with, "EW" is ends-with and "ENC" is equality with the flag. Any other code adds
    ''' nothing and raises no error. For example, ("abc", "SW") adds one StartsWith criterion, and
    ''' ("abc", "X") adds none.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Does not guard against a Nothing list, so values.Count throws NullReferenceException in that
    ''' case. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Unlike the other methods, this one does not call AddCriteria. It obtains a criteria
            ' object from Me.DataQuery.NewQueryCriteria and sets its column, operator and the
            ' caller's list directly.
            Dim dataquerystruct As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dataquerystruct.colname = "Desc_TX"
            dataquerystruct.op = DataqueryOps.InQuery
            dataquerystruct.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Takes no input and adds a null test on Desc_TX every time it is called. The value argument
    ''' is String.Empty because the IsNull operator is given no comparison text here.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Style_TX without the trailing flag. Blank or Nothing input is ignored
    ''' rather than matching empty values. Use SetWhere_Style_TX_IsNull to test for null.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a substring test with the flag set. The value is not trimmed, so leading or trailing
    ''' spaces become part of the searched text.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the trailing True flag. That flag is the only difference from
    ''' SetWhere_Style_TX_Equals above.
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option codes and fall-through as the Desc_TX dispatcher. "E", "" or Nothing give
    ''' flagless equality, "ENC" gives flagged equality, and an unknown code such as "X" silently
    ''' adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Needs a non-Nothing list. With three entries it builds one InQuery criterion on Style_TX
    ''' holding all three, and with zero entries it does nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dataquerystruct As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dataquerystruct.colname = "Style_TX"
            dataquerystruct.op = DataqueryOps.InQuery
            dataquerystruct.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional null and not-null tests on Style_TX. Calling both adds two criteria that no
    ''' single non-null row value can satisfy together with IsNull.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Size_TX equality. Text is compared as a "String" column, so "10" and "010" are distinct
    ''' values here, unlike the numeric ID columns further down.
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Size_TX using the same option codes. The first matching branch wins, which is
    ''' why an empty option always reaches the "E" branch before the "ENC" branch.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery criterion on Size_TX from the given list when it has at least one entry.
    ''' The entries are passed as strings with no trimming or blank filtering.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dataquerystruct As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dataquerystruct.colname = "Size_TX"
            dataquerystruct.op = DataqueryOps.InQuery
            dataquerystruct.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null and not-null tests on Size_TX. Neither takes a value, so each call always adds exactly
    ''' one criterion.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric equality on Color_ID. The guard requires non-blank input that IsNumeric accepts and
    ''' that is not zero; with Option Strict Off, value &lt;&gt; 0 converts the text to a number, so
    ''' "0" and "0.00" are both skipped. For example, "12" becomes 12D and adds one Decimal
    ''' equality, while "abc" and "0" add nothing.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso (IsNumeric(value)) AndAlso (value <> 0) Then
            ' CDec runs only after IsNumeric succeeds, so it does not throw on malformed text
            ' here. The criterion receives a Decimal rather than the original string.
            m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the equality method, this one passes the raw string with type "Decimal" and has no
    ''' zero check. "0" therefore adds "greater than 0", and "5" adds "greater than 5".
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Same in-list pattern as the text columns. The IDs stay strings and are not checked with
    ''' IsNumeric, so a non-numeric entry is placed in the list as given.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dataquerystruct As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dataquerystruct.colname = "Color_ID"
            dataquerystruct.op = DataqueryOps.InQuery
            dataquerystruct.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null and not-null tests on Color_ID, marked as "Decimal" but given String.Empty as the
    ''' value, as the text-column versions are.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Color_ID_IsNotNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Mfg_ID follows the Color_ID rules: non-blank, numeric and non-zero input is converted with
    ''' CDec. "7" adds equality with 7D, and "0" or "x7" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso (IsNumeric(value)) AndAlso (value <> 0) Then
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Raw text with no zero filter is passed for a greater-than test, so this accepts inputs such
    ''' as "0" that the equality method rejects.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' In-list criterion on Mfg_ID. A Nothing list throws on Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dataquerystruct As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dataquerystruct.colname = "Mfg_ID"
            dataquerystruct.op = DataqueryOps.InQuery
            dataquerystruct.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null and not-null tests on Mfg_ID. Each call adds one criterion without any input check.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Ref_Item_CD is handled as text, so codes are compared as strings. A value like " 42 " keeps
    ''' its spaces, because only the guard trims.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Ref_Item_CD dispatcher. "C", "SW" and "EW" pass the flag, "E" or empty does not, and "ENC"
    ''' does; any other code leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' In-list criterion on Ref_Item_CD, built on the object returned by NewQueryCriteria rather
    ''' than through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dataquerystruct As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dataquerystruct.colname = "Ref_Item_CD"
            dataquerystruct.op = DataqueryOps.InQuery
            dataquerystruct.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null and not-null tests on Ref_Item_CD, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Image_Url_TX equality on the exact string given, without the trailing flag. A
    ''' whitespace-only string is treated the same as Nothing and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Image_Url_TX dispatcher with the same codes. For example, ("png", "EW") adds an ends-with
    ''' test, and ("png", "") adds a flagless equality on "png".
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' In-list criterion for Image_Url_TX, skipped for an empty list and throwing for a Nothing
    ''' list.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dataquerystruct As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dataquerystruct.colname = "Image_Url_TX"
            dataquerystruct.op = DataqueryOps.InQuery
            dataquerystruct.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null and not-null tests on Image_Url_TX.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Image_Url_TX_IsNotNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Tax_YN equality without the flag, so whatever case handling the flag controls is not
    ''' applied. Callers wanting the flagged comparison use SetWhere_Tax_YN_EqualsNoCase or option
    ''' "ENC".
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Tax_YN dispatcher. With option "C" and value "Y", a Contains test on "Y" is added; with an
    ''' unrecognised option, nothing is added.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' In-list criterion for Tax_YN. Passing a list such as "Y" and "N" builds one InQuery
    ''' criterion carrying both entries.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dataquerystruct As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dataquerystruct.colname = "Tax_YN"
            dataquerystruct.op = DataqueryOps.InQuery
            dataquerystruct.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null and not-null tests on Tax_YN, added on every call.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Fract_YN equality without the flag. Blank or Nothing input adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Fract_YN dispatcher. The first matching branch decides the operator, and an empty or Nothing
    ''' option gives flagless equality.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' In-list criterion for Fract_YN. The values keep their original case and spacing.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim dataquerystruct As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            dataquerystruct.colname = "Fract_YN"
            dataquerystruct.op = DataqueryOps.InQuery
            dataquerystruct.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null and not-null tests on Fract_YN.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Fract_YN_IsNotNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Prompt_For_Price_YN equality without the flag. It follows the same blank-input skip as the
    ''' other text columns.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, starts-with and ends-with tests on Prompt_For_Price_YN, each passing the trailing
    ''' True flag and each skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equality on Prompt_For_Price_YN. Like every text method here, whitespace-only input
    ''' adds nothing, and the untrimmed value is what gets compared.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
End Class
