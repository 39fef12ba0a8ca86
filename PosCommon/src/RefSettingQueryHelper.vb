Imports GalriVik

'''*******************************************************************************************************
''' <summary>
''' Generated Query Helper class for table RefSetting
''' Class generated 3/13/2026 11:54:33 AM
''' </summary>
'''*************************************************************************************************
Public Class RefSettingQueryHelper
        Inherits BaseQueryHelper
     
        ''' <summary>
        ''' Query helper for the RefSetting table, with one set of SetWhere methods per column. Each
        ''' method adds its criterion to the inherited m_DataQuery. Blank or unparseable input adds
        ''' nothing, except in the IsNull, IsNotNull, GreaterThan and LessThan methods, which add
        ''' their criterion unconditionally.
        ''' </summary>
        Public Sub New
            MyBase.New
            ' This is the default sort column for every search built by this helper. A caller can
            ' assign OrderBy after construction to change it.
            OrderBy = "Name_TX"
        End Sub


        ''' <summary>
        ''' For column Ref_Setting_CD, search for records where column equals the supplied value
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Ref_Setting_CD_Equals(value as string)
            ' A whitespace-only value is treated as no filter, but the untrimmed value is what
            ' gets stored, so " 42 " is searched with its spaces intact.
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' No trailing True is passed. That argument is the only difference between this
                ' call and SetWhere_Ref_Setting_CD_EqualsNoCase.
                m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps._Equals)
            End If
        End Sub   
        ''' <summary>
        ''' For column Ref_Setting_CD, search for records containing supplied value
        ''' </summary>
        Public Sub SetWhere_Ref_Setting_CD_Contains(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String",  DataqueryOps.Contains, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Ref_Setting_CD, search for records starting with the supplied value
        ''' </summary>
        Public Sub SetWhere_Ref_Setting_CD_StartsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String",   DataqueryOps.StartsWith, True)
            End If   
        End Sub   
        ''' <summary>
        ''' For column Ref_Setting_CD, search for records ending with the supplied value
        ''' </summary>
        Public Sub SetWhere_Ref_Setting_CD_EndsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String",   DataqueryOps.EndsWith, True)
            End If   
        End Sub     
        ''' <summary>
        ''' For column Ref_Setting_CD, search for records where column equals the supplied value
        ''' </summary>
        Public Sub SetWhere_Ref_Setting_CD_EqualsNoCase(value as string)
             If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Same call as SetWhere_Ref_Setting_CD_Equals apart from the trailing True, which
                ' the pattern searches also pass.
                m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String",   DataqueryOps._Equals, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Ref_Setting_CD, search for records matching the supplied value as set by QueryOption
        ''' </summary>
        Public Sub SetWhere_Ref_Setting_CD(value as string, QueryOption as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Select Case takes the first matching case. A QueryOption of Nothing compares
                ' equal to "" in Visual Basic string comparison, so Nothing and "" both take the
                ' "E" case, and any code not listed adds no criterion at all.
                Select Case QueryOption 
                    Case "C"
                        m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps.Contains, True)
                    ' Blank and Nothing options reach this case, so they get the plain equals
                    ' without the trailing True argument.
                    Case "E", ""
                        m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps._Equals)
                    Case "SW"
                        m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps.StartsWith, True)
                    Case "EW"
                        m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps.EndsWith, True)
                    ' Only "ENC" reaches this case, because an empty option has already been taken
                    ' by the "E" case above.
                    Case "ENC", string.Empty
                        m_DataQuery.AddCriteria("Ref_Setting_CD", value, "String", DataqueryOps._Equals, True)
                End Select
            End If
        End Sub        
        ''' <summary>
        ''' For column Ref_Setting_CD, search for records where column equals 
        ''' any of the supplied list of values
        ''' </summary>
        Public Sub SetWhere_Ref_Setting_CD_IN_List (values as List(of string))
            ' values must not be Nothing, because Count is read before any other check and would
            ' throw a NullReferenceException. An empty list adds no filter rather than one that
            ' matches no rows.
            If values.Count > 0 then
                Dim coll as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                coll.colname = "Ref_Setting_CD"
                coll.op = DataqueryOps.InQuery
                coll.StaticInValues = values
            End If
        End Sub
        ''' <summary>
        ''' For column Ref_Setting_CD, search for records where column is null
        ''' </summary>
        Public Sub SetWhere_Ref_Setting_CD_IsNull () 
               ' Takes no input and always adds the criterion. String.Empty only fills the value
               ' argument of AddCriteria.
               m_DataQuery.AddCriteria("Ref_Setting_CD", String.Empty, "String",   DataqueryOps.IsNull )
        End Sub
        ''' <summary>
        ''' For column Ref_Setting_CD, search for records where column is not null
        ''' </summary>
        Public Sub SetWhere_Ref_Setting_CD_IsNotNull () 
               m_DataQuery.AddCriteria("Ref_Setting_CD", String.Empty, "String",   DataqueryOps.IsNotNull )
        End Sub    
        ''' <summary>
        ''' For column Name_TX, search for records where column equals the supplied value
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Name_TX_Equals(value as string)
            ' A whitespace-only value is treated as no filter, but the untrimmed value is stored
            ' as given.
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' No trailing True is passed. That argument is the only difference from
                ' SetWhere_Name_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End Sub   
        ''' <summary>
        ''' For column Name_TX, search for records containing supplied value
        ''' </summary>
        Public Sub SetWhere_Name_TX_Contains(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String",  DataqueryOps.Contains, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Name_TX, search for records starting with the supplied value
        ''' </summary>
        Public Sub SetWhere_Name_TX_StartsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Name_TX", value, "String",   DataqueryOps.StartsWith, True)
            End If   
        End Sub   
        ''' <summary>
        ''' For column Name_TX, search for records ending with the supplied value
        ''' </summary>
        Public Sub SetWhere_Name_TX_EndsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Name_TX", value, "String",   DataqueryOps.EndsWith, True)
            End If   
        End Sub     
        ''' <summary>
        ''' For column Name_TX, search for records where column equals the supplied value
        ''' </summary>
        Public Sub SetWhere_Name_TX_EqualsNoCase(value as string)
             If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Same call as SetWhere_Name_TX_Equals apart from the trailing True.
                m_DataQuery.AddCriteria("Name_TX", value, "String",   DataqueryOps._Equals, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Name_TX, search for records matching the supplied value as set by QueryOption
        ''' </summary>
        Public Sub SetWhere_Name_TX(value as string, QueryOption as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Select Case takes the first matching case. Nothing and "" both compare equal to
                ' "" and take the "E" case, and any unlisted code adds no criterion.
                Select Case QueryOption 
                    Case "C"
                        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                    Case "E", ""
                        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                    Case "SW"
                        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                    Case "EW"
                        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                    ' Only "ENC" reaches this case, because an empty option has already been taken
                    ' by the "E" case above.
                    Case "ENC", string.Empty
                        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                End Select
            End If
        End Sub        
        ''' <summary>
        ''' For column Name_TX, search for records where column equals 
        ''' any of the supplied list of values
        ''' </summary>
        Public Sub SetWhere_Name_TX_IN_List (values as List(of string))
            ' values must not be Nothing, because Count is read first. An empty list leaves the
            ' search unfiltered on Name_TX.
            If values.Count > 0 then
                Dim coll as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                coll.colname = "Name_TX"
                coll.op = DataqueryOps.InQuery
                coll.StaticInValues = values
            End If
        End Sub
        ''' <summary>
        ''' For column Name_TX, search for records where column is null
        ''' </summary>
        Public Sub SetWhere_Name_TX_IsNull () 
               m_DataQuery.AddCriteria("Name_TX", String.Empty, "String",   DataqueryOps.IsNull )
        End Sub
        ''' <summary>
        ''' For column Name_TX, search for records where column is not null
        ''' </summary>
        Public Sub SetWhere_Name_TX_IsNotNull () 
               m_DataQuery.AddCriteria("Name_TX", String.Empty, "String",   DataqueryOps.IsNotNull )
        End Sub    
        ''' <summary>
        ''' For column Creat_DT, search for records where column equals the supplied value
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Creat_DT_Equals(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then
                ' IsDate and the CType conversion both read the string using the current culture,
                ' so a day/month string such as 03/04/2026 can resolve to either month depending
                ' on regional settings. A string that fails IsDate is dropped without error.
                If IsDate(value) Then
                    ' TruncDate is left unset here, unlike SetWhere_Creat_DT_DateTrunc. A
                    ' date-only string such as 2019-06-15 parses to midnight of that day.
                    m_DataQuery.AddCriteria("Creat_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End Sub   
        ''' <summary>
        ''' As SetWhere_Creat_DT_Range, with the database field truncated to the date.
        ''' </summary>
        ''' <param name="StartValue">the start of the date range</param>     
        ''' <param name="EndValue">the end of the date range</param>     
        Public Sub SetWhere_Creat_DT_Range(StartValue as string, EndValue as string) 
            ' This overload always passes True, so callers who need the stored time of day
            ' compared must call the three-argument form with False.
            SetWhere_Creat_DT_Range(StartValue, EndValue, true)
        End Sub
                       
        ''' <summary>
        ''' For column Creat_DT, search for records where column is between two supplied values. 
        ''' </summary>
        ''' <param name="StartValue">the start of the date range</param>     
        ''' <param name="EndValue">the end of the date range</param> 
        ''' <param name="TruncDateField">if true, the database field is truncated to the date</param>     
        Public Sub SetWhere_Creat_DT_Range(StartValue as string, EndValue as string, TruncDateField as Boolean) 
           ' StartValue gates the whole search: when it is Nothing or blank nothing is added, even
           ' if EndValue holds a valid date, so an end date alone never narrows the results.
           If Not StartValue Is Nothing andalso Not String.IsNullOrEmpty(StartValue.Trim) Then 
               ' Both strings must parse for a between search. If EndValue is blank, Nothing or
               ' not a date, the Else branch adds an equals match on StartValue alone, so a
               ' half-filled range still filters.
               If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                 Dim coll as DataQueryCriteria = m_DataQuery.NewQueryCriteria
                 coll.colname = "Creat_DT"
                 coll.value = CType(StartValue, DateTime)
                 coll.Endvalue = CType(EndValue, DateTime)
                 coll.op = DataqueryOps.Between 
                 ' The one TruncDateField flag is set on the criterion that carries both Value and
                 ' Endvalue, so the start and end of the range cannot be truncated differently.
                 coll.TruncDate = TruncDateField    
               Else If IsDate(StartValue) Then
                 Dim coll as DataQueryCriteria = m_DataQuery.NewQueryCriteria
                 coll.colname = "Creat_DT"
                 coll.value = CType(StartValue, DateTime)
                 coll.op = DataqueryOps._Equals
                 coll.TruncDate = TruncDateField    
                 coll.DataType="DateTime" 
               End If             
           End If
        End Sub
        ''' <summary>
        ''' For column Creat_DT, search for records that exactly match the supplied value, but
        ''' with truncated time. I.e client supplies 15 June 2019, record time stamped 15 June 2019
        ''' at 10.23 AM would be retrieved, record time stamped 16 June 2019 at 03.07 AM would not be.
        ''' </summary>
        ''' <param name="value">the search value</param>
        ''' <remarks>Do not use if client is specifying an end date against this column, use a 
        ''' SetWhere_Range type search in conjunction with this search method</remarks>
        Public Sub SetWhere_Creat_DT_DateTrunc(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then
                ' Unparseable text is ignored rather than raising an error, so a mistyped date
                ' removes the filter instead of failing the search.
                If IsDate(value) Then
                    Dim coll as DataqueryCriteria = m_DataQuery.NewQueryCriteria
                    coll.colname = "Creat_DT"
                    coll.value = CType(value, DateTime) 
                    coll.op = DataqueryOps._Equals
                    coll.TruncDate = True
                    ' DataType is set explicitly because this criterion is built field by field
                    ' instead of through AddCriteria, which takes the type as an argument.
                    coll.DataType="DateTime"       
                End If
            End If
        End Sub
        ''' <summary>
        ''' For column Creat_DT, search for records that are greater than the value supplied. 
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Creat_DT_GreaterThan(value as DateTime) 
            ' This method takes a DateTime rather than a string, so there is no parse or blank
            ' check and the criterion is always added. An unset DateTime argument arrives as
            ' DateTime.MinValue and is used as the bound.
            m_DataQuery.AddCriteria("Creat_DT", value, "DateTime",   DataqueryOps.GreaterThan )      
        End Sub  
        ''' <summary>
        ''' For column Creat_DT, search for records that are less than the value supplied. 
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Creat_DT_LessThan(value as DateTime) 
            ' Always adds the criterion, as in SetWhere_Creat_DT_GreaterThan. No TruncDate flag is
            ' set, so the time part of value is passed through.
            m_DataQuery.AddCriteria("Creat_DT", value, "DateTime",   DataqueryOps.LessThan )      
        End Sub  
        ''' <summary>
        ''' For column Creat_DT, search for records where column is null
        ''' </summary>
        Public Sub SetWhere_Creat_DT_IsNull () 
               ' String.Empty fills the value argument even though the data type passed is
               ' "DateTime". This criterion is always added.
               m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime",   DataqueryOps.IsNull )
        End Sub
        ''' <summary>
        ''' For column Creat_DT, search for records where column is not null
        ''' </summary>
        Public Sub SetWhere_Creat_DT_IsNotNull () 
               ' String.Empty fills the value argument even though the data type passed is
               ' "DateTime". This criterion is always added.
               m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime",   DataqueryOps.IsNotNull )
        End Sub    
        ''' <summary>
        ''' For column Creat_BY, search for records where column equals the supplied value
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Creat_BY_Equals(value as string)
            ' A whitespace-only value is treated as no filter, but the untrimmed value is stored
            ' as given.
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' No trailing True is passed. That argument is the only difference from
                ' SetWhere_Creat_BY_EqualsNoCase.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            End If
        End Sub   
        ''' <summary>
        ''' For column Creat_BY, search for records containing supplied value
        ''' </summary>
        Public Sub SetWhere_Creat_BY_Contains(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String",  DataqueryOps.Contains, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Creat_BY, search for records starting with the supplied value
        ''' </summary>
        Public Sub SetWhere_Creat_BY_StartsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Creat_BY", value, "String",   DataqueryOps.StartsWith, True)
            End If   
        End Sub   
        ''' <summary>
        ''' For column Creat_BY, search for records ending with the supplied value
        ''' </summary>
        Public Sub SetWhere_Creat_BY_EndsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Creat_BY", value, "String",   DataqueryOps.EndsWith, True)
            End If   
        End Sub     
        ''' <summary>
        ''' For column Creat_BY, search for records where column equals the supplied value
        ''' </summary>
        Public Sub SetWhere_Creat_BY_EqualsNoCase(value as string)
             If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Same call as SetWhere_Creat_BY_Equals apart from the trailing True.
                m_DataQuery.AddCriteria("Creat_BY", value, "String",   DataqueryOps._Equals, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Creat_BY, search for records matching the supplied value as set by QueryOption
        ''' </summary>
        Public Sub SetWhere_Creat_BY(value as string, QueryOption as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Select Case takes the first matching case. Nothing and "" both take the "E"
                ' case, and any unlisted code adds no criterion.
                Select Case QueryOption 
                    Case "C"
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                    Case "E", ""
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                    Case "SW"
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                    Case "EW"
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                    ' Only "ENC" reaches this case, because an empty option has already been taken
                    ' by the "E" case above.
                    Case "ENC", string.Empty
                        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                End Select
            End If
        End Sub        
        ''' <summary>
        ''' For column Creat_BY, search for records where column equals 
        ''' any of the supplied list of values
        ''' </summary>
        Public Sub SetWhere_Creat_BY_IN_List (values as List(of string))
            ' values must not be Nothing, because Count is read first. An empty list leaves the
            ' search unfiltered on Creat_BY.
            If values.Count > 0 then
                Dim coll as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                coll.colname = "Creat_BY"
                coll.op = DataqueryOps.InQuery
                coll.StaticInValues = values
            End If
        End Sub
        ''' <summary>
        ''' For column Creat_BY, search for records where column is null
        ''' </summary>
        Public Sub SetWhere_Creat_BY_IsNull () 
               m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String",   DataqueryOps.IsNull )
        End Sub
        ''' <summary>
        ''' For column Creat_BY, search for records where column is not null
        ''' </summary>
        Public Sub SetWhere_Creat_BY_IsNotNull () 
               m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String",   DataqueryOps.IsNotNull )
        End Sub      
        ''' <summary>
        ''' For column Mod_DT, search for records where column equals the supplied value
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Mod_DT_Equals(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then
                ' IsDate and the CType conversion both read the string using the current culture,
                ' so a day/month string can resolve to either month depending on regional
                ' settings. A string that fails IsDate is dropped without error.
                If IsDate(value) Then
                    ' TruncDate is left unset here, unlike SetWhere_Mod_DT_DateTrunc. A date-only
                    ' string such as 2019-06-15 parses to midnight of that day.
                    m_DataQuery.AddCriteria("Mod_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End Sub   
        ''' <summary>
        ''' As SetWhere_Mod_DT_Range, with the database field truncated to the date.
        ''' </summary>
        ''' <param name="StartValue">the start of the date range</param>     
        ''' <param name="EndValue">the end of the date range</param>     
        Public Sub SetWhere_Mod_DT_Range(StartValue as string, EndValue as string) 
            ' This overload always passes True, so callers who need the stored time of day
            ' compared must call the three-argument form with False.
            SetWhere_Mod_DT_Range(StartValue, EndValue, true)
        End Sub
                       
        ''' <summary>
        ''' For column Mod_DT, search for records where column is between two supplied values. 
        ''' </summary>
        ''' <param name="StartValue">the start of the date range</param>     
        ''' <param name="EndValue">the end of the date range</param> 
        ''' <param name="TruncDateField">if true, the database field is truncated to the date</param>     
        Public Sub SetWhere_Mod_DT_Range(StartValue as string, EndValue as string, TruncDateField as Boolean) 
           ' StartValue gates the whole search: when it is Nothing or blank nothing is added, even
           ' if EndValue holds a valid date, so an end date alone never narrows the results.
           If Not StartValue Is Nothing andalso Not String.IsNullOrEmpty(StartValue.Trim) Then 
               ' Both strings must parse for a between search. If EndValue is blank, Nothing or
               ' not a date, the Else branch adds an equals match on StartValue alone, so a
               ' half-filled range still filters.
               If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                 Dim coll as DataQueryCriteria = m_DataQuery.NewQueryCriteria
                 coll.colname = "Mod_DT"
                 coll.value = CType(StartValue, DateTime)
                 coll.Endvalue = CType(EndValue, DateTime)
                 coll.op = DataqueryOps.Between 
                 ' The one TruncDateField flag is set on the criterion that carries both Value and
                 ' Endvalue, so the start and end of the range cannot be truncated differently.
                 coll.TruncDate = TruncDateField    
               Else If IsDate(StartValue) Then
                 Dim coll as DataQueryCriteria = m_DataQuery.NewQueryCriteria
                 coll.colname = "Mod_DT"
                 coll.value = CType(StartValue, DateTime)
                 coll.op = DataqueryOps._Equals
                 coll.TruncDate = TruncDateField    
                 coll.DataType="DateTime" 
               End If             
           End If
        End Sub
        ''' <summary>
        ''' For column Mod_DT, search for records that exactly match the supplied value, but
        ''' with truncated time. I.e client supplies 15 June 2019, record time stamped 15 June 2019
        ''' at 10.23 AM would be retrieved, record time stamped 16 June 2019 at 03.07 AM would not be.
        ''' </summary>
        ''' <param name="value">the search value</param>
        ''' <remarks>Do not use if client is specifying an end date against this column, use a 
        ''' SetWhere_Range type search in conjunction with this search method</remarks>
        Public Sub SetWhere_Mod_DT_DateTrunc(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then
                ' Unparseable text is ignored rather than raising an error, so a mistyped date
                ' removes the filter instead of failing the search.
                If IsDate(value) Then
                    Dim coll as DataqueryCriteria = m_DataQuery.NewQueryCriteria
                    coll.colname = "Mod_DT"
                    coll.value = CType(value, DateTime) 
                    coll.op = DataqueryOps._Equals
                    coll.TruncDate = True
                    ' DataType is set explicitly because this criterion is built field by field
                    ' instead of through AddCriteria, which takes the type as an argument.
                    coll.DataType="DateTime"       
                End If
            End If
        End Sub
        ''' <summary>
        ''' For column Mod_DT, search for records that are greater than the value supplied. 
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Mod_DT_GreaterThan(value as DateTime) 
            ' This method takes a DateTime rather than a string, so there is no parse or blank
            ' check and the criterion is always added. An unset DateTime argument arrives as
            ' DateTime.MinValue and is used as the bound.
            m_DataQuery.AddCriteria("Mod_DT", value, "DateTime",   DataqueryOps.GreaterThan )      
        End Sub  
        ''' <summary>
        ''' For column Mod_DT, search for records that are less than the value supplied. 
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Mod_DT_LessThan(value as DateTime) 
            ' Always adds the criterion, as in SetWhere_Mod_DT_GreaterThan. No TruncDate flag is
            ' set, so the time part of value is passed through.
            m_DataQuery.AddCriteria("Mod_DT", value, "DateTime",   DataqueryOps.LessThan )      
        End Sub  
        ''' <summary>
        ''' For column Mod_DT, search for records where column is null
        ''' </summary>
        Public Sub SetWhere_Mod_DT_IsNull () 
               ' String.Empty fills the value argument even though the data type passed is
               ' "DateTime". This criterion is always added.
               m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime",   DataqueryOps.IsNull )
        End Sub
        ''' <summary>
        ''' For column Mod_DT, search for records where column is not null
        ''' </summary>
        Public Sub SetWhere_Mod_DT_IsNotNull () 
               ' String.Empty fills the value argument even though the data type passed is
               ' "DateTime". This criterion is always added.
               m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime",   DataqueryOps.IsNotNull )
        End Sub    
        ''' <summary>
        ''' For column Mod_BY, search for records where column equals the supplied value
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Mod_BY_Equals(value as string)
            ' A whitespace-only value is treated as no filter, but the untrimmed value is stored
            ' as given.
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' No trailing True is passed. That argument is the only difference from
                ' SetWhere_Mod_BY_EqualsNoCase.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            End If
        End Sub   
        ''' <summary>
        ''' For column Mod_BY, search for records containing supplied value
        ''' </summary>
        Public Sub SetWhere_Mod_BY_Contains(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String",  DataqueryOps.Contains, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Mod_BY, search for records starting with the supplied value
        ''' </summary>
        Public Sub SetWhere_Mod_BY_StartsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Mod_BY", value, "String",   DataqueryOps.StartsWith, True)
            End If   
        End Sub   
        ''' <summary>
        ''' For column Mod_BY, search for records ending with the supplied value
        ''' </summary>
        Public Sub SetWhere_Mod_BY_EndsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Mod_BY", value, "String",   DataqueryOps.EndsWith, True)
            End If   
        End Sub     
        ''' <summary>
        ''' For column Mod_BY, search for records where column equals the supplied value
        ''' </summary>
        Public Sub SetWhere_Mod_BY_EqualsNoCase(value as string)
             If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Same call as SetWhere_Mod_BY_Equals apart from the trailing True.
                m_DataQuery.AddCriteria("Mod_BY", value, "String",   DataqueryOps._Equals, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Mod_BY, search for records matching the supplied value as set by QueryOption
        ''' </summary>
        Public Sub SetWhere_Mod_BY(value as string, QueryOption as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Select Case takes the first matching case. Nothing and "" both take the "E"
                ' case, and any unlisted code adds no criterion.
                Select Case QueryOption 
                    Case "C"
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                    Case "E", ""
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                    Case "SW"
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                    Case "EW"
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                    ' Only "ENC" reaches this case, because an empty option has already been taken
                    ' by the "E" case above.
                    Case "ENC", string.Empty
                        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                End Select
            End If
        End Sub        
        ''' <summary>
        ''' For column Mod_BY, search for records where column equals 
        ''' any of the supplied list of values
        ''' </summary>
        Public Sub SetWhere_Mod_BY_IN_List (values as List(of string))
            ' values must not be Nothing, because Count is read first. An empty list leaves the
            ' search unfiltered on Mod_BY.
            If values.Count > 0 then
                Dim coll as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                coll.colname = "Mod_BY"
                coll.op = DataqueryOps.InQuery
                coll.StaticInValues = values
            End If
        End Sub
        ''' <summary>
        ''' For column Mod_BY, search for records where column is null
        ''' </summary>
        Public Sub SetWhere_Mod_BY_IsNull () 
               m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String",   DataqueryOps.IsNull )
        End Sub
        ''' <summary>
        ''' For column Mod_BY, search for records where column is not null
        ''' </summary>
        Public Sub SetWhere_Mod_BY_IsNotNull () 
               m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String",   DataqueryOps.IsNotNull )
        End Sub      
        ''' <summary>
        ''' For column Activ_YN, search for records where column equals the supplied value
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Activ_YN_Equals(value as string)
            ' A whitespace-only value is treated as no filter, but the untrimmed value is stored
            ' as given.
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' No trailing True is passed. That argument is the only difference from
                ' SetWhere_Activ_YN_EqualsNoCase.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            End If
        End Sub   
        ''' <summary>
        ''' For column Activ_YN, search for records containing supplied value
        ''' </summary>
        Public Sub SetWhere_Activ_YN_Contains(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String",  DataqueryOps.Contains, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Activ_YN, search for records starting with the supplied value
        ''' </summary>
        Public Sub SetWhere_Activ_YN_StartsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Activ_YN", value, "String",   DataqueryOps.StartsWith, True)
            End If   
        End Sub   
        ''' <summary>
        ''' For column Activ_YN, search for records ending with the supplied value
        ''' </summary>
        Public Sub SetWhere_Activ_YN_EndsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Activ_YN", value, "String",   DataqueryOps.EndsWith, True)
            End If   
        End Sub     
        ''' <summary>
        ''' For column Activ_YN, search for records where column equals the supplied value
        ''' </summary>
        Public Sub SetWhere_Activ_YN_EqualsNoCase(value as string)
             If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Same call as SetWhere_Activ_YN_Equals apart from the trailing True.
                m_DataQuery.AddCriteria("Activ_YN", value, "String",   DataqueryOps._Equals, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Activ_YN, search for records matching the supplied value as set by QueryOption
        ''' </summary>
        Public Sub SetWhere_Activ_YN(value as string, QueryOption as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Select Case takes the first matching case. Nothing and "" both take the "E"
                ' case, and any unlisted code adds no criterion.
                Select Case QueryOption 
                    Case "C"
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                    Case "E", ""
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                    Case "SW"
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                    Case "EW"
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                    ' Only "ENC" reaches this case, because an empty option has already been taken
                    ' by the "E" case above.
                    Case "ENC", string.Empty
                        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                End Select
            End If
        End Sub        
        ''' <summary>
        ''' For column Activ_YN, search for records where column equals 
        ''' any of the supplied list of values
        ''' </summary>
        Public Sub SetWhere_Activ_YN_IN_List (values as List(of string))
            ' values must not be Nothing, because Count is read first. An empty list leaves the
            ' search unfiltered on Activ_YN.
            If values.Count > 0 then
                Dim coll as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                coll.colname = "Activ_YN"
                coll.op = DataqueryOps.InQuery
                coll.StaticInValues = values
            End If
        End Sub
        ''' <summary>
        ''' For column Activ_YN, search for records where column is null
        ''' </summary>
        Public Sub SetWhere_Activ_YN_IsNull () 
               m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String",   DataqueryOps.IsNull )
        End Sub
        ''' <summary>
        ''' For column Activ_YN, search for records where column is not null
        ''' </summary>
        Public Sub SetWhere_Activ_YN_IsNotNull () 
               m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String",   DataqueryOps.IsNotNull )
        End Sub    
        ''' <summary>
        ''' For column Explanation_TX, search for records where column equals the supplied value
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Explanation_TX_Equals(value as string)
            ' A whitespace-only value is treated as no filter, but the untrimmed value is stored
            ' as given.
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' No trailing True is passed. That argument is the only difference from
                ' SetWhere_Explanation_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps._Equals)
            End If
        End Sub   
        ''' <summary>
        ''' For column Explanation_TX, search for records containing supplied value
        ''' </summary>
        Public Sub SetWhere_Explanation_TX_Contains(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Explanation_TX", value, "String",  DataqueryOps.Contains, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Explanation_TX, search for records starting with the supplied value
        ''' </summary>
        Public Sub SetWhere_Explanation_TX_StartsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Explanation_TX", value, "String",   DataqueryOps.StartsWith, True)
            End If   
        End Sub   
        ''' <summary>
        ''' For column Explanation_TX, search for records ending with the supplied value
        ''' </summary>
        Public Sub SetWhere_Explanation_TX_EndsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Explanation_TX", value, "String",   DataqueryOps.EndsWith, True)
            End If   
        End Sub     
        ''' <summary>
        ''' For column Explanation_TX, search for records where column equals the supplied value
        ''' </summary>
        Public Sub SetWhere_Explanation_TX_EqualsNoCase(value as string)
             If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Same call as SetWhere_Explanation_TX_Equals apart from the trailing True.
                m_DataQuery.AddCriteria("Explanation_TX", value, "String",   DataqueryOps._Equals, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Explanation_TX, search for records matching the supplied value as set by QueryOption
        ''' </summary>
        Public Sub SetWhere_Explanation_TX(value as string, QueryOption as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Select Case takes the first matching case. Nothing and "" both take the "E"
                ' case, and any unlisted code adds no criterion.
                Select Case QueryOption 
                    Case "C"
                        m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.Contains, True)
                    Case "E", ""
                        m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps._Equals)
                    Case "SW"
                        m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.StartsWith, True)
                    Case "EW"
                        m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps.EndsWith, True)
                    ' Only "ENC" reaches this case, because an empty option has already been taken
                    ' by the "E" case above.
                    Case "ENC", string.Empty
                        m_DataQuery.AddCriteria("Explanation_TX", value, "String", DataqueryOps._Equals, True)
                End Select
            End If
        End Sub        
        ''' <summary>
        ''' For column Explanation_TX, search for records where column equals 
        ''' any of the supplied list of values
        ''' </summary>
        Public Sub SetWhere_Explanation_TX_IN_List (values as List(of string))
            ' values must not be Nothing, because Count is read first. An empty list leaves the
            ' search unfiltered on Explanation_TX.
            If values.Count > 0 then
                Dim coll as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                coll.colname = "Explanation_TX"
                coll.op = DataqueryOps.InQuery
                coll.StaticInValues = values
            End If
        End Sub
        ''' <summary>
        ''' For column Explanation_TX, search for records where column is null
        ''' </summary>
        Public Sub SetWhere_Explanation_TX_IsNull () 
               m_DataQuery.AddCriteria("Explanation_TX", String.Empty, "String",   DataqueryOps.IsNull )
        End Sub
        ''' <summary>
        ''' For column Explanation_TX, search for records where column is not null
        ''' </summary>
        Public Sub SetWhere_Explanation_TX_IsNotNull () 
               m_DataQuery.AddCriteria("Explanation_TX", String.Empty, "String",   DataqueryOps.IsNotNull )
        End Sub    
        ''' <summary>
        ''' For column Acceptable_Values_TX, search for records where column equals the supplied value
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Acceptable_Values_TX_Equals(value as string)
            ' A whitespace-only value is treated as no filter, but the untrimmed value is stored
            ' as given.
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' No trailing True is passed. That argument is the only difference from
                ' SetWhere_Acceptable_Values_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps._Equals)
            End If
        End Sub   
        ''' <summary>
        ''' For column Acceptable_Values_TX, search for records containing supplied value
        ''' </summary>
        Public Sub SetWhere_Acceptable_Values_TX_Contains(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String",  DataqueryOps.Contains, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Acceptable_Values_TX, search for records starting with the supplied value
        ''' </summary>
        Public Sub SetWhere_Acceptable_Values_TX_StartsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String",   DataqueryOps.StartsWith, True)
            End If   
        End Sub   
        ''' <summary>
        ''' For column Acceptable_Values_TX, search for records ending with the supplied value
        ''' </summary>
        Public Sub SetWhere_Acceptable_Values_TX_EndsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String",   DataqueryOps.EndsWith, True)
            End If   
        End Sub     
        ''' <summary>
        ''' For column Acceptable_Values_TX, search for records where column equals the supplied value
        ''' </summary>
        Public Sub SetWhere_Acceptable_Values_TX_EqualsNoCase(value as string)
             If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Same call as SetWhere_Acceptable_Values_TX_Equals apart from the trailing True.
                m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String",   DataqueryOps._Equals, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Acceptable_Values_TX, search for records matching the supplied value as set by QueryOption
        ''' </summary>
        Public Sub SetWhere_Acceptable_Values_TX(value as string, QueryOption as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Select Case takes the first matching case. Nothing and "" both take the "E"
                ' case, and any unlisted code adds no criterion.
                Select Case QueryOption 
                    Case "C"
                        m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.Contains, True)
                    Case "E", ""
                        m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps._Equals)
                    Case "SW"
                        m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.StartsWith, True)
                    Case "EW"
                        m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps.EndsWith, True)
                    ' Only "ENC" reaches this case, because an empty option has already been taken
                    ' by the "E" case above.
                    Case "ENC", string.Empty
                        m_DataQuery.AddCriteria("Acceptable_Values_TX", value, "String", DataqueryOps._Equals, True)
                End Select
            End If
        End Sub        
        ''' <summary>
        ''' For column Acceptable_Values_TX, search for records where column equals 
        ''' any of the supplied list of values
        ''' </summary>
        Public Sub SetWhere_Acceptable_Values_TX_IN_List (values as List(of string))
            ' values must not be Nothing, because Count is read first. An empty list leaves the
            ' search unfiltered on Acceptable_Values_TX.
            If values.Count > 0 then
                Dim coll as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                coll.colname = "Acceptable_Values_TX"
                coll.op = DataqueryOps.InQuery
                coll.StaticInValues = values
            End If
        End Sub
        ''' <summary>
        ''' For column Acceptable_Values_TX, search for records where column is null
        ''' </summary>
        Public Sub SetWhere_Acceptable_Values_TX_IsNull () 
               m_DataQuery.AddCriteria("Acceptable_Values_TX", String.Empty, "String",   DataqueryOps.IsNull )
        End Sub
        ''' <summary>
        ''' For column Acceptable_Values_TX, search for records where column is not null
        ''' </summary>
        Public Sub SetWhere_Acceptable_Values_TX_IsNotNull () 
               m_DataQuery.AddCriteria("Acceptable_Values_TX", String.Empty, "String",   DataqueryOps.IsNotNull )
        End Sub    
        ''' <summary>
        ''' For column Default_Value_TX, search for records where column equals the supplied value
        ''' </summary>
        ''' <param name="value">the search value</param>
        Public Sub SetWhere_Default_Value_TX_Equals(value as string)
            ' A whitespace-only value is treated as no filter, but the untrimmed value is stored
            ' as given.
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' No trailing True is passed. That argument is the only difference from
                ' SetWhere_Default_Value_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps._Equals)
            End If
        End Sub   
        ''' <summary>
        ''' For column Default_Value_TX, search for records containing supplied value
        ''' </summary>
        Public Sub SetWhere_Default_Value_TX_Contains(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Default_Value_TX", value, "String",  DataqueryOps.Contains, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Default_Value_TX, search for records starting with the supplied value
        ''' </summary>
        Public Sub SetWhere_Default_Value_TX_StartsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Default_Value_TX", value, "String",   DataqueryOps.StartsWith, True)
            End If   
        End Sub   
        ''' <summary>
        ''' For column Default_Value_TX, search for records ending with the supplied value
        ''' </summary>
        Public Sub SetWhere_Default_Value_TX_EndsWith(value as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then    
                m_DataQuery.AddCriteria("Default_Value_TX", value, "String",   DataqueryOps.EndsWith, True)
            End If   
        End Sub     
        ''' <summary>
        ''' For column Default_Value_TX, search for records where column equals the supplied value
        ''' </summary>
        Public Sub SetWhere_Default_Value_TX_EqualsNoCase(value as string)
             If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Same call as SetWhere_Default_Value_TX_Equals apart from the trailing True.
                m_DataQuery.AddCriteria("Default_Value_TX", value, "String",   DataqueryOps._Equals, True)
            End If
        End Sub      
        ''' <summary>
        ''' For column Default_Value_TX, search for records matching the supplied value as set by QueryOption
        ''' </summary>
        Public Sub SetWhere_Default_Value_TX(value as string, QueryOption as string)
            If Not value Is Nothing andalso Not String.IsNullOrEmpty(value.Trim) Then 
                ' Select Case takes the first matching case. Nothing and "" both take the "E"
                ' case, and any unlisted code adds no criterion.
                Select Case QueryOption 
                    Case "C"
                        m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.Contains, True)
                    Case "E", ""
                        m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps._Equals)
                    Case "SW"
                        m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.StartsWith, True)
                    Case "EW"
                        m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps.EndsWith, True)
                    ' Only "ENC" reaches this case, because an empty option has already been taken
                    ' by the "E" case above.
                    Case "ENC", string.Empty
                        m_DataQuery.AddCriteria("Default_Value_TX", value, "String", DataqueryOps._Equals, True)
                End Select
            End If
        End Sub        
        ''' <summary>
        ''' For column Default_Value_TX, search for records where column equals 
        ''' any of the supplied list of values
        ''' </summary>
        Public Sub SetWhere_Default_Value_TX_IN_List (values as List(of string))
            ' values must not be Nothing, because Count is read first. An empty list leaves the
            ' search unfiltered on Default_Value_TX.
            If values.Count > 0 then
                Dim coll as DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
                coll.colname = "Default_Value_TX"
                coll.op = DataqueryOps.InQuery
                coll.StaticInValues = values
            End If
        End Sub
        ''' <summary>
        ''' For column Default_Value_TX, search for records where column is null
        ''' </summary>
        Public Sub SetWhere_Default_Value_TX_IsNull () 
               m_DataQuery.AddCriteria("Default_Value_TX", String.Empty, "String",   DataqueryOps.IsNull )
        End Sub
        ''' <summary>
        ''' For column Default_Value_TX, search for records where column is not null
        ''' </summary>
        Public Sub SetWhere_Default_Value_TX_IsNotNull () 
               m_DataQuery.AddCriteria("Default_Value_TX", String.Empty, "String",   DataqueryOps.IsNotNull )
        End Sub    
End Class
