' Builds the filter part of an item query by turning one caller-supplied value per call into a
' condition on the query object inherited from BaseQueryHelper. Each setter is tied to one fixed
' column and one operator. Numeric ID columns are tagged with the type name "Decimal" and text
' columns with "String"; that tag goes into AddCriteria with the column, value and operator.
' Values that are Nothing, empty or whitespace-only are skipped without error, so raw form fields
' can be passed straight in. The IN_List setters take another path: they fill in an object
' obtained from DataQuery.NewQueryCriteria instead of calling AddCriteria.
Imports GalriVik

Partial Public Class ItemQueryHelper
    Inherits BaseQueryHelper

#Region "自動產生Where SQL"
    ''' <summary>
    ''' The guard needs non-blank text that IsNumeric accepts. Unlike the Equals setters it does not
    ''' reject zero, so "0" still produces a greater-than condition. The original string, not a CDec
    ''' conversion, is passed on with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, GetType(System.Decimal).Name, DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing, because Count is read without a check and would throw
    ''' NullReferenceException; an empty list adds nothing. The condition is built on the object
    ''' returned by the DataQuery property's NewQueryCriteria rather than through the m_DataQuery
    ''' field. Only its column name, the InQuery operator and StaticInValues are set.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newcriteris = Me.DataQuery.NewQueryCriteria
            newcriteris.colname = "Ref_Unit_CD"
            newcriteris.op = DataqueryOps.InQuery
            ' The strings are handed over as they are: no item is trimmed, tested with IsNumeric
            ' or converted, even though the column is numeric.
            newcriteris.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so there is no guard: every call makes one AddCriteria call with an empty
    ''' value and the IsNull operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, GetType(System.Decimal).Name, DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mirrors the IsNull setter above, with IsNotNull as the operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, GetType(System.Decimal).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The guard relies on AndAlso short-circuiting. value.Trim is only reached after the Nothing
    ''' check, and CDbl only after IsNumeric, so bad input cannot make either throw. The final test
    ''' drops zero, so "0", "0.0" and "-0" all produce no condition. A zero ID therefore means "no
    ''' filter on this column" rather than "match zero".
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns the accepted text into a Decimal before it is handed on, e.g. "15"
            ' becomes 15D. The GreaterThan setters pass the raw string instead.
            m_DataQuery.AddCriteria("Color_ID", CDec(value), GetType(System.Decimal).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Negative text such as "-3" passes IsNumeric and is forwarded unchanged, so the condition
    ''' uses a negative bound.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", value, GetType(System.Decimal).Name, DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Same contract as the other IN_List setters: a non-Nothing list is required, and an empty one
    ''' is ignored.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newcriteris = Me.DataQuery.NewQueryCriteria
            newcriteris.colname = "Color_ID"
            newcriteris.op = DataqueryOps.InQuery
            newcriteris.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard; each call issues one IsNull condition tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, GetType(System.Decimal).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Color_ID_IsNotNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, GetType(System.Decimal).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same zero rule as Color_ID. Passing "0" leaves Mfg_ID unfiltered instead of matching rows
    ''' whose value is zero.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), GetType(System.Decimal).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted here: "0" reaches AddCriteria as the string "0".
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, GetType(System.Decimal).Name, DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Only colname, op and StaticInValues are set on the new criteria object; no type name is
    ''' supplied, unlike the AddCriteria paths.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newcriteris = Me.DataQuery.NewQueryCriteria
            newcriteris.colname = "Mfg_ID"
            newcriteris.op = DataqueryOps.InQuery
            newcriteris.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Tagged "Decimal" like the other Mfg_ID setters, though no value is involved.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, GetType(System.Decimal).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, GetType(System.Decimal).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text columns only check for blankness. The value itself is passed untrimmed, so " A1" keeps
    ''' its leading space, while "   " is skipped entirely. No fifth argument is passed here.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, GetType(System.String).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth argument to
    ''' AddCriteria. Plain Equals is the only text setter that leaves it out.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, GetType(System.String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard as Contains; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard and trailing True as StartsWith, with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Ref_Item_CD_Equals. The only difference is the
    ''' True passed as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, GetType(System.String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code: "C" gives Contains, "E" gives Equals, "SW" gives
    ''' StartsWith, "EW" gives EndsWith and "ENC" gives Equals with the True flag. The value guard
    ''' runs first, so a blank value adds nothing whatever the code. Any other code, such as "X",
    ''' matches no branch and also adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, GetType(System.String).Name, DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, GetType(System.String).Name, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, GetType(System.String).Name, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' For this text column the list items are passed as they are; blank entries inside a non-empty
    ''' list are not filtered out.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newcriteris = Me.DataQuery.NewQueryCriteria
            newcriteris.colname = "Ref_Item_CD"
            newcriteris.op = DataqueryOps.InQuery
            newcriteris.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The type tag is "String" here, matching the other Ref_Item_CD setters.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, GetType(System.String).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, GetType(System.String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Numeric guard with the zero exclusion. For example, "42" reaches AddCriteria as 42D, while
    ''' "0" and "abc" are both ignored without error.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), GetType(System.Decimal).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any IsNumeric text, including zero and negatives, and forwards it as a string.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, GetType(System.Decimal).Name, DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Throws on a Nothing list because Count is read first.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newcriteris = Me.DataQuery.NewQueryCriteria
            newcriteris.colname = "Ref_Custom_ID"
            newcriteris.op = DataqueryOps.InQuery
            newcriteris.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional; one IsNull condition per call.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, GetType(System.Decimal).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, GetType(System.Decimal).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Image_Url_TX. The value keeps any surrounding spaces, because only the
    ''' blankness test trims.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, GetType(System.String).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match with the trailing True flag. A value like "/img" passes the guard because it
    ''' is not blank.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, GetType(System.String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match. The guard is the same as Contains, so a single-character value is accepted.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match, e.g. ".png", with the same True flag.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Exact match, with True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, GetType(System.String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as SetWhere_Ref_Item_CD. For example, ("a.jpg", "EW") gives EndsWith with
    ''' True, and ("a.jpg", "Z") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, GetType(System.String).Name, DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, GetType(System.String).Name, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, GetType(System.String).Name, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' No type tag or per-item validation is applied to the list.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newcriteris = Me.DataQuery.NewQueryCriteria
            newcriteris.colname = "Image_Url_TX"
            newcriteris.op = DataqueryOps.InQuery
            newcriteris.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Tagged "String" and applied on every call, with no guard.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, GetType(System.String).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Image_Url_TX_IsNotNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, GetType(System.String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The _YN columns are ordinary text columns here: nothing limits the value to particular
    ''' letters, so any non-blank string becomes an exact-match condition.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, GetType(System.String).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Because any non-blank text is accepted, a multi-character value reaches the Contains
    ''' operator unchanged.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, GetType(System.String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Tax_YN_Equals only by the True argument.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, GetType(System.String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' A QueryOption of Nothing or "" gives exact equality without the flag. "ENC" gives exact
    ''' equality with it.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, GetType(System.String).Name, DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, GetType(System.String).Name, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, GetType(System.String).Name, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each list item is forwarded unchecked; a non-empty list is required for anything to happen.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newcriteris = Me.DataQuery.NewQueryCriteria
            newcriteris.colname = "Tax_YN"
            newcriteris.op = DataqueryOps.InQuery
            newcriteris.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull condition on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, GetType(System.String).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, GetType(System.String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match; the value is passed untrimmed and with no check on its content.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, GetType(System.String).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True; whitespace-only input such as " " is rejected by the guard.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, GetType(System.String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses _Equals with True, the same call the "ENC" code makes in SetWhere_Fract_YN.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, GetType(System.String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The value guard runs before any code is checked, so (Nothing, "C") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fract_YN", value, GetType(System.String).Name, DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fract_YN", value, GetType(System.String).Name, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fract_YN", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fract_YN", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fract_YN", value, GetType(System.String).Name, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A list that is Nothing throws NullReferenceException; a list with zero items is ignored.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newcriteris = Me.DataQuery.NewQueryCriteria
            newcriteris.colname = "Fract_YN"
            newcriteris.op = DataqueryOps.InQuery
            newcriteris.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No input and no guard; one condition per call.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, GetType(System.String).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Fract_YN_IsNotNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, GetType(System.String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Prompt_For_Price_YN with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, GetType(System.String).Name, DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, GetType(System.String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals plus True; this is the only change from the plain Equals setter.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, GetType(System.String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An option code with different spacing, such as " C", matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, GetType(System.String).Name, DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, GetType(System.String).Name, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, GetType(System.String).Name, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets InQuery and StaticInValues on the object from NewQueryCriteria, in the same way as the
    ''' other IN_List setters.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newcriteris = Me.DataQuery.NewQueryCriteria
            newcriteris.colname = "Prompt_For_Price_YN"
            newcriteris.op = DataqueryOps.InQuery
            newcriteris.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always issues the condition, tagged "String".
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, GetType(System.String).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, GetType(System.String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on POS_Discountable_YN. Calling it twice with different values makes two
    ''' separate AddCriteria calls.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, GetType(System.String).Name, DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, GetType(System.String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Exact match with the True flag.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, GetType(System.String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Follows the same mapping as the other text-column option setters: "E", "" or Nothing give
    ''' plain equality, and unknown codes are ignored.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, GetType(System.String).Name, DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, GetType(System.String).Name, DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, GetType(System.String).Name, DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Non-Nothing list required; Count = 0 skips.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newcriteris = Me.DataQuery.NewQueryCriteria
            newcriteris.colname = "POS_Discountable_YN"
            newcriteris.op = DataqueryOps.InQuery
            newcriteris.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No guard; one IsNull condition per call.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, GetType(System.String).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, GetType(System.String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Variable_Weight_YN. A value passes the guard as long as it is not blank.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, GetType(System.String).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the True flag on Variable_Weight_YN.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, GetType(System.String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Variable_Weight_YN, with the same guard and flag as Contains.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, GetType(System.String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Variable_Weight_YN; blank or Nothing input leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, GetType(System.String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
#End Region

End Class
