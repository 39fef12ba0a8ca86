' Builds filter conditions for item queries one column at a time by passing them to m_DataQuery, a
' field this class inherits from BaseQueryHelper. Each public method pairs one column with one
' comparison and calls AddCriteria with the column name, the value, a type tag ("String",
' "Decimal" or "DateTime") and a DataqueryOps operator. Callers make several SetWhere calls on the
' same helper to combine filters. Guards return silently on blank, non-numeric, zero or non-date
' input instead of raising, so a search form can pass every field and only the filled ones become
' conditions. List filters take a different route: they fill a DataQueryCriteria obtained from the
' base class's DataQuery.NewQueryCriteria rather than calling AddCriteria.
Imports GalriVik
Partial Public Class ItemQueryHelper
    Inherits BaseQueryHelper

#Region "Adds where criteria to query data."
    ''' <summary>
    ''' Within this file the block for this column opens at Contains; an exact match with no fifth
    ''' argument is available here only through the dispatcher below, with "E" or an empty code.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_Contains(ByVal value As String)
        ' The Trim only serves the emptiness test: "   " is rejected, but " Y " passes and is
        ' handed to AddCriteria untrimmed, spaces included.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True) 'Case In-Sensitive)
    End Sub
    ''' <summary>
    ''' StartsWith and EndsWith differ from Contains only in the DataqueryOps member; the column
    ''' name, "String" tag and trailing True stay the same, so a change made to one usually belongs
    ''' in all three.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Global.GalriVik.DataqueryOps.startswith, True) 'Case In-Sensitive) 
    End Sub
    Public Sub SetWhere_Prompt_For_Description_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Global.GalriVik.DataqueryOps.endswith, True) 'Case In-Sensitive) 
    End Sub
    ''' <summary>
    ''' Reuses DataqueryOps._Equals and differs from the plain Equals pattern only by the trailing
    ''' True; it produces the same call as the dispatcher's "ENC" branch.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True) 'Case In-Sensitive) 
    End Sub
    ''' <summary>
    ''' Single entry point for callers that carry the match mode as a short code: "C" contains, "E"
    ''' or empty equals, "SW" starts with, "EW" ends with, "ENC" equals with the True flag. Any
    ''' other code, such as "X", falls through every branch and adds nothing, with no error.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        ' The value guard runs before the code is read, so a blank value adds nothing whatever
        ' QueryOption says. A Nothing QueryOption compares equal to String.Empty under Visual
        ' Basic string comparison, so it lands in the equals branch instead of failing.
        If QueryOption = "C" Then 'Contains  
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True) 'Case In-Sensitive) 
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals , default to equals
            ' This branch omits the fifth argument, so "E" and "ENC" produce different calls: "E"
            ' passes _Equals without True, "ENC" passes it with True.
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Global.GalriVik.DataqueryOps.startswith, True) 'Case In-Sensitive)  
        ElseIf QueryOption = "EW" Then ' Ends With
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Global.GalriVik.DataqueryOps.endswith, True) 'Case In-Sensitive) 
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Equals No Case
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True) ' Case In-Sensitive 
        End If
    End Sub
    ''' <summary>
    ''' Unlike the scalar setters there is no Nothing check here: a Nothing list throws
    ''' NullReferenceException on values.Count, while an empty list returns without touching the
    ''' query.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return ' no values ignore
        ' This path does not call AddCriteria; it asks the base class's DataQuery property for a
        ' new DataQueryCriteria and sets that object's fields directly.
        Dim rowcrit As Global.GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        ' Three assignments on one line: column name, InQuery operator, and the caller's list as
        ' the allowed values. The entries are not trimmed, de-duplicated or validated here.
        rowcrit.colname = "Prompt_For_Description_YN" : rowcrit.op = Global.GalriVik.DataqueryOps.InQuery : rowcrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' IsNull and IsNotNull take no argument and have no guard, so every call reaches AddCriteria;
    ''' String.Empty fills the value slot because the test needs no operand.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", String.Empty, "String", Global.GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Prompt_For_Description_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", String.Empty, "String", Global.GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Unlike the first column, this one's block starts with Equals. It omits the trailing True,
    ''' which makes it the plain counterpart of EqualsNoCase below.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Serving_Size_Per_Container_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True) 'Case In-Sensitive)
    End Sub
    Public Sub SetWhere_Serving_Size_Per_Container_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", Global.GalriVik.DataqueryOps.startswith, True) 'Case In-Sensitive) 
    End Sub
    Public Sub SetWhere_Serving_Size_Per_Container_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", Global.GalriVik.DataqueryOps.endswith, True) 'Case In-Sensitive) 
    End Sub
    ''' <summary>
    ''' Same call as the dispatcher with "ENC"; e.g. "12 OZ" and "12 oz" reach AddCriteria
    ''' unchanged, and the True flag is all that marks this variant.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True) 'Case In-Sensitive) 
    End Sub
    ''' <summary>
    ''' Same code table as the Prompt_For_Description_YN dispatcher; e.g. value "12 oz" with "SW"
    ''' adds a startswith condition on this column with the True flag, while "12 oz" with "" adds a
    ''' plain _Equals.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        If QueryOption = "C" Then 'Contains  
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True) 'Case In-Sensitive) 
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals , default to equals
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", Global.GalriVik.DataqueryOps.startswith, True) 'Case In-Sensitive)  
        ElseIf QueryOption = "EW" Then ' Ends With
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", Global.GalriVik.DataqueryOps.endswith, True) 'Case In-Sensitive) 
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Equals No Case
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True) ' Case In-Sensitive 
        End If
    End Sub
    ''' <summary>
    ''' A list with one item, e.g. {"2"}, still goes through InQuery rather than _Equals, and a
    ''' Nothing list throws on Count just as the other list setters do.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return ' no values ignore
        Dim rowcrit As Global.GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        rowcrit.colname = "Serving_Size_Per_Container_TX" : rowcrit.op = Global.GalriVik.DataqueryOps.InQuery : rowcrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' No guard and no argument; String.Empty with the isnull operator is the whole condition.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_IsNull()
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Serving_Size_Per_Container_TX_IsNotNull()
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Block for Serving_Size_Name_TX; the guards and calls mirror the previous column's, with only
    ''' the column name changed.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Whitespace-only input such as "  " is dropped by the guard before any Contains condition is
    ''' built.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True) 'Case In-Sensitive)
    End Sub
    Public Sub SetWhere_Serving_Size_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", Global.GalriVik.DataqueryOps.startswith, True) 'Case In-Sensitive) 
    End Sub
    Public Sub SetWhere_Serving_Size_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", Global.GalriVik.DataqueryOps.endswith, True) 'Case In-Sensitive) 
    End Sub
    Public Sub SetWhere_Serving_Size_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True) 'Case In-Sensitive) 
    End Sub
    ''' <summary>
    ''' Codes are compared whole and are not trimmed: "C " with a trailing space matches no branch
    ''' and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        If QueryOption = "C" Then 'Contains  
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True) 'Case In-Sensitive) 
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals , default to equals
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", Global.GalriVik.DataqueryOps.startswith, True) 'Case In-Sensitive)  
        ElseIf QueryOption = "EW" Then ' Ends With
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", Global.GalriVik.DataqueryOps.endswith, True) 'Case In-Sensitive) 
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Equals No Case
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True) ' Case In-Sensitive 
        End If
    End Sub
    ''' <summary>
    ''' The list is assigned to StaticInValues as given; entries that are blank strings are not
    ''' filtered out here.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return ' no values ignore
        Dim rowcrit As Global.GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        rowcrit.colname = "Serving_Size_Name_TX" : rowcrit.op = Global.GalriVik.DataqueryOps.InQuery : rowcrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Serving_Size_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Serving_Size_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Block for Label_Format2_TX, following the same pattern of guard then a single AddCriteria
    ''' call.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' "Label" and "LABEL" pass the guard unchanged; any case handling depends on the True flag
    ''' that AddCriteria receives.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True) 'Case In-Sensitive)
    End Sub
    Public Sub SetWhere_Label_Format2_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", Global.GalriVik.DataqueryOps.startswith, True) 'Case In-Sensitive) 
    End Sub
    Public Sub SetWhere_Label_Format2_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", Global.GalriVik.DataqueryOps.endswith, True) 'Case In-Sensitive) 
    End Sub
    Public Sub SetWhere_Label_Format2_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True) 'Case In-Sensitive) 
    End Sub
    ''' <summary>
    ''' The branches are tested top to bottom and the first match wins, so each call adds at most
    ''' one condition.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        If QueryOption = "C" Then 'Contains  
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True) 'Case In-Sensitive) 
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals , default to equals
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", Global.GalriVik.DataqueryOps.startswith, True) 'Case In-Sensitive)  
        ElseIf QueryOption = "EW" Then ' Ends With
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", Global.GalriVik.DataqueryOps.endswith, True) 'Case In-Sensitive) 
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Equals No Case
            m_DataQuery.AddCriteria("Label_Format2_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True) ' Case In-Sensitive 
        End If
    End Sub
    ''' <summary>
    ''' Same InQuery setup as the other list setters, with the column name set to Label_Format2_TX.
    ''' </summary>
    Public Sub SetWhere_Label_Format2_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return ' no values ignore
        Dim rowcrit As Global.GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        rowcrit.colname = "Label_Format2_TX" : rowcrit.op = Global.GalriVik.DataqueryOps.InQuery : rowcrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Label_Format2_TX_IsNull()
        m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Label_Format2_TX_IsNotNull()
        m_DataQuery.AddCriteria("Label_Format2_TX", String.Empty, "String", Global.GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Numeric ID block. The four checks are joined by OrElse, so later tests never see Nothing:
    ''' Nothing, blank, not IsNumeric, and zero. value = 0 compares a String with an Integer, which
    ''' Visual Basic resolves numerically, so "0", "0.0" and "00" all count as no filter.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsNumeric(value)) OrElse value = 0 Then Return ' ignore empty value
        ' CDec runs only after IsNumeric has passed; e.g. "42" becomes 42D and is passed with the
        ' "Decimal" tag.
        m_DataQuery.AddCriteria("Web_Link_ID", CDec(value), "Decimal", Global.GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' GreaterThan has no zero test, so "0" is kept and asks for values above zero. The value goes
    ''' to AddCriteria as the original string, not through CDec, still tagged "Decimal".
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsNumeric(value)) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Web_Link_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Entries are not checked with IsNumeric here, unlike the single-value numeric setters.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return ' no values ignore
        Dim rowcrit As Global.GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        rowcrit.colname = "Web_Link_ID" : rowcrit.op = Global.GalriVik.DataqueryOps.InQuery : rowcrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' The null tests keep the column's "Decimal" tag even though the value slot is String.Empty.
    ''' </summary>
    Public Sub SetWhere_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Link_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Serialize_YN uses the full text set; e.g. SetWhere_Serialize_YN_Equals("Y") adds an _Equals
    ''' on "Y" with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serialize_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Serialize_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serialize_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True) 'Case In-Sensitive)
    End Sub
    Public Sub SetWhere_Serialize_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serialize_YN", value, "String", Global.GalriVik.DataqueryOps.startswith, True) 'Case In-Sensitive) 
    End Sub
    Public Sub SetWhere_Serialize_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serialize_YN", value, "String", Global.GalriVik.DataqueryOps.endswith, True) 'Case In-Sensitive) 
    End Sub
    Public Sub SetWhere_Serialize_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Serialize_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True) 'Case In-Sensitive) 
    End Sub
    ''' <summary>
    ''' Calling this with "Y" and "ENC" yields the same call as
    ''' SetWhere_Serialize_YN_EqualsNoCase("Y"); with "Y" and "" it matches
    ''' SetWhere_Serialize_YN_Equals("Y").
    ''' </summary>
    Public Sub SetWhere_Serialize_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then Return ' ignore empty value
        If QueryOption = "C" Then 'Contains  
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True) 'Case In-Sensitive) 
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then ' Equals , default to equals
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then ' Starts With
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", Global.GalriVik.DataqueryOps.startswith, True) 'Case In-Sensitive)  
        ElseIf QueryOption = "EW" Then ' Ends With
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", Global.GalriVik.DataqueryOps.endswith, True) 'Case In-Sensitive) 
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then ' Equals No Case
            m_DataQuery.AddCriteria("Serialize_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True) ' Case In-Sensitive 
        End If
    End Sub
    ''' <summary>
    ''' An empty list returns early, so no InQuery criteria object is requested for it.
    ''' </summary>
    Public Sub SetWhere_Serialize_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return ' no values ignore
        Dim rowcrit As Global.GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        rowcrit.colname = "Serialize_YN" : rowcrit.op = Global.GalriVik.DataqueryOps.InQuery : rowcrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Serialize_YN_IsNull()
        m_DataQuery.AddCriteria("Serialize_YN", String.Empty, "String", Global.GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Serialize_YN_IsNotNull()
        m_DataQuery.AddCriteria("Serialize_YN", String.Empty, "String", Global.GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' e.g. "abc" fails IsNumeric and "0" fails the zero test, both returning silently; "7" becomes
    ''' 7D and is passed with _Equals.
    ''' </summary>
    Public Sub SetWhere_Master_Mfg_Template_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsNumeric(value)) OrElse value = 0 Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Master_Mfg_Template_ID", CDec(value), "Decimal", Global.GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Text such as "7.5" passes IsNumeric and is kept as written, since this setter skips CDec.
    ''' </summary>
    Public Sub SetWhere_Master_Mfg_Template_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsNumeric(value)) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Master_Mfg_Template_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Master_Mfg_Template_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return ' no values ignore
        Dim rowcrit As Global.GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        rowcrit.colname = "Master_Mfg_Template_ID" : rowcrit.op = Global.GalriVik.DataqueryOps.InQuery : rowcrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' Null tests on numeric columns need no input checks and always reach AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Master_Mfg_Template_ID_IsNull()
        m_DataQuery.AddCriteria("Master_Mfg_Template_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Master_Mfg_Template_ID_IsNotNull()
        m_DataQuery.AddCriteria("Master_Mfg_Template_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Tax4_ID, Tax5_ID and Tax6_ID each get the same five members, Equals, GreaterThan, IN list,
    ''' IsNull and IsNotNull, with only the column name changed.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsNumeric(value)) OrElse value = 0 Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Tax4_ID", CDec(value), "Decimal", Global.GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Negative input such as "-1" passes IsNumeric and is kept, asking for values above -1.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsNumeric(value)) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Tax4_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Tax4_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return ' no values ignore
        Dim rowcrit As Global.GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        rowcrit.colname = "Tax4_ID" : rowcrit.op = Global.GalriVik.DataqueryOps.InQuery : rowcrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Tax4_ID_IsNull()
        m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Tax4_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Same guard as Tax4_ID: zero or non-numeric input adds no Tax5_ID condition.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsNumeric(value)) OrElse value = 0 Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Tax5_ID", CDec(value), "Decimal", Global.GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Tax5_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsNumeric(value)) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Tax5_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Tax5_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return ' no values ignore
        Dim rowcrit As Global.GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        rowcrit.colname = "Tax5_ID" : rowcrit.op = Global.GalriVik.DataqueryOps.InQuery : rowcrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_Tax5_ID_IsNull()
        m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Tax5_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Same guard again; "0.00" equals 0 numerically and is ignored.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsNumeric(value)) OrElse value = 0 Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Tax6_ID", CDec(value), "Decimal", Global.GalriVik.DataqueryOps._Equals)
    End Sub
    Public Sub SetWhere_Tax6_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsNumeric(value)) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("Tax6_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Tax6_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return ' no values ignore
        Dim rowcrit As Global.GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        rowcrit.colname = "Tax6_ID" : rowcrit.op = Global.GalriVik.DataqueryOps.InQuery : rowcrit.StaticInValues = values
    End Sub
    ''' <summary>
    ''' No argument; String.Empty fills the value slot as in the other null tests.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_IsNull()
        m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_Tax6_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Because Equals ignores zero, a StoreLiveCloud_Item_ID of 0 cannot be matched through this
    ''' setter; IsNull, IsNotNull and the IN list setter have no zero test.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Item_ID_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsNumeric(value)) OrElse value = 0 Then Return ' ignore empty value
        m_DataQuery.AddCriteria("StoreLiveCloud_Item_ID", CDec(value), "Decimal", Global.GalriVik.DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Any numeric text is kept, including "0"; the guard only drops Nothing, blank and non-numeric
    ''' input.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Item_ID_GreaterThan(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsNumeric(value)) Then Return ' ignore empty value
        m_DataQuery.AddCriteria("StoreLiveCloud_Item_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Entries go to StaticInValues as strings even though the scalar setters for this column use
    ''' the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count <= 0 Then Return ' no values ignore
        Dim rowcrit As Global.GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
        rowcrit.colname = "StoreLiveCloud_Item_ID" : rowcrit.op = Global.GalriVik.DataqueryOps.InQuery : rowcrit.StaticInValues = values
    End Sub
    Public Sub SetWhere_StoreLiveCloud_Item_ID_IsNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_Item_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.isnull)
    End Sub
    Public Sub SetWhere_StoreLiveCloud_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("StoreLiveCloud_Item_ID", String.Empty, "Decimal", Global.GalriVik.DataqueryOps.isnotnull)
    End Sub
    ''' <summary>
    ''' Date filter: IsDate decides whether the text is a date, so "abc" or "" are ignored, and
    ''' CDate then converts it using the current culture before it is passed with the "DateTime"
    ''' tag.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse (Not IsDate(value)) Then Return ' ignore empty value
        ' CDate keeps any time part of the text; text with only a date converts to midnight of
        ' that day, so that exact instant is the value passed to AddCriteria.
        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CDate(value), "DateTime", Global.GalriVik.DataqueryOps._Equals)
    End Sub
#End Region

End Class
