' Adds filter criteria for eight text columns (Ref_Item_CD, Image_Url_TX, Tax_YN, Fract_YN,
' Prompt_For_Price_YN, POS_Discountable_YN, Variable_Weight_YN, Food_Stamps_YN) by handing column
' name, value, the type tag "String" and a DataqueryOps operator to the shared
' m_DataQuery.AddCriteria. Each column has one small setter per operator plus a dispatcher that
' picks the operator from a short option code. The value setters first drop Nothing or blank
' input, so calling them with empty search fields leaves the query as it was. The IsNull and
' IsNotNull setters have no input and always add their criterion. The IN_List setters build a
' separate DataQueryCriteria object instead of calling AddCriteria.
Imports GalriVik

Partial Public Class CostChange2QueryHelper
    Inherits BaseQueryHelper

#Region "Methods"

    ''' <summary>
    ''' Adds an exact-match criterion on Ref_Item_CD with the four-argument AddCriteria call; it is
    ''' the only text operator here that omits the trailing True, which is the sole difference from
    ''' SetWhere_Ref_Item_CD_EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        ' Nothing, "" and whitespace-only input such as "   " all fail this test, so no criterion
        ' is added. The trimmed copy is only tested: the original value, surrounding spaces
        ' included, is what reaches AddCriteria.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The "String" tag is passed for every column in this file, including the _YN flag
            ' columns, so all comparisons are set up as text comparisons.
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains criterion on Ref_Item_CD with the trailing True argument. Contains,
    ''' StartsWith, EndsWith and EqualsNoCase all pass that flag; only plain Equals leaves it out.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds a StartsWith criterion with the flag set. Because the value is not trimmed, an input of
    ''' " 10" keeps its leading space in the criterion even though the blank test trimmed it.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds an EndsWith criterion on Ref_Item_CD; same blank guard and trailing True as the
    ''' Contains and StartsWith setters above.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Ref_Item_CD_Equals only by the trailing True argument; the operator is
    ''' still DataqueryOps._Equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        ' Uses the same blank guard as the other value setters, so an all-space value adds nothing
        ' here either.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from QueryOption: "C" Contains, "E" or empty Equals, "SW" StartsWith,
    ''' "EW" EndsWith, "ENC" Equals with the flag. Any other code, for example "X", falls through
    ''' every test and adds nothing, with no error.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The tests run in order and each branch returns right after its AddCriteria, so a
            ' single call adds at most one criterion.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
                Return
            End If

            ' Under Visual Basic string equality a Nothing string compares equal to String.Empty,
            ' so QueryOption = Nothing also lands here. For example, SetWhere_Ref_Item_CD("123",
            ' Nothing) adds _Equals on "123" without the trailing True.
            If (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
                Return
            End If

            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If

            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If

            ' An empty option has already returned in the "E" branch above, so only "ENC" ever
            ' reaches this AddCriteria call.
            If (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a DataQueryCriteria for an InQuery test on Ref_Item_CD, with the caller's list as its
    ''' StaticInValues. An empty list skips the block, and a Nothing list throws a
    ''' NullReferenceException at values.Count because nothing checks for it first.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion object comes from DataQuery.NewQueryCriteria rather than from
            ' m_DataQuery.AddCriteria; the setters below only fill in its colname, op and
            ' StaticInValues fields.
            Dim instance As DataQueryCriteria = DataQuery.NewQueryCriteria()
            instance.colname = "Ref_Item_CD"
            instance.op = DataqueryOps.InQuery
            instance.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so there is no blank guard. It always passes String.Empty in the value slot
    ''' together with DataqueryOps.IsNull.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same pattern as IsNull with DataqueryOps.IsNotNull. Calling both on the same column passes
    ''' both criteria to AddCriteria; how they combine is decided inside m_DataQuery.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Image_Url_TX, without the trailing True. A value such as "img.png" is passed
    ''' unchanged after it passes the blank test.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Image_Url_TX with the flag. For example, "png" with surrounding spaces passes
    ''' the guard and is sent with those spaces kept.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Image_Url_TX; the guard and flag follow the same rules as the Ref_Item_CD
    ''' StartsWith setter.
    ''' </summary>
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

    ''' <summary>
    ''' Like the Ref_Item_CD pair, this differs from SetWhere_Image_Url_TX_Equals only by the
    ''' trailing True passed with _Equals.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-code dispatcher for Image_Url_TX with the same mapping as SetWhere_Ref_Item_CD. The
    ''' blank test on value runs before any option is examined, so a blank value adds nothing even
    ''' when the code is valid.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If

            ' "E", "" and a Nothing option all pick plain _Equals here, because Visual Basic's =
            ' treats Nothing as an empty string.
            If (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
                Return
            End If

            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If

            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If

            ' This branch can only be reached with "ENC", because an empty option has already
            ' taken the "E" branch.
            If (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery criterion object for Image_Url_TX from the list. Count must be read first,
    ''' so the list must not be Nothing; a list with zero entries leaves the block unexecuted.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim instance As DataQueryCriteria = DataQuery.NewQueryCriteria()
            instance.colname = "Image_Url_TX"
            instance.op = DataqueryOps.InQuery
            instance.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IsNull criterion on Image_Url_TX with String.Empty as the value argument.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Image_Url_TX_IsNotNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on the Tax_YN flag column, stored and compared as "String". For example, "Y"
    ''' adds _Equals on "Y" with no trailing flag.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Tax_YN. Since the column is a text column, a one-letter value such as "N" is
    ''' sent as an ordinary Contains text criterion.
    ''' </summary>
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

    ''' <summary>
    ''' Tax_YN equality with the trailing True; otherwise the same as SetWhere_Tax_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Tax_YN. For example, ("Y", "SW") passes the blank test, fails "C" and "E",
    ''' and adds StartsWith with the flag. ("Y", "sw") is compared as written and may match none of
    ''' the codes.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If

            If (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
                Return
            End If

            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If

            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If

            If (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery criterion object for Tax_YN. A list such as {"Y", "N"} becomes its StaticInValues; a
    ''' zero-count list builds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim instance As DataQueryCriteria = DataQuery.NewQueryCriteria()
            instance.colname = "Tax_YN"
            instance.op = DataqueryOps.InQuery
            instance.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds IsNull for Tax_YN; there is no value to validate.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Fract_YN with the four-argument AddCriteria form; a blank value is ignored.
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

    ''' <summary>
    ''' EndsWith on Fract_YN with the flag; the value passes the blank test trimmed but is sent
    ''' untrimmed.
    ''' </summary>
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
    ''' Same option-code mapping for Fract_YN. An unrecognised code and a blank value both return
    ''' without adding anything, and callers get no sign of which case occurred.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If

            If (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
                Return
            End If

            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If

            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If

            If (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills a new DataQueryCriteria with colname "Fract_YN", op InQuery and the given values, only
    ''' when the list has at least one entry.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim instance As DataQueryCriteria = DataQuery.NewQueryCriteria()
            instance.colname = "Fract_YN"
            instance.op = DataqueryOps.InQuery
            instance.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IsNotNull criterion on Fract_YN, with String.Empty in the value position.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNotNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality on Prompt_For_Price_YN; only this operator and the option code "E" or empty
    ''' send _Equals without the trailing True.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Prompt_For_Price_YN with the flag set.
    ''' </summary>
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

    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Prompt_For_Price_YN. ("Y", "C") adds Contains and returns at once, so none of
    ''' the later option tests run.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If

            If (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
                Return
            End If

            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If

            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If

            If (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery criterion object for Prompt_For_Price_YN, built only for a non-empty list; a Nothing
    ''' list throws at the Count check.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim instance As DataQueryCriteria = DataQuery.NewQueryCriteria()
            instance.colname = "Prompt_For_Price_YN"
            instance.op = DataqueryOps.InQuery
            instance.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds IsNull for Prompt_For_Price_YN, whatever criteria were set before.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on POS_Discountable_YN; Nothing, "" and "  " are skipped by the guard.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith on POS_Discountable_YN, sent with the trailing True like the other partial-match
    ''' setters.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for POS_Discountable_YN. ("N", "EW") fails the "C", "E" and "SW" tests and adds
    ''' EndsWith with the flag.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If

            If (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
                Return
            End If

            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If

            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If

            If (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery criterion object for POS_Discountable_YN; the values list itself is assigned to
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim instance As DataQueryCriteria = DataQuery.NewQueryCriteria()
            instance.colname = "POS_Discountable_YN"
            instance.op = DataqueryOps.InQuery
            instance.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IsNotNull criterion on POS_Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Variable_Weight_YN without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged _Equals on Variable_Weight_YN, the same operator as the Equals setter plus the
    ''' trailing True.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Variable_Weight_YN. ("Y", "ENC") fails the first four tests and adds _Equals
    ''' with the flag in the last branch.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If

            If (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
                Return
            End If

            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If

            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If

            If (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' InQuery criterion object for Variable_Weight_YN, created only when values.Count is greater
    ''' than zero.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim instance As DataQueryCriteria = DataQuery.NewQueryCriteria()
            instance.colname = "Variable_Weight_YN"
            instance.op = DataqueryOps.InQuery
            instance.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds IsNull for Variable_Weight_YN with String.Empty as the value argument.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_IsNotNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Food_Stamps_YN; the guard drops blank input before AddCriteria is called.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Food_Stamps_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality on Food_Stamps_YN, matching the EqualsNoCase setters of the other columns.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Food_Stamps_YN with the same code table: "C", "E" or empty, "SW", "EW",
    ''' "ENC". Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If

            ' Both Nothing and "" as QueryOption end here as plain _Equals, so the "ENC" branch
            ' below is the only way to get flagged equality from this method.
            If (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
                Return
            End If

            If (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
                Return
            End If

            If (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If

            If (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

#End Region
End Class
