' Keeps the active Setting and WebIntegration rows from a DataManager in memory and answers
' lookups by name, store, user, setting group or integration. LoadSettings runs from the
' constructor and swaps in a freshly queried collection; on a non-remote DataManager it also
' copies four named values into LocalSettings and records the default scale department. The lookup
' methods, grid-layout methods and web-setting loads share m_Lock, and because SyncLock is
' re-entrant, GetWebSetting can call LoadWebSettings while already holding it. WriteSetting
' queries and saves through its own collection, then patches matching cached rows so later lookups
' see the new value without a reload.
Imports Emitter
Imports Newtonsoft.Json

Partial Public Class Settings
    ''' <summary>
    ''' Active Setting rows. LoadSettings replaces the whole collection rather than refilling it,
    ''' and the lookup methods scan it in order, so "first" and "last" match below mean collection
    ''' order.
    ''' </summary>
    Private m_Settings As SettingCollection
    ''' <summary>
    ''' Active WebIntegration rows. This stays Nothing until LoadWebSettings succeeds, which
    ''' GetWebSetting triggers on its first call.
    ''' </summary>
    Private m_WebSettings As WebIntegrationCollection
    Private ReadOnly m_DataManager As DataManager
    Private ReadOnly m_Lock As New Object
    ''' <summary>
    ''' Id of the first scale department flagged Default_YN = "Y". It is only ever assigned, so a
    ''' reload that finds no flagged department keeps the earlier value.
    ''' </summary>
    Private m_DefaultScaleDept As Nullable(Of Decimal)

    Public Sub New(dm As DataManager)
        m_DataManager = dm
        ' Loading here means lookups have data, or at least an empty collection, as soon as the
        ' object exists.
        LoadSettings()
    End Sub

    Public Sub LoadSettings()
        Try
            SyncLock m_Lock
                ' The query fills a new collection that is only swapped in after it loads, so an
                ' exception leaves the previous m_Settings in place.
                Dim loadedSettings As New SettingCollection(m_DataManager)
                loadedSettings.Query.SetWhere_Activ_YN_Equals("Y")
                loadedSettings.LoadDataUsingQuery()
                m_Settings = loadedSettings
                If Not m_DataManager.IsRemoteDataManager Then
                    Dim localSettings As New LocalSettings()
                    For Each setting As Setting In m_Settings
                        ' Codes are compared upper-cased, so "LogFile" and "LOGFILE" both match,
                        ' and a code appearing on several rows leaves the last row's value. Only
                        ' the server token is turned from Nothing into "".
                        If setting.Ref_Setting_CD IsNot Nothing AndAlso setting.Ref_Setting_CD.ToUpper = "UPDATEPATHNAME" Then localSettings.UpdatePathName = setting.Value_TX
                        If setting.Ref_Setting_CD IsNot Nothing AndAlso setting.Ref_Setting_CD.ToUpper = "VERSIONFILENAME" Then localSettings.VersionFileName = setting.Value_TX
                        If setting.Ref_Setting_CD IsNot Nothing AndAlso setting.Ref_Setting_CD.ToUpper = "LOGFILE" Then localSettings.LogFile = setting.Value_TX
                        If setting.Ref_Setting_CD IsNot Nothing AndAlso setting.Ref_Setting_CD.ToUpper = "POSTMARKSERVERTOKEN" Then localSettings.PostMarkServerToken = If(setting.Value_TX, "")
                    Next
                    ' A fresh LocalSettings is saved after every successful load on a local
                    ' DataManager, including when none of the four codes were found.
                    localSettings.Save()
                End If
                If m_DataManager.BoLov IsNot Nothing Then
                    Dim scaleDepts = m_DataManager.BoLov.GetRefScaleDeptsNoAll()
                    For Each scaleDept In scaleDepts
                        If scaleDept.Default_YN = "Y" Then
                            m_DefaultScaleDept = scaleDept.Ref_Scale_Dept_ID
                            ' Stopping here makes the first flagged department win when several
                            ' are marked default.
                            Exit For
                        End If
                    Next
                End If
            End SyncLock
        Catch ex As Exception
            ' Failures are logged and swallowed, so callers of the constructor or a reload never
            ' see the exception.
            Logging.WriteException("LoadSettings", ex, m_DataManager)
            ' On a first-load failure this leaves an empty collection, so methods such as
            ' LoadGridLayout, which iterate without a Nothing check, loop over nothing.
            If m_Settings Is Nothing Then m_Settings = New SettingCollection(m_DataManager)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the first cached row whose code equals GridName exactly (case-sensitive) and whose
    ''' User_ID matches UserID, or String.Empty when none does.
    ''' </summary>
    Public Function LoadGridLayout(GridName As String, UserID As String) As String
        SyncLock m_Lock
            For Each setting As Setting In m_Settings
                If setting.Ref_Setting_CD = GridName AndAlso setting.User_ID = UserID Then
                    Return setting.Value_TX
                End If
            Next

            Return String.Empty
        End SyncLock
    End Function

    Public Sub SaveGridLayout(GridXML As String, UserID As String, GridName As String)

        SyncLock m_Lock
            ' The query is deferred, so Count and Matches(0) each re-run it against m_Settings,
            ' which the lock keeps stable.
            Dim Matches = From setting As Setting In m_Settings Where setting.Ref_Setting_CD = GridName AndAlso setting.User_ID = UserID

            ' An existing layout row is overwritten in place, and ForceUpdate writes it back to
            ' the database.
            If Matches.Count > 0 Then
                Matches(0).Value_TX = GridXML
                Dim SettingIDLO = CStr(Matches(0).Setting_ID.Value)
                m_Settings.ForceUpdate()
                Return
            End If

            Dim newSetting As Setting = m_Settings.NewSetting
            newSetting.Ref_Setting_CD = GridName
            ' CDec throws if UserID is not numeric, before any new row is saved.
            newSetting.User_ID = CDec(UserID)
            newSetting.Value_TX = GridXML
            newSetting.Activ_YN = "Y"
            m_Settings.Update()
        End SyncLock

    End Sub

    ''' <summary>
    ''' Gets the system setting for the name provided.
    ''' </summary>
    ''' <param name="name">Name of the setting to retrieve (Ref_Setting_CD).</param>
    ''' <param name="storeID">A storeID may be provided to filter to a specific store setting.</param>
    ''' <param name="userID">A userID may be provided to filter to a specific user setting.</param>
    ''' <returns>Setting if found. Setting is an empty Setting if not found.</returns>
    Public Function GetSettingNoSettingGroup(name As String, Optional storeID As Decimal = -1, Optional userID As Decimal = -1) As Setting
        ' Precedence is an exact store-and-user match first, then a store match, then a user
        ' match, then a global row whose store and user are empty or zero. Example: storeID 3,
        ' userID -1, rows [global, store 3 with user 7]: the global row goes to globalSetting, the
        ' second row goes to storeSetting, and the store row is returned. Name comparison is
        ' case-sensitive.
        SyncLock m_Lock
            Try
                If m_Settings IsNot Nothing Then
                    Dim storeSetting As Setting = Nothing
                    Dim userSetting As Setting = Nothing
                    Dim globalSetting As Setting = Nothing
                    For Each setting As Setting In m_Settings
                        If setting.Ref_Setting_CD IsNot Nothing AndAlso setting.Ref_Setting_CD = name Then
                            ' IsNumeric(Nothing) is False, so rows without a Store_ID or User_ID
                            ' never satisfy the store or user tests.
                            If storeID >= 0 AndAlso userID >= 0 AndAlso setting.Store_ID.HasValue AndAlso IsNumeric(setting.Store_ID) AndAlso setting.Store_ID = storeID AndAlso
                                setting.User_ID.HasValue AndAlso IsNumeric(setting.User_ID) AndAlso setting.User_ID = userID Then
                                Return setting
                            ElseIf storeID >= 0 AndAlso setting.Store_ID.HasValue AndAlso IsNumeric(setting.Store_ID) AndAlso setting.Store_ID = storeID Then
                                storeSetting = setting
                            ElseIf userID >= 0 AndAlso setting.User_ID.HasValue AndAlso IsNumeric(setting.User_ID) AndAlso setting.User_ID = userID Then
                                userSetting = setting
                            ElseIf storeID < 0 AndAlso userID < 0 AndAlso (setting.Store_ID Is Nothing OrElse setting.Store_ID = 0) AndAlso (setting.User_ID Is Nothing OrElse setting.User_ID = 0) Then
                                Return setting
                            ElseIf (setting.Store_ID Is Nothing OrElse setting.Store_ID = 0) AndAlso (setting.User_ID Is Nothing OrElse setting.User_ID = 0) Then
                                globalSetting = setting
                            End If
                        End If
                    Next
                    If storeSetting IsNot Nothing Then
                        Return storeSetting
                    End If
                    If userSetting IsNot Nothing Then
                        Return userSetting
                    End If
                    If globalSetting IsNot Nothing Then
                        Return globalSetting
                    End If
                End If
            Catch ex As Exception
                ' A failure is logged and falls through to an empty Setting, so callers always get
                ' a non-Nothing result.
                Logging.WriteException($"Exception while getting setting: {name}", ex, m_DataManager)
            End Try
            Return New Setting
        End SyncLock
    End Function

    ''' <summary>
    ''' Gets the system setting for the name provided.
    ''' </summary>
    ''' <param name="name">Name of the setting to retrieve (Ref_Setting_CD).</param>
    ''' <param name="settingGroup">A settingGroupCode may be provided to get the most specific setting within 
    ''' that settingGroup first. A null value will use the highest available setting with matching name.</param>
    ''' <returns>Setting if found. Setting is an empty Setting if not found.</returns>
    Public Function GetSetting(name As String, Optional settingGroup As String = Nothing, Optional storeId As Decimal = -1) As Setting
        ' Three modes are possible. With a store id and no group, store rows are searched. With a
        ' group, the store id is ignored. With neither, the first row by name is returned. All
        ' name comparisons are case-insensitive.
        SyncLock m_Lock
            If storeId > -1 AndAlso settingGroup Is Nothing Then
                If m_Settings IsNot Nothing Then
                    Dim globalSetting As Setting = Nothing
                    For Each setting As Setting In m_Settings
                        ' Only rows with a Store_ID get here, because IsNumeric(Nothing) is False.
                        ' Example: name "X" with storeId 2 and rows [global, store 5, store 2]
                        ' returns the store 2 row, while storeId 9 returns the global row.
                        If setting.Ref_Setting_CD IsNot Nothing AndAlso setting.Ref_Setting_CD.ToUpper = name.ToUpper AndAlso IsNumeric(setting.Store_ID) Then
                            If setting.Store_ID.Value = storeId Then
                                Return setting
                            End If
                        End If
                        If setting.Ref_Setting_CD IsNot Nothing AndAlso setting.Ref_Setting_CD.ToUpper = name.ToUpper Then
                            ' Rows for other stores are never used as a fallback; only a row with
                            ' no store qualifies, and the last such row wins.
                            If setting.Store_ID Is Nothing Then
                                globalSetting = setting
                            End If
                        End If
                    Next
                    If globalSetting IsNot Nothing Then
                        Return globalSetting
                    End If
                    Return New Setting
                End If

            ElseIf m_Settings IsNot Nothing AndAlso settingGroup IsNot Nothing Then
                Dim nameOnlySetting As Setting = Nothing
                For Each setting As Setting In m_Settings
                    ' A row in the requested group returns at once. Otherwise the last row with
                    ' the name, in any group, is kept as the fallback.
                    If setting.Ref_Setting_CD IsNot Nothing AndAlso setting.Ref_Setting_CD.ToUpper = name.ToUpper AndAlso
                    Not String.IsNullOrEmpty(setting.Setting_Group_CD) AndAlso setting.Setting_Group_CD.ToUpper = settingGroup.ToUpper Then
                        Return setting
                    End If
                    If setting.Ref_Setting_CD IsNot Nothing AndAlso setting.Ref_Setting_CD.ToUpper = name.ToUpper Then
                        nameOnlySetting = setting
                    End If
                Next
                If nameOnlySetting IsNot Nothing Then
                    Return nameOnlySetting
                End If
                Return New Setting
            ElseIf m_Settings IsNot Nothing Then
                ' No store, user or group is checked here, so the first row with the name wins
                ' even if it belongs to a particular store or user.
                For Each setting As Setting In m_Settings
                    If setting.Ref_Setting_CD IsNot Nothing AndAlso setting.Ref_Setting_CD.ToUpper = name.ToUpper Then
                        Return setting
                    End If
                Next
            End If

            ' Also reached in store mode when m_Settings is Nothing.
            Return New Setting
        End SyncLock
    End Function

    ''' <summary>
    ''' Writes a setting to the most appropriate, active Setting record matching key, storeId, and userId. If there
    ''' is no match found, a new setting is created. If multiple matches are found for the key, storeId, and userId,
    ''' an exception is thrown.
    ''' </summary>
    ''' <param name="key">Ref_Setting_CD of the Setting record.</param>
    ''' <param name="value">Value to be saved.</param>
    ''' <param name="storeId">StoreId to be saved with the setting. 0 should pass null.</param>
    ''' <param name="userId">UserId to be saved with the setting. 0 should pass null.</param>
    Public Sub WriteSetting(key As String, value As Object, Optional storeId As Nullable(Of Decimal) = Nothing, Optional userId As Nullable(Of Decimal) = Nothing)
        Dim setting As String
        Try
            ' DirectCast succeeds only for a String or Nothing, so any other type, such as an
            ' Integer, raises an ArgumentException that names the type.
            setting = DirectCast(value, String)
        Catch
            Throw New ArgumentException("The provided value was an invalid type: " & value.GetType.Name)
        End Try

        ' The argument's static type is String here, so this calls the String overload rather than
        ' recursing.
        WriteSetting(key, setting, storeId, userId)
    End Sub

    ''' <summary>
    ''' Writes a setting to the most appropriate, active Setting record matching key, storeId, and userId. If there
    ''' is no match found, a new setting is created. If multiple matches are found for the key, storeId, and userId,
    ''' an exception is thrown.
    ''' </summary>
    ''' <param name="key">Ref_Setting_CD of the Setting record.</param>
    ''' <param name="value">Value to be saved.</param>
    ''' <param name="storeId">StoreId to be saved with the setting. 0 should pass null.</param>
    ''' <param name="userId">UserId to be saved with the setting. 0 should pass null.</param>
    Public Sub WriteSetting(key As String, value As String, Optional storeId As Nullable(Of Decimal) = Nothing, Optional userId As Nullable(Of Decimal) = Nothing)
        ' This reads the database directly instead of the cache, so rows added since the last
        ' LoadSettings are also counted.
        Dim settings As New SettingCollection(m_DataManager)
        settings.Query.SetWhere_Ref_Setting_CD_Equals(key)
        settings.Query.SetWhere_Activ_YN_Equals("Y")
        ' An omitted store or user id adds no filter. Example: a key with active rows for stores 1
        ' and 2, written with no storeId, counts 2 and throws.
        If storeId.HasValue Then
            settings.Query.SetWhere_Store_ID_Equals(storeId.Value)
        End If
        If userId.HasValue Then
            settings.Query.SetWhere_User_ID_Equals(userId.Value)
        End If
        settings.LoadDataUsingQuery()

        If settings.Count = 1 Then
            settings(0).Value_TX = value
            settings.Update()
        ElseIf settings.Count = 0 Then
            Dim setting As Setting = settings.NewSetting
            setting.Ref_Setting_CD = key
            setting.Value_TX = value
            ' A new row stores the ids exactly as passed, so an omitted id is saved as Nothing.
            setting.Store_ID = storeId
            setting.User_ID = userId
            setting.Activ_YN = "Y"
            settings.Update()
        Else
            Throw New Exception("Multiple settings with the provided key exist.")
        End If

        ' The cached rows are updated in memory only, and new rows are not added to the cache.
        ' With no storeId or userId given, every cached row with the key is changed, whatever its
        ' store or user.
        If m_Settings IsNot Nothing Then
            For Each setting As Setting In m_Settings
                ' The key match ignores case here, while the database query used the key as given.
                If String.Equals(setting.Ref_Setting_CD, key, StringComparison.OrdinalIgnoreCase) Then
                    If storeId.HasValue AndAlso Not Nullable.Equals(setting.Store_ID, storeId) Then Continue For
                    If userId.HasValue AndAlso Not Nullable.Equals(setting.User_ID, userId) Then Continue For
                    setting.Value_TX = value
                End If
            Next
        End If
    End Sub

#Region "//Price settings"
    ''' <summary>
    ''' A constant that is not read from the Setting table.
    ''' </summary>
    Public ReadOnly Property HardCodedPriceStartDelay As Decimal
        Get
            Return -5
        End Get
    End Property
