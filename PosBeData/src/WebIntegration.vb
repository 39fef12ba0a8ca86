Imports GalriVik
Imports PosCommon

''' <summary>
''' One web integration record. It keeps three copies of its fields: current values, a snapshot
''' taken when editing starts, and the values at the last accept. It raises a change notification
''' only when a value really changes, and it can be loaded from, exported to and cloned through
''' dtoWebIntegration.
''' </summary>
Public Class WebIntegration
    Inherits BaseBizDataObject

#Region " Member Variables "

    ''' <summary>
    ''' Identifies the record across DTO round trips: GetDto copies it out, LoadDataFromDto copies
    ''' it in, and GetClone gives the copy a new one. Unlike the other properties, its setter raises
    ''' no change notification.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' Holds the most recent dtoWebIntegration tied to this record. LoadDataFromDto stores the
    ''' caller's instance here, and GetDto replaces it with a newly built one before filling and
    ''' returning it.
    ''' </summary>
    Private m_Dto As dtoWebIntegration

    ''' <summary>
    ''' Current values. Each field here has a matching Old and Org field. Adding a field means
    ''' updating the constructor, AcceptChanges, BeginEdit, CancelEdit, its property, its Original
    ''' property, LoadDataFromDto, GetDto and GetClone together.
    ''' </summary>
    Private m_Web_Integration_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' String fields in this group go through setters that test with String.IsNullOrEmpty and then
    ''' compare with String.Equals. Nothing and "" therefore count as one value, while any other
    ''' strings are compared exactly.
    ''' </summary>
    Private m_API_Key_TX As String
    Private m_Web_Type_CD As String
    Private m_URL_TX As String
    Private m_Use_Last_Sync_Date_YN As String
    Private m_User_TX As String
    Private m_Web_Image_Max_Size_TX As String
    Private m_Web_Image_Storage_Path_TX As String
    Private m_Web_Order_Prefix_TX As String
    ''' <summary>
    ''' Nullable(Of Decimal) fields, such as this one, Web_Integration_ID, Store_ID and UserID, use
    ''' setters that branch on HasValue. Clearing a value to Nothing counts as a change, and so does
    ''' setting a value over Nothing.
    ''' </summary>
    Private m_Web_Store_ID As Nullable(Of Decimal)
    Private m_Web_Store_Status_Map_TX As String
    Private m_Sync_File_Export_Path_TX As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Creat_DT and Mod_DT follow the same HasValue rules as the decimal fields. Nothing in this
    ''' class sets them from the clock, so they hold only what the constructor, a dto or a caller
    ''' supplies.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Download_Order_Statuses_TX As String
    Private m_Integration_Name_TX As String
    Private m_Send_Product_Exp_Dates_YN As String
    Private m_API_Access_Token_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_UserID As Nullable(Of Decimal)


    ''' <summary>
    ''' Edit snapshot, written by the first BeginEdit and copied back by CancelEdit.
    ''' </summary>
    Private m_OldWeb_Integration_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' These fields are written only inside the Not m_Editing branch of BeginEdit and read only by
    ''' CancelEdit. AcceptChanges, LoadDataFromDto and GetClone leave them as they are.
    ''' </summary>
    Private m_OldAPI_Key_TX As String
    Private m_OldWeb_Type_CD As String
    Private m_OldURL_TX As String
    Private m_OldUse_Last_Sync_Date_YN As String
    Private m_OldUser_TX As String
    Private m_OldWeb_Image_Max_Size_TX As String
    Private m_OldWeb_Image_Storage_Path_TX As String
    Private m_OldWeb_Order_Prefix_TX As String
    Private m_OldWeb_Store_ID As Nullable(Of Decimal)
    Private m_OldWeb_Store_Status_Map_TX As String
    Private m_OldSync_File_Export_Path_TX As String
    Private m_OldActiv_YN As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldDownload_Order_Statuses_TX As String
    Private m_OldIntegration_Name_TX As String
    Private m_OldSend_Product_Exp_Dates_YN As String
    Private m_OldAPI_Access_Token_TX As String
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldUserID As Nullable(Of Decimal)


    ''' <summary>
    ''' Values as of the last AcceptChanges, exposed read-only through the Original properties.
    ''' </summary>
    Private m_OrgWeb_Integration_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' These fields are written only by AcceptChanges and read only by the Original properties.
    ''' Setting properties or loading a dto does not move them unless AcceptChanges runs afterwards.
    ''' </summary>
    Private m_OrgAPI_Key_TX As String
    Private m_OrgWeb_Type_CD As String
    Private m_OrgURL_TX As String
    Private m_OrgUse_Last_Sync_Date_YN As String
    Private m_OrgUser_TX As String
    Private m_OrgWeb_Image_Max_Size_TX As String
    Private m_OrgWeb_Image_Storage_Path_TX As String
    Private m_OrgWeb_Order_Prefix_TX As String
    Private m_OrgWeb_Store_ID As Nullable(Of Decimal)
    Private m_OrgWeb_Store_Status_Map_TX As String
    Private m_OrgSync_File_Export_Path_TX As String
    Private m_OrgActiv_YN As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgDownload_Order_Statuses_TX As String
    Private m_OrgIntegration_Name_TX As String
    Private m_OrgSend_Product_Exp_Dates_YN As String
    Private m_OrgAPI_Access_Token_TX As String
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgUserID As Nullable(Of Decimal)


#End Region

