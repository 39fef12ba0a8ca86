' Holds one scale-label mapping row as a bindable business object that keeps nine column values in
' three copies: the current value, an edit snapshot taken by BeginEdit and restored by CancelEdit,
' and an original value captured by AcceptChanges. Values arrive through the field-setting
' constructor, through LoadDataFromDto, or through the property setters, which raise
' NotifyPropertyChanged only when a value actually differs. LoadDataFromDto routes incoming values
' through those setters between StartDataLoad and EndDataLoad, then optionally accepts them as
' originals before loading children. GetDto and GetClone copy the current values out, to a new
' transfer object or to a new instance with a fresh GUID. A ParentList link lets a cancelled new
' object take itself out of its collection.
Imports GalriVik

Public Class ScaleLabelMapping
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity carried to and from the transfer object; LoadDataFromDto takes it from the dto,
    ''' GetDto writes it back, and GetClone replaces it with a new GUID.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto either loaded by LoadDataFromDto or built by GetDto; each GetDto call replaces it
    ''' with a fresh instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoScaleLabelMapping

    ''' <summary>
    ''' Goes through the Activ_YN setter, so a change notification fires only when Activ_YN was
    ''' Nothing or empty; every other field is left as it was.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' load the default values into the object
        Activ_YN = "Y"
    End Sub

    Public ReadOnly Property Name As String
        Get
            ' For example, Ref_Scale_CD "S1" and Item_Label_Format_TX "F2" give "S1 - F2";
            ' String.Format prints a Nothing argument as empty, so a missing format gives "S1 - ".
            Return String.Format("{0} - {1}", Ref_Scale_CD, Item_Label_Format_TX)
        End Get
    End Property

    Public Sub New()
        ' Initial setup is left to the inherited LoadNew.
        Me.LoadNew()
    End Sub

    Public Sub New(ByVal nScale_Label_Mapping_ID As Decimal?, ByVal nItem_Label_Format_TX As String, ByVal nRef_Scale_CD As String, ByVal nCreat_BY As String, ByVal nCreat_DT As DateTime?, ByVal nMod_BY As String, ByVal nMod_DT As DateTime?, ByVal nActiv_YN As String, ByVal nScale_Label_Format_TX As String)
        ' Assigns the backing fields directly, so no change notifications are raised, and the
        ' Original* values and edit snapshot stay unset until AcceptChanges or BeginEdit runs.
        m_Scale_Label_Mapping_ID = nScale_Label_Mapping_ID
        m_Item_Label_Format_TX = nItem_Label_Format_TX
        m_Ref_Scale_CD = nRef_Scale_CD
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_Scale_Label_Format_TX = nScale_Label_Format_TX
    End Sub

    ''' <summary>
    ''' Declared Friend so other code in the same assembly can link the object without going through
    ''' the property; CancelEdit reads it to remove a new object from its list.
    ''' </summary>
    Friend m_ParentList As ScaleLabelMappingCollection

    Public Property ParentList As ScaleLabelMappingCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As ScaleLabelMappingCollection)
            m_ParentList = value
        End Set
    End Property


    Public Overrides Sub AcceptChanges()
        ' keep a copy of the original data
        m_OrgScale_Label_Mapping_ID = m_Scale_Label_Mapping_ID
        m_OrgItem_Label_Format_TX = m_Item_Label_Format_TX
        m_OrgRef_Scale_CD = m_Ref_Scale_CD
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgScale_Label_Format_TX = m_Scale_Label_Format_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Edit snapshot: written by BeginEdit and read back by CancelEdit; it is separate from the Org
    ''' fields, so cancelling an edit never touches the original values.
    ''' </summary>
    Private m_OldScale_Label_Mapping_ID As Decimal?
    Private m_OldItem_Label_Format_TX As String
    Private m_OldRef_Scale_CD As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldActiv_YN As String
    Private m_OldScale_Label_Format_TX As String

    Public Overrides Sub BeginEdit()
        ' maintain the original values if not already editing
        If Not m_Editing Then
            m_OldScale_Label_Mapping_ID = m_Scale_Label_Mapping_ID
            m_OldItem_Label_Format_TX = m_Item_Label_Format_TX
            m_OldRef_Scale_CD = m_Ref_Scale_CD
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldScale_Label_Format_TX = m_Scale_Label_Format_TX
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' restore the original values if currently editing
        If m_Editing Then
            m_Scale_Label_Mapping_ID = m_OldScale_Label_Mapping_ID
            m_Item_Label_Format_TX = m_OldItem_Label_Format_TX
            m_Ref_Scale_CD = m_OldRef_Scale_CD
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_Scale_Label_Format_TX = m_OldScale_Label_Format_TX
        End If
        ' This removal does not depend on m_Editing, so a new object in a list leaves that list on
        ' any CancelEdit, even one with no matching BeginEdit.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
#Region "Public Properties"
    Private m_Scale_Label_Mapping_ID As Decimal?
    Private m_Item_Label_Format_TX As String
    Private m_Ref_Scale_CD As String
    Private m_Creat_BY As String
    Private m_Creat_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Activ_YN As String
    Private m_Scale_Label_Format_TX As String


    Public Property Scale_Label_Mapping_ID As Decimal?
        Get
            ' Return the value for Scale_Label_Mapping_ID
            If m_Scale_Label_Mapping_ID Is Nothing Then
                Return Nothing
            Else
                ' Returns a nullable holding the same value, so callers see Nothing when no ID has
                ' been set.
                Return New Decimal?(m_Scale_Label_Mapping_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' set the value
            If value IsNot Nothing And m_Scale_Label_Mapping_ID Is Nothing Then
                m_Scale_Label_Mapping_ID = value
                MyBase.NotifyPropertyChanged("Scale_Label_Mapping_ID")
            ElseIf m_Scale_Label_Mapping_ID IsNot Nothing And value Is Nothing Then
                ' the value has been cleared 
                m_Scale_Label_Mapping_ID = value
                MyBase.NotifyPropertyChanged("Scale_Label_Mapping_ID")
            ElseIf value IsNot Nothing AndAlso m_Scale_Label_Mapping_ID IsNot Nothing AndAlso Not value.Equals(m_Scale_Label_Mapping_ID) Then
                m_Scale_Label_Mapping_ID = value
                MyBase.NotifyPropertyChanged("Scale_Label_Mapping_ID")
            End If
        End Set
    End Property
    Public Property Item_Label_Format_TX As String
        Get
            Return m_Item_Label_Format_TX
        End Get
        Set(ByVal value As String)
            ' set the value and update property bag
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Item_Label_Format_TX) Then
                m_Item_Label_Format_TX = value
                MyBase.NotifyPropertyChanged("Item_Label_Format_TX")
            ElseIf Not String.IsNullOrEmpty(m_Item_Label_Format_TX) And String.IsNullOrEmpty(value) Then
                ' the value has been cleared
                m_Item_Label_Format_TX = value
                MyBase.NotifyPropertyChanged("Item_Label_Format_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Item_Label_Format_TX) AndAlso Not value.Equals(m_Item_Label_Format_TX) Then
                m_Item_Label_Format_TX = value
                MyBase.NotifyPropertyChanged("Item_Label_Format_TX")
            End If
        End Set
    End Property

    Public Property Ref_Scale_CD As String
        Get
            Return m_Ref_Scale_CD
        End Get
        Set(ByVal value As String)
            ' set the value and update property bag
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Scale_CD) Then
                m_Ref_Scale_CD = value
                MyBase.NotifyPropertyChanged("Ref_Scale_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Scale_CD) And String.IsNullOrEmpty(value) Then
                ' the value has been cleared
                m_Ref_Scale_CD = value
                MyBase.NotifyPropertyChanged("Ref_Scale_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Scale_CD) AndAlso Not value.Equals(m_Ref_Scale_CD) Then
                m_Ref_Scale_CD = value
                MyBase.NotifyPropertyChanged("Ref_Scale_CD")
            End If
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' set the value and update property bag
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                ' the value has been cleared
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Creat_DT As DateTime?
        Get
            ' Return the value for Creat_DT
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return New DateTime?(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As DateTime?)
            ' set the value
            If value IsNot Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing And value Is Nothing Then
                ' the value has been cleared 
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            ' set the value and update property bag
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                ' the value has been cleared
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As DateTime?
        Get
            ' Return the value for Mod_DT
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return New DateTime?(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As DateTime?)
            ' set the value
            If value IsNot Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing And value Is Nothing Then
                ' the value has been cleared 
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' set the value and update property bag
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                ' the value has been cleared
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Scale_Label_Format_TX As String
        Get
            Return m_Scale_Label_Format_TX
        End Get
        Set(ByVal value As String)
            ' set the value and update property bag
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Scale_Label_Format_TX) Then
                m_Scale_Label_Format_TX = value
                MyBase.NotifyPropertyChanged("Scale_Label_Format_TX")
            ElseIf Not String.IsNullOrEmpty(m_Scale_Label_Format_TX) And String.IsNullOrEmpty(value) Then
                ' the value has been cleared
                m_Scale_Label_Format_TX = value
                MyBase.NotifyPropertyChanged("Scale_Label_Format_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Scale_Label_Format_TX) AndAlso Not value.Equals(m_Scale_Label_Format_TX) Then
                m_Scale_Label_Format_TX = value
                MyBase.NotifyPropertyChanged("Scale_Label_Format_TX")
            End If
        End Set
    End Property
#End Region

#Region "Original (Database) Values"
    ' keeps the values of the object as they were when filled or committed

    Private m_OrgScale_Label_Mapping_ID As Decimal?
    Private m_OrgItem_Label_Format_TX As String
    Private m_OrgRef_Scale_CD As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgActiv_YN As String
    Private m_OrgScale_Label_Format_TX As String


    ''' <summary>
    ''' The Original* getters return Nothing until the first AcceptChanges. CancelEdit does not
    ''' change them; it restores from the edit snapshot.
    ''' </summary>
    Public ReadOnly Property OriginalScale_Label_Mapping_ID As Decimal?
        Get
            ' Return the value for original Scale_Label_Mapping_ID
            Return m_OrgScale_Label_Mapping_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Label_Format_TX As String
        Get
            ' Return the value for original Item_Label_Format_TX
            Return m_OrgItem_Label_Format_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Scale_CD As String
        Get
            ' Return the value for original Ref_Scale_CD
            Return m_OrgRef_Scale_CD
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            ' Return the value for original Creat_BY
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As DateTime?
        Get
            ' Return the value for original Creat_DT
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY As String
        Get
            ' Return the value for original Mod_BY
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As DateTime?
        Get
            ' Return the value for original Mod_DT
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN As String
        Get
            ' Return the value for original Activ_YN
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalScale_Label_Format_TX As String
        Get
            ' Return the value for original Scale_Label_Format_TX
            Return m_OrgScale_Label_Format_TX
        End Get
    End Property
#End Region

#Region "Primary Key Property"
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' The nullable ID is boxed, so an object whose ID was never set reports a PkId of
            ' Nothing.
            Return Scale_Label_Mapping_ID
        End Get
    End Property

#End Region

#Region "Data Transfer Object Methods"
    ''' <summary>
    ''' Load the business object from the values recieved from a dto
    ''' </summary>
    ''' <param name="dto">a dto structure containing the values to load</param>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoScaleLabelMapping)
        ' Loads the values and always accepts them as the original values.
        LoadDataFromDto(dto, True)
    End Sub
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoScaleLabelMapping, ByVal Accept As Boolean)
        ' Every value below passes through its property setter, so a dto value that equals the
        ' current one, or an empty string over Nothing, leaves the field unchanged. Any effect
        ' StartDataLoad and EndDataLoad have on notifications comes from the base class.
        Me.StartDataLoad()
        m_Dto = dto
        ' Assign all the values from the DTO (including child dtos)
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Scale_Label_Mapping_ID = dto.Scale_Label_Mapping_ID
        Me.Item_Label_Format_TX = dto.Item_Label_Format_TX
        Me.Ref_Scale_CD = dto.Ref_Scale_CD
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Activ_YN = dto.Activ_YN
        Me.Scale_Label_Format_TX = dto.Scale_Label_Format_TX
        Me.EndDataLoad()

        ' Accepting happens after EndDataLoad and before children load, so the originals capture
        ' this object's own fields. With Accept False, the Original* properties keep their earlier
        ' values and the loaded data stays pending.
        If Accept Then AcceptChanges()

        ' Child loading runs whether or not Accept is set.
        LoadDataInChildDtos() ' populate the child objects
    End Sub

    ''' <summary>
    ''' Create a DTO from the current business object
    ''' </summary>
    ''' <returns>a dto structure</returns>
    Public Function GetDto() As PosCommon.dtoScaleLabelMapping
        ' A new dto is built on each call, so earlier dto references are not updated by later
        ' calls.
        m_Dto = New PosCommon.dtoScaleLabelMapping
        ' create a new dto and fill all the fields (including the child dto's) 
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object that also has changes sends only
        ' IsInserted, and an unchanged existing object sends neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Scale_Label_Mapping_ID = Scale_Label_Mapping_ID
        m_Dto.Item_Label_Format_TX = Item_Label_Format_TX
        m_Dto.Ref_Scale_CD = Ref_Scale_CD
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Scale_Label_Format_TX = Scale_Label_Format_TX

        ' Runs only after every field of m_Dto is filled, right before it is returned.
        GetChildDtos() ' add the child objects 
        Return m_Dto
    End Function

    Public Function GetClone() As ScaleLabelMapping
        Dim rtn As New ScaleLabelMapping
        ' The clone gets a new GUID but copies the ID, so its PkId matches the source. ParentList,
        ' IsDeleted, the Original* values and any edit state are not copied, and the values go
        ' through the setters, so the clone raises its own notifications.
        rtn.DtoGUID = Guid.NewGuid              ' assign a new GUID
        rtn.Scale_Label_Mapping_ID = Scale_Label_Mapping_ID
        rtn.Item_Label_Format_TX = Item_Label_Format_TX
        rtn.Ref_Scale_CD = Ref_Scale_CD
        rtn.Creat_BY = Creat_BY
        rtn.Creat_DT = Creat_DT
        rtn.Mod_BY = Mod_BY
        rtn.Mod_DT = Mod_DT
        rtn.Activ_YN = Activ_YN
        rtn.Scale_Label_Format_TX = Scale_Label_Format_TX

        Return rtn
    End Function

#End Region


End Class