#End Region

    Public Sub LoadWebSettings()
        SyncLock m_Lock
            Try
                ' The new collection is only assigned after it loads, so a failure keeps the
                ' previous web settings, or Nothing on the first load.
                Dim settings As New WebIntegrationCollection(m_DataManager)
                settings.Query.SetWhere_Activ_YN_Equals("Y")
                settings.LoadDataUsingQuery()
                m_WebSettings = settings
            Catch ex As Exception
                Logging.WriteException("Error loading web settings.", ex, m_DataManager)
            End Try
        End SyncLock
    End Sub

    Public Function GetWebSetting(SettingName As String, IntegrationName As String) As String
        SyncLock m_Lock
            ' If the load fails, m_WebSettings stays Nothing, the result is String.Empty, and the
            ' next call tries to load again.
            If m_WebSettings Is Nothing Then LoadWebSettings()

            Dim Result As String = String.Empty
            If Not String.IsNullOrEmpty(SettingName) AndAlso m_WebSettings IsNot Nothing Then
                For Each setting As WebIntegration In m_WebSettings
                    ' Integration names are matched case-sensitively. SettingName is upper-cased,
                    ' so any casing of the listed names works.
                    If setting.Integration_Name_TX = IntegrationName Then
                        Select Case SettingName.ToUpper
                            Case "WEBCARTAPIKEY"
                                Result = setting.API_Key_TX
                            Case "WEBCARTAPIACCESSTOKEN"
                                Result = setting.API_Access_Token_TX
                            Case "WEBCARTDOWNLOADORDERSTATUSES"
                                Result = setting.Download_Order_Statuses_TX
                            Case "WEBCARTSENDPRODUCTEXPIRATIONDATES"
                                Result = setting.Send_Product_Exp_Dates_YN
                            Case "WEBCARTTYPE"
                                Result = setting.Web_Type_CD
                            Case "WEBCARTURL"
                                Result = setting.URL_TX
                            Case "WEBCARTUSELASTSYNCDATE"
                                Result = setting.Use_Last_Sync_Date_YN
                            Case "WEBCARTUSER"
                                Result = setting.User_TX
                            Case "WEBIMAGEMAXSIZE"
                                Result = setting.Web_Image_Max_Size_TX
                            Case "WEBIMAGESTORAGEPATH"
                                Result = setting.Web_Image_Storage_Path_TX
                            Case "WEBORDERINVOICEPREFIX"
                                Result = setting.Web_Order_Prefix_TX
                            Case "WEBSTOREID"
                                Result = setting.Web_Store_ID.ToString
                            Case "WEBSTORESTATUSMAP"
                                Result = setting.Web_Store_Status_Map_TX
                            Case "WEBSYNCFILEEXPORTPATH"
                                Result = setting.Sync_File_Export_Path_TX
                        End Select
                        ' Only the first row for the integration is read. An unknown SettingName
                        ' still stops the loop and returns String.Empty.
                        Exit For
                    End If
                Next
            End If

            Return Result
        End SyncLock
    End Function

