' Holds one web item image record as an editable business object with change notification,
' original-value tracking and edit-session undo. Data comes in through LoadDataFromDto, whose
' property writes run between StartDataLoad and EndDataLoad and are then accepted as the baseline,
' and goes out through GetDto, which builds a fresh dtoV_WebItemImage flagged as inserted or
' changed. Each column exists three times: the current m_ fields behind the public properties, the
' m_Org snapshot that AcceptChanges takes and the Original properties expose, and the m_Old
' snapshot that BeginEdit saves and CancelEdit restores. A new object that is cancelled while
' attached to a V_WebItemImageCollection removes itself from that list.
Imports System.Collections.ObjectModel
Imports PosCommon
Imports GalriVik

Public Class V_WebItemImage
    Inherits GalriVik.BaseBizDataObject
    ''' <summary>
    ''' Plain Integer kept apart from Position_NR. AcceptChanges and BeginEdit do not capture it,
    ''' and neither GetDto nor GetClone copies it.
    ''' </summary>
    Private _Position As Integer

	''' <summary>
	''' Both defaults go through the property setters, so they follow the change rules and can raise
	''' notifications. Activ_YN changes only if it is empty or differs from "Y", and Mod_DT takes
	''' the local clock time at the moment of the call.
	''' </summary>
	Public Overrides Sub LoadDefaults()
		Activ_YN = "Y"
		Mod_DT = Now
	End Sub

    ''' <summary>
    ''' Unlike the tracked columns, this setter assigns without comparing and never calls
    ''' NotifyPropertyChanged.
    ''' </summary>
    Public Property Position() As Integer
        Get
            Return _Position
        End Get
        Set(ByVal value As Integer)
            _Position = value
        End Set
    End Property
#Region " Class & Dto Constructors "
    ''' <summary>
    ''' Initialization of a fresh object is left to the base LoadNew. GetClone also starts from this
    ''' constructor before it copies values in.
    ''' </summary>
    Public Sub New()
        Call LoadNew()
    End Sub
    ''' <summary>
    ''' Fields are written directly, bypassing the setters. So no change notifications fire, LoadNew
    ''' is not called, and the Original properties stay empty until AcceptChanges runs. The byte
    ''' array is kept by reference, not copied.
    ''' </summary>
    Public Sub New(ByVal nItem_Image_ID As Decimal?, ByVal nName_TX As String, ByVal nItem_ID As Decimal?, ByVal nItem_Path_TX As String, ByVal nImage_Web_Link_ID As String, ByVal nImage_BT As Byte(), ByVal nPrimary_YN As String, ByVal nImage_Dimensions_TX As String, _
      ByVal nImage_FileSize_NR As Decimal?, ByVal nCreat_DT As DateTime?, ByVal nCreat_BY As String, ByVal nMod_BY As String, ByVal nMod_DT As DateTime?, ByVal nActiv_YN As String, ByVal nItem_Web_Link_ID As Decimal?, ByVal nPosition_NR As Decimal?, ByVal nAlt_Text_TX As String)
        m_Item_Image_ID = nItem_Image_ID
        m_Name_TX = nName_TX
        m_Item_ID = nItem_ID
        m_Item_Path_TX = nItem_Path_TX
        m_Image_Web_Link_ID = nImage_Web_Link_ID
        m_Image_BT = nImage_BT
        m_Primary_YN = nPrimary_YN
        m_Image_Dimensions_TX = nImage_Dimensions_TX
        m_Image_FileSize_NR = nImage_FileSize_NR
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_Item_Web_Link_ID = nItem_Web_Link_ID
        m_Position_NR = nPosition_NR
        m_Alt_Text_TX = nAlt_Text_TX
    End Sub

#End Region

#Region " Parent Collection Link "

	''' <summary>
	''' Friend, so the collection in this assembly can attach or detach the item directly.
	''' CancelEdit reads it to drop a cancelled new item from its list.
	''' </summary>
	Friend m_ParentList As V_WebItemImageCollection
    Public Property ParentList() As V_WebItemImageCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_WebItemImageCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region

