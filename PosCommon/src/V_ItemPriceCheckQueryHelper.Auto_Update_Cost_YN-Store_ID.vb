Imports GalriVik

Partial Public Class V_ItemPriceCheckQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Auto_Update_Cost_YN column "equals" the value passed in.
    ''' This is a case sensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param>          
    ''' <remarks></remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_Equals(ByVal value As String)
        ' Nothing, empty or all-blank input adds no criterion, so a caller can pass an
        ' unfilled field straight through. Trim is used only for the test. The value goes on
        ' with any surrounding spaces, so " Y" is compared as written.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' No trailing flag, which makes this the case-sensitive form. EqualsNoCase differs
            ' from it only there.
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Auto_Update_Cost_YN column "contains" the value passed in.
    ''' This is a case insensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param>    
    ''' <remarks></remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Same blank-input rule as the Equals method. The operator matches the value
            ' anywhere in the column text.
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Auto_Update_Cost_YN column "starts with" the value passed in.
    ''' This is a case insensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param>    
    ''' <remarks></remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Auto_Update_Cost_YN column "ends with" the value passed in.
    ''' This is a case insensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param>    
    ''' <remarks></remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Auto_Update_Cost_YN column "equals" the value passed in.
    ''' This is a case insensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param> 
    ''' <remarks></remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This differs from the Equals method only by the trailing True, so that argument
            ' alone carries the case-insensitive match the summary describes.
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' This method can be used when only a single column is being queried,
    ''' the column names are not required.
    ''' The query generated will select items where the 
    ''' Auto_Update_Cost_YN column is based on the type of string comparison
    ''' specified in the QueryOption paramter.
    ''' </summary>
    ''' <param name="value">Any string value</param>
    ''' <param name="QueryOption">E = Equals, EW = Ends With, 
    ''' SW = Starts With, C = Contains</param>       
    ''' <remarks></remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN(ByVal value As String, ByVal QueryOption As String)

        ' Blank input is dropped before QueryOption is looked at, so a blank value adds
        ' nothing whatever option comes with it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' QueryOption must match one of the codes exactly. Any other string, such as
            ' "Contains" or "X", falls through every branch and adds no criterion, without an
            ' error.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.Contains, True) 'Contains

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty QueryOption lands here, and so does Nothing, because VB string
                ' equality treats Nothing as empty. The default is therefore the
                ' case-sensitive equals.
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals)   'Equals(default)

            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.EndsWith, True)  'Ends With()

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached by "ENC". It gives the same case-insensitive equals as EqualsNoCase.
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Auto_Update_Cost_YN column is one of the string values
    ''' in the string values list.  This is a case sensitive search.
    ''' </summary>
    ''' <param name="values">A List(of String)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list fails here with a NullReferenceException. An empty list adds nothing.
        ' Entries are not trimmed or checked, so blank or repeated strings stay in the list as
        ' given.
        If values.Count > 0 Then
            Dim col01 As DataQueryCriteria
            col01 = Me.DataQuery.NewQueryCriteria()
            col01.colname = "Auto_Update_Cost_YN"
            col01.op = DataqueryOps.InQuery
            col01.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' The query generated will select items where the 
    ''' Auto_Update_Cost_YN column is null.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_IsNull()
        ' Takes no input, so unlike the value-based methods each call always adds a criterion.
        ' String.Empty only fills the value slot, since a null test compares against no
        ' operand.
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' The query generated will select items where the 
    ''' Auto_Update_Cost_YN column is not null.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_IsNotNull()
        ' Always adds a criterion, as IsNull does. The two are opposites and are meant to be
        ' called one at a time.
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Web_Item_YN column "equals" the value passed in.
    ''' This is a case sensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param>          
    ''' <remarks></remarks>
    Public Sub SetWhere_Web_Item_YN_Equals(ByVal value As String)
        ' Same blank-input rule as the Auto_Update_Cost_YN group. This column has the same set
        ' of methods, one for one.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Web_Item_YN column "contains" the value passed in.
    ''' This is a case insensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param>    
    ''' <remarks></remarks>
    Public Sub SetWhere_Web_Item_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Web_Item_YN column "starts with" the value passed in.
    ''' This is a case insensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param>    
    ''' <remarks></remarks>
    Public Sub SetWhere_Web_Item_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Web_Item_YN column "ends with" the value passed in.
    ''' This is a case insensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param>    
    ''' <remarks></remarks>
    Public Sub SetWhere_Web_Item_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Web_Item_YN column "equals" the value passed in.
    ''' This is a case insensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param> 
    ''' <remarks></remarks>
    Public Sub SetWhere_Web_Item_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' This method can be used when only a single column is being queried,
    ''' the column names are not required.
    ''' The query generated will select items where the 
    ''' Web_Item_YN column is based on the type of string comparison
    ''' specified in the QueryOption paramter.
    ''' </summary>
    ''' <param name="value">Any string value</param>
    ''' <param name="QueryOption">E = Equals, EW = Ends With, 
    ''' SW = Starts With, C = Contains</param>       
    ''' <remarks></remarks>
    Public Sub SetWhere_Web_Item_YN(ByVal value As String, ByVal QueryOption As String)

        ' Codes behave as in SetWhere_Auto_Update_Cost_YN. Unknown codes add nothing, and an
        ' empty or Nothing option gives the case-sensitive equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.Contains, True) 'Contains

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps._Equals)   'Equals(default)

            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.EndsWith, True)  'Ends With()

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Web_Item_YN column is one of the string values
    ''' in the string values list.  This is a case sensitive search.
    ''' </summary>
    ''' <param name="values">A List(of String)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Web_Item_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list fails at Count, and an empty list adds nothing. Entries are used as
        ' given.
        If values.Count > 0 Then
            Dim col01 As DataQueryCriteria
            col01 = Me.DataQuery.NewQueryCriteria()
            col01.colname = "Web_Item_YN"
            col01.op = DataqueryOps.InQuery
            col01.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' The query generated will select items where the 
    ''' Web_Item_YN column is null.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Web_Item_YN_IsNull()
        m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' The query generated will select items where the 
    ''' Web_Item_YN column is not null.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Web_Item_YN_IsNotNull()
        m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Ref_Web_Category_ID column "equals" the value passed in.
    ''' </summary>
    ''' <param name="value">Any decimal or integer value</param>          
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Web_Category_ID_Equals(ByVal value As String)
        ' A zero value adds no criterion, so Ref_Web_Category_ID = 0 cannot be selected
        ' through this method; "0" and "0.00" are both skipped. The check runs in Double but
        ' the value is passed as Decimal, so numeric text beyond the Decimal range, such as
        ' "1E30", passes every test here and then CDec raises an OverflowException.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Converted before it is passed, so "12.50" goes on as 12.5D. IsNumeric also
            ' accepts padded text such as " 7 ", which CDec reads as 7.
            m_DataQuery.AddCriteria("Ref_Web_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Ref_Web_Category_ID column "greater than" the value passed in.
    ''' </summary>
    ''' <param name="value">Any decimal or integer value</param>     
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Web_Category_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals method, zero is accepted here, so "0" keeps only rows whose ID is
        ' above zero. Negative text is accepted too. The text is passed on unconverted, with
        ' "Decimal" as its type name.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Web_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Ref_Web_Category_ID column is one of the numeric values
    ''' in the dec values list.  This is a case sensitive search.
    ''' </summary>
    ''' <param name="values">A List(of String)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Web_Category_ID_IN_List(ByVal values As List(Of String))
        ' Callers must supply numeric text. Entries are not put through IsNumeric here as they
        ' are in the single-value methods. A Nothing list fails at Count, and an empty list
        ' adds nothing.
        If values.Count > 0 Then
            Dim col01 As DataQueryCriteria
            col01 = Me.DataQuery.NewQueryCriteria()
            col01.colname = "Ref_Web_Category_ID"
            col01.op = DataqueryOps.InQuery
            col01.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' The query generated will select items where the 
    ''' Ref_Web_Category_ID column is null.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Web_Category_ID_IsNull()
        ' Keeps the "Decimal" type name of this column even though no value is compared.
        m_DataQuery.AddCriteria("Ref_Web_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' The query generated will select items where the 
    ''' Ref_Web_Category_ID column is not null.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Web_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Web_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Prompt_For_Description_YN column "equals" the value passed in.
    ''' This is a case sensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param>          
    ''' <remarks></remarks>
    Public Sub SetWhere_Prompt_For_Description_YN_Equals(ByVal value As String)
        ' Same blank-input rule as the other string columns. Surrounding spaces in the value
        ' are kept.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Prompt_For_Description_YN column "contains" the value passed in.
    ''' This is a case insensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param>    
    ''' <remarks></remarks>
    Public Sub SetWhere_Prompt_For_Description_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Prompt_For_Description_YN column "starts with" the value passed in.
    ''' This is a case insensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param>    
    ''' <remarks></remarks>
    Public Sub SetWhere_Prompt_For_Description_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Prompt_For_Description_YN column "ends with" the value passed in.
    ''' This is a case insensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param>    
    ''' <remarks></remarks>
    Public Sub SetWhere_Prompt_For_Description_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Prompt_For_Description_YN column "equals" the value passed in.
    ''' This is a case insensitive search
    ''' </summary>
    ''' <param name="value">Any string value</param> 
    ''' <remarks></remarks>
    Public Sub SetWhere_Prompt_For_Description_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' This method can be used when only a single column is being queried,
    ''' the column names are not required.
    ''' The query generated will select items where the 
    ''' Prompt_For_Description_YN column is based on the type of string comparison
    ''' specified in the QueryOption paramter.
    ''' </summary>
    ''' <param name="value">Any string value</param>
    ''' <param name="QueryOption">E = Equals, EW = Ends With, 
    ''' SW = Starts With, C = Contains</param>       
    ''' <remarks></remarks>
    Public Sub SetWhere_Prompt_For_Description_YN(ByVal value As String, ByVal QueryOption As String)

        ' Codes behave as in the other single-column methods. An unknown code with a non-blank
        ' value adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.Contains, True) 'Contains

            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals)   'Equals(default)

            ElseIf QueryOption = "SW" Then 'Starts With
                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.Startswith, True)

            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps.EndsWith, True)  'Ends With()

            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Prompt_For_Description_YN column is one of the string values
    ''' in the string values list.  This is a case sensitive search.
    ''' </summary>
    ''' <param name="values">A List(of String)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Prompt_For_Description_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list fails at Count, and an empty list adds nothing. Entries are used as
        ' given.
        If values.Count > 0 Then
            Dim col01 As DataQueryCriteria
            col01 = Me.DataQuery.NewQueryCriteria()
            col01.colname = "Prompt_For_Description_YN"
            col01.op = DataqueryOps.InQuery
            col01.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' The query generated will select items where the 
    ''' Prompt_For_Description_YN column is null.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Prompt_For_Description_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' The query generated will select items where the 
    ''' Prompt_For_Description_YN column is not null.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Prompt_For_Description_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_For_Description_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Store_ID column "equals" the value passed in.
    ''' </summary>
    ''' <param name="value">Any decimal or integer value</param>          
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Same rule as the Ref_Web_Category_ID Equals method. "0" is skipped, so Store_ID = 0
        ' cannot be selected here. Decimal overflow on very large numeric text raises an
        ' OverflowException at CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Store_ID column "greater than" the value passed in.
    ''' </summary>
    ''' <param name="value">Any decimal or integer value</param>     
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        ' Zero and negative values are accepted, and the text is passed unconverted. "0" keeps
        ' only stores with an ID above zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria.
    ''' The query generated will select items where the 
    ''' Store_ID column is one of the numeric values
    ''' in the dec values list.  This is a case sensitive search.
    ''' </summary>
    ''' <param name="values">A List(of String)</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' Callers must supply numeric text, since entries are not checked here. A Nothing list
        ' fails at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            Dim col01 As DataQueryCriteria
            col01 = Me.DataQuery.NewQueryCriteria()
            col01.colname = "Store_ID"
            col01.op = DataqueryOps.InQuery
            col01.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' The query generated will select items where the 
    ''' Store_ID column is null.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_IsNull()
        ' Always adds a criterion. String.Empty only fills the value slot.
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Automatically generates a WHERE clause criteria. 
    ''' The query generated will select items where the 
    ''' Store_ID column is not null.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
End Class
