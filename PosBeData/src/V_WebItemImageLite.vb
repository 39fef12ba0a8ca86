Imports GalriVik
Imports PosCommon

''' <summary>
''' A business object for one product image. Each field is held three times: the current value, an
''' Old copy that BeginEdit saves and CancelEdit restores, and an Org copy that AcceptChanges saves
''' and the Original* properties read.
''' </summary>
Public Class V_WebItemImageLite : Inherits BaseBizDataObject
	''' <summary>
	''' the variable linked to the DtoProp DtoGUID
	''' </summary>
	Private m_DtoGUID as Guid

	''' <summary>
	''' Holds the last transfer record loaded or built. LoadDataFromDto sets it to the record passed
	''' in, and GetDto sets it to a new one.
	''' </summary>
	Private m_Dto As dtoV_WebItemImageLite

	''' <summary>
	''' the variable linked to the DtoProp Item_Image_ID
	''' </summary>
	Private m_Item_Image_ID As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Name_TX
    ''' </summary>
    Private m_Name_TX As String
	''' <summary>
	''' the variable linked to the DtoProp Item_ID
	''' </summary>
	Private m_Item_ID As Decimal?
	''' <summary>
	''' the variable linked to the DtoProp Item_Path_TX
	''' </summary>
	Private m_Item_Path_TX As String
	''' <summary>
	''' the variable linked to the DtoProp Image_Web_Link_ID
	''' </summary>
	Private m_Image_Web_Link_ID As String
	''' <summary>
	''' the variable linked to the DtoProp Primary_YN
	''' </summary>
	Private m_Primary_YN As String
	''' <summary>
	''' the variable linked to the DtoProp Image_Dimensions_TX
	''' </summary>
	Private m_Image_Dimensions_TX As String
	''' <summary>
	''' the variable linked to the DtoProp Image_FileSize_NR
	''' </summary>
	Private m_Image_FileSize_NR As Decimal?
	''' <summary>
	''' the variable linked to the DtoProp Creat_DT
	''' </summary>
	Private m_Creat_DT As DateTime?
    ''' <summary>
    ''' the variable linked to the DtoProp Creat_BY
    ''' </summary>
    Private m_Creat_BY As String
    ''' <summary>
    ''' the variable linked to the DtoProp Mod_BY
    ''' </summary>
    Private m_Mod_BY As String
    ''' <summary>
    ''' the variable linked to the DtoProp Mod_DT
    ''' </summary>
    Private m_Mod_DT As DateTime?
    ''' <summary>
    ''' the variable linked to the DtoProp Activ_YN
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' the variable linked to the DtoProp Item_Web_Link_ID
    ''' </summary>
    Private m_Item_Web_Link_ID As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Position_NR
    ''' </summary>
    Private m_Position_NR As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Alt_Text_TX
    ''' </summary>
    Private m_Alt_Text_TX As String

    ''' <summary>
    ''' the variable linked to the DtoProp Item_Image_ID
    ''' </summary>
    Private m_OldItem_Image_ID As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Name_TX
    ''' </summary>
    Private m_OldName_TX As String
    ''' <summary>
    ''' the variable linked to the DtoProp Item_ID
    ''' </summary>
    Private m_OldItem_ID As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Item_Path_TX
    ''' </summary>
    Private m_OldItem_Path_TX As String
    ''' <summary>
    ''' the variable linked to the DtoProp Image_Web_Link_ID
    ''' </summary>
    Private m_OldImage_Web_Link_ID As String
    ''' <summary>
    ''' the variable linked to the DtoProp Primary_YN
    ''' </summary>
    Private m_OldPrimary_YN As String
    ''' <summary>
    ''' the variable linked to the DtoProp Image_Dimensions_TX
    ''' </summary>
    Private m_OldImage_Dimensions_TX As String
    ''' <summary>
    ''' the variable linked to the DtoProp Image_FileSize_NR
    ''' </summary>
    Private m_OldImage_FileSize_NR As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Creat_DT
    ''' </summary>
    Private m_OldCreat_DT As DateTime?
    ''' <summary>
    ''' the variable linked to the DtoProp Creat_BY
    ''' </summary>
    Private m_OldCreat_BY As String
    ''' <summary>
    ''' the variable linked to the DtoProp Mod_BY
    ''' </summary>
    Private m_OldMod_BY As String
    ''' <summary>
    ''' the variable linked to the DtoProp Mod_DT
    ''' </summary>
    Private m_OldMod_DT As DateTime?
    ''' <summary>
    ''' the variable linked to the DtoProp Activ_YN
    ''' </summary>
    Private m_OldActiv_YN As String
    ''' <summary>
    ''' the variable linked to the DtoProp Item_Web_Link_ID
    ''' </summary>
    Private m_OldItem_Web_Link_ID As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Position_NR
    ''' </summary>
    Private m_OldPosition_NR As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Alt_Text_TX
    ''' </summary>
    Private m_OldAlt_Text_TX As String


    ''' <summary>
    ''' the variable linked to the DtoProp Item_Image_ID
    ''' </summary>
    Private m_OrgItem_Image_ID As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Name_TX
    ''' </summary>
    Private m_OrgName_TX As String
    ''' <summary>
    ''' the variable linked to the DtoProp Item_ID
    ''' </summary>
    Private m_OrgItem_ID As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Item_Path_TX
    ''' </summary>
    Private m_OrgItem_Path_TX As String
    ''' <summary>
    ''' the variable linked to the DtoProp Image_Web_Link_ID
    ''' </summary>
    Private m_OrgImage_Web_Link_ID As String
    ''' <summary>
    ''' the variable linked to the DtoProp Primary_YN
    ''' </summary>
    Private m_OrgPrimary_YN As String
    ''' <summary>
    ''' the variable linked to the DtoProp Image_Dimensions_TX
    ''' </summary>
    Private m_OrgImage_Dimensions_TX As String
    ''' <summary>
    ''' the variable linked to the DtoProp Image_FileSize_NR
    ''' </summary>
    Private m_OrgImage_FileSize_NR As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Creat_DT
    ''' </summary>
    Private m_OrgCreat_DT As DateTime?
    ''' <summary>
    ''' the variable linked to the DtoProp Creat_BY
    ''' </summary>
    Private m_OrgCreat_BY As String
    ''' <summary>
    ''' the variable linked to the DtoProp Mod_BY
    ''' </summary>
    Private m_OrgMod_BY As String
    ''' <summary>
    ''' the variable linked to the DtoProp Mod_DT
    ''' </summary>
    Private m_OrgMod_DT As DateTime?
    ''' <summary>
    ''' the variable linked to the DtoProp Activ_YN
    ''' </summary>
    Private m_OrgActiv_YN As String
    ''' <summary>
    ''' the variable linked to the DtoProp Item_Web_Link_ID
    ''' </summary>
    Private m_OrgItem_Web_Link_ID As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Position_NR
    ''' </summary>
    Private m_OrgPosition_NR As Decimal?
    ''' <summary>
    ''' the variable linked to the DtoProp Alt_Text_TX
    ''' </summary>
    Private m_OrgAlt_Text_TX As String

	''' <summary>
	''' CancelEdit removes a new object from this list. Leave it Nothing for objects that belong to
	''' no list.
	''' </summary>
	Friend m_ParentList As V_WebItemImageLiteCollection

	''' <summary>
    ''' Creates a new V_WebItemImageLite object.
    ''' Use this to create a new V_WebItemImageLite
    ''' and add it to the collection with the Add()
    ''' method (if the parent is a collection)
    ''' </summary>
    Public Sub New
        ' Only this constructor calls LoadNew; the field-by-field constructor does not.
        LoadNew	
    End Sub
    ''' <summary>
    ''' Creates a new V_WebItemImageLite object
    ''' </summary>
    ''' <param name="nItem_Image_ID"> Sets the internal property Item_Image_ID to this value.	</param>
    ''' <param name="nName_TX"> Sets the internal property Name_TX to this value.	</param>
    ''' <param name="nItem_ID"> Sets the internal property Item_ID to this value.	</param>
    ''' <param name="nItem_Path_TX"> Sets the internal property Item_Path_TX to this value.	</param>
    ''' <param name="nImage_Web_Link_ID"> Sets the internal property Image_Web_Link_ID to this value.	</param>
    ''' <param name="nPrimary_YN"> Sets the internal property Primary_YN to this value.	</param>
    ''' <param name="nImage_Dimensions_TX"> Sets the internal property Image_Dimensions_TX to this value.	</param>
    ''' <param name="nImage_FileSize_NR"> Sets the internal property Image_FileSize_NR to this value.	</param>
    ''' <param name="nCreat_DT"> Sets the internal property Creat_DT to this value.	</param>
    ''' <param name="nCreat_BY"> Sets the internal property Creat_BY to this value.	</param>
    ''' <param name="nMod_BY"> Sets the internal property Mod_BY to this value.	</param>
    ''' <param name="nMod_DT"> Sets the internal property Mod_DT to this value.	</param>
    ''' <param name="nActiv_YN"> Sets the internal property Activ_YN to this value.	</param>
    ''' <param name="nItem_Web_Link_ID"> Sets the internal property Item_Web_Link_ID to this value.	</param>
    ''' <param name="nPosition_NR"> Sets the internal property Position_NR to this value.	</param>
    ''' <param name="nAlt_Text_TX"> Sets the internal property Alt_Text_TX to this value.	</param>
    Public Sub New (byval nItem_Image_ID As Decimal?, byval nName_TX As String, byval nItem_ID As Decimal?, byval nItem_Path_TX As String, _
    byval nImage_Web_Link_ID As String, byval nPrimary_YN As String, byval nImage_Dimensions_TX As String, _
    byval nImage_FileSize_NR As Decimal?, byval nCreat_DT As DateTime?, byval nCreat_BY As String, _
    byval nMod_BY As String, byval nMod_DT As DateTime?, byval nActiv_YN As String, _
    byval nItem_Web_Link_ID As Decimal?, byval nPosition_NR As Decimal?, byval nAlt_Text_TX As String)
        ' Fields are assigned directly, bypassing the setters. No change notifications fire,
        ' LoadNew is not called, and the Old and Org fields stay Nothing, so Original* returns
        ' Nothing until AcceptChanges runs.
        m_Item_Image_ID = nItem_Image_ID
        m_Name_TX = nName_TX
        m_Item_ID = nItem_ID
        m_Item_Path_TX = nItem_Path_TX
        m_Image_Web_Link_ID = nImage_Web_Link_ID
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
    End sub

    ''' <summary>
    ''' Retrieves or sets the parent list of this V_WebItemImageLite object
    ''' </summary>
    Public Property ParentList() As V_WebItemImageLiteCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_WebItemImageLiteCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Accepts the changes made to this object, setting the original
    ''' values to the new values.
    ''' </summary>
    Public Overrides Sub AcceptChanges
        ' The Original* properties read these copies. Each one holds the value current at the last
        ' AcceptChanges.
        m_OrgItem_Image_ID = m_Item_Image_ID 
        m_OrgName_TX = m_Name_TX 
        m_OrgItem_ID = m_Item_ID 
        m_OrgItem_Path_TX = m_Item_Path_TX 
        m_OrgImage_Web_Link_ID = m_Image_Web_Link_ID 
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
        ' The local originals are copied before the base version runs, so they are already in
        ' place when it does.
        MyBase.AcceptChanges
    End Sub

    Public Overrides Sub BeginEdit
        ' The snapshot is taken only on the first BeginEdit. Later calls before a cancel keep that
        ' first snapshot, so CancelEdit returns to the state before the outermost edit began.
        If not m_Editing Then	
	        m_OldItem_Image_ID = m_Item_Image_ID 
	        m_OldName_TX = m_Name_TX 
	        m_OldItem_ID = m_Item_ID 
	        m_OldItem_Path_TX = m_Item_Path_TX 
	        m_OldImage_Web_Link_ID = m_Image_Web_Link_ID 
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
		' m_Editing stays True until CancelEdit clears it.
		m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit
        ' Restoring writes the fields directly rather than going through the setters, so no
        ' property-change notifications are raised for the reverted values.
        If m_Editing Then 
            m_Item_Image_ID = m_OldItem_Image_ID 
            m_Name_TX = m_OldName_TX 
            m_Item_ID = m_OldItem_ID 
            m_Item_Path_TX = m_OldItem_Path_TX 
            m_Image_Web_Link_ID = m_OldImage_Web_Link_ID 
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
		' A new object that is in a parent list is removed from it on cancel, even when no edit
		' was open. Both operands of And are always evaluated, which is harmless here because
		' neither can throw.
		If m_NewObject And m_ParentList IsNot Nothing Then
			m_ParentList.Remove(Me)
		End If
		' Cleared whether or not an edit was open, so a following BeginEdit takes a fresh
		' snapshot.
		m_Editing = False
    End Sub


      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp DtoGUID
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
			Return m_DtoGUID
        End Get
        Set(ForceAValue As Guid)
            ' No change notification is raised here, so changing DtoGUID alone is never reported
            ' as a property change.
            m_DtoGUID = ForceAValue
        End Set
    End Property  

      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Item_Image_ID
    ''' </summary>
    Public Property Item_Image_ID As Decimal?
        Get
            ' An empty value is returned as Nothing; otherwise a new nullable with the same value
            ' is returned.
            If not m_Item_Image_ID.HasValue Then
                Return nothing 
            Else
                Return New Decimal?(m_Item_Image_ID.Value)
            End If			
        End Get
        Set(value As Decimal?)
            ' A change notification is raised only when the value really changes: from Nothing to
            ' a value, from a value to Nothing, or between two different values. Setting the value
            ' already held does nothing. Decimal equality ignores scale, so setting 1.00 while 1.0
            ' is held raises no notification and the stored value stays 1.0.
            If value.HasValue and not m_Item_Image_ID.HasValue Then
                m_Item_Image_ID = value
                NotifyPropertyChanged("Item_Image_ID")
            Elseif m_Item_Image_ID.HasValue and not value.HasValue Then
                m_Item_Image_ID = value
                NotifyPropertyChanged("Item_Image_ID")
            Elseif value.HasValue AndAlso m_Item_Image_ID.HasValue _
            	Andalso not value.Equals(m_Item_Image_ID) Then
                 m_Item_Image_ID = value
                NotifyPropertyChanged("Item_Image_ID")
            End If	
        End Set
    End Property
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Name_TX
    ''' </summary>
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ForceAValue As String)
            ' Nothing and the empty string count as the same value here. Moving between them
            ' raises no notification and leaves the field as it was. For example, with the field
            ' at Nothing, setting "" keeps Nothing, and with the field at "", setting Nothing
            ' keeps "". Non-empty values are compared ordinally and case-sensitively, so changing
            ' "abc" to "ABC" notifies.
            If not String.IsNullOrEmpty(ForceAValue) _
            and String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = ForceAValue
                NotifyPropertyChanged("Name_TX")
            Elseif not String.IsNullOrEmpty(m_Name_TX) _
            And String.IsNullOrEmpty(ForceAValue) Then
                m_Name_TX = ForceAValue
                NotifyPropertyChanged("Name_TX")                
            Elseif Not String.IsNullOrEmpty(ForceAValue) AndAlso Not String.IsNullOrEmpty(m_Name_TX) _
            andalso Not ForceAValue.Equals(m_Name_TX) Then
                m_Name_TX = ForceAValue
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property  
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Item_ID
    ''' </summary>
    Public Property Item_ID As Decimal?
        Get
            If not m_Item_ID.HasValue Then
                Return nothing 
            Else
                Return New Decimal?(m_Item_ID.Value)
            End If			
        End Get
        Set(value As Decimal?)
            ' Same change rule as Item_Image_ID: notify only on a real change, with decimal scale
            ' ignored.
            If value.HasValue and not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            Elseif m_Item_ID.HasValue and not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            Elseif value.HasValue AndAlso m_Item_ID.HasValue _
            	Andalso not value.Equals(m_Item_ID) Then
                 m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If	
        End Set
    End Property
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Item_Path_TX
    ''' </summary>
    Public Property Item_Path_TX As String
        Get
            Return m_Item_Path_TX
        End Get
        Set(ForceAValue As String)
            ' Same rule as Name_TX: Nothing and "" are treated as equal, and other values compare
            ' case-sensitively.
            If not String.IsNullOrEmpty(ForceAValue) _
            and String.IsNullOrEmpty(m_Item_Path_TX) Then
                m_Item_Path_TX = ForceAValue
                NotifyPropertyChanged("Item_Path_TX")
            Elseif not String.IsNullOrEmpty(m_Item_Path_TX) _
            And String.IsNullOrEmpty(ForceAValue) Then
                m_Item_Path_TX = ForceAValue
                NotifyPropertyChanged("Item_Path_TX")                
            Elseif Not String.IsNullOrEmpty(ForceAValue) AndAlso Not String.IsNullOrEmpty(m_Item_Path_TX) _
            andalso Not ForceAValue.Equals(m_Item_Path_TX) Then
                m_Item_Path_TX = ForceAValue
                NotifyPropertyChanged("Item_Path_TX")
            End If
        End Set
    End Property  
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Image_Web_Link_ID
    ''' </summary>
    Public Property Image_Web_Link_ID As String
        Get
            Return m_Image_Web_Link_ID
        End Get
        Set(ForceAValue As String)
            ' Same rule as Name_TX: Nothing and "" are treated as equal, and other values compare
            ' case-sensitively.
            If not String.IsNullOrEmpty(ForceAValue) _
            and String.IsNullOrEmpty(m_Image_Web_Link_ID) Then
                m_Image_Web_Link_ID = ForceAValue
                NotifyPropertyChanged("Image_Web_Link_ID")
            Elseif not String.IsNullOrEmpty(m_Image_Web_Link_ID) _
            And String.IsNullOrEmpty(ForceAValue) Then
                m_Image_Web_Link_ID = ForceAValue
                NotifyPropertyChanged("Image_Web_Link_ID")                
            Elseif Not String.IsNullOrEmpty(ForceAValue) AndAlso Not String.IsNullOrEmpty(m_Image_Web_Link_ID) _
            andalso Not ForceAValue.Equals(m_Image_Web_Link_ID) Then
                m_Image_Web_Link_ID = ForceAValue
                NotifyPropertyChanged("Image_Web_Link_ID")
            End If
        End Set
    End Property  
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Primary_YN
    ''' </summary>
    Public Property Primary_YN As String
        Get
            Return m_Primary_YN
        End Get
        Set(ForceAValue As String)
            ' Same rule as Name_TX: Nothing and "" are treated as equal, and other values compare
            ' case-sensitively.
            If not String.IsNullOrEmpty(ForceAValue) _
            and String.IsNullOrEmpty(m_Primary_YN) Then
                m_Primary_YN = ForceAValue
                NotifyPropertyChanged("Primary_YN")
            Elseif not String.IsNullOrEmpty(m_Primary_YN) _
            And String.IsNullOrEmpty(ForceAValue) Then
                m_Primary_YN = ForceAValue
                NotifyPropertyChanged("Primary_YN")                
            Elseif Not String.IsNullOrEmpty(ForceAValue) AndAlso Not String.IsNullOrEmpty(m_Primary_YN) _
            andalso Not ForceAValue.Equals(m_Primary_YN) Then
                m_Primary_YN = ForceAValue
                NotifyPropertyChanged("Primary_YN")
            End If
        End Set
    End Property  
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Image_Dimensions_TX
    ''' </summary>
    Public Property Image_Dimensions_TX As String
        Get
            Return m_Image_Dimensions_TX
        End Get
        Set(ForceAValue As String)
            ' Same rule as Name_TX: Nothing and "" are treated as equal, and other values compare
            ' case-sensitively.
            If not String.IsNullOrEmpty(ForceAValue) _
            and String.IsNullOrEmpty(m_Image_Dimensions_TX) Then
                m_Image_Dimensions_TX = ForceAValue
                NotifyPropertyChanged("Image_Dimensions_TX")
            Elseif not String.IsNullOrEmpty(m_Image_Dimensions_TX) _
            And String.IsNullOrEmpty(ForceAValue) Then
                m_Image_Dimensions_TX = ForceAValue
                NotifyPropertyChanged("Image_Dimensions_TX")                
            Elseif Not String.IsNullOrEmpty(ForceAValue) AndAlso Not String.IsNullOrEmpty(m_Image_Dimensions_TX) _
            andalso Not ForceAValue.Equals(m_Image_Dimensions_TX) Then
                m_Image_Dimensions_TX = ForceAValue
                NotifyPropertyChanged("Image_Dimensions_TX")
            End If
        End Set
    End Property  
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Image_FileSize_NR
    ''' </summary>
    Public Property Image_FileSize_NR As Decimal?
        Get
            If not m_Image_FileSize_NR.HasValue Then
                Return nothing 
            Else
                Return New Decimal?(m_Image_FileSize_NR.Value)
            End If			
        End Get
        Set(value As Decimal?)
            ' Same change rule as Item_Image_ID: notify only on a real change, with decimal scale
            ' ignored.
            If value.HasValue and not m_Image_FileSize_NR.HasValue Then
                m_Image_FileSize_NR = value
                NotifyPropertyChanged("Image_FileSize_NR")
            Elseif m_Image_FileSize_NR.HasValue and not value.HasValue Then
                m_Image_FileSize_NR = value
                NotifyPropertyChanged("Image_FileSize_NR")
            Elseif value.HasValue AndAlso m_Image_FileSize_NR.HasValue _
            	Andalso not value.Equals(m_Image_FileSize_NR) Then
                 m_Image_FileSize_NR = value
                NotifyPropertyChanged("Image_FileSize_NR")
            End If	
        End Set
    End Property
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Creat_DT
    ''' </summary>
    Public Property Creat_DT As DateTime?
        Get
            If not m_Creat_DT.HasValue Then
                Return nothing 
            Else
                Return New DateTime?(m_Creat_DT.Value)
            End If			
        End Get
        Set(value As DateTime?)
            ' Notify only on a real change. DateTime equality compares ticks and ignores Kind, so
            ' setting the same instant with a different Kind raises nothing and keeps the old
            ' Kind.
            If value.HasValue and not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            Elseif m_Creat_DT.HasValue and not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            Elseif value.HasValue AndAlso m_Creat_DT.HasValue _
            	Andalso not value.Equals(m_Creat_DT) Then
                 m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If	
        End Set
    End Property
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Creat_BY
    ''' </summary>
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ForceAValue As String)
            ' Same rule as Name_TX: Nothing and "" are treated as equal, and other values compare
            ' case-sensitively.
            If not String.IsNullOrEmpty(ForceAValue) _
            and String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = ForceAValue
                NotifyPropertyChanged("Creat_BY")
            Elseif not String.IsNullOrEmpty(m_Creat_BY) _
            And String.IsNullOrEmpty(ForceAValue) Then
                m_Creat_BY = ForceAValue
                NotifyPropertyChanged("Creat_BY")                
            Elseif Not String.IsNullOrEmpty(ForceAValue) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) _
            andalso Not ForceAValue.Equals(m_Creat_BY) Then
                m_Creat_BY = ForceAValue
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property  
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Mod_BY
    ''' </summary>
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(ForceAValue As String)
            ' Same rule as Name_TX: Nothing and "" are treated as equal, and other values compare
            ' case-sensitively.
            If not String.IsNullOrEmpty(ForceAValue) _
            and String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = ForceAValue
                NotifyPropertyChanged("Mod_BY")
            Elseif not String.IsNullOrEmpty(m_Mod_BY) _
            And String.IsNullOrEmpty(ForceAValue) Then
                m_Mod_BY = ForceAValue
                NotifyPropertyChanged("Mod_BY")                
            Elseif Not String.IsNullOrEmpty(ForceAValue) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) _
            andalso Not ForceAValue.Equals(m_Mod_BY) Then
                m_Mod_BY = ForceAValue
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property  
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Mod_DT
    ''' </summary>
    Public Property Mod_DT As DateTime?
        Get
            If not m_Mod_DT.HasValue Then
                Return nothing 
            Else
                Return New DateTime?(m_Mod_DT.Value)
            End If			
        End Get
        Set(value As DateTime?)
            ' Same rule as Creat_DT: notify only on a real change, and a different DateTime Kind
            ' alone does not count.
            If value.HasValue and not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            Elseif m_Mod_DT.HasValue and not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            Elseif value.HasValue AndAlso m_Mod_DT.HasValue _
            	Andalso not value.Equals(m_Mod_DT) Then
                 m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If	
        End Set
    End Property
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Activ_YN
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ForceAValue As String)
            ' Same rule as Name_TX: Nothing and "" are treated as equal, and other values compare
            ' case-sensitively.
            If not String.IsNullOrEmpty(ForceAValue) _
            and String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = ForceAValue
                NotifyPropertyChanged("Activ_YN")
            Elseif not String.IsNullOrEmpty(m_Activ_YN) _
            And String.IsNullOrEmpty(ForceAValue) Then
                m_Activ_YN = ForceAValue
                NotifyPropertyChanged("Activ_YN")                
            Elseif Not String.IsNullOrEmpty(ForceAValue) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) _
            andalso Not ForceAValue.Equals(m_Activ_YN) Then
                m_Activ_YN = ForceAValue
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property  
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Item_Web_Link_ID
    ''' </summary>
    Public Property Item_Web_Link_ID As Decimal?
        Get
            If not m_Item_Web_Link_ID.HasValue Then
                Return nothing 
            Else
                Return New Decimal?(m_Item_Web_Link_ID.Value)
            End If			
        End Get
        Set(value As Decimal?)
            ' Same change rule as Item_Image_ID: notify only on a real change, with decimal scale
            ' ignored.
            If value.HasValue and not m_Item_Web_Link_ID.HasValue Then
                m_Item_Web_Link_ID = value
                NotifyPropertyChanged("Item_Web_Link_ID")
            Elseif m_Item_Web_Link_ID.HasValue and not value.HasValue Then
                m_Item_Web_Link_ID = value
                NotifyPropertyChanged("Item_Web_Link_ID")
            Elseif value.HasValue AndAlso m_Item_Web_Link_ID.HasValue _
            	Andalso not value.Equals(m_Item_Web_Link_ID) Then
                 m_Item_Web_Link_ID = value
                NotifyPropertyChanged("Item_Web_Link_ID")
            End If	
        End Set
    End Property
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Position_NR
    ''' </summary>
    Public Property Position_NR As Decimal?
        Get
            If not m_Position_NR.HasValue Then
                Return nothing 
            Else
                Return New Decimal?(m_Position_NR.Value)
            End If			
        End Get
        Set(value As Decimal?)
            ' Same change rule as Item_Image_ID: notify only on a real change, with decimal scale
            ' ignored.
            If value.HasValue and not m_Position_NR.HasValue Then
                m_Position_NR = value
                NotifyPropertyChanged("Position_NR")
            Elseif m_Position_NR.HasValue and not value.HasValue Then
                m_Position_NR = value
                NotifyPropertyChanged("Position_NR")
            Elseif value.HasValue AndAlso m_Position_NR.HasValue _
            	Andalso not value.Equals(m_Position_NR) Then
                 m_Position_NR = value
                NotifyPropertyChanged("Position_NR")
            End If	
        End Set
    End Property
      

    ''' <summary>
    ''' Retrieves or sets the value of the DtoProp Alt_Text_TX
    ''' </summary>
    Public Property Alt_Text_TX As String
        Get
            Return m_Alt_Text_TX
        End Get
        Set(ForceAValue As String)
            ' Same rule as Name_TX: Nothing and "" are treated as equal, and other values compare
            ' case-sensitively.
            If not String.IsNullOrEmpty(ForceAValue) _
            and String.IsNullOrEmpty(m_Alt_Text_TX) Then
                m_Alt_Text_TX = ForceAValue
                NotifyPropertyChanged("Alt_Text_TX")
            Elseif not String.IsNullOrEmpty(m_Alt_Text_TX) _
            And String.IsNullOrEmpty(ForceAValue) Then
                m_Alt_Text_TX = ForceAValue
                NotifyPropertyChanged("Alt_Text_TX")                
            Elseif Not String.IsNullOrEmpty(ForceAValue) AndAlso Not String.IsNullOrEmpty(m_Alt_Text_TX) _
            andalso Not ForceAValue.Equals(m_Alt_Text_TX) Then
                m_Alt_Text_TX = ForceAValue
                NotifyPropertyChanged("Alt_Text_TX")
            End If
        End Set
    End Property  


    ''' <summary>
    ''' gets the value of the original Item_Image_ID from the database
    ''' </summary>
    Public ReadOnly Property OriginalItem_Image_ID As Decimal?
        Get
            Return m_OrgItem_Image_ID 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Name_TX from the database
    ''' </summary>
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Item_ID from the database
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID As Decimal?
        Get
            Return m_OrgItem_ID 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Item_Path_TX from the database
    ''' </summary>
    Public ReadOnly Property OriginalItem_Path_TX As String
        Get
            Return m_OrgItem_Path_TX 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Image_Web_Link_ID from the database
    ''' </summary>
    Public ReadOnly Property OriginalImage_Web_Link_ID As String
        Get
            Return m_OrgImage_Web_Link_ID 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Primary_YN from the database
    ''' </summary>
    Public ReadOnly Property OriginalPrimary_YN As String
        Get
            Return m_OrgPrimary_YN 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Image_Dimensions_TX from the database
    ''' </summary>
    Public ReadOnly Property OriginalImage_Dimensions_TX As String
        Get
            Return m_OrgImage_Dimensions_TX 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Image_FileSize_NR from the database
    ''' </summary>
    Public ReadOnly Property OriginalImage_FileSize_NR As Decimal?
        Get
            Return m_OrgImage_FileSize_NR 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Creat_DT from the database
    ''' </summary>
    Public ReadOnly Property OriginalCreat_DT As DateTime?
        Get
            Return m_OrgCreat_DT 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Creat_BY from the database
    ''' </summary>
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Mod_BY from the database
    ''' </summary>
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Mod_DT from the database
    ''' </summary>
    Public ReadOnly Property OriginalMod_DT As DateTime?
        Get
            Return m_OrgMod_DT 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Activ_YN from the database
    ''' </summary>
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Item_Web_Link_ID from the database
    ''' </summary>
    Public ReadOnly Property OriginalItem_Web_Link_ID As Decimal?
        Get
            Return m_OrgItem_Web_Link_ID 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Position_NR from the database
    ''' </summary>
    Public ReadOnly Property OriginalPosition_NR As Decimal?
        Get
            Return m_OrgPosition_NR 
        End Get
    End Property

    ''' <summary>
    ''' gets the value of the original Alt_Text_TX from the database
    ''' </summary>
    Public ReadOnly Property OriginalAlt_Text_TX As String
        Get
            Return m_OrgAlt_Text_TX 
        End Get
    End Property

    ''' <summary>
    ''' Returns the value of the identity property
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' An empty Item_Image_ID boxes to Nothing, so PkId is Nothing until an identity is
            ' set.
            Return Item_Image_ID
        End Get
    End Property


    ''' <summary>
    ''' Loads this object with the data from the data-transfer-object.
    ''' </summary>
    Public Sub LoadDataFromDto(dto as dtoV_WebItemImageLite)
        ' This overload always accepts the loaded values as the new originals.
        LoadDataFromDto(dto,True)
    End sub
    Public Sub LoadDataFromDto(dto as dtoV_WebItemImageLite, Accept as Boolean)
        ' Values go through the property setters, so only fields whose value actually differs
        ' raise NotifyPropertyChanged. A Nothing or empty string in the dto leaves a Nothing or
        ' empty field as it is.
        StartDataLoad()
        ' The dto must not be Nothing, because the next line reads its DtoGUID. The reference is
        ' kept in m_Dto until the next GetDto replaces it.
        m_Dto = dto        
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
		' IsDeleted and DtoGUID are set before the data fields; all of them are set before
		' EndDataLoad.
		Item_Image_ID = dto.Item_Image_ID
        Name_TX = dto.Name_TX
        Item_ID = dto.Item_ID
        Item_Path_TX = dto.Item_Path_TX
        Image_Web_Link_ID = dto.Image_Web_Link_ID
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
        EndDataLoad()
        ' When Accept is False, the Original* values keep what they held before the load. The
        ' loaded values can then be compared against those earlier originals.
        If Accept Then
            AcceptChanges()
        End If
		' Child transfer records are loaded last, after this object's own fields and after any
		' AcceptChanges.
		LoadDataInChildDtos()
    End sub
	   
    ''' <summary>
    ''' Gets the data-transfer-object for this instance
    ''' </summary>
    Public Function GetDto() as dtoV_WebItemImageLite
		

        ' Every call builds a new transfer record and replaces m_Dto. Any record passed in earlier
        ' through LoadDataFromDto is no longer referenced here.
        m_Dto = new dtoV_WebItemImageLite
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object never has HasChanges set to True on its
        ' record, even if it also has changes. When neither flag applies, the record keeps the
        ' values its constructor gave it.
        If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = true
		End If
	m_Dto.Item_Image_ID = Item_Image_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Item_ID = Item_ID
        m_Dto.Item_Path_TX = Item_Path_TX
        m_Dto.Image_Web_Link_ID = Image_Web_Link_ID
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
		
        ' Child records are gathered only after m_Dto holds the new, filled record.
        GetChildDtos()        
        Return m_Dto
    End Function
	''' <summary>
	''' Gets a cloned instance of this V_WebItemImageLite
	''' </summary>
	Public Function GetClone() as V_WebItemImageLite
		' The clone gets a fresh DtoGUID, so it is never the same transfer record as the source.
		' It is built through the parameterless constructor and the property setters, so its
		' setters raise their own notifications. It is not added to a parent list, IsDeleted is
		' not copied, and its Original* values stay Nothing until AcceptChanges is called on it.
		Dim nObj As New V_WebItemImageLite With {
                    .DtoGUID = Guid.NewGuid,
                    .Item_Image_ID = Item_Image_ID,
                    .Name_TX = Name_TX,
                    .Item_ID = Item_ID,
                    .Item_Path_TX = Item_Path_TX,
                    .Image_Web_Link_ID = Image_Web_Link_ID,
                    .Primary_YN = Primary_YN,
                    .Image_Dimensions_TX = Image_Dimensions_TX,
                    .Image_FileSize_NR = Image_FileSize_NR,
                    .Creat_DT = Creat_DT,
                    .Creat_BY = Creat_BY,
                    .Mod_BY = Mod_BY,
                    .Mod_DT = Mod_DT,
                    .Activ_YN = Activ_YN,
                    .Item_Web_Link_ID = Item_Web_Link_ID,
                    .Position_NR = Position_NR,
                    .Alt_Text_TX = Alt_Text_TX
                }
		Return nObj
	End Function
End Class
