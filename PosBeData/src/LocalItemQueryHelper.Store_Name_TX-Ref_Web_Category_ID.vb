' Builds up filter criteria on an item query by appending entries to the inherited m_DataQuery,
' one AddCriteria call per successful setter call. Most text columns get the same family of
' setters: fixed-operator setters, a setter that picks the operator from a short option code, and
' an IsNull setter that takes no argument. All of them pass the value as "String", except the
' final Ref_Web_Category_ID setter, which checks for a non-zero number and passes a Decimal.
' Setters that take a value add nothing when it is Nothing, empty or only whitespace, so
' unfiltered form input can be passed straight through. Nothing here runs the query; these methods
' only add to m_DataQuery.
Partial Public Class LocalItemQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Where Value Setters"

    ''' <summary>
    ''' Adds a StartsWith criterion on Store_Name_TX. The trailing True is passed to AddCriteria for
    ''' every operator in this part of the class except the plain _Equals path and IsNull.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)
        ' The Nothing test must come first: AndAlso short-circuits, so value.Trim is never called
        ' on Nothing. Whitespace-only input such as "   " trims to "" and is skipped. Only the
        ' test uses the trimmed text; the original untrimmed value is what gets passed on.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The "String" argument tells AddCriteria the type of the value.
            ' Ref_Web_Category_ID_Equals at the end of the class passes "Decimal" instead,
            ' together with a converted number.
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Store_Name_TX has no fixed Equals or Contains setter here. Callers needing either operator
    ''' go through SetWhere_Store_Name_TX with "E" or "C".
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as the plain equality path. The only difference is the extra
    ''' True argument, which is the same flag the option code "ENC" sends.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' For example, calling this with "Main St" passes "Main St" unchanged, together with
            ' _Equals and True.
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short option code to an operator: "C" gives Contains, "SW" gives StartsWith and "EW"
    ''' gives EndsWith. "ENC" gives _Equals with True, and "E" gives _Equals without it. A code that
    ''' matches no Case, such as "X", adds nothing and raises no error. The value guard runs before
    ''' the code is looked at, so a blank value is skipped whatever the option.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' An empty or Nothing QueryOption takes the "E" branch. Select Case runs only the
            ' first Case that matches, and Visual Basic string comparison treats Nothing as equal
            ' to an empty string.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    ' "E" is the only option code that omits the trailing True. This matches the
                    ' fixed _Equals setters of the other columns.
                    m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ' Reached by the code "ENC". It produces exactly the same AddCriteria call as
                ' SetWhere_Store_Name_TX_EqualsNoCase.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Takes no argument and has no guard, so each call makes one AddCriteria call with the IsNull
    ''' operator. Unlike the other IsNull setters' neighbours, it never depends on caller input.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' This is the only fixed setter of the No_Name_Overwrite_YN family that leaves out the
    ''' trailing True. Its neighbours Contains, StartsWith, EndsWith and EqualsNoCase all pass it.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN_Equals(ByVal value As String)
        ' A value such as "Y" passes the guard. A value of " " or an empty string is dropped
        ' without any criterion being added.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. For a YN column this matches on a substring of the stored text rather
    ''' than on the whole value.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith and EndsWith below follow the same pattern. They differ from Contains only in the
    ''' operator they pass.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_No_Name_Overwrite_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as SetWhere_No_Name_Overwrite_YN_Equals. The difference is the True flag, so
    ''' the two can yield different criteria for the same "y" or "Y".
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Traced: ("Y","E") gives _Equals without True; ("Y","ENC") gives _Equals with True;
    ''' ("Y","SW") gives StartsWith. ("Y","Z") adds nothing. (" ","C") also adds nothing, because
    ''' the value guard fails first.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                ' Empty and Nothing option codes both land here, for the reason given on the
                ' Store_Name_TX option setter.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Has no value guard, so every call adds an IsNull criterion on No_Name_Overwrite_YN.
    ''' </summary>
    Public Sub SetWhere_No_Name_Overwrite_YN_IsNull()
        m_DataQuery.AddCriteria("No_Name_Overwrite_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The No_Ingredients_Overwrite_YN setters repeat the No_Name_Overwrite_YN set with only the
    ''' column name changed. Any change to one column's setters has to be copied by hand to the
    ''' others.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on No_Ingredients_Overwrite_YN, with the same blank-value guard and trailing True
    ''' as the other non-_Equals operators.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Each call makes its own AddCriteria call. Calling this and the EndsWith setter below
    ''' therefore makes two separate calls on the same column.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the "ENC" branch of the option-code setter below.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The Select Case compares the code exactly as given. A code with padding, such as " E",
    ''' matches none of the Cases and adds nothing.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                ' Only a literal "ENC" reaches this branch, because the empty string is already
                ' taken by the "E" Case above it.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Has no guard, so it adds its criterion even when other setters have already been called for
    ''' this column.
    ''' </summary>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_IsNull()
        m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Label_Format_TX setters follow the same layout as the YN columns. They also pass the
    ''' value as "String" and add no trimming or conversion of their own.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A value such as " abc " passes the guard because it is not blank. It is passed with its
    ''' spaces intact, so the Contains text is " abc ", not "abc".
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True on Label_Format_TX.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Label_Format_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Passes True, unlike SetWhere_Label_Format_TX_Equals. Otherwise the two calls are identical.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other option setters: C, E or empty, SW, EW and ENC.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    ' Reached only by "ENC". It adds the same criterion as
                    ' SetWhere_Label_Format_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Label_Format_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Argument-free IsNull criterion on Label_Format_TX.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_IsNull()
        m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Force_Tare_YN Equals. Without the trailing True, this is the call the option code "E" and an
    ''' empty code also make.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Force_Tare_YN_Contains(ByVal value As String)
        ' Each of the four text operators below passes True.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Force_Tare_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Force_Tare_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Matches the "ENC" branch of SetWhere_Force_Tare_YN.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' For example, ("N", Nothing) is treated as "E" and adds _Equals without True. ("N","W") adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull criterion on Force_Tare_YN.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Product_Group_TX family has the full set of fixed setters, unlike Store_Name_TX, which
    ''' has no Equals or Contains.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. Blank or Nothing input is skipped by the guard.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Group_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Group_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Group_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option-code setter for Product_Group_TX, with the same mapping and the same silent no-op for
    ''' unknown codes.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Product_Group_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Takes no value, so it is the only Product_Group_TX setter that is never skipped.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_IsNull()
        m_DataQuery.AddCriteria("Product_Group_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Update_Base_Case_Costs_YN equality without True, matching option code "E".
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Update_Base_Case_Costs_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Update_Base_Case_Costs_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True. Like the rest, it passes the value untrimmed.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Update_Base_Case_Costs_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Codes resolve in Case order. "C" is checked first and "ENC" last, and only the first match
    ''' adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' IsNull criterion on Update_Base_Case_Costs_YN with no guard.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNull()
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Auto_Update_Cost_YN equality, the only fixed setter for this column without True.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Auto_Update_Cost_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Auto_Update_Cost_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Auto_Update_Cost_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Auto_Update_Cost_YN_Equals only by passing True.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' An unknown code or a blank value leaves m_DataQuery unchanged, so callers get no signal that
    ''' nothing was added.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Always adds an IsNull criterion on Auto_Update_Cost_YN.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_IsNull()
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Web_Item_YN equality without True.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Web_Item_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Item_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Item_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same call as the "ENC" option on Web_Item_YN.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other option setters. An empty or Nothing code falls into the "E"
    ''' Case.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Web_Item_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' IsNull on Web_Item_YN, added on every call.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_IsNull()
        m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The only setter in this part that converts its input. It accepts a string so callers can
    ''' pass raw text, then checks and converts it before adding the criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Category_ID_Equals(ByVal value As String)
        ' The checks run in order and AndAlso stops at the first failure. Nothing, blank or
        ' non-numeric text such as "abc" never reaches CDbl. "0" or "0.00" passes IsNumeric, but
        ' CDbl gives 0, so no criterion is added; zero therefore cannot be filtered on here. "12"
        ' passes every check.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            ' For "12", CDec gives 12D, which is passed as a Decimal value with type "Decimal" and
            ' the _Equals operator, without the trailing True.
            m_DataQuery.AddCriteria("Ref_Web_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

#End Region


End Class