#Region " Track Original Values "

    ''' <summary>
    ''' Makes the current values the new baseline. After this call each Original property returns
    ''' what its matching current property holds, until the next AcceptChanges. The base
    ''' AcceptChanges runs only after the snapshot is complete.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_Image_ID = m_Item_Image_ID
        m_OrgName_TX = m_Name_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgItem_Path_TX = m_Item_Path_TX
        m_OrgImage_Web_Link_ID = m_Image_Web_Link_ID
        ' Only the array reference is saved. Changing bytes inside the current array in place
        ' therefore also changes OriginalImage_BT; the two differ only once Image_BT is given a
        ' different array.
        m_OrgImage_BT = m_Image_BT
        m_OrgPrimary_YN = m_Primary_YN
        m_OrgImage_Dimensions_TX = m_Image_Dimensions_TX
        m_OrgImage_FileSize_NR = m_Image_FileSize_NR
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgItem_Web_Link_ID = m_Item_Web_Link_ID
        m_OrgPosition_NR = m_Position_NR
        m_OrgAlt_Text_TX = m_Alt_Text_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Undo buffer for one edit session, filled by BeginEdit and read back by CancelEdit. It is
    ''' separate from the m_Org baseline kept by AcceptChanges.
    ''' </summary>
    Private m_OldItem_Image_ID As Decimal?
    Private m_OldName_TX As String
    Private m_OldItem_ID As Decimal?
    Private m_OldItem_Path_TX As String
    Private m_OldImage_Web_Link_ID As String
    Private m_OldImage_BT As Byte()
    Private m_OldPrimary_YN As String
    Private m_OldImage_Dimensions_TX As String
    Private m_OldImage_FileSize_NR As Decimal?
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldActiv_YN As String
    Private m_OldItem_Web_Link_ID As Decimal?
    Private m_OldPosition_NR As Decimal?
    Private m_OldAlt_Text_TX As String

    ''' <summary>
    ''' Takes a snapshot only on the first call of a session; while m_Editing is True, later calls
    ''' leave the saved values alone. Example: Name_TX is "A", BeginEdit, set "B", BeginEdit again,
    ''' set "C", then CancelEdit gives back "A".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldItem_Image_ID = m_Item_Image_ID
            m_OldName_TX = m_Name_TX
            m_OldItem_ID = m_Item_ID
            m_OldItem_Path_TX = m_Item_Path_TX
            m_OldImage_Web_Link_ID = m_Image_Web_Link_ID
            m_OldImage_BT = m_Image_BT
            m_OldPrimary_YN = m_Primary_YN
            m_OldImage_Dimensions_TX = m_Image_Dimensions_TX
            m_OldImage_FileSize_NR = m_Image_FileSize_NR
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldItem_Web_Link_ID = m_Item_Web_Link_ID
            m_OldPosition_NR = m_Position_NR
            m_OldAlt_Text_TX = m_Alt_Text_TX
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Writes the saved values straight into the fields, so the rollback raises no
    ''' NotifyPropertyChanged calls. Without a BeginEdit before it, nothing is restored.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_Image_ID = m_OldItem_Image_ID
            m_Name_TX = m_OldName_TX
            m_Item_ID = m_OldItem_ID
            m_Item_Path_TX = m_OldItem_Path_TX
            m_Image_Web_Link_ID = m_OldImage_Web_Link_ID
            ' Puts back the saved array reference. Bytes changed inside that same array during the
            ' session stay changed.
            m_Image_BT = m_OldImage_BT
            m_Primary_YN = m_OldPrimary_YN
            m_Image_Dimensions_TX = m_OldImage_Dimensions_TX
            m_Image_FileSize_NR = m_OldImage_FileSize_NR
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_Item_Web_Link_ID = m_OldItem_Web_Link_ID
            m_Position_NR = m_OldPosition_NR
            m_Alt_Text_TX = m_OldAlt_Text_TX
        End If
        ' The removal does not depend on m_Editing. A new object with a parent list leaves that
        ' list on any CancelEdit, even one that had no BeginEdit before it.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Ends the session, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Identity carried to and from the DTO. LoadDataFromDto takes it from the incoming DTO, and
    ''' GetClone gives the copy a new Guid so its value differs from the source's.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Last DTO this object touched: the one passed to LoadDataFromDto, or the one GetDto built
    ''' most recently.
    ''' </summary>
    Private m_Dto As dtoV_WebItemImage
    Private m_Item_Image_ID As Decimal?
    Public Property Item_Image_ID() As Decimal?
        Get
            ' Returns Nothing when there is no value, and otherwise a new nullable holding the
            ' same number, which gives the same result as returning the field.
            If Not m_Item_Image_ID.HasValue Then
                Return Nothing
            End If
            Return New Decimal?(m_Item_Image_ID.Value)
        End Get
        Set(ByVal value As Decimal?)
    ' A value is stored, and NotifyPropertyChanged called, in three cases only: empty to value,
    ' value to empty, or one value to a different one. Example: Nothing to 5 notifies, 5 to 5 does
    ' nothing, 5 to 7 notifies, 7 to Nothing notifies. Every Decimal? and DateTime? property below
    ' follows the same rule.
    If value.HasValue And Not m_Item_Image_ID.HasValue Then
        m_Item_Image_ID = value
        NotifyPropertyChanged("Item_Image_ID")
    Else
        If m_Item_Image_ID.HasValue And Not value.HasValue Then
            m_Item_Image_ID = value
            NotifyPropertyChanged("Item_Image_ID")
        Else
            If value.HasValue AndAlso m_Item_Image_ID.HasValue AndAlso Not value.Equals(m_Item_Image_ID) Then
                m_Item_Image_ID = value
                NotifyPropertyChanged("Item_Image_ID")
            End If
        End If
    End If
        End Set
    End Property
    ''' <summary>
    ''' Baseline from the last AcceptChanges. It stays empty before the first accept, even when the
    ''' full-row constructor filled the field.
    ''' </summary>
    Public ReadOnly Property OriginalItem_Image_ID() As Decimal?
        Get
            Return m_OrgItem_Image_ID
        End Get
    End Property
    Private m_OrgItem_Image_ID As Decimal?

    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
    ' Strings follow the same three cases but treat Nothing and "" as one empty state, so
    ' switching between them is no change. Setting "" on a field holding Nothing leaves Nothing
    ' with no notification, and the reverse leaves "". Non-empty values are compared with
    ' String.Equals, which is ordinal and case-sensitive, so "y" replacing "Y" does notify.
    If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
        m_Name_TX = value
        NotifyPropertyChanged("Name_TX")
    Else
        If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
            m_Name_TX = value
            NotifyPropertyChanged("Name_TX")
        Else
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Private m_OrgName_TX As String

    Private m_Item_ID As Decimal?
    ''' <summary>
    ''' Same getter and three-case change rule as Item_Image_ID.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            End If
            Return New Decimal?(m_Item_ID.Value)
        End Get
        Set(ByVal value As Decimal?)
    If value.HasValue And Not m_Item_ID.HasValue Then
        m_Item_ID = value
        NotifyPropertyChanged("Item_ID")
    Else
        If m_Item_ID.HasValue And Not value.HasValue Then
            m_Item_ID = value
            NotifyPropertyChanged("Item_ID")
        Else
            If value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Private m_OrgItem_ID As Decimal?

    Private m_Item_Path_TX As String
    ''' <summary>
    ''' Same empty-aware, case-sensitive rule as Name_TX.
    ''' </summary>
    Public Property Item_Path_TX() As String
        Get
            Return m_Item_Path_TX
        End Get
        Set(ByVal value As String)
    If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Item_Path_TX) Then
        m_Item_Path_TX = value
        NotifyPropertyChanged("Item_Path_TX")
    Else
        If Not String.IsNullOrEmpty(m_Item_Path_TX) And String.IsNullOrEmpty(value) Then
            m_Item_Path_TX = value
            NotifyPropertyChanged("Item_Path_TX")
        Else
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Item_Path_TX) AndAlso Not value.Equals(m_Item_Path_TX) Then
                m_Item_Path_TX = value
                NotifyPropertyChanged("Item_Path_TX")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalItem_Path_TX() As String
        Get
            Return m_OrgItem_Path_TX
        End Get
    End Property
    Private m_OrgItem_Path_TX As String

    Private m_Image_Web_Link_ID As String
    ''' <summary>
    ''' Text, unlike the numeric Item_Web_Link_ID, so it follows the string rule and its empty forms
    ''' Nothing and "" are interchangeable.
    ''' </summary>
    Public Property Image_Web_Link_ID() As String
        Get
            Return m_Image_Web_Link_ID
        End Get
        Set(ByVal value As String)
    If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Image_Web_Link_ID) Then
        m_Image_Web_Link_ID = value
        NotifyPropertyChanged("Image_Web_Link_ID")
    Else
        If Not String.IsNullOrEmpty(m_Image_Web_Link_ID) And String.IsNullOrEmpty(value) Then
            m_Image_Web_Link_ID = value
            NotifyPropertyChanged("Image_Web_Link_ID")
        Else
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Image_Web_Link_ID) AndAlso Not value.Equals(m_Image_Web_Link_ID) Then
                m_Image_Web_Link_ID = value
                NotifyPropertyChanged("Image_Web_Link_ID")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalImage_Web_Link_ID() As String
        Get
            Return m_OrgImage_Web_Link_ID
        End Get
    End Property
    Private m_OrgImage_Web_Link_ID As String

    Private m_Image_BT As Byte()
    ''' <summary>
    ''' Unlike the other notifying properties, this setter has no equality check. Every assignment
    ''' calls NotifyPropertyChanged, even one that reassigns the same array or sets Nothing over
    ''' Nothing.
    ''' </summary>
    Public Property Image_BT() As Byte()
        Get
            Return m_Image_BT
        End Get
        Set(ByVal value As Byte())
            m_Image_BT = value
            NotifyPropertyChanged("Image_BT")
        End Set
    End Property
    ''' <summary>
    ''' Returns the stored reference itself, so a caller that edits its bytes edits the baseline
    ''' too.
    ''' </summary>
    Public ReadOnly Property OriginalImage_BT() As Byte()
        Get
            Return m_OrgImage_BT
        End Get
    End Property
    Private m_OrgImage_BT As Byte()

    Private m_Primary_YN As String
    ''' <summary>
    ''' Compared case-sensitively like the other strings. Nothing in this class limits the value to
    ''' particular letters.
    ''' </summary>
    Public Property Primary_YN() As String
        Get
            Return m_Primary_YN
        End Get
        Set(ByVal value As String)
    If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Primary_YN) Then
        m_Primary_YN = value
        NotifyPropertyChanged("Primary_YN")
    Else
        If Not String.IsNullOrEmpty(m_Primary_YN) And String.IsNullOrEmpty(value) Then
            m_Primary_YN = value
            NotifyPropertyChanged("Primary_YN")
        Else
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Primary_YN) AndAlso Not value.Equals(m_Primary_YN) Then
                m_Primary_YN = value
                NotifyPropertyChanged("Primary_YN")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalPrimary_YN() As String
        Get
            Return m_OrgPrimary_YN
        End Get
    End Property
    Private m_OrgPrimary_YN As String

    Private m_Image_Dimensions_TX As String
    ''' <summary>
    ''' Same empty-aware string rule; the text is stored as given, without parsing.
    ''' </summary>
    Public Property Image_Dimensions_TX() As String
        Get
            Return m_Image_Dimensions_TX
        End Get
        Set(ByVal value As String)
    If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Image_Dimensions_TX) Then
        m_Image_Dimensions_TX = value
        NotifyPropertyChanged("Image_Dimensions_TX")
    Else
        If Not String.IsNullOrEmpty(m_Image_Dimensions_TX) And String.IsNullOrEmpty(value) Then
            m_Image_Dimensions_TX = value
            NotifyPropertyChanged("Image_Dimensions_TX")
        Else
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Image_Dimensions_TX) AndAlso Not value.Equals(m_Image_Dimensions_TX) Then
                m_Image_Dimensions_TX = value
                NotifyPropertyChanged("Image_Dimensions_TX")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalImage_Dimensions_TX() As String
        Get
            Return m_OrgImage_Dimensions_TX
        End Get
    End Property
    Private m_OrgImage_Dimensions_TX As String

    Private m_Image_FileSize_NR As Decimal?
    ''' <summary>
    ''' Same nullable rule. Decimal equality compares numeric value, so setting 100.0 over 100
    ''' raises no notification.
    ''' </summary>
    Public Property Image_FileSize_NR() As Decimal?
        Get
            If Not m_Image_FileSize_NR.HasValue Then
                Return Nothing
            End If
            Return New Decimal?(m_Image_FileSize_NR.Value)
        End Get
        Set(ByVal value As Decimal?)
    If value.HasValue And Not m_Image_FileSize_NR.HasValue Then
        m_Image_FileSize_NR = value
        NotifyPropertyChanged("Image_FileSize_NR")
    Else
        If m_Image_FileSize_NR.HasValue And Not value.HasValue Then
            m_Image_FileSize_NR = value
            NotifyPropertyChanged("Image_FileSize_NR")
        Else
            If value.HasValue AndAlso m_Image_FileSize_NR.HasValue AndAlso Not value.Equals(m_Image_FileSize_NR) Then
                m_Image_FileSize_NR = value
                NotifyPropertyChanged("Image_FileSize_NR")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalImage_FileSize_NR() As Decimal?
        Get
            Return m_OrgImage_FileSize_NR
        End Get
    End Property
    Private m_OrgImage_FileSize_NR As Decimal?

    Private m_Creat_DT As DateTime?
    ''' <summary>
    ''' Stored exactly as given. No code in this class fills the creation stamp.
    ''' </summary>
    Public Property Creat_DT() As DateTime?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            End If
            Return New DateTime?(m_Creat_DT.Value)
        End Get
        Set(ByVal value As DateTime?)
    If value.HasValue And Not m_Creat_DT.HasValue Then
        m_Creat_DT = value
        NotifyPropertyChanged("Creat_DT")
    Else
        If m_Creat_DT.HasValue And Not value.HasValue Then
            m_Creat_DT = value
            NotifyPropertyChanged("Creat_DT")
        Else
            If value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Private m_OrgCreat_DT As DateTime?

    Private m_Creat_BY As String
    ''' <summary>
    ''' Same empty-aware string rule as Name_TX.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
    If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
        m_Creat_BY = value
        NotifyPropertyChanged("Creat_BY")
    Else
        If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
            m_Creat_BY = value
            NotifyPropertyChanged("Creat_BY")
        Else
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Private m_OrgCreat_BY As String

    Private m_Mod_BY As String
    ''' <summary>
    ''' Same empty-aware string rule. No code in this class fills this value.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
    If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
        m_Mod_BY = value
        NotifyPropertyChanged("Mod_BY")
    Else
        If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
            m_Mod_BY = value
            NotifyPropertyChanged("Mod_BY")
        Else
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Private m_OrgMod_BY As String

    Private m_Mod_DT As DateTime?
    ''' <summary>
    ''' DateTime? values are compared with Equals on the full tick count, so two times even a
    ''' fraction of a second apart count as a change. LoadDefaults is the only place in this class
    ''' that sets this value by itself.
    ''' </summary>
    Public Property Mod_DT() As DateTime?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            End If
            Return New DateTime?(m_Mod_DT.Value)
        End Get
        Set(ByVal value As DateTime?)
    If value.HasValue And Not m_Mod_DT.HasValue Then
        m_Mod_DT = value
        NotifyPropertyChanged("Mod_DT")
    Else
        If m_Mod_DT.HasValue And Not value.HasValue Then
            m_Mod_DT = value
            NotifyPropertyChanged("Mod_DT")
        Else
            If value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalMod_DT() As DateTime?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Private m_OrgMod_DT As DateTime?

    Private m_Activ_YN As String
    ''' <summary>
    ''' LoadDefaults puts "Y" here. Clearing it to Nothing or "" counts as a change, but swapping
    ''' Nothing for "" does not.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
    If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
        m_Activ_YN = value
        NotifyPropertyChanged("Activ_YN")
    Else
        If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
            m_Activ_YN = value
            NotifyPropertyChanged("Activ_YN")
        Else
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Private m_OrgActiv_YN As String

    Private m_Item_Web_Link_ID As Decimal?
    ''' <summary>
    ''' Numeric, unlike the text Image_Web_Link_ID, and guarded by the three-case nullable rule.
    ''' </summary>
    Public Property Item_Web_Link_ID() As Decimal?
        Get
            If Not m_Item_Web_Link_ID.HasValue Then
                Return Nothing
            End If
            Return New Decimal?(m_Item_Web_Link_ID.Value)
        End Get
        Set(ByVal value As Decimal?)
    If value.HasValue And Not m_Item_Web_Link_ID.HasValue Then
        m_Item_Web_Link_ID = value
        NotifyPropertyChanged("Item_Web_Link_ID")
    Else
        If m_Item_Web_Link_ID.HasValue And Not value.HasValue Then
            m_Item_Web_Link_ID = value
            NotifyPropertyChanged("Item_Web_Link_ID")
        Else
            If value.HasValue AndAlso m_Item_Web_Link_ID.HasValue AndAlso Not value.Equals(m_Item_Web_Link_ID) Then
                m_Item_Web_Link_ID = value
                NotifyPropertyChanged("Item_Web_Link_ID")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalItem_Web_Link_ID() As Decimal?
        Get
            Return m_OrgItem_Web_Link_ID
        End Get
    End Property
    Private m_OrgItem_Web_Link_ID As Decimal?

    Private m_Position_NR As Decimal?
    ''' <summary>
    ''' Decimal? ordering value, distinct from the Integer Position property. Only this one travels
    ''' through AcceptChanges, BeginEdit, the DTO and the clone. Since 1.0 equals 1 as a Decimal,
    ''' setting one over the other does not notify.
    ''' </summary>
    Public Property Position_NR() As Decimal?
        Get
            If Not m_Position_NR.HasValue Then
                Return Nothing
            End If
            Return New Decimal?(m_Position_NR.Value)
        End Get
        Set(ByVal value As Decimal?)
    If value.HasValue And Not m_Position_NR.HasValue Then
        m_Position_NR = value
        NotifyPropertyChanged("Position_NR")
    Else
        If m_Position_NR.HasValue And Not value.HasValue Then
            m_Position_NR = value
            NotifyPropertyChanged("Position_NR")
        Else
            If value.HasValue AndAlso m_Position_NR.HasValue AndAlso Not value.Equals(m_Position_NR) Then
                m_Position_NR = value
                NotifyPropertyChanged("Position_NR")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalPosition_NR() As Decimal?
        Get
            Return m_OrgPosition_NR
        End Get
    End Property
    Private m_OrgPosition_NR As Decimal?

    Private m_Alt_Text_TX As String
    ''' <summary>
    ''' Same empty-aware string rule as Name_TX.
    ''' </summary>
    Public Property Alt_Text_TX() As String
        Get
            Return m_Alt_Text_TX
        End Get
        Set(ByVal value As String)
    If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Alt_Text_TX) Then
        m_Alt_Text_TX = value
        NotifyPropertyChanged("Alt_Text_TX")
    Else
        If Not String.IsNullOrEmpty(m_Alt_Text_TX) And String.IsNullOrEmpty(value) Then
            m_Alt_Text_TX = value
            NotifyPropertyChanged("Alt_Text_TX")
        Else
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Alt_Text_TX) AndAlso Not value.Equals(m_Alt_Text_TX) Then
                m_Alt_Text_TX = value
                NotifyPropertyChanged("Alt_Text_TX")
            End If
        End If
    End If
        End Set
    End Property
    Public ReadOnly Property OriginalAlt_Text_TX() As String
        Get
            Return m_OrgAlt_Text_TX
        End Get
    End Property
    Private m_OrgAlt_Text_TX As String


    ''' <summary>
    ''' Returns the image id boxed as Object. An object whose Item_Image_ID is empty reports Nothing
    ''' as its key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Item_Image_ID
        End Get
    End Property