#Region " AcceptChanges "

    ''' <summary>
    ''' Friend, so code in this assembly can set it without going through ParentList. CancelEdit
    ''' uses it to remove a new record from its list.
    ''' </summary>
    Friend m_ParentList As WebIntegrationCollection
    ''' <summary>
    ''' Overrides the base hook and sets two fields, leaving every other field at its prior value.
    ''' Example: on a record where both fields are Nothing, each assignment takes the first setter
    ''' branch, stores "Y" and notifies.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' Set through the properties, so listeners are notified whenever these differ from the
        ' current values.
        Me.Activ_YN = "Y"
        Me.Use_Last_Sync_Date_YN = "Y"
    End Sub

    ''' <summary>
    ''' Runs the base constructor and then the inherited LoadNew. GetClone builds its copy through
    ''' this constructor, so whatever LoadNew sets is the clone's starting state before the source
    ''' values are copied in through the setters.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.LoadNew()
    End Sub
    ''' <summary>
    ''' Parameters follow the order of the current-value fields, so callers that pass them by
    ''' position must be updated when a field is added or moved. DtoGUID, ParentList and IsDeleted
    ''' are not parameters. The base parameterless constructor still runs implicitly before this
    ''' body.
    ''' </summary>
    Public Sub New(ByVal nWeb_Integration_ID As Nullable(Of Decimal),
                   ByVal nAPI_Key_TX As String,
                   ByVal nWeb_Type_CD As String,
                   ByVal nURL_TX As String,
                   ByVal nUse_Last_Sync_Date_YN As String,
                   ByVal nUser_TX As String,
                   ByVal nWeb_Image_Max_Size_TX As String,
                   ByVal nWeb_Image_Storage_Path_TX As String,
                   ByVal nWeb_Order_Prefix_TX As String,
                   ByVal nWeb_Store_ID As Nullable(Of Decimal),
                   ByVal nWeb_Store_Status_Map_TX As String,
                   ByVal nSync_File_Export_Path_TX As String,
                   ByVal nActiv_YN As String,
                   ByVal nCreat_DT As Nullable(Of DateTime),
                   ByVal nCreat_BY As String,
                   ByVal nMod_DT As Nullable(Of DateTime),
                   ByVal nMod_BY As String,
                   ByVal nDownload_Order_Statuses_TX As String,
                   ByVal nIntegration_Name_TX As String,
                   ByVal nSend_Product_Exp_Dates_YN As String,
                   ByVal nAPI_Access_Token_TX As String,
                   ByVal nStore_ID As Nullable(Of Decimal),
                   ByVal nUserID As Nullable(Of Decimal))
        ' Fields are written directly, so no change notifications are raised. The Old and Org
        ' copies stay Nothing until BeginEdit or AcceptChanges runs. Unlike the parameterless
        ' constructor, this one does not call LoadNew.
        m_Web_Integration_ID = nWeb_Integration_ID
        m_API_Key_TX = nAPI_Key_TX
        m_Web_Type_CD = nWeb_Type_CD
        m_URL_TX = nURL_TX
        m_Use_Last_Sync_Date_YN = nUse_Last_Sync_Date_YN
        m_User_TX = nUser_TX
        m_Web_Image_Max_Size_TX = nWeb_Image_Max_Size_TX
        m_Web_Image_Storage_Path_TX = nWeb_Image_Storage_Path_TX
        m_Web_Order_Prefix_TX = nWeb_Order_Prefix_TX
        m_Web_Store_ID = nWeb_Store_ID
        m_Web_Store_Status_Map_TX = nWeb_Store_Status_Map_TX
        m_Sync_File_Export_Path_TX = nSync_File_Export_Path_TX
        ' Activ_YN and Use_Last_Sync_Date_YN are taken exactly as passed, including Nothing.
        ' Because these are direct field writes in the body, they overwrite anything the base
        ' constructor may have set earlier.
        m_Activ_YN = nActiv_YN
        ' Creat_DT and Mod_DT are stored as given, with no conversion of Kind or time zone.
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Download_Order_Statuses_TX = nDownload_Order_Statuses_TX
        m_Integration_Name_TX = nIntegration_Name_TX
        m_Send_Product_Exp_Dates_YN = nSend_Product_Exp_Dates_YN
        m_API_Access_Token_TX = nAPI_Access_Token_TX
        m_Store_ID = nStore_ID
        m_UserID = nUserID
    End Sub

    ''' <summary>
    ''' Plain accessor over m_ParentList, with no checks. Assigning a list here does not add this
    ''' record to it. In this class, the only use of the reference is CancelEdit removing a new
    ''' record from it.
    ''' </summary>
    Public Property ParentList As WebIntegrationCollection
        Get
            Return m_ParentList
        End Get
        Set(value As WebIntegrationCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies each current field into its Org counterpart and calls the base method last, so the
    ''' Original properties already report the accepted values while the base class runs. The Old
    ''' snapshot is not touched here, so an open edit keeps the snapshot that BeginEdit took.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgWeb_Integration_ID = m_Web_Integration_ID
        m_OrgAPI_Key_TX = m_API_Key_TX
        m_OrgWeb_Type_CD = m_Web_Type_CD
        m_OrgURL_TX = m_URL_TX
        m_OrgUse_Last_Sync_Date_YN = m_Use_Last_Sync_Date_YN
        m_OrgUser_TX = m_User_TX
        m_OrgWeb_Image_Max_Size_TX = m_Web_Image_Max_Size_TX
        m_OrgWeb_Image_Storage_Path_TX = m_Web_Image_Storage_Path_TX
        m_OrgWeb_Order_Prefix_TX = m_Web_Order_Prefix_TX
        m_OrgWeb_Store_ID = m_Web_Store_ID
        m_OrgWeb_Store_Status_Map_TX = m_Web_Store_Status_Map_TX
        m_OrgSync_File_Export_Path_TX = m_Sync_File_Export_Path_TX
        m_OrgActiv_YN = m_Activ_YN
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgDownload_Order_Statuses_TX = m_Download_Order_Statuses_TX
        m_OrgIntegration_Name_TX = m_Integration_Name_TX
        m_OrgSend_Product_Exp_Dates_YN = m_Send_Product_Exp_Dates_YN
        m_OrgAPI_Access_Token_TX = m_API_Access_Token_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgUserID = m_UserID
        ' Placed after the Org copies so that any base logic that runs on accept sees the Original
        ' values already updated.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Unlike AcceptChanges, this method does not call its base implementation. m_Editing is
    ''' inherited state: this class sets it here and clears it in CancelEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes a snapshot. A repeated call while already editing keeps
        ' the older snapshot, so CancelEdit returns to the state before the first call.
        If Not m_Editing Then
            m_OldWeb_Integration_ID = m_Web_Integration_ID
            m_OldAPI_Key_TX = m_API_Key_TX
            m_OldWeb_Type_CD = m_Web_Type_CD
            m_OldURL_TX = m_URL_TX
            m_OldUse_Last_Sync_Date_YN = m_Use_Last_Sync_Date_YN
            m_OldUser_TX = m_User_TX
            m_OldWeb_Image_Max_Size_TX = m_Web_Image_Max_Size_TX
            m_OldWeb_Image_Storage_Path_TX = m_Web_Image_Storage_Path_TX
            m_OldWeb_Order_Prefix_TX = m_Web_Order_Prefix_TX
            m_OldWeb_Store_ID = m_Web_Store_ID
            m_OldWeb_Store_Status_Map_TX = m_Web_Store_Status_Map_TX
            m_OldSync_File_Export_Path_TX = m_Sync_File_Export_Path_TX
            m_OldActiv_YN = m_Activ_YN
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldDownload_Order_Statuses_TX = m_Download_Order_Statuses_TX
            m_OldIntegration_Name_TX = m_Integration_Name_TX
            m_OldSend_Product_Exp_Dates_YN = m_Send_Product_Exp_Dates_YN
            m_OldAPI_Access_Token_TX = m_API_Access_Token_TX
            m_OldStore_ID = m_Store_ID
            m_OldUserID = m_UserID
        End If
        ' Set on every call, repeated ones included, so a single CancelEdit ends any number of
        ' nested BeginEdit calls at once.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Does not call the base CancelEdit. Example: BeginEdit while URL_TX is "a", then set URL_TX
    ''' to "b" (which notifies), then CancelEdit. The field is back to "a", but the last
    ''' notification listeners received was for the change to "b".
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' Fields are restored directly rather than through the properties, so listeners get no
            ' change notification for the rolled-back values.
            m_Web_Integration_ID = m_OldWeb_Integration_ID
            m_API_Key_TX = m_OldAPI_Key_TX
            m_Web_Type_CD = m_OldWeb_Type_CD
            m_URL_TX = m_OldURL_TX
            m_Use_Last_Sync_Date_YN = m_OldUse_Last_Sync_Date_YN
            m_User_TX = m_OldUser_TX
            m_Web_Image_Max_Size_TX = m_OldWeb_Image_Max_Size_TX
            m_Web_Image_Storage_Path_TX = m_OldWeb_Image_Storage_Path_TX
            m_Web_Order_Prefix_TX = m_OldWeb_Order_Prefix_TX
            m_Web_Store_ID = m_OldWeb_Store_ID
            m_Web_Store_Status_Map_TX = m_OldWeb_Store_Status_Map_TX
            m_Sync_File_Export_Path_TX = m_OldSync_File_Export_Path_TX
            m_Activ_YN = m_OldActiv_YN
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Download_Order_Statuses_TX = m_OldDownload_Order_Statuses_TX
            m_Integration_Name_TX = m_OldIntegration_Name_TX
            m_Send_Product_Exp_Dates_YN = m_OldSend_Product_Exp_Dates_YN
            m_API_Access_Token_TX = m_OldAPI_Access_Token_TX
            m_Store_ID = m_OldStore_ID
            m_UserID = m_OldUserID
        End If
        ' This runs whether or not an edit was open. A new object that has a parent list is
        ' removed from that list on any CancelEdit call.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
