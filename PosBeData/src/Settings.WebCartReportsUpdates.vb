' Exposes stored configuration as read-only properties of the partial Settings class, covering web
' cart integrations, reporting, auto-update, register balancing and export file paths. Each getter
' reads a setting through GetSetting and takes its Value_TX, then returns it as text, a Boolean, a
' number or a rewritten path. The integration-aware getters first try GetWebSetting with the
' integration name and fall back to the global setting when that yields nothing. Every getter
' wraps its work in Try/Catch and returns a fixed default on failure, some logging through
' Logging.WriteException with the shared m_DataManager. Nothing is cached, so each read performs
' the lookups again.
Imports FileHelpers
Imports Emitter
Imports System.IO
Imports System.Data.Common
Imports System.Data.SQLite
Imports PosBeData.SharedClasses
Imports PosBeData.PostgreSql
Imports System.Web
Partial Public Class Settings

#Region "Web Cart Properties"

    ''' <summary>
    ''' Resolves the key in two tiers: with an integration name, GetWebSetting is asked first, and
    ''' the global setting is used when no name is passed or that call gives Nothing or empty.
    ''' Nothing from either tier becomes an empty string, and any exception is logged and also
    ''' yields empty. Several later string properties follow this same shape.
    ''' </summary>
    Public ReadOnly Property WebCartAPIKey(Optional ByVal IntegrationName As String = Nothing) As String
        Get
            Try
                Dim val As String = String.Empty
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    val = GetWebSetting("WebCartAPIKey", IntegrationName)
                End If
                ' An empty per-integration value counts as unset, so an integration cannot
                ' override a global value with a blank one; e.g. GetWebSetting returning "" for
                ' "Shop2" still ends in the global lookup.
                If String.IsNullOrEmpty(val) Then
                    val = GetSetting("WebCartAPIKey", Nothing, -1D).Value_TX
                End If
                ' Guards against the global Value_TX being Nothing, so callers never get Nothing
                ' from this property.
                If val Is Nothing Then
                    val = String.Empty
                End If
                Return val
            Catch ex As Exception
                ' The failure is logged against m_DataManager and not rethrown, so callers only
                ' ever see the empty string.
                Logging.WriteException("WebCartAPIKey setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same two-tier lookup, Nothing guard and logged empty-string fallback as WebCartAPIKey,
    ''' applied to the access token.
    ''' </summary>
    Public ReadOnly Property WebCartAPIaccesstoken(Optional ByVal IntegrationName As String = Nothing) As String
        Get
            Try
                Dim val As String = String.Empty
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    val = GetWebSetting("WebCartAPIaccesstoken", IntegrationName)
                End If
                If String.IsNullOrEmpty(val) Then
                    val = GetSetting("WebCartAPIaccesstoken", Nothing, -1D).Value_TX
                End If
                If val Is Nothing Then
                    val = String.Empty
                End If
                Return val
            Catch ex As Exception
                Logging.WriteException("WebCartAPIaccesstoken setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same two-tier lookup; the cart type text is returned with its stored casing, so any
    ''' comparison by callers sees it exactly as saved.
    ''' </summary>
    Public ReadOnly Property WebCartType(Optional ByVal IntegrationName As String = Nothing) As String
        Get
            Try
                Dim val As String = String.Empty
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    val = GetWebSetting("WebCartType", IntegrationName)
                End If
                If String.IsNullOrEmpty(val) Then
                    val = GetSetting("WebCartType", Nothing, -1D).Value_TX
                End If
                If val Is Nothing Then
                    val = String.Empty
                End If
                Return val
            Catch ex As Exception
                Logging.WriteException("WebCartType setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property
    ''' <summary>
    ''' Two defaults differ here: a missing or empty setting returns an empty string, while only an
    ''' exception returns the built-in comma-separated list of three statuses.
    ''' </summary>
    Public ReadOnly Property WebCartDownloadOrderStatuses(Optional ByVal IntegrationName As String = Nothing) As String
        Get
            Try
                Dim val As String = String.Empty
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    val = GetWebSetting("WebCartDownloadOrderStatuses", IntegrationName)
                End If
                If String.IsNullOrEmpty(val) Then
                    val = GetSetting("WebCartDownloadOrderStatuses", Nothing, -1D).Value_TX
                End If
                If val Is Nothing Then
                    val = String.Empty
                End If
                Return val
            Catch ex As Exception
                Logging.WriteException("WebCartDownloadOrderStatuses setting not found", ex, m_DataManager)
                ' Reached only when a lookup throws; an empty stored value never gets this list.
                Return "processing,local-complete,bulk-delivery"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Permissive rule: any non-empty text other than N or FALSE, in any case, is True. Traces: "Y"
    ''' gives True, "0" gives True, "no" gives True, "n" gives False, "False" gives False, and empty
    ''' or Nothing gives False. Exceptions give False without logging.
    ''' </summary>
    Public ReadOnly Property WebCartSendProductExpirationDates(Optional ByVal IntegrationName As String = Nothing) As Boolean
        Get
            Try
                Dim val As String = String.Empty
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    val = GetWebSetting("WebCartSendProductExpirationDates", IntegrationName)
                End If
                If String.IsNullOrEmpty(val) Then
                    val = GetSetting("WebCartSendProductExpirationDates", Nothing, -1D).Value_TX
                End If

                ' String.IsNullOrEmpty is tested first, so ToUpper is never called on Nothing.
                If Not String.IsNullOrEmpty(val) AndAlso val.ToUpper <> "N" AndAlso val.ToUpper <> "FALSE" Then
                    Return True
                End If

                Return False

            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Same two-tier lookup, but parsed more strictly than WebCartSendProductExpirationDates, so
    ''' the same stored text can read differently: "0" is True there and False here.
    ''' </summary>
    Public ReadOnly Property WebCartUseLastSyncDate(Optional ByVal IntegrationName As String = Nothing) As Boolean
        Get
            Try
                Dim val As String = String.Empty
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    val = GetWebSetting("WebCartUseLastSyncDate", IntegrationName)
                End If
                If String.IsNullOrEmpty(val) Then
                    val = GetSetting("WebCartUseLastSyncDate", Nothing, -1D).Value_TX
                End If
                If val Is Nothing Then
                    val = String.Empty
                End If
                ' Y or YES, in any case, is True. Otherwise CBool accepts "True"/"False" in any case
                ' and numeric text ("0" is False, "1" is True). Empty text or words like "N" throw
                ' InvalidCastException, which the catch turns into False.
                If val.ToUpper = "Y" OrElse val.ToUpper = "YES" Then Return True
                Return CBool(val)

            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Get invoice prefix.
    ''' </summary>
    Public ReadOnly Property WebOrderInvoicePrefix(Optional ByVal IntegrationName As String = Nothing) As String
        Get
            ' Two-tier lookup on the upper-case key WEBORDERINVOICEPREFIX; unlike the web cart
            ' getters above, failures are not logged and simply return an empty string.
            Try
                Dim val As String = String.Empty
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    val = GetWebSetting("WEBORDERINVOICEPREFIX", IntegrationName)
                End If
                If String.IsNullOrEmpty(val) Then
                    val = GetSetting("WEBORDERINVOICEPREFIX", Nothing, -1D).Value_TX
                End If
                If val Is Nothing Then
                    val = String.Empty
                End If
                Return val

            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get WebStoreID.
    ''' </summary>
    Public ReadOnly Property WebStoreID(Optional ByVal IntegrationName As String = Nothing) As String
        Get
            ' Store id comes back exactly as stored from the two-tier lookup; Nothing becomes
            ' empty, and exceptions give empty without logging.
            Try
                Dim val As String = String.Empty
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    val = GetWebSetting("WebStoreID", IntegrationName)
                End If
                If String.IsNullOrEmpty(val) Then
                    val = GetSetting("WebStoreID", Nothing, -1D).Value_TX
                End If
                If val Is Nothing Then
                    val = String.Empty
                End If
                Return val

            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get WebImageStoragePath.
    ''' </summary>
    Public ReadOnly Property WebImageStoragePath(Optional ByVal IntegrationName As String = Nothing) As String
        Get
            ' Same two-tier lookup, but the result is upper-cased on return, e.g. a stored
            ' c:\images\web comes back as C:\IMAGES\WEB, so callers never see the original casing
            ' of this path.
            Try
                Dim val As String = String.Empty
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    val = GetWebSetting("WebImageStoragePath", IntegrationName)
                End If
                If String.IsNullOrEmpty(val) Then
                    val = GetSetting("WebImageStoragePath", Nothing, -1D).Value_TX
                End If
                If val Is Nothing Then
                    val = String.Empty
                End If
                Return val.ToUpper

            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The size limit is returned as upper-cased text rather than a number, e.g. "2mb" becomes
    ''' "2MB"; turning it into a number is left to the caller.
    ''' </summary>
    Public ReadOnly Property WebImageMaxSize(Optional ByVal IntegrationName As String = Nothing) As String
        Get
            Try
                Dim val As String = String.Empty
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    val = GetWebSetting("WebImageMaxSize", IntegrationName)
                End If
                If String.IsNullOrEmpty(val) Then
                    val = GetSetting("WebImageMaxSize", Nothing, -1D).Value_TX
                End If
                If val Is Nothing Then
                    val = String.Empty
                End If
                Return val.ToUpper

            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get WebStoreStatusMap.
    ''' </summary>
    Public ReadOnly Property WebStoreStatusMap(Optional ByVal IntegrationName As String = Nothing) As String
        Get
            ' Status map text is returned unparsed through the two-tier lookup; its format is not
            ' checked here.
            Try
                Dim val As String = String.Empty
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    val = GetWebSetting("WebStoreStatusMap", IntegrationName)
                End If
                If String.IsNullOrEmpty(val) Then
                    val = GetSetting("WebStoreStatusMap", Nothing, -1D).Value_TX
                End If
                If val Is Nothing Then
                    val = String.Empty
                End If
                Return val

            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get WebSyncFileExportPath.
    ''' </summary>
    Public ReadOnly Property WebSyncFileExportPath(Optional ByVal IntegrationName As String = Nothing) As String
        Get
            ' Export path via the two-tier lookup, returned with its casing unchanged, unlike
            ' WebImageStoragePath.
            Try
                Dim val As String = String.Empty
                If Not String.IsNullOrEmpty(IntegrationName) Then
                    val = GetWebSetting("WebSyncFileExportPath", IntegrationName)
                End If
                If String.IsNullOrEmpty(val) Then
                    val = GetSetting("WebSyncFileExportPath", Nothing, -1D).Value_TX
                End If
                If val Is Nothing Then
                    val = String.Empty
                End If
                Return val

            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get WebCartCodeSnippetsInstalled setting.
    ''' </summary>
    Public ReadOnly Property WebCartCodeSnippetsInstalled() As Boolean
        Get
            ' Global-only flag that defaults to True: empty text, and Nothing as well because the
            ' VB <> operator treats Nothing as equal to String.Empty, both give True; only N or
            ' FALSE in any case give False. An exception instead gives False, so a failed lookup
            ' and an unset value disagree.
            Try
                Dim val As String = GetSetting("WebCartCodeSnippetsInstalled", Nothing, -1D).Value_TX
                If val <> String.Empty Then
                    If val.ToUpper = "N" OrElse val.ToUpper = "FALSE" Then
                        Return False
                    End If
                End If
                Return True

            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary> 
    ''' Get WebCartDiscountItem setting.
    ''' </summary>
    Public ReadOnly Property WebCartDiscountItem() As String
        Get
            Try
                ' Returned raw with no Nothing guard, so a Nothing Value_TX reaches the caller as
                ' Nothing.
                Return GetSetting("WebCartDiscountItem", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("WebCartDiscountItem setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Should web orders be automatically closed?  Default to FALSE.
    ''' </summary>
    Public ReadOnly Property AutoCloseWebOrders() As Boolean
        Get
            Try
                Dim val As String = String.Empty
                ' Only TRUE, Y or YES, in any case, enable auto-close; "1", "on" or empty text all
                ' give False, and Nothing is checked before ToUpper so it also gives False.
                val = GetSetting("AUTOCLOSEWEBORDERS", Nothing, -1D).Value_TX
                If val IsNot Nothing Then
                    If (val.ToUpper = "TRUE") OrElse (val.ToUpper = "Y") OrElse (val.ToUpper = "YES") Then
                        Return True
                    End If
                End If
                Return False

            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get AutoCloseWebOrdersPymtCD.  Settings table has this value.
    ''' </summary>
    Public ReadOnly Property AutoCloseWebOrdersPymtCD() As String
        Get
            Try
                ' The stored payment code is returned as is, including empty or Nothing; "CC" is
                ' used only when the lookup throws.
                Return GetSetting("AutoCloseWebOrdersPymtCD", Nothing, -1D).Value_TX

            Catch ex As Exception
                Return "CC"
            End Try
        End Get
    End Property


#Region "Create/Update Web Customer In QB"

    Public ReadOnly Property SendWebCustomerstoQB() As Boolean
        Get
            Try
                Dim val As String = String.Empty
                ' Same TRUE/Y/YES rule as AutoCloseWebOrders, with False for every other value and
                ' for any exception.
                val = GetSetting("SENDWEBCUSTOMERSTOQB", Nothing, -1D).Value_TX
                If val IsNot Nothing Then
                    If (val.ToUpper = "TRUE") OrElse (val.ToUpper = "Y") OrElse (val.ToUpper = "YES") Then
                        Return True
                    End If
                End If
                Return False

            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Get WebCartKitchenPrinterGroups setting.
    ''' </summary>
    Public ReadOnly Property WebCartKitchenPrinterGroups() As String
        Get
            Try
                ' Group list returned raw and unparsed; exceptions give an empty string without
                ' logging.
                Return GetSetting("WebCartKitchenPrinterGroups", Nothing, -1D).Value_TX

            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get Sales Sync Flag setting.
    ''' </summary>
    Public ReadOnly Property WebSyncSendSales() As Boolean
        Get
            Try
                ' No Nothing guard: if Value_TX is Nothing, ToUpper throws NullReferenceException
                ' and the catch returns True. So an unset value turns sending on, while stored
                ' text such as N or 0 turns it off.
                Dim val As String = GetSetting("WebSyncSendSales", Nothing, -1D).Value_TX
                Return (val.ToUpper = "TRUE") OrElse (val.ToUpper = "Y") OrElse (val.ToUpper = "YES")
            Catch ex As Exception
                Logging.WriteException("WebSyncSendSales setting not found. Returning True", ex, m_DataManager)
                Return True

            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get ReportServerUrl setting.
    ''' </summary>
    Public ReadOnly Property ReportServerUrl() As String
        Get
            Try
                Dim val As String = GetSetting("REPORTSERVER", Nothing, -1D).Value_TX
                If m_DataManager.Is_SSH Then
                    val = val.Replace("http://", "").Replace("https://", "").Replace("HTTP://", "").Replace("HTTPS://", "")
                    ' If no slash remains after the scheme is removed, IndexOf returns -1 and
                    ' Substring throws ArgumentOutOfRangeException, so the catch logs and returns
                    ' an empty string.
                    val = val.Substring(val.IndexOf("/"))
                    val = "http://localhost:8000" + val
                End If
                Return val

            Catch ex As Exception
                Logging.WriteException("ReportServerUrl setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get DX ReportServerUrl setting.
    ''' </summary>
    Public ReadOnly Property DXReportServerUrl() As String
        Get
            Try
                ' Returned as stored; unlike ReportServerUrl, no Is_SSH rewrite is applied to this
                ' URL.
                Return GetSetting("DXREPORTSERVER", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("DXReportServerUrl setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get ReportWebServiceUrl setting.
    ''' </summary>
    Public ReadOnly Property ReportWebServiceUrl() As String
        Get
            Try
                ' Repeats the ReportServerUrl steps for the web service URL: under Is_SSH the path
                ' after the first slash is appended to the same local base, and a missing slash
                ' ends in the logged empty-string fallback.
                Dim val As String = GetSetting("REPORTSERVERWEBSERVICE", Nothing, -1D).Value_TX
                If m_DataManager.Is_SSH Then
                    val = val.Replace("http://", "").Replace("https://", "").Replace("HTTP://", "").Replace("HTTPS://", "")
                    val = val.Substring(val.IndexOf("/"))
                    val = "http://localhost:8000" + val
                End If
                Return val

            Catch ex As Exception
                Logging.WriteException("ReportServiceUrl setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get ReportServiceUserName setting.
    ''' </summary>
    Public ReadOnly Property ReportServiceUserName() As String
        Get
            Try
                ' The user name is returned as stored; failures are logged and give an empty
                ' string.
                Return GetSetting("REPORTSERVERUSERNAME", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("ReportServiceUserName setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get ReportServicePassword setting.
    ''' </summary>
    Public ReadOnly Property ReportServicePassword() As String
        Get
            Try
                ' The password text is returned as stored with no transformation; failures are
                ' logged and give an empty string.
                Return GetSetting("REPORTSERVERPASSWORD", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("ReportServicePassword setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get ReportFolder setting.
    ''' </summary>
    Public ReadOnly Property ReportsPathName() As String
        Get
            Try
                ' Folder text from the REPORTSPATH key, returned as stored; failures are logged
                ' and give an empty string.
                Return GetSetting("REPORTSPATH", Nothing, -1D).Value_TX
            Catch ex As Exception
                Logging.WriteException("ReportsPathName setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get DashboardReport setting.
    ''' </summary>
    Public ReadOnly Property DashboardReport() As String
        Get
            Try
                ' Strips the lowercase .rdl extension to leave a bare report name, e.g. Sales.rdl
                ' becomes Sales. The Replace is case-sensitive, so Sales.RDL is kept whole. A
                ' Nothing value and any exception both fall back to dashboard, but an empty stored
                ' string is returned empty.
                Dim val As String = GetSetting("DashboardReport", Nothing, -1D).Value_TX
                If val IsNot Nothing Then
                    val = val.Replace(".rdl", "")
                Else
                    Return "dashboard"
                End If

                Return val
            Catch ex As Exception
                Return "dashboard"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Are reports previewed on tablet devices or always printed?
    ''' </summary>
    Public ReadOnly Property PreviewTabletReports() As Boolean
        Get
            Try
                ' Defaults to previewing: a Nothing value makes ToUpper throw and the catch
                ' returns True, whereas stored text other than TRUE, Y or YES in any case gives
                ' False.
                Dim val = GetSetting("PreviewTabletReports", Nothing, -1D).Value_TX
                If (val.ToUpper = "TRUE") OrElse (val.ToUpper = "Y") OrElse (val.ToUpper = "YES") Then
                    Return True
                End If
                Return False
            Catch ex As Exception
                Return True
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get the log file path in the local settings folder.
    ''' </summary>
    Public ReadOnly Property LogFilePath As String
        Get
            Try
                ' No separator is inserted, so posbe.log is appended directly to SettingsFullPath;
                ' if reading that path throws, a fixed file on the C: drive is returned instead.
                Return LocalSettings.SettingsFullPath & "posbe.log"
            Catch ex As Exception
                Return "C:\PosBeErrorLog.txt"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get default department setting.
    ''' </summary>
    Public ReadOnly Property DefaultDept() As String
        Get
            Try
                ' Returned as stored; failures are logged and give an empty string.
                Return GetSetting("DEFAULTDEPT", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("Default Department setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get default category setting.
    ''' </summary>
    Public ReadOnly Property DefaultCategory() As String
        Get
            Try
                ' Returned as stored; failures are logged and give an empty string, as for
                ' DefaultDept.
                Return GetSetting("DEFAULTCATEGORY", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("Default Category setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get default description setting.
    ''' </summary>
    Public ReadOnly Property DefaultDescription() As String
        Get
            Try
                ' Returned as stored from the DEFAULTDESRIPTION key; failures are logged and give
                ' an empty string.
                Return GetSetting("DEFAULTDESRIPTION", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("Default Description setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get RefreshCacheTime setting.
    ''' </summary>
    Public ReadOnly Property RefreshCacheTime() As Decimal
        Get
            Try
                ' CType converts the text to Decimal and only positive values are kept. Traces:
                ' "600000" gives 600000, while "0" or "-5" give 300000; empty or non-numeric text
                ' throws InvalidCastException, which is logged and also yields 300000.
                Dim val As Decimal = CType(GetSetting("REFRESHCACHETIME", Nothing, -1D).Value_TX, Decimal)
                If val > 0 Then
                    Return val
                End If

                Return 300000

            Catch ex As Exception
                Logging.WriteException("RefreshCacheTime setting not found", ex, m_DataManager)
                Return 300000
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get UpdatePathName setting.
    ''' </summary>
    Public ReadOnly Property UpdatePathName() As String
        Get
            Try
                ' These path getters return Nothing, not an empty string, on failure, so callers
                ' must check for Nothing before using the result.
                Return GetSetting("UPDATEPATHNAME", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("UpdatePathName setting not found", ex, m_DataManager)
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get QBSYNCUPDATEPATHNAME setting.
    ''' </summary>
    Public ReadOnly Property QBSYNCUPDATEPATHNAME() As String
        Get
            Try
                ' Same contract as UpdatePathName: stored text on success, Nothing after a logged
                ' failure.
                Return GetSetting("QBSYNCUPDATEPATHNAME", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("QBSYNCUPDATEPATHNAME setting not found", ex, m_DataManager)
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get VersionFileName setting.
    ''' </summary>
    Public ReadOnly Property VersionFileName() As String
        Get
            Try
                ' Same contract as UpdatePathName: stored text on success, Nothing after a logged
                ' failure.
                Return GetSetting("VERSIONFILENAME", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("VersionFileName setting not found", ex, m_DataManager)
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get Update Folder setting.
    ''' </summary>
    Public ReadOnly Property UpdateFolder() As String
        Get
            Try
                ' Same contract as UpdatePathName: stored text on success, Nothing after a logged
                ' failure.
                Return GetSetting("UPDATEFOLDER", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("UpdateFolder setting not found", ex, m_DataManager)
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Gets indicator of PosBeAutoUpdate turned on or not.
    ''' </summary>
    Public ReadOnly Property AutoUpdate() As Boolean
        Get
            Try
                ' No Nothing guard: a Nothing value throws at ToUpper, is logged and gives False;
                ' otherwise only TRUE, Y or YES in any case turn auto-update on.
                Dim val As String = GetSetting("AUTOUPDATE", Nothing, -1D).Value_TX
                If (val.ToUpper = "TRUE") OrElse (val.ToUpper = "Y") OrElse (val.ToUpper = "YES") Then
                    Return True
                End If
                Return False

            Catch ex As Exception
                Logging.WriteException("AUTOUPDATE setting not found", ex, m_DataManager)
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Default date offset in days for register balancing.
    ''' </summary>
    Public ReadOnly Property RegBalDefaultDateOffset As Integer
        Get
            Try
                ' CInt parses and rounds the text: "3" gives 3, "-1" gives -1, "2.5" gives 2 and
                ' "3.5" gives 4 by banker's rounding; empty or non-numeric text throws and is
                ' caught.
                Return CInt(GetSetting("REGBALDEFAULTDATEOFFSET", Nothing, -1D).Value_TX)
            Catch ex As Exception
                Logging.WriteException("REGBALDEFAULTDATEOFFSET setting not found", ex, m_DataManager)
                ' If setting not created, just use default of today.
                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Regular Balance displays completed message upon completion when this setting is true.
    ''' </summary>
    Public ReadOnly Property RegBalShowCompleteMessage As Boolean
        Get
            Try
                ' Only TRUE in any case counts; Y and YES give False here, unlike most other flags
                ' in this class. A Nothing value throws at ToUpper and is logged.
                If GetSetting("REGBALSHOWCOMPLETEMESSAGE", Nothing, -1D).Value_TX.ToUpper = "TRUE" Then
                    Return True
                End If
                Return False
            Catch ex As Exception
                Logging.WriteException("REGBALSHOWCOMPLETEMESSAGE setting not found", ex, m_DataManager)
                ' If setting not created, just use default of false.
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get RegistrationKey setting.
    ''' </summary>
    Public ReadOnly Property RegistrationKey() As String
        Get
            Try
                ' Returned as stored, without trimming or case change; failures are logged and
                ' give an empty string.
                Return GetSetting("REGISTRATIONKEY", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("RegistrationKey setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Get the method of balancing drawers.
    ''' </summary>
    Public ReadOnly Property DrawerBalancing() As String
        Get
            Try
                ' The method name is upper-cased, e.g. register becomes REGISTER; any exception,
                ' including a Nothing value failing at ToUpper, falls back to REGISTER after
                ' logging.
                Return GetSetting("DRAWERBALANCING", Nothing, -1D).Value_TX.ToUpper

            Catch ex As Exception
                Logging.WriteException("DrawerBalancing setting not found", ex, m_DataManager)
                Return "REGISTER"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Where do we export the scale file?
    ''' </summary>
    Public ReadOnly Property ExportScaleFilePath As String
        Get
            Try
                ' Returned as stored; failures are logged and give an empty string.
                Return GetSetting("EXPORTSCALEFILEPATH", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("ExportScaleFilePath setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Where do we put the export file to communicate with the plumstore application?
    ''' </summary>
    Public ReadOnly Property PlumStoreFilePath As String
        Get
            Try
                ' Returned as stored; failures are logged and give an empty string.
                Return GetSetting("PLUMSTOREFILEPATH", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("PlumStoreFilePath setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Where do we put the communication log file used to communicate with the plumstore application?
    ''' </summary>
    Public ReadOnly Property PlumStoreLogFilePath As String
        Get
            Try
                ' Reads the EXPORTSCALELOGFILEPATH key, from the same family as
                ' ExportScaleFilePath, rather than a key named after this property; failures are
                ' logged and give an empty string.
                Return GetSetting("EXPORTSCALELOGFILEPATH", Nothing, -1D).Value_TX

            Catch ex As Exception
                Logging.WriteException("PlumStoreLogFilePath setting not found", ex, m_DataManager)
                Return String.Empty
            End Try
        End Get
    End Property

End Class