#End Region

#Region "Data Transfer Object Load and Get"

    ''' <summary>
    ''' Calling this overload always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_WebItemImage)
        Call LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Writes go through the setters between StartDataLoad and EndDataLoad, so the change rules
    ''' apply: an incoming "" leaves a Nothing field as Nothing, and a value equal to the current
    ''' one is not rewritten. With Accept True the loaded values become the Original ones; with
    ''' False the Original properties keep the previous baseline. Child DTOs load last, after any
    ''' accept. A Nothing dto throws after StartDataLoad has already run.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_WebItemImage, ByVal Accept As Boolean)
        Call MyBase.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Item_Image_ID = dto.Item_Image_ID
        Name_TX = dto.Name_TX
        Item_ID = dto.Item_ID
        Item_Path_TX = dto.Item_Path_TX
        Image_Web_Link_ID = dto.Image_Web_Link_ID
        Image_BT = dto.Image_BT
        Primary_YN = dto.Primary_YN
        Image_Dimensions_TX = dto.Image_Dimensions_TX
        Image_FileSize_NR = dto.Image_FileSize_NR
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        Activ_YN = dto.Activ_YN
        Item_Web_Link_ID = dto.Item_Web_Link_ID
        Position_NR = dto.Position_NR
        Alt_Text_TX = dto.Alt_Text_TX
        Call MyBase.EndDataLoad()
        If Accept Then
            Call AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call and keeps it in m_Dto, replacing the last one. IsInserted
    ''' takes precedence: an inserted object reports only IsInserted and leaves HasChanges at the
    ''' DTO's default, and otherwise HasChanges is copied only when it is True.
    ''' </summary>
    Public Function GetDto() As dtoV_WebItemImage
        m_Dto = New dtoV_WebItemImage
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Item_Image_ID = Item_Image_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Item_ID = Item_ID
        m_Dto.Item_Path_TX = Item_Path_TX
        m_Dto.Image_Web_Link_ID = Image_Web_Link_ID
        ' The DTO receives the same byte array reference, not a copy.
        m_Dto.Image_BT = Image_BT
        m_Dto.Primary_YN = Primary_YN
        m_Dto.Image_Dimensions_TX = Image_Dimensions_TX
        m_Dto.Image_FileSize_NR = Image_FileSize_NR
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Item_Web_Link_ID = Item_Web_Link_ID
        m_Dto.Position_NR = Position_NR
        m_Dto.Alt_Text_TX = Alt_Text_TX
        ' Child DTOs are gathered only after every column has been copied, while m_Dto already
        ' points at the new DTO.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the columns into an object built by the parameterless constructor, so LoadNew runs
    ''' first and each value then passes through the setters. The copy gets a new DtoGUID.
    ''' IsDeleted, ParentList, Position and both snapshots are not carried over, and Image_BT is
    ''' shared rather than duplicated.
    ''' </summary>
    Public Function GetClone() As V_WebItemImage
        Return New V_WebItemImage() With { _
                .DtoGUID = Guid.NewGuid(), _
                .Item_Image_ID = Item_Image_ID, _
                .Name_TX = Name_TX, _
                .Item_ID = Item_ID, _
                .Item_Path_TX = Item_Path_TX, _
                .Image_Web_Link_ID = Image_Web_Link_ID, _
                .Image_BT = Image_BT, _
                .Primary_YN = Primary_YN, _
                .Image_Dimensions_TX = Image_Dimensions_TX, _
                .Image_FileSize_NR = Image_FileSize_NR, _
                .Creat_DT = Creat_DT, _
                .Creat_BY = Creat_BY, _
                .Mod_BY = Mod_BY, _
                .Mod_DT = Mod_DT, _
                .Activ_YN = Activ_YN, _
                .Item_Web_Link_ID = Item_Web_Link_ID, _
                .Position_NR = Position_NR, _
                .Alt_Text_TX = Alt_Text_TX}
    End Function
#End Region

End Class
