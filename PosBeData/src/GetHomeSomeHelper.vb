' Builds a CSV export of web-flagged items for each active store and either saves it locally or
' passes it to a GetHomeSome exchange object for upload with the web cart URL, user, API key and
' port 22. Callers go through CreateCSVFiles or UploadCSVAndGetFileContent, which walk the store
' list from GetStoreIDAndNames and, per store, query items, build the CSV text and name the file.
' The WebSyncSendSales setting picks both the query view and the CSV layout, so the two always
' match. Every log line goes to the Logging file and the LogMessage event, and the exchange
' object's own messages are routed through the same path.
Imports StoreLiveWebXChange
Imports StoreLiveXChange
Imports GalriVik
Imports PosCommon
Imports System.Text
Imports Renci.SshNet
Imports System.IO

Public Class GetHomeSomeHelper
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Key for every per-integration settings lookup (export path, cart URL, user, API key); the
    ''' constructor turns Nothing into String.Empty.
    ''' </summary>
    Private m_WebIntegration As String
    ''' <summary>
    ''' Passed to each upload call; 22 is the standard SSH/SFTP port.
    ''' </summary>
    Private ReadOnly SFTPport As Integer = 22

    ''' <summary>
    ''' Raised by WriteLogMessage after the message is written to the log file.
    ''' </summary>
    Public Event LogMessage(msg As String)

    Sub New(dm As DataManager, IntegrationName As String)
        m_DataManager = dm
        ' Normalising Nothing to String.Empty means the settings lookups never receive Nothing as
        ' the integration name.
        If (Not String.IsNullOrEmpty(IntegrationName)) Then
            m_WebIntegration = IntegrationName
        Else
            m_WebIntegration = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' When filepath is Nothing or empty it falls back to the integration's export path setting;
    ''' saveFile applies to every store and chooses a local save over an upload.
    ''' </summary>
    Public Sub CreateCSVFiles(Optional ByVal filepath As String = Nothing, Optional saveFile As Boolean = False)
        If (String.IsNullOrEmpty(filepath)) Then
            filepath = m_DataManager.Settings.WebSyncFileExportPath(m_WebIntegration)
        End If

        ' One failing store ends the loop for all later stores; the exception is only written to
        ' the log and never reaches the caller.
        Try
            Dim storeIDandNames = GetStoreIDAndNames()
            For Each store In storeIDandNames
                Me.CreateCSVFile(store.Key, filepath, store.Value, saveFile)
            Next
        Catch ex As Exception
            Logging.WriteException("Failed to Create CSV File.", ex, m_DataManager)
        End Try
    End Sub

    ''' <summary>
    ''' Uploads one CSV per active store and returns a map of file name to CSV text. Stores with no
    ''' items are left out, and after an exception the map holds only the stores finished before it.
    ''' </summary>
    Public Function UploadCSVAndGetFileContent(Optional ByVal filepath As String = Nothing) As Dictionary(Of String, String)
        Dim FileNameAndContents As New Dictionary(Of String, String)

        If (String.IsNullOrEmpty(filepath)) Then
            filepath = m_DataManager.Settings.WebSyncFileExportPath(m_WebIntegration)
        End If

        Try
            Dim storeIDandNames = GetStoreIDAndNames()
            Dim getSales As Boolean = m_DataManager.Settings.WebSyncSendSales
            For Each store In storeIDandNames
                WriteLogMessage($"Retrieving item data for store ""{store.Value}"".")
                Dim itemData = getItemData(store.Key, getSales)
                WriteLogMessage($"Retrieved {itemData.Count} items. Loading item data...")
                ' A store with no matching items gets no file, no upload and no entry in the
                ' result.
                If (itemData.Count > 0) Then
                    Dim csvContents As String
                    If getSales Then
                        csvContents = getFileContents(itemData)
                    Else
                        csvContents = getFileContentsNoSales(itemData)
                    End If
                    Dim xchange As New GetHomeSome()
                    AddHandler xchange.LogMessage, AddressOf WriteLogMessage
                    WriteLogMessage("Uploading CSV file...")
                    Dim csvFileName As String = getCSVFileName(store.Value)
                    xchange.CreateAndUploadCSVFile(csvContents, filepath, csvFileName, m_DataManager.Settings.WebCartUrl(m_WebIntegration), SFTPport, m_DataManager.Settings.WebCartUser(m_WebIntegration), m_DataManager.Settings.WebCartAPIKey(m_WebIntegration))
                    ' Two stores whose names clean to the same text on the same day get the same
                    ' file name; Add then throws, and the Catch below ends the loop.
                    FileNameAndContents.Add(csvFileName, csvContents)
                End If
            Next
        Catch ex As Exception
            WriteLogMessage("Failed to Create CSV File! See log file for more details.")
            Logging.WriteException("Failed to Create CSV File.", ex, m_DataManager)
        End Try

        Return FileNameAndContents
    End Function

    ''' <summary>
    ''' Does the per-store work for CreateCSVFiles; an exception here goes to that method's Catch.
    ''' </summary>
    Private Sub CreateCSVFile(ByVal Store_ID As Integer, ByVal filepath As String, ByVal storeName As String, Optional saveFile As Boolean = False)
        WriteLogMessage($"Retrieving item data for store ""{storeName}"".")
        Dim getSales As Boolean = m_DataManager.Settings.WebSyncSendSales
        Dim itemData = getItemData(Store_ID, getSales)
        If (itemData.Count > 0) Then
            ' The If operator evaluates only the chosen branch, so only one CSV builder runs.
            Dim csvContents As String = If(getSales, getFileContents(itemData), getFileContentsNoSales(itemData))
            Dim xchange As New GetHomeSome()
            AddHandler xchange.LogMessage, AddressOf WriteLogMessage
            Dim csvFileName As String = getCSVFileName(storeName)
            If saveFile Then
                WriteLogMessage("Creating CSV file...")
                xchange.CreateCSVFile(csvContents, filepath, csvFileName)
            Else
                WriteLogMessage("Uploading CSV file...")
                xchange.CreateAndUploadCSVFile(csvContents, filepath, csvFileName, m_DataManager.Settings.WebCartUrl(m_WebIntegration), SFTPport, m_DataManager.Settings.WebCartUser(m_WebIntegration), m_DataManager.Settings.WebCartAPIKey(m_WebIntegration))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Strips characters that are not allowed in Windows file names (plus the apostrophe), splits
    ''' on spaces, upper-cases each word with a trailing hyphen and appends the date. For example,
    ''' "Main St / East" becomes MAIN-ST-EAST- followed by today's month-day-year and ".csv".
    ''' </summary>
    Private Function getCSVFileName(ByVal storeName As String) As String
        Dim FileName As String = ""

        storeName = storeName.Replace("\", "")
        storeName = storeName.Replace("/", "")
        storeName = storeName.Replace(":", "")
        storeName = storeName.Replace("*", "")
        storeName = storeName.Replace("?", "")
        storeName = storeName.Replace("""", "")
        storeName = storeName.Replace("<", "")
        storeName = storeName.Replace(">", "")
        storeName = storeName.Replace("|", "")
        storeName = storeName.Replace("'", "")

        ' RemoveEmptyEntries drops runs of spaces, including the gaps left by removed characters.
        ' A name of only stripped characters yields just the date and ".csv".
        Dim parts() As String = storeName.Split(New Char() {" "}, StringSplitOptions.RemoveEmptyEntries)
        If parts.Count > 0 Then
            For Each part In parts
                FileName += part.ToUpper & "-"
            Next
        End If

        ' The local date is used, so repeated runs on one day give the same name for a store.
        FileName += DateTime.Now.ToString("MM-dd-yyyy") & ".csv"

        Return FileName
    End Function

    ''' <summary>
    ''' Loads the web items (Web_Item_YN = "Y") for one store. A storeID of zero or less skips the
    ''' store filter and returns items for all stores.
    ''' </summary>
    Private Function getItemData(ByVal storeID As Integer, ByVal getSales As Boolean) As V_WebItemsWithSalesCollection
        Dim col = New V_WebItemsWithSalesCollection(m_DataManager)
        col.Query.SetWhere_Web_Item_YN_Equals("Y")
        If storeID > 0 Then col.Query.SetWhere_Store_ID_Equals(CStr(storeID))
        If Not getSales Then
            ' Without sales, rows are read from the no-sales view instead. getFileContentsNoSales
            ' then leaves out the four past-day sales columns.
            col.Query.DataQuery.SelectStr = "select * from V_Web_Items_No_sales "
        End If
        col.Query.Timeout = 600
        col.LoadDataUsingQuery()

        Return col
    End Function

    ''' <summary>
    ''' Builds a 22-column CSV: a quoted header, then one CRLF-terminated row per item with every
    ''' value in double quotes. Free-text fields pass through RemoveWhitespace so an embedded line
    ''' break cannot split a row.
    ''' </summary>
    Private Function getFileContents(ByVal col As V_WebItemsWithSalesCollection) As String
        Dim fileContents As String

        Dim stringbuilder As New StringBuilder()
        stringbuilder.Append("""Item_ID"",""Name_TX"",""Tax_YN"",""Web_Item_YN"",""Dept_Name_TX"",""Size_TX"",""Unit_Name_TX"",""Store_ID"",""Deposit_Item_Price_NR"",""Tax_Rate_NR"",""Unit_Price_NR"",""Sale_Price_NR"",""Last_Sale_DT"",""Past_1_Day_Sales_NR"",""Past_7_Day_Sales_NR"",""Past_30_Day_Sales_NR"",""Past_60_Day_Sales_NR"",""On_Sale_YN"",""Start_Time_DT"",""End_Time_DT"",""Ingredients_TX"",""UPC_TX""" & vbCrLf)
        If col.Count > 0 Then
            For Each itemdata In col
                stringbuilder.Append("""" & itemdata.Item_ID & """,")
                stringbuilder.Append("""" & RemoveWhitespace(itemdata.Name_TX) & """,")
                stringbuilder.Append("""" & itemdata.Tax_YN & """,")
                stringbuilder.Append("""" & itemdata.Web_Item_YN & """,")
                stringbuilder.Append("""" & RemoveWhitespace(itemdata.Dept_Name_TX) & """,")
                stringbuilder.Append("""" & RemoveWhitespace(itemdata.Size_TX) & """,")
                stringbuilder.Append("""" & RemoveWhitespace(itemdata.Unit_Name_TX) & """,")
                stringbuilder.Append("""" & itemdata.Store_ID & """,")
                ' Each nullable numeric is written as 0 when it has no value, after being
                ' converted to Double.
                stringbuilder.Append("""" & CType(If(itemdata.Deposit_Item_Price_NR.HasValue, itemdata.Deposit_Item_Price_NR.GetValueOrDefault, 0), Double) & """,")
                stringbuilder.Append("""" & CType(If(itemdata.Tax_Rate_NR.HasValue, itemdata.Tax_Rate_NR.GetValueOrDefault, 0), Double) & """,")
                stringbuilder.Append("""" & CType(If(itemdata.Unit_Price_NR.HasValue, itemdata.Unit_Price_NR.GetValueOrDefault, 0), Double) & """,")
                stringbuilder.Append("""" & CType(If(itemdata.Sale_Price_NR.HasValue, itemdata.Sale_Price_NR.GetValueOrDefault, 0), Double) & """,")
                stringbuilder.Append("""" & itemdata.Last_Sale_DT & """,")
                stringbuilder.Append("""" & CType(If(itemdata.Past_1_Day_Sales_NR.HasValue, itemdata.Past_1_Day_Sales_NR.GetValueOrDefault, 0), Double) & """,")
                stringbuilder.Append("""" & CType(If(itemdata.Past_7_Day_Sales_NR.HasValue, itemdata.Past_7_Day_Sales_NR.GetValueOrDefault, 0), Double) & """,")
                stringbuilder.Append("""" & CType(If(itemdata.Past_30_Day_Sales_NR.HasValue, itemdata.Past_30_Day_Sales_NR.GetValueOrDefault, 0), Double) & """,")
                stringbuilder.Append("""" & CType(If(itemdata.Past_60_Day_Sales_NR.HasValue, itemdata.Past_60_Day_Sales_NR.GetValueOrDefault, 0), Double) & """,")
                stringbuilder.Append("""" & itemdata.On_Sale_YN & """,")
                stringbuilder.Append("""" & itemdata.Start_Time_DT & """,")
                stringbuilder.Append("""" & itemdata.End_Time_DT & """,")
                stringbuilder.Append("""" & RemoveWhitespace(itemdata.Ingredients_TX) & """,")
                ' The final field has no trailing comma, so each row has 22 values to match the
                ' header.
                stringbuilder.Append("""" & itemdata.UPC_TX & """")
                stringbuilder.Append(vbCrLf)
            Next
            fileContents = stringbuilder.ToString()
            ' Drops the CRLF after the last row so the text does not end with an empty line. For a
            ' header and two rows, the text ends right after the second row's UPC field.
            fileContents = fileContents.Remove(fileContents.LastIndexOf(vbCrLf))
        Else
            ' An empty collection yields an empty string, with no header row.
            fileContents = ""
        End If

        Return fileContents
    End Function

    ''' <summary>
    ''' Same layout as getFileContents without the four Past_*_Day_Sales_NR columns, giving 18
    ''' columns. The header and the per-row appends must stay in the same order.
    ''' </summary>
    Private Function getFileContentsNoSales(ByVal col As V_WebItemsWithSalesCollection) As String
        Dim fileContents As String

        Dim stringbuilder As New StringBuilder()
        stringbuilder.Append("""Item_ID"",""Name_TX"",""Tax_YN"",""Web_Item_YN"",""Dept_Name_TX"",""Size_TX"",""Unit_Name_TX"",""Store_ID"",""Deposit_Item_Price_NR"",""Tax_Rate_NR"",""Unit_Price_NR"",""Sale_Price_NR"",""Last_Sale_DT"",""On_Sale_YN"",""Start_Time_DT"",""End_Time_DT"",""Ingredients_TX"",""UPC_TX""" & vbCrLf)
        If col.Count > 0 Then
            For Each itemdata In col
                stringbuilder.Append("""" & itemdata.Item_ID & """,")
                stringbuilder.Append("""" & RemoveWhitespace(itemdata.Name_TX) & """,")
                stringbuilder.Append("""" & itemdata.Tax_YN & """,")
                stringbuilder.Append("""" & itemdata.Web_Item_YN & """,")
                stringbuilder.Append("""" & RemoveWhitespace(itemdata.Dept_Name_TX) & """,")
                stringbuilder.Append("""" & RemoveWhitespace(itemdata.Size_TX) & """,")
                stringbuilder.Append("""" & RemoveWhitespace(itemdata.Unit_Name_TX) & """,")
                stringbuilder.Append("""" & itemdata.Store_ID & """,")
                stringbuilder.Append("""" & CType(If(itemdata.Deposit_Item_Price_NR.HasValue, itemdata.Deposit_Item_Price_NR.GetValueOrDefault, 0), Double) & """,")
                stringbuilder.Append("""" & CType(If(itemdata.Tax_Rate_NR.HasValue, itemdata.Tax_Rate_NR.GetValueOrDefault, 0), Double) & """,")
                stringbuilder.Append("""" & CType(If(itemdata.Unit_Price_NR.HasValue, itemdata.Unit_Price_NR.GetValueOrDefault, 0), Double) & """,")
                stringbuilder.Append("""" & CType(If(itemdata.Sale_Price_NR.HasValue, itemdata.Sale_Price_NR.GetValueOrDefault, 0), Double) & """,")
                stringbuilder.Append("""" & itemdata.Last_Sale_DT & """,")
                stringbuilder.Append("""" & itemdata.On_Sale_YN & """,")
                stringbuilder.Append("""" & itemdata.Start_Time_DT & """,")
                stringbuilder.Append("""" & itemdata.End_Time_DT & """,")
                stringbuilder.Append("""" & RemoveWhitespace(itemdata.Ingredients_TX) & """,")
                stringbuilder.Append("""" & itemdata.UPC_TX & """")
                stringbuilder.Append(vbCrLf)
            Next
            fileContents = stringbuilder.ToString()
            fileContents = fileContents.Remove(fileContents.LastIndexOf(vbCrLf))
        Else
            fileContents = ""
        End If

        Return fileContents
    End Function

    ''' <summary>
    ''' Maps Store_ID to Name_TX for stores with Activ_YN = "Y". A duplicate ID would make Add
    ''' throw, which the callers' Catch blocks absorb.
    ''' </summary>
    Private Function GetStoreIDAndNames() As Dictionary(Of Integer, String)

        Dim refstores As New RefStoreCollection(m_DataManager)
        refstores.Query.SetWhere_Activ_YN_Equals("Y")
        refstores.LoadDataUsingQuery()

        Dim storeresults As New Dictionary(Of Integer, String)

        If refstores.Count > 0 Then
            For Each store In refstores
                storeresults.Add(Convert.ToInt32(store.Store_ID.Value), store.Name_TX)
            Next
        End If

        Return storeresults
    End Function

    ''' <summary>
    ''' Removes only CR and LF characters and trims both ends; spaces and tabs inside the text are
    ''' kept. For example, "  Apple\r\nPie " becomes "ApplePie". Nothing and empty strings are
    ''' returned unchanged.
    ''' </summary>
    Private Function RemoveWhitespace(ByVal str As String) As String
        If Not str Is Nothing AndAlso str <> String.Empty Then
            str = str.Replace(vbCrLf, String.Empty)
            str = str.Replace(vbCr, String.Empty)
            str = str.Replace(vbLf, String.Empty)
            str = str.Trim()
        End If
        Return str
    End Function

    ''' <summary>
    ''' Sends each message to the log file first, then to any LogMessage subscribers, including
    ''' messages forwarded from the exchange objects.
    ''' </summary>
    Private Sub WriteLogMessage(ByVal msg As String)
        Logging.WriteMessage(msg, m_DataManager)
        RaiseEvent LogMessage(msg)
    End Sub

End Class