#Region "//Web Settings"
    Public ReadOnly Property WebCartUrl(Optional IntegrationName As String = Nothing) As String
        Get
            Try
                Dim Result As String = String.Empty
                ' Without an integration name, the web integration table is skipped entirely.
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    Result = GetWebSetting("WebCartUrl", IntegrationName)
                End If

                If String.IsNullOrEmpty(Result) Then
                    ' This falls back when the integration's value is Nothing or empty. GetSetting
                    ' with just a name returns the first active row with that code, whatever its
                    ' store.
                    Result = GetSetting("WebCartUrl").Value_TX
                End If

                ' An empty Setting or a row with no text yields Nothing, which becomes
                ' String.Empty so callers never receive Nothing.
                If Result Is Nothing Then
                    Result = String.Empty
                End If

                Return Result
            Catch ex As Exception
                Logging.WriteException("WebCartUrl setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    Public ReadOnly Property WebCartUser(Optional IntegrationName As String = Nothing) As String
        Get
            Try
                Dim Result As String = String.Empty
                ' This uses the same integration-then-general-setting fallback as WebCartUrl,
                ' keyed on WebCartUser.
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    Result = GetWebSetting("WebCartUser", IntegrationName)
                End If

                If String.IsNullOrEmpty(Result) Then
                    Result = GetSetting("WebCartUser").Value_TX
                End If

                If Result Is Nothing Then
                    Result = String.Empty
                End If

                Return Result
            Catch ex As Exception
                ' Any exception is logged and reported to the caller as an empty string.
                Logging.WriteException("WebCartUser setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

#End Region
End Class