#End Region

#Region " Public Properties "
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The record's key. PkId returns this property, GetDto and GetClone copy it out, and
    ''' LoadDataFromDto writes it through this same setter like any other field.
    ''' </summary>
    Public Property Web_Integration_ID() As Nullable(Of Decimal)
        Get
            ' Returns the same value as the field; the branch only unwraps and rewraps it.
            If Not m_Web_Integration_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Web_Integration_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Only three cases store the value and notify: no value to a value, a value to no
            ' value, and one value to a different one. Nothing over Nothing and an equal value are
            ' ignored. Decimal equality ignores scale, so assigning 5.0 over a stored 5.00 keeps
            ' 5.00 and raises nothing.
            If Value.HasValue And Not m_Web_Integration_ID.HasValue Then
                m_Web_Integration_ID = Value
                ' The literal passed to NotifyPropertyChanged is the property's own name. Renaming
                ' the property without changing this string would send notifications under the old
                ' name.
                NotifyPropertyChanged("Web_Integration_ID")
            ElseIf m_Web_Integration_ID.HasValue And Not Value.HasValue Then
                m_Web_Integration_ID = Value
                NotifyPropertyChanged("Web_Integration_ID")
            ElseIf Value.HasValue AndAlso m_Web_Integration_ID.HasValue AndAlso Not Value.Equals(m_Web_Integration_ID) Then
                m_Web_Integration_ID = Value
                NotifyPropertyChanged("Web_Integration_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The value is kept exactly as given, with no trimming or checks. GetDto copies it into each
    ''' new dto, GetClone copies it into the clone, and OriginalAPI_Access_Token_TX's sibling
    ''' OriginalAPI_Key_TX keeps the accepted copy.
    ''' </summary>
    Public Property API_Key_TX() As String
        Get
            Return m_API_Key_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same value here. Assigning "" over
            ' Nothing, or Nothing over "", stores nothing and raises no notification, so the field
            ' keeps whichever of the two it already held. Non-empty values are compared with
            ' String.Equals, which is ordinal and case-sensitive, so "y" replacing "Y" is stored
            ' and notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_API_Key_TX) Then
                m_API_Key_TX = Value
                NotifyPropertyChanged("API_Key_TX")
            ElseIf Not String.IsNullOrEmpty(m_API_Key_TX) And String.IsNullOrEmpty(Value) Then
                m_API_Key_TX = Value
                NotifyPropertyChanged("API_Key_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_API_Key_TX) AndAlso Not Value.Equals(m_API_Key_TX) Then
                m_API_Key_TX = Value
                NotifyPropertyChanged("API_Key_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same comparison as API_Key_TX, so codes that differ only in case are different
    ''' values. Example: "abc" replacing "ABC" is stored and notifies, and the getter returns the
    ''' stored text unchanged.
    ''' </summary>
    Public Property Web_Type_CD() As String
        Get
            Return m_Web_Type_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Type_CD) Then
                m_Web_Type_CD = Value
                NotifyPropertyChanged("Web_Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Web_Type_CD) And String.IsNullOrEmpty(Value) Then
                m_Web_Type_CD = Value
                NotifyPropertyChanged("Web_Type_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Type_CD) AndAlso Not Value.Equals(m_Web_Type_CD) Then
                m_Web_Type_CD = Value
                NotifyPropertyChanged("Web_Type_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing is trimmed or validated. A string of one space is neither Nothing nor empty, so
    ''' assigning it over Nothing takes the first branch and is stored as a real value.
    ''' </summary>
    Public Property URL_TX() As String
        Get
            Return m_URL_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_URL_TX) Then
                m_URL_TX = Value
                NotifyPropertyChanged("URL_TX")
            ElseIf Not String.IsNullOrEmpty(m_URL_TX) And String.IsNullOrEmpty(Value) Then
                m_URL_TX = Value
                NotifyPropertyChanged("URL_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_URL_TX) AndAlso Not Value.Equals(m_URL_TX) Then
                m_URL_TX = Value
                NotifyPropertyChanged("URL_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults assigns "Y" here through this setter. The setter accepts any string, so values
    ''' other than "Y" and "N" are stored as given.
    ''' </summary>
    Public Property Use_Last_Sync_Date_YN() As String
        Get
            Return m_Use_Last_Sync_Date_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Use_Last_Sync_Date_YN) Then
                m_Use_Last_Sync_Date_YN = Value
                NotifyPropertyChanged("Use_Last_Sync_Date_YN")
            ElseIf Not String.IsNullOrEmpty(m_Use_Last_Sync_Date_YN) And String.IsNullOrEmpty(Value) Then
                m_Use_Last_Sync_Date_YN = Value
                NotifyPropertyChanged("Use_Last_Sync_Date_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Use_Last_Sync_Date_YN) AndAlso Not Value.Equals(m_Use_Last_Sync_Date_YN) Then
                m_Use_Last_Sync_Date_YN = Value
                NotifyPropertyChanged("Use_Last_Sync_Date_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the field unchanged, so GetDto receives "" or Nothing exactly as stored,
    ''' even though the setter treats the two as equal.
    ''' </summary>
    Public Property User_TX() As String
        Get
            Return m_User_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_User_TX) Then
                m_User_TX = Value
                NotifyPropertyChanged("User_TX")
            ElseIf Not String.IsNullOrEmpty(m_User_TX) And String.IsNullOrEmpty(Value) Then
                m_User_TX = Value
                NotifyPropertyChanged("User_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_User_TX) AndAlso Not Value.Equals(m_User_TX) Then
                m_User_TX = Value
                NotifyPropertyChanged("User_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as text, not as a number. The setter compares strings, so "100" and "0100" are
    ''' different values, and switching between them is stored and notifies.
    ''' </summary>
    Public Property Web_Image_Max_Size_TX() As String
        Get
            Return m_Web_Image_Max_Size_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Image_Max_Size_TX) Then
                m_Web_Image_Max_Size_TX = Value
                NotifyPropertyChanged("Web_Image_Max_Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Web_Image_Max_Size_TX) And String.IsNullOrEmpty(Value) Then
                m_Web_Image_Max_Size_TX = Value
                NotifyPropertyChanged("Web_Image_Max_Size_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Image_Max_Size_TX) AndAlso Not Value.Equals(m_Web_Image_Max_Size_TX) Then
                m_Web_Image_Max_Size_TX = Value
                NotifyPropertyChanged("Web_Image_Max_Size_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Compared ordinally, so two paths that differ only in letter case, or only by a trailing
    ''' separator, are different values here. Replacing one with the other is stored and notifies.
    ''' </summary>
    Public Property Web_Image_Storage_Path_TX() As String
        Get
            Return m_Web_Image_Storage_Path_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Image_Storage_Path_TX) Then
                m_Web_Image_Storage_Path_TX = Value
                NotifyPropertyChanged("Web_Image_Storage_Path_TX")
            ElseIf Not String.IsNullOrEmpty(m_Web_Image_Storage_Path_TX) And String.IsNullOrEmpty(Value) Then
                m_Web_Image_Storage_Path_TX = Value
                NotifyPropertyChanged("Web_Image_Storage_Path_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Image_Storage_Path_TX) AndAlso Not Value.Equals(m_Web_Image_Storage_Path_TX) Then
                m_Web_Image_Storage_Path_TX = Value
                NotifyPropertyChanged("Web_Image_Storage_Path_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: with "abc" stored, assigning "" takes the second branch, stores "" and notifies. A
    ''' later assignment of Nothing then matches no branch, so the field keeps "".
    ''' </summary>
    Public Property Web_Order_Prefix_TX() As String
        Get
            Return m_Web_Order_Prefix_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Order_Prefix_TX) Then
                m_Web_Order_Prefix_TX = Value
                NotifyPropertyChanged("Web_Order_Prefix_TX")
            ElseIf Not String.IsNullOrEmpty(m_Web_Order_Prefix_TX) And String.IsNullOrEmpty(Value) Then
                m_Web_Order_Prefix_TX = Value
                NotifyPropertyChanged("Web_Order_Prefix_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Order_Prefix_TX) AndAlso Not Value.Equals(m_Web_Order_Prefix_TX) Then
                m_Web_Order_Prefix_TX = Value
                NotifyPropertyChanged("Web_Order_Prefix_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: with 3 stored, assigning Nothing takes the second branch, clears the field and
    ''' notifies. Assigning 3.0 over a stored 3 matches no branch and changes nothing.
    ''' </summary>
    Public Property Web_Store_ID() As Nullable(Of Decimal)
        Get
            If Not m_Web_Store_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Web_Store_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Web_Store_ID.HasValue Then
                m_Web_Store_ID = Value
                NotifyPropertyChanged("Web_Store_ID")
            ElseIf m_Web_Store_ID.HasValue And Not Value.HasValue Then
                m_Web_Store_ID = Value
                NotifyPropertyChanged("Web_Store_ID")
            ElseIf Value.HasValue AndAlso m_Web_Store_ID.HasValue AndAlso Not Value.Equals(m_Web_Store_ID) Then
                m_Web_Store_ID = Value
                NotifyPropertyChanged("Web_Store_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept as one string. This class does not parse it, so any change to its text, even a
    ''' reordering of the same entries, counts as a change and notifies.
    ''' </summary>
    Public Property Web_Store_Status_Map_TX() As String
        Get
            Return m_Web_Store_Status_Map_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Store_Status_Map_TX) Then
                m_Web_Store_Status_Map_TX = Value
                NotifyPropertyChanged("Web_Store_Status_Map_TX")
            ElseIf Not String.IsNullOrEmpty(m_Web_Store_Status_Map_TX) And String.IsNullOrEmpty(Value) Then
                m_Web_Store_Status_Map_TX = Value
                NotifyPropertyChanged("Web_Store_Status_Map_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Store_Status_Map_TX) AndAlso Not Value.Equals(m_Web_Store_Status_Map_TX) Then
                m_Web_Store_Status_Map_TX = Value
                NotifyPropertyChanged("Web_Store_Status_Map_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: a record built by the full constructor with "" here, then loaded from a dto holding
    ''' Nothing, keeps "". The two values count as equal in this setter, so no branch runs.
    ''' </summary>
    Public Property Sync_File_Export_Path_TX() As String
        Get
            Return m_Sync_File_Export_Path_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Sync_File_Export_Path_TX) Then
                m_Sync_File_Export_Path_TX = Value
                NotifyPropertyChanged("Sync_File_Export_Path_TX")
            ElseIf Not String.IsNullOrEmpty(m_Sync_File_Export_Path_TX) And String.IsNullOrEmpty(Value) Then
                m_Sync_File_Export_Path_TX = Value
                NotifyPropertyChanged("Sync_File_Export_Path_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sync_File_Export_Path_TX) AndAlso Not Value.Equals(m_Sync_File_Export_Path_TX) Then
                m_Sync_File_Export_Path_TX = Value
                NotifyPropertyChanged("Sync_File_Export_Path_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets "Y" through this setter. Assigning "N" afterwards reaches the third
    ''' branch, stores "N" and notifies. Assigning "y" would also notify, because the comparison is
    ''' case-sensitive.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Creat_DT.Value, DateTime)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' DateTime equality compares ticks only, so a value that differs from the stored one
            ' only in Kind is not stored and raises no notification.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only the full constructor, this setter and CancelEdit write m_Creat_BY. AcceptChanges and
    ''' BeginEdit only copy the value out, and nothing here fills it in automatically.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same ticks comparison as Creat_DT. Example: replacing a stored time with one a
    ''' second later reaches the third branch, stores the new time and notifies.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Mod_DT.Value, DateTime)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not stamped when other fields change. Mod_BY changes only when it is assigned, restored by
    ''' CancelEdit, or passed to the full constructor.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Kept as one string. This class does not split it, so the same list written with a different
    ''' separator or different spacing compares as a different value.
    ''' </summary>
    Public Property Download_Order_Statuses_TX() As String
        Get
            Return m_Download_Order_Statuses_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Download_Order_Statuses_TX) Then
                m_Download_Order_Statuses_TX = Value
                NotifyPropertyChanged("Download_Order_Statuses_TX")
            ElseIf Not String.IsNullOrEmpty(m_Download_Order_Statuses_TX) And String.IsNullOrEmpty(Value) Then
                m_Download_Order_Statuses_TX = Value
                NotifyPropertyChanged("Download_Order_Statuses_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Download_Order_Statuses_TX) AndAlso Not Value.Equals(m_Download_Order_Statuses_TX) Then
                m_Download_Order_Statuses_TX = Value
                NotifyPropertyChanged("Download_Order_Statuses_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing here checks that names are unique. A record and its GetClone copy, for example, hold
    ''' the same name after cloning.
    ''' </summary>
    Public Property Integration_Name_TX() As String
        Get
            Return m_Integration_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Integration_Name_TX) Then
                m_Integration_Name_TX = Value
                NotifyPropertyChanged("Integration_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Integration_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Integration_Name_TX = Value
                NotifyPropertyChanged("Integration_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Integration_Name_TX) AndAlso Not Value.Equals(m_Integration_Name_TX) Then
                m_Integration_Name_TX = Value
                NotifyPropertyChanged("Integration_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults does not set this flag, unlike Activ_YN and Use_Last_Sync_Date_YN. A record
    ''' that starts with Nothing here keeps Nothing until something assigns it.
    ''' </summary>
    Public Property Send_Product_Exp_Dates_YN() As String
        Get
            Return m_Send_Product_Exp_Dates_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Send_Product_Exp_Dates_YN) Then
                m_Send_Product_Exp_Dates_YN = Value
                NotifyPropertyChanged("Send_Product_Exp_Dates_YN")
            ElseIf Not String.IsNullOrEmpty(m_Send_Product_Exp_Dates_YN) And String.IsNullOrEmpty(Value) Then
                m_Send_Product_Exp_Dates_YN = Value
                NotifyPropertyChanged("Send_Product_Exp_Dates_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Send_Product_Exp_Dates_YN) AndAlso Not Value.Equals(m_Send_Product_Exp_Dates_YN) Then
                m_Send_Product_Exp_Dates_YN = Value
                NotifyPropertyChanged("Send_Product_Exp_Dates_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as plain text. GetDto copies it into each new dto, GetClone copies it into the clone,
    ''' and OriginalAPI_Access_Token_TX keeps the accepted copy.
    ''' </summary>
    Public Property API_Access_Token_TX() As String
        Get
            Return m_API_Access_Token_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_API_Access_Token_TX) Then
                m_API_Access_Token_TX = Value
                NotifyPropertyChanged("API_Access_Token_TX")
            ElseIf Not String.IsNullOrEmpty(m_API_Access_Token_TX) And String.IsNullOrEmpty(Value) Then
                m_API_Access_Token_TX = Value
                NotifyPropertyChanged("API_Access_Token_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_API_Access_Token_TX) AndAlso Not Value.Equals(m_API_Access_Token_TX) Then
                m_API_Access_Token_TX = Value
                NotifyPropertyChanged("API_Access_Token_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A separate field from Web_Store_ID. Each has its own setter, and nothing here keeps the two
    ''' in step.
    ''' </summary>
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Store_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: with 12 stored, assigning Nothing takes the second branch, clears the field and
    ''' notifies. Assigning Nothing again matches no branch.
    ''' </summary>
    Public Property UserID() As Nullable(Of Decimal)
        Get
            If Not m_UserID.HasValue Then
                Return Nothing
            Else
                Return CType(m_UserID.Value, Decimal)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_UserID.HasValue Then
                m_UserID = Value
                NotifyPropertyChanged("UserID")
            ElseIf m_UserID.HasValue And Not Value.HasValue Then
                m_UserID = Value
                NotifyPropertyChanged("UserID")
            ElseIf Value.HasValue AndAlso m_UserID.HasValue AndAlso Not Value.Equals(m_UserID) Then
                m_UserID = Value
                NotifyPropertyChanged("UserID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Returns the value captured by the last AcceptChanges, not the BeginEdit snapshot. The Org
    ''' fields are assigned only in AcceptChanges, so this is Nothing until that first runs.
    ''' </summary>
    Public ReadOnly Property OriginalWeb_Integration_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWeb_Integration_ID
        End Get
    End Property

    ''' <summary>
    ''' Compare this with API_Key_TX to tell whether the key has changed since the last accept. The
    ''' two are equal right after AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalAPI_Key_TX() As String
        Get
            Return m_OrgAPI_Key_TX
        End Get
    End Property

    ''' <summary>
    ''' Matches Web_Type_CD right after AcceptChanges. The two differ only once the current field is
    ''' changed afterwards or restored by CancelEdit.
    ''' </summary>
    Public ReadOnly Property OriginalWeb_Type_CD() As String
        Get
            Return m_OrgWeb_Type_CD
        End Get
    End Property

    ''' <summary>
    ''' Example: accept with URL_TX "a", call BeginEdit, then set "b". URL_TX returns "b" and this
    ''' returns "a". A CancelEdit then brings URL_TX back to "a" and leaves this value untouched.
    ''' </summary>
    Public ReadOnly Property OriginalURL_TX() As String
        Get
            Return m_OrgURL_TX
        End Get
    End Property

    Public ReadOnly Property OriginalUse_Last_Sync_Date_YN() As String
        Get
            Return m_OrgUse_Last_Sync_Date_YN
        End Get
    End Property

    Public ReadOnly Property OriginalUser_TX() As String
        Get
            Return m_OrgUser_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Image_Max_Size_TX() As String
        Get
            Return m_OrgWeb_Image_Max_Size_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Image_Storage_Path_TX() As String
        Get
            Return m_OrgWeb_Image_Storage_Path_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Order_Prefix_TX() As String
        Get
            Return m_OrgWeb_Order_Prefix_TX
        End Get
    End Property

    ''' <summary>
    ''' After the full constructor, Web_Store_ID already holds the passed value, while this property
    ''' still reports the Org field, which only AcceptChanges fills.
    ''' </summary>
    Public ReadOnly Property OriginalWeb_Store_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWeb_Store_ID
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Store_Status_Map_TX() As String
        Get
            Return m_OrgWeb_Store_Status_Map_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSync_File_Export_Path_TX() As String
        Get
            Return m_OrgSync_File_Export_Path_TX
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' Like the other Original properties, this is read-only. AcceptChanges is the only thing that
    ''' moves it, and it replaces all Original values at once.
    ''' </summary>
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalDownload_Order_Statuses_TX() As String
        Get
            Return m_OrgDownload_Order_Statuses_TX
        End Get
    End Property

    Public ReadOnly Property OriginalIntegration_Name_TX() As String
        Get
            Return m_OrgIntegration_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Reports the accepted flag even after the current flag has been changed and notified.
    ''' LoadDataFromDto with Accept False also leaves this at its earlier value.
    ''' </summary>
    Public ReadOnly Property OriginalSend_Product_Exp_Dates_YN() As String
        Get
            Return m_OrgSend_Product_Exp_Dates_YN
        End Get
    End Property

    Public ReadOnly Property OriginalAPI_Access_Token_TX() As String
        Get
            Return m_OrgAPI_Access_Token_TX
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalUserID() As Nullable(Of Decimal)
        Get
            Return m_OrgUserID
        End Get
    End Property


#End Region
#Region " Public Overrides Properties "
    ''' <summary>
    ''' The nullable key is boxed here, so a Web_Integration_ID with no value gives Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Web_Integration_ID
        End Get
    End Property
#End Region

#Region " Load DTO Data "

    Public Sub LoadDataFromDto(ByVal dto As dtoWebIntegration)
        ' Loads with Accept set to True, so afterwards the Original values match the dto.
        Me.LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoWebIntegration, ByVal Accept As Boolean)
        ' Every value goes through its property setter, so the setters' null, empty and equality
        ' rules apply here too. For example, an empty string in the dto over a field holding
        ' Nothing leaves Nothing in place. A Nothing dto fails with a NullReferenceException at
        ' the first read, after StartDataLoad has run and before EndDataLoad is reached.
        Me.StartDataLoad()

        ' The dto reference itself is kept, not a copy; the next GetDto replaces it.
        m_Dto = dto
        ' Copied from the dto, so after a load this record carries the dto's identity, and GetDto
        ' later copies that identity back out.
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto as well, so loading a deleted dto marks this record
        ' deleted.
        Me.IsDeleted = dto.IsDeleted
        ' Nullable fields follow the HasValue rules. Example: a dto Web_Integration_ID of Nothing
        ' over a stored 5 clears the key and notifies.
        Me.Web_Integration_ID = dto.Web_Integration_ID
        ' A dto string of Nothing over a stored "" keeps "". After the load, the record and the
        ' dto can therefore differ in that way even though the setter treats them as equal.
        Me.API_Key_TX = dto.API_Key_TX
        Me.Web_Type_CD = dto.Web_Type_CD
        Me.URL_TX = dto.URL_TX
        Me.Use_Last_Sync_Date_YN = dto.Use_Last_Sync_Date_YN
        Me.User_TX = dto.User_TX
        Me.Web_Image_Max_Size_TX = dto.Web_Image_Max_Size_TX
        Me.Web_Image_Storage_Path_TX = dto.Web_Image_Storage_Path_TX
        Me.Web_Order_Prefix_TX = dto.Web_Order_Prefix_TX
        Me.Web_Store_ID = dto.Web_Store_ID
        Me.Web_Store_Status_Map_TX = dto.Web_Store_Status_Map_TX
        Me.Sync_File_Export_Path_TX = dto.Sync_File_Export_Path_TX
        Me.Activ_YN = dto.Activ_YN
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Download_Order_Statuses_TX = dto.Download_Order_Statuses_TX
        Me.Integration_Name_TX = dto.Integration_Name_TX
        Me.Send_Product_Exp_Dates_YN = dto.Send_Product_Exp_Dates_YN
        Me.API_Access_Token_TX = dto.API_Access_Token_TX
        Me.Store_ID = dto.Store_ID
        Me.UserID = dto.UserID

        ' AcceptChanges runs only after every field is loaded, so the Original values become the
        ' dto's values. With Accept False they keep whatever they held before the load. Child DTOs
        ' are loaded after either path.
        Me.EndDataLoad()
        ' Example: a record accepted with URL_TX "a", then loaded with Accept False from a dto
        ' holding "b", reports URL_TX "b" and OriginalURL_TX "a".
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Runs last, after EndDataLoad and any AcceptChanges, so the child loading happens once
        ' this record's own fields are filled.
        Me.LoadDataInChildDtos()
    End Sub

#End Region

#Region " Get DTO "

    Public Function GetDto() As dtoWebIntegration
        ' A new DTO is built on every call and replaces the one held in m_Dto. A DTO returned
        ' earlier does not see later changes to this record.
        m_Dto = New dtoWebIntegration
        ' Copied first so the new dto carries this record's identity, which LoadDataFromDto reads
        ' back into DtoGUID.
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is copied regardless of the inserted and changed flags below.
        m_Dto.IsDeleted = Me.IsDeleted

        ' IsInserted takes precedence. An inserted record leaves HasChanges as the new DTO has it,
        ' even when fields were also changed. A record neither inserted nor changed leaves both
        ' flags as the new DTO has them.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Fields are read in the same order that LoadDataFromDto writes them. A new field has to
        ' be added to both lists, or it will not survive a round trip through a dto.
        m_Dto.Web_Integration_ID = Me.Web_Integration_ID
        m_Dto.API_Key_TX = Me.API_Key_TX
        m_Dto.Web_Type_CD = Me.Web_Type_CD
        m_Dto.URL_TX = Me.URL_TX
        m_Dto.Use_Last_Sync_Date_YN = Me.Use_Last_Sync_Date_YN
        m_Dto.User_TX = Me.User_TX
        m_Dto.Web_Image_Max_Size_TX = Me.Web_Image_Max_Size_TX
        m_Dto.Web_Image_Storage_Path_TX = Me.Web_Image_Storage_Path_TX
        m_Dto.Web_Order_Prefix_TX = Me.Web_Order_Prefix_TX
        m_Dto.Web_Store_ID = Me.Web_Store_ID
        m_Dto.Web_Store_Status_Map_TX = Me.Web_Store_Status_Map_TX
        m_Dto.Sync_File_Export_Path_TX = Me.Sync_File_Export_Path_TX
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Download_Order_Statuses_TX = Me.Download_Order_Statuses_TX
        m_Dto.Integration_Name_TX = Me.Integration_Name_TX
        m_Dto.Send_Product_Exp_Dates_YN = Me.Send_Product_Exp_Dates_YN
        m_Dto.API_Access_Token_TX = Me.API_Access_Token_TX
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.UserID = Me.UserID

        ' Runs after m_Dto already holds the new DTO with all fields filled.
        Me.GetChildDtos()
        ' Returns the same instance now held in m_Dto, so any changes the caller makes to it are
        ' also seen through m_Dto until the next GetDto or load replaces it.
        Return m_Dto
    End Function

#End Region

#Region " GetClone "

    ''' <summary>
    ''' The source is only read here, through its getters, so it raises no notifications and its own
    ''' state stays as it was.
    ''' </summary>
    Public Function GetClone() As WebIntegration

        ' The clone starts from the parameterless constructor and is filled through the setters.
        ' IsDeleted, ParentList, the edit snapshot and the Original values are not copied, and
        ' AcceptChanges is not called on it.
        Dim nWebIntegration As New WebIntegration

        ' A fresh GUID keeps the clone from sharing DTO identity with the source.
        ' Web_Integration_ID is still copied, so both objects carry the same key.
        nWebIntegration.DtoGUID = System.Guid.NewGuid
        nWebIntegration.Web_Integration_ID = Web_Integration_ID
        ' The value is copied through the clone's setter. A source "" over a clone field holding
        ' Nothing counts as no change, so the clone keeps Nothing, and the two records then differ
        ' only in that way.
        nWebIntegration.API_Key_TX = API_Key_TX
        nWebIntegration.Web_Type_CD = Web_Type_CD
        nWebIntegration.URL_TX = URL_TX
        nWebIntegration.Use_Last_Sync_Date_YN = Use_Last_Sync_Date_YN
        nWebIntegration.User_TX = User_TX
        nWebIntegration.Web_Image_Max_Size_TX = Web_Image_Max_Size_TX
        nWebIntegration.Web_Image_Storage_Path_TX = Web_Image_Storage_Path_TX
        nWebIntegration.Web_Order_Prefix_TX = Web_Order_Prefix_TX
        nWebIntegration.Web_Store_ID = Web_Store_ID
        nWebIntegration.Web_Store_Status_Map_TX = Web_Store_Status_Map_TX
        nWebIntegration.Sync_File_Export_Path_TX = Sync_File_Export_Path_TX
        ' If LoadNew left a value here on the clone and the source holds Nothing, the second
        ' setter branch clears it. The clone still ends with the source's Nothing.
        nWebIntegration.Activ_YN = Activ_YN
        nWebIntegration.Creat_DT = Creat_DT
        nWebIntegration.Creat_BY = Creat_BY
        nWebIntegration.Mod_DT = Mod_DT
        nWebIntegration.Mod_BY = Mod_BY
        nWebIntegration.Download_Order_Statuses_TX = Download_Order_Statuses_TX
        nWebIntegration.Integration_Name_TX = Integration_Name_TX
        nWebIntegration.Send_Product_Exp_Dates_YN = Send_Product_Exp_Dates_YN
        nWebIntegration.API_Access_Token_TX = API_Access_Token_TX
        nWebIntegration.Store_ID = Store_ID
        nWebIntegration.UserID = UserID
        ' The clone's m_ParentList is Nothing, so CancelEdit on it does not touch any list until
        ' ParentList is assigned.
        Return nWebIntegration
    End Function

#End Region
End Class
