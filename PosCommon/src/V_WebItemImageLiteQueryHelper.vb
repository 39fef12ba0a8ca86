' Builds a filter for queries over web item image rows by turning caller-supplied strings, dates
' and lists into criteria on a DataQuery object. Each public SetWhere_ method covers one column
' and one comparison. Most guard against null or blank input, then pass the column name, value,
' type name and operator to m_DataQuery.AddCriteria. The list, range, date-truncation and web-item
' setters instead fill in a DataQueryCriteria obtained from NewQueryCriteria. No setter depends on
' another having run, so callers may combine them in any order after construction, and input a
' guard rejects simply adds nothing and raises no error.
Imports GalriVik

''' <summary>
''' Column names are fixed string literals. Numeric columns go out with the type name "Decimal",
''' text columns with "String", and Creat_DT and Mod_DT with "DateTime", so that name must match the
''' column when a setter is copied for a new field.
''' </summary>
Public Class V_WebItemImageLiteQueryHelper
    Inherits BaseQueryHelper

#Region "Friend methods"
    ''' <summary>
    ''' Does no setup of its own and relies entirely on the BaseQueryHelper constructor, which has
    ''' to run before any setter touches m_DataQuery.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub

    ''' <summary>
    ''' Restricts Item_ID to a fixed subquery rather than caller input. Only IDs of Item rows with
    ''' Activ_YN = 'Y', a non-null Web_Link_ID and Web_Item_YN = 'Y' qualify. The criterion comes
    ''' from DataQuery.NewQueryCriteria and is configured in place; there is no AddCriteria call
    ''' here, unlike the single-value setters.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Is_Web_Item()
        Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

        qryCriteria.colname = "Item_ID"
        qryCriteria.op = DataqueryOps.InQuery
        qryCriteria.NamedSubQuery = "Select Item_ID from Item where Activ_YN = 'Y' and Web_Link_ID is not null and Web_Item_YN = 'Y'"

    End Sub

    ''' <summary>
    ''' Accepts only non-blank numeric text whose value is not zero, so "0" or "0.00" adds no filter
    ''' and an Item_Image_ID of zero cannot be searched this way. For "42", CDbl gives 42, the check
    ''' passes, and CDec hands 42 to AddCriteria as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Item_Image_ID_Equals(value As String)

        ' AndAlso short-circuits left to right. A null value stops at the first test before Trim
        ' is called, and CDbl runs only once IsNumeric has accepted the text, so "abc" never
        ' reaches a conversion that would throw.
        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) AndAlso
           CDbl(value) <> 0.0 Then

            m_DataQuery.AddCriteria("Item_Image_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, zero is allowed, and the raw string is passed with the "Decimal"
    ''' type name instead of a converted Decimal. So "0" still yields a GreaterThan criterion with
    ''' value "0".
    ''' </summary>
    Public Sub SetWhere_Item_Image_ID_GreaterThan(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then

            m_DataQuery.AddCriteria("Item_Image_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing. A null list throws NullReferenceException at values.Count
    ''' because there is no null guard. The entries are not checked for being numeric before being
    ''' assigned to StaticInValues under the InQuery operator.
    ''' </summary>
    Public Sub SetWhere_Item_Image_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Item_Image_ID"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' String.Empty only fills the value argument. No caller input is involved, so every call adds
    ''' the null test unconditionally.
    ''' </summary>
    Public Sub SetWhere_Item_Image_ID_IsNull()
        m_DataQuery.AddCriteria("Item_Image_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mirror of the IsNull setter; likewise takes no input and always adds its criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Image_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_Image_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text setters only require the value to be non-blank after trimming. The value itself is
    ''' passed untrimmed, so "  abc " reaches AddCriteria with its spaces intact.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Passes True as the extra AddCriteria argument, as do the StartsWith, EndsWith and
    ''' EqualsNoCase setters. Plain Equals omits it.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Same column and _Equals operator as SetWhere_Name_TX_Equals; the trailing True argument is
    ''' the only difference between the two.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso
          Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Dispatches on a short option code: "C" gives contains, "E" or empty gives equals without the
    ''' flag, "SW" starts-with, "EW" ends-with, and "ENC" equals with the flag. Any other code, such
    ''' as "X", adds nothing, and a blank value adds nothing regardless of the code.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or
                   QueryOption = String.Empty Then

                ' VB string equality treats Nothing as equal to String.Empty, so a Nothing
                ' QueryOption also takes this branch.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or
                   QueryOption = String.Empty Then

                ' An empty QueryOption has already matched the "E" branch above, so only "ENC"
                ' actually arrives here.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Text entries are assigned as given, with no trimming or blank check. The InQuery operator
    ''' and StaticInValues take the place of a single value.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Name_TX"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Adds the null test with the "String" type name; no value is compared.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same guard as the Item_Image_ID setter. "-5" passes IsNumeric and is nonzero, so a negative
    ''' ID is still sent, whereas "0" is dropped.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) AndAlso
           CDbl(value) <> 0.0 Then

            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' No zero check here. A value such as "1.5" passes IsNumeric and is forwarded as the original
    ''' text, not rounded or converted.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then

            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' Same shape as the other list setters: the count guard only, then the caller's list goes to
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Item_ID"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Unconditional null test on Item_ID, typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Item_Path_TX without the extra flag. Any difference in spacing or case
    ''' between the stored path and the value is left to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Item_Path_TX_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match with the flag set. A value of "/" would match every path containing a slash.
    ''' </summary>
    Public Sub SetWhere_Item_Path_TX_Contains(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Item_Path_TX with the flag set.
    ''' </summary>
    Public Sub SetWhere_Item_Path_TX_StartsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Suffix match; useful for matching a file extension at the end of the path text.
    ''' </summary>
    Public Sub SetWhere_Item_Path_TX_EndsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    ''' <summary>
    ''' Equality with the flag set, in contrast to SetWhere_Item_Path_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Item_Path_TX_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso
          Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as the other dispatchers. "E" and an empty or Nothing code both
    ''' give plain equality, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Path_TX(value As String, QueryOption As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' The list is not filtered for blank entries before being assigned to StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Item_Path_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Item_Path_TX"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Unconditional null test, typed "String".
    ''' </summary>
    Public Sub SetWhere_Item_Path_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Path_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_Path_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Path_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Image_Web_Link_ID is handled as text with the "String" type name. By contrast,
    ''' Item_Web_Link_ID further down is numeric and typed "Decimal", so the two link columns do not
    ''' share setters.
    ''' </summary>
    Public Sub SetWhere_Image_Web_Link_ID_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on Image_Web_Link_ID with the flag set.
    ''' </summary>
    Public Sub SetWhere_Image_Web_Link_ID_Contains(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Image_Web_Link_ID_StartsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Image_Web_Link_ID_EndsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Image_Web_Link_ID_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso
          Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Image_Web_Link_ID. A blank value adds nothing even when QueryOption is a
    ''' valid code.
    ''' </summary>
    Public Sub SetWhere_Image_Web_Link_ID(value As String, QueryOption As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Count-only guard; entries go to StaticInValues as given.
    ''' </summary>
    Public Sub SetWhere_Image_Web_Link_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Image_Web_Link_ID"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Unconditional null test on the text link column.
    ''' </summary>
    Public Sub SetWhere_Image_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Image_Web_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Image_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Image_Web_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The value is not normalised before being sent, so "y" and "Y" reach AddCriteria as different
    ''' strings and only the Equals variants without the flag compare them literally.
    ''' </summary>
    Public Sub SetWhere_Primary_YN_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on a flag column with the flag argument set; "Y" matches any value
    ''' containing that letter.
    ''' </summary>
    Public Sub SetWhere_Primary_YN_Contains(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Primary_YN_StartsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Primary_YN_EndsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Primary_YN_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso
          Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Primary_YN. With QueryOption "E" and value "Y", it adds one _Equals criterion
    ''' with no flag.
    ''' </summary>
    Public Sub SetWhere_Primary_YN(value As String, QueryOption As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' A list such as {"Y", "N"} is assigned whole to StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Primary_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Primary_YN"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Adds the null test on Primary_YN, typed "String".
    ''' </summary>
    Public Sub SetWhere_Primary_YN_IsNull()
        m_DataQuery.AddCriteria("Primary_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Primary_YN_IsNotNull()
        m_DataQuery.AddCriteria("Primary_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Image_Dimensions_TX is stored as text, so "800x600" and "800 x 600" are different values to
    ''' an exact match.
    ''' </summary>
    Public Sub SetWhere_Image_Dimensions_TX_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on dimensions text with the flag set; "600" would match both "800x600" and
    ''' "600x400".
    ''' </summary>
    Public Sub SetWhere_Image_Dimensions_TX_Contains(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Image_Dimensions_TX_StartsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Image_Dimensions_TX_EndsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Image_Dimensions_TX_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso
          Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Image_Dimensions_TX. An unknown code such as "GT" adds nothing, since only
    ''' text comparisons are offered.
    ''' </summary>
    Public Sub SetWhere_Image_Dimensions_TX(value As String, QueryOption As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Count-only guard on the dimensions list.
    ''' </summary>
    Public Sub SetWhere_Image_Dimensions_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Image_Dimensions_TX"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Null test on Image_Dimensions_TX with no caller input.
    ''' </summary>
    Public Sub SetWhere_Image_Dimensions_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Dimensions_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Image_Dimensions_TX_IsNotNull()
        m_DataQuery.AddCriteria("Image_Dimensions_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A file size of zero cannot be requested here because "0" fails the CDbl check. For "1024",
    ''' CDec produces 1024 and the criterion is typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Image_FileSize_NR_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) AndAlso
           CDbl(value) <> 0.0 Then

            m_DataQuery.AddCriteria("Image_FileSize_NR", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, so "0" passes and is forwarded as text with the GreaterThan operator.
    ''' </summary>
    Public Sub SetWhere_Image_FileSize_NR_GreaterThan(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then

            m_DataQuery.AddCriteria("Image_FileSize_NR", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' List entries for a numeric column are assigned as strings without numeric validation.
    ''' </summary>
    Public Sub SetWhere_Image_FileSize_NR_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Image_FileSize_NR"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Null test on Image_FileSize_NR, typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Image_FileSize_NR_IsNull()
        m_DataQuery.AddCriteria("Image_FileSize_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Image_FileSize_NR_IsNotNull()
        m_DataQuery.AddCriteria("Image_FileSize_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate guards CDate so unparsable text adds nothing instead of throwing. No TruncDate is
    ''' set, unlike the DateTrunc setter, so the parsed value is passed with any time of day it
    ''' contains.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsDate(value) Then

            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Delegates to the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)

        'default truncate date to true
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' StartValue must be present and parse as a date for anything to be added. If EndValue also
    ''' parses, a Between criterion is built; otherwise the start alone becomes an equality test.
    ''' Start and end are used in the order given and are not swapped when the start is later.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If Not StartValue Is Nothing AndAlso
           Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' IsDate returns False for Nothing, so a null EndValue falls through to the
            ' single-date branch rather than raising an error.
            If IsDate(StartValue) AndAlso
               IsDate(EndValue) Then

                Dim qryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                qryCriteria.colname = "Creat_DT"
                qryCriteria.value = CDate(StartValue)
                qryCriteria.Endvalue = CDate(EndValue)
                qryCriteria.op = DataqueryOps.Between
                qryCriteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' For a valid start and an end of "abc", the range collapses to _Equals on the
                ' start date, with DataType set explicitly to "DateTime" and TruncDate taken from
                ' the argument.
                Dim qryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qryCriteria.colname = "Creat_DT"
                qryCriteria.value = CDate(StartValue)
                qryCriteria.op = DataqueryOps._Equals
                qryCriteria.TruncDate = TruncDateField
                qryCriteria.DataType = "DateTime"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Equivalent to the single-date branch of the range setter with TruncDateField forced to True.
    ''' TruncDate is always True here, whatever the caller might prefer.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsDate(value) Then

            Dim qryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria

            qryCriteria.colname = "Creat_DT"
            qryCriteria.value = CDate(value)
            qryCriteria.op = DataqueryOps._Equals
            qryCriteria.TruncDate = True
            qryCriteria.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Takes a typed Date, so there is no parsing or guard. An unset Date argument still adds a
    ''' criterion carrying the type's default value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Like the GreaterThan setter, adds its criterion unconditionally with the Date as given.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Null test on Creat_DT, typed "DateTime", with String.Empty only filling the value argument.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Creat_BY; the value is sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on Creat_BY with the flag set.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso
          Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Creat_BY with the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Count-only guard; each listed user value goes to StaticInValues unchanged.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Creat_BY"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Mod_BY without the flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on Mod_BY with the flag set.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso
          Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Mod_BY. "SW" with value "adm" adds a StartsWith criterion with the flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Count-only guard on the Mod_BY list.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Mod_BY"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' As with Creat_DT, only text that IsDate accepts is converted and sent, and no truncation
    ''' flag is set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsDate(value) Then

            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Delegates to the three-argument overload below.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)

        'default truncate date to true
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Same rules as the Creat_DT range. A missing or blank StartValue adds nothing even when
    ''' EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If Not StartValue Is Nothing AndAlso
           Not String.IsNullOrEmpty(StartValue.Trim) Then

            If IsDate(StartValue) AndAlso
               IsDate(EndValue) Then

                ' Between branch: value and Endvalue hold the converted start and end, and
                ' TruncDate follows the caller's flag.
                Dim qryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria

                qryCriteria.colname = "Mod_DT"
                qryCriteria.value = CDate(StartValue)
                qryCriteria.Endvalue = CDate(EndValue)
                qryCriteria.op = DataqueryOps.Between
                qryCriteria.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                ' Fallback when only the start parses; equality on that date with DataType
                ' "DateTime".
                Dim qryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qryCriteria.colname = "Mod_DT"
                qryCriteria.value = CDate(StartValue)
                qryCriteria.op = DataqueryOps._Equals
                qryCriteria.TruncDate = TruncDateField
                qryCriteria.DataType = "DateTime"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Always sets TruncDate to True, so this is the single-date form of the Mod_DT range with
    ''' truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsDate(value) Then

            Dim qryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria

            qryCriteria.colname = "Mod_DT"
            qryCriteria.value = CDate(value)
            qryCriteria.op = DataqueryOps._Equals
            qryCriteria.TruncDate = True
            qryCriteria.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Strict GreaterThan on the Date as given, with no validation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Strict LessThan; pairing this with the GreaterThan setter bounds Mod_DT on both sides
    ''' without using Between.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Null test on Mod_DT, typed "DateTime".
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Filters this query's own Activ_YN column, separate from the Activ_YN = 'Y' test inside the
    ''' Item subquery used by SetWhere_Item_ID_Is_Web_Item.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on Activ_YN with the flag set.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso
          Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Activ_YN. With value "Y" and code "ENC", it adds _Equals with the flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Count-only guard on the Activ_YN list.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Activ_YN"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Numeric link ID. "0" is skipped by the CDbl check, while "17" becomes Decimal 17.
    ''' </summary>
    Public Sub SetWhere_Item_Web_Link_ID_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) AndAlso
           CDbl(value) <> 0.0 Then

            m_DataQuery.AddCriteria("Item_Web_Link_ID", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' No zero check, and the original text is forwarded with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Item_Web_Link_ID_GreaterThan(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then

            m_DataQuery.AddCriteria("Item_Web_Link_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' Entries are not checked for being numeric before going to StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Item_Web_Link_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Item_Web_Link_ID"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Null test on Item_Web_Link_ID, typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Item_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Item_Web_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_Web_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Position 0 cannot be matched here because "0" fails the nonzero check. "1" passes and is
    ''' sent as Decimal 1.
    ''' </summary>
    Public Sub SetWhere_Position_NR_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) AndAlso
           CDbl(value) <> 0.0 Then

            m_DataQuery.AddCriteria("Position_NR", CDec(value), "Decimal", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted here and yields a GreaterThan criterion, so positions above zero can be
    ''' selected even though zero itself cannot be matched for equality.
    ''' </summary>
    Public Sub SetWhere_Position_NR_GreaterThan(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) AndAlso
           IsNumeric(value) Then

            m_DataQuery.AddCriteria("Position_NR", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub
    ''' <summary>
    ''' Count-only guard; positions in the list stay as strings.
    ''' </summary>
    Public Sub SetWhere_Position_NR_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Position_NR"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Null test on Position_NR, typed "Decimal".
    ''' </summary>
    Public Sub SetWhere_Position_NR_IsNull()
        m_DataQuery.AddCriteria("Position_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Position_NR_IsNotNull()
        m_DataQuery.AddCriteria("Position_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Alt_Text_TX, sent untrimmed and without the flag.
    ''' </summary>
    Public Sub SetWhere_Alt_Text_TX_Equals(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' Substring match on Alt_Text_TX with the flag set.
    ''' </summary>
    Public Sub SetWhere_Alt_Text_TX_Contains(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Alt_Text_TX_StartsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps.StartsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Alt_Text_TX_EndsWith(value As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps.EndsWith, True)

        End If
    End Sub

    Public Sub SetWhere_Alt_Text_TX_EqualsNoCase(value As String)

        If Not value Is Nothing AndAlso
          Not String.IsNullOrEmpty(value.Trim) Then


            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps._Equals, True)

        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Alt_Text_TX using the same option codes. A Nothing or empty code gives plain
    ''' equality through the "E" branch.
    ''' </summary>
    Public Sub SetWhere_Alt_Text_TX(value As String, QueryOption As String)

        If Not value Is Nothing AndAlso
           Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf QueryOption = "E" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps._Equals)

            ElseIf QueryOption = "SW" Then

                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf QueryOption = "EW" Then

                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf QueryOption = "ENC" Or
                   QueryOption = String.Empty Then

                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Count-only guard on the Alt_Text_TX list.
    ''' </summary>
    Public Sub SetWhere_Alt_Text_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria

            qryCriteria.colname = "Alt_Text_TX"
            qryCriteria.op = DataqueryOps.InQuery
            qryCriteria.StaticInValues = values
        End If

    End Sub


    ''' <summary>
    ''' Null test on Alt_Text_TX.
    ''' </summary>
    Public Sub SetWhere_Alt_Text_TX_IsNull()
        m_DataQuery.AddCriteria("Alt_Text_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Alt_Text_TX; like the other null setters, it takes no input and always adds
    ''' its criterion.
    ''' </summary>
    Public Sub SetWhere_Alt_Text_TX_IsNotNull()
        m_DataQuery.AddCriteria("Alt_Text_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
