' Adds filter conditions for item columns to the query object held by the base class, one column
' and one operator per method, so a caller builds a WHERE clause by calling several of these
' before the query runs. Every method works by side effect on that shared query state and returns
' nothing. The value setters check their input first and add nothing when it is Nothing, blank or,
' for the numeric columns, not a number, so raw form fields can be passed straight in. Numeric
' columns get equality, greater-than, list and null tests. Text columns also get contains,
' starts-with, ends-with, a flagged equality and a dispatcher that picks one of these from a short
' option code.
Imports System.ServiceModel
Imports GalriVik

Partial Public Class HQItemQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Needs no input: the condition only tests the column for null, so String.Empty fills the
    ''' value slot and "Decimal" gives the column's type.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()

        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataQueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Counterpart of the null test above, with the same placeholder value and type but the
    ''' IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()

        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Adds an equality test on Deposit_Item_ID only for a usable, non-zero number; any other input
    ''' leaves the query unchanged and raises no error.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)

        ' The checks run left to right with AndAlso, so Trim is never called on Nothing and CDbl
        ' only sees text that IsNumeric accepted. "0" or "0.00" converts to zero and is dropped,
        ' and "abc" fails IsNumeric and is dropped. The trim is used only for the emptiness test;
        ' the untrimmed text goes on to the conversion.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' The text is converted to a Decimal before it is handed over, so "12" arrives as 12D,
            ' unlike the greater-than variant below, which passes the string itself.
            m_DataQuery.AddCriteria("Deposit_Item_ID", CType(value, System.Decimal), "Decimal", DataQueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Zero is allowed here because there is no CDbl test: "0" yields a Deposit_Item_ID
    ''' greater-than-zero condition.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The raw string goes in with the "Decimal" type name, so any conversion is left to
            ' the query object.
            m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", DataQueryOps.GreaterThan)

        End If

    End Sub

    ''' <summary>
    ''' Builds an IN condition from the given strings by filling a criteria object directly rather
    ''' than through AddCriteria; the entries are not checked for being numeric or non-empty.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing. The list itself must not be Nothing, because reading Count
        ' on Nothing throws a NullReferenceException before any test runs.
        If values.Count > 0 Then

            ' Goes through the base class's DataQuery property and a fresh DataQueryCriteria from
            ' NewQueryCriteria, then sets column, operator and values one field at a time.
            Dim qc0 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc0.colname = "Deposit_Item_ID"
            qc0.op = DataQueryOps.InQuery
            ' The caller's list becomes the set of static values for the IN test, so {"3", "7"}
            ' matches Deposit_Item_ID against 3 or 7.
            qc0.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Null test on Deposit_Item_ID, using the same empty placeholder value as the Sub_Category_ID
    ''' checks.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IsNull()

        m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataQueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Not-null test on Deposit_Item_ID with the placeholder value and the "Decimal" type.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IsNotNull()

        m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Text column, so only the Nothing-or-blank guard applies: "  " adds nothing, while " Y"
    ''' passes and is sent with its leading space still on it.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataQueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass a trailing True to AddCriteria, the same flag
    ''' that EqualsNoCase adds to a plain equality test.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataQueryOps.Contains, True)

        End If

    End Sub

    ''' <summary>
    ''' Same guard as the equality setter; only the StartsWith operator and the True flag differ.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataQueryOps.StartsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Same guard again, with the EndsWith operator and the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataQueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Ref_Item_CD_Equals only in the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataQueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Picks the text operator from a code: "C" contains, "E" plain equality, "SW" starts with,
    ''' "EW" ends with, "ENC" equality with the True flag. Any other code, such as "X" or lowercase
    ''' "c", matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The codes are compared with =, and under Visual Basic string rules a Nothing
            ' QueryOption equals String.Empty, so both Nothing and "" reach the "E" branch.
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Only "ENC" gets here, because an empty code already matched the "E" test, which
                ' is checked first.
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataQueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same IN construction as the Deposit_Item_ID list method, applied to Ref_Item_CD with text
    ''' values.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim qc0 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc0.colname = "Ref_Item_CD"
            qc0.op = DataQueryOps.InQuery
            qc0.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' The "String" type name is passed so the null test is built for a text column.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()

        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataQueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Not-null counterpart for Ref_Item_CD, using the same placeholder value.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataQueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' "N" adds Fract_YN = "N"; Nothing or "" adds no condition, which leaves the column
    ''' unfiltered.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataQueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' A blank value is skipped here too, so a Contains test never receives empty text from this
    ''' method.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataQueryOps.Contains, True)

        End If

    End Sub

    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataQueryOps.StartsWith, True)

        End If

    End Sub

    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataQueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Flagged equality on Fract_YN; compare with SetWhere_Fract_YN_Equals, which omits the True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataQueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Same code table as SetWhere_Ref_Item_CD: "SW" with "Y" gives a starts-with test on Fract_YN,
    ''' and an unrecognized code is ignored.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataQueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' An empty list adds nothing and a Nothing list throws; otherwise each string becomes an
    ''' allowed Fract_YN value.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim qc0 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc0.colname = "Fract_YN"
            qc0.op = DataQueryOps.InQuery
            qc0.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Null and not-null tests take no value, so these two setters have no guard and always reach
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()

        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataQueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Fract_YN_IsNotNull()

        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataQueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Follows the Deposit_Item_ID equality pattern: "5" becomes 5D in an equality test, while "0",
    ''' "", Nothing or non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            m_DataQuery.AddCriteria("Color_ID", CType(value, System.Decimal), "Decimal", DataQueryOps._Equals)

        End If

    End Sub

    ''' <summary>
    ''' Accepts zero and any negative number that IsNumeric allows, so "-1" gives a Color_ID
    ''' greater-than -1 condition.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataQueryOps.GreaterThan)

        End If

    End Sub

    ''' <summary>
    ''' Color_ID values in the list are sent as text, with no numeric check, unlike the scalar
    ''' Color_ID setters.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim qc0 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc0.colname = "Color_ID"
            qc0.op = DataQueryOps.InQuery
            qc0.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Null test for Color_ID, typed "Decimal" like the other Color_ID conditions.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()

        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataQueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Color_ID_IsNotNull()

        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Text equality on Prompt_For_Description_YN, skipped for Nothing or whitespace-only input.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataQueryOps._Equals)

        End If

    End Sub

    Public Sub SetWhere_Prompt_For_Description_YN_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataQueryOps.Contains, True)

        End If

    End Sub

    Public Sub SetWhere_Prompt_For_Description_YN_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataQueryOps.StartsWith, True)

        End If

    End Sub

    Public Sub SetWhere_Prompt_For_Description_YN_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataQueryOps.EndsWith, True)

        End If

    End Sub

    ''' <summary>
    ''' Equality with the True flag, the same operator the "ENC" code selects in the dispatcher
    ''' below.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataQueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Dispatcher for Prompt_For_Description_YN; "C" with "Y" adds a contains test carrying the
    ''' True flag.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataQueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim qc0 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc0.colname = "Prompt_For_Description_YN"
            qc0.op = DataQueryOps.InQuery
            qc0.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_Prompt_For_Description_YN_IsNull()

        m_DataQuery.AddCriteria("Prompt_For_Description_YN", String.Empty, "String", DataQueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Prompt_For_Description_YN_IsNotNull()

        m_DataQuery.AddCriteria("Prompt_For_Description_YN", String.Empty, "String", DataQueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Same guard and plain equality as the other flag columns, here on Prompt_For_Price_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataQueryOps._Equals)

        End If

    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataQueryOps.Contains, True)

        End If

    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataQueryOps.StartsWith, True)

        End If

    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataQueryOps.EndsWith, True)

        End If

    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataQueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' Tracing "EW" with "N": the value passes the guard, "C", "E" and "SW" do not match, and an
    ''' ends-with test on Prompt_For_Price_YN is added with the True flag.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataQueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each list entry becomes an allowed Prompt_For_Price_YN value.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim qc0 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc0.colname = "Prompt_For_Price_YN"
            qc0.op = DataQueryOps.InQuery
            qc0.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataQueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataQueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Plain equality on POS_Discountable_YN, without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataQueryOps._Equals)

        End If

    End Sub

    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataQueryOps.Contains, True)

        End If

    End Sub

    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataQueryOps.StartsWith, True)

        End If

    End Sub

    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataQueryOps.EndsWith, True)

        End If

    End Sub

    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataQueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' A blank value stops the method before QueryOption is looked at, so no code can add a
    ''' condition for empty input.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataQueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' An empty list adds nothing; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim qc0 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc0.colname = "POS_Discountable_YN"
            qc0.op = DataQueryOps.InQuery
            qc0.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_POS_Discountable_YN_IsNull()

        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataQueryOps.IsNull)

    End Sub

    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()

        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataQueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Equality on Variable_Weight_YN, guarded like the other text columns.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataQueryOps._Equals)

        End If

    End Sub

    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataQueryOps.Contains, True)

        End If

    End Sub

    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataQueryOps.StartsWith, True)

        End If

    End Sub

    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataQueryOps.EndsWith, True)

        End If

    End Sub

    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataQueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' "ENC" with "y" adds flagged equality on Variable_Weight_YN, while "E" with the same value
    ''' adds the plain equality.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataQueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each list entry becomes an allowed Variable_Weight_YN value.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim qc0 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            qc0.colname = "Variable_Weight_YN"
            qc0.op = DataQueryOps.InQuery
            qc0.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_Variable_Weight_YN_IsNull()

        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataQueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Variable_Weight_YN_IsNotNull()

        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataQueryOps.IsNotNull)

    End Sub

    ''' <summary>
    ''' Equality on Food_Stamps_YN, added only when the value has some non-blank text.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataQueryOps._Equals)

        End If

    End Sub

    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataQueryOps.Contains, True)

        End If

    End Sub

    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataQueryOps.StartsWith, True)

        End If

    End Sub

    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataQueryOps.EndsWith, True)

        End If

    End Sub

    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataQueryOps._Equals, True)

        End If

    End Sub

    ''' <summary>
    ''' The value is checked before QueryOption, and QueryOption itself is never validated, so an
    ''' unknown code with a good value adds no condition and raises no error.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then

                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then

                ' Reached only for "ENC", because an empty or Nothing code is taken by the "E"
                ' branch first.
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataQueryOps._Equals, True)
            End If
        End If

    End Sub

End Class
