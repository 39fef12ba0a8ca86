Imports System.Collections.ObjectModel
Imports GalriVik
Imports System.Collections.Generic

''' <summary>
''' Reference record for one scale location type. It keeps three sets of values: the current
''' values, a snapshot taken by BeginEdit for CancelEdit, and the last accepted values returned
''' by the Original properties.
''' </summary>
Public Class RefScaleLocationType
    Inherits BaseBizDataObject

#Region " Data Dim's "

    Private m_DtoGUID As System.Guid
    Private m_Dto As PosCommon.dtoRefScaleLocationType
    Private m_Scale_Location_Type_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

#End Region

#Region " Original Data Dims "

    ''' <summary>
    ''' This is the edit snapshot. Only BeginEdit writes it and only CancelEdit reads it.
    ''' </summary>
    Private m_OldScale_Location_Type_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

#End Region

#Region " Original Values "

    ''' <summary>
    ''' These are the last accepted values. Only AcceptChanges writes them, so they stay Nothing
    ''' until it first runs.
    ''' </summary>
    Private m_OrgScale_Location_Type_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

#End Region

#Region " Properties "

    ' ******************************************************************
    ' Normally should not be used.  
    ' *** Use explicit New method instead wherever possible.
    ' Setting IsNew to true in the constructor messes up the data entry form logic!
    ' 
    Public Sub New()
        ' GetClone builds its copy through this constructor.
        LoadNew()
    End Sub

    ' ******************************************************************
    '     The Public New must have all NOT NULL/NON-default columns as parameters
    '     if you want DataSpooling to work properly.  
    Public Sub New(ByVal nScale_Location_Type_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of DateTime),
ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String)

        ' Fields are set directly, not through the setters, so no change notices are raised.
        ' LoadNew is not called, and the Original values stay Nothing until AcceptChanges.
        m_Scale_Location_Type_CD = nScale_Location_Type_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

    End Sub

    ''' <summary>
    ''' Friend, so the owning collection can set it. CancelEdit uses it to drop a new record
    ''' whose entry was abandoned.
    ''' </summary>
    Friend m_ParentList As RefScaleLocationTypeCollection

    Public Property ParentList() As RefScaleLocationTypeCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefScaleLocationTypeCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Accepts all the proposed changes to this object state
    ''' </summary>
    ''' <remarks>Accepting changes means that the BeginEdit method cannot be undone with the 
    ''' CancelEdit method.</remarks>
    Public Overrides Sub AcceptChanges()
        ' This copies the current values into the set returned by the Original properties. The
        ' BeginEdit snapshot is not touched here.
        m_OrgScale_Location_Type_CD = m_Scale_Location_Type_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary> Begin edit operation on current Object </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes a snapshot. Repeated calls while editing keep it, so
        ' CancelEdit returns to the state before the first call.
        If Not m_Editing Then
            m_OldScale_Location_Type_CD = m_Scale_Location_Type_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        m_Editing = True
    End Sub

    ''' <summary>Cancels the current edit operation on current Object if it has been started.</summary>
    ''' <remarks>Reverts the object to its original state, before the BeginEdit method was called.</remarks>
    Public Overrides Sub CancelEdit()
        ' ******************************************************************
        '  Restore object field values if still Editing
        If m_Editing Then
            ' Fields are restored directly rather than through the setters, so no change
            ' notices are raised for the reverted values.
            m_Scale_Location_Type_CD = m_OldScale_Location_Type_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        ' This test depends on m_NewObject alone, so the removal also runs when no edit was
        ' open. m_Editing is cleared in every case.
        If Me.m_NewObject Then
            '. Remove from parent List if adding new object
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ' ******************************************************************
    '	Returns or sets a String value used for a unique identifier for the location type.
    '	Returns a String value.
    '	Primary Key
    Public Property Scale_Location_Type_CD() As String
        Get
            Return m_Scale_Location_Type_CD
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same value, so a switch between them is ignored and
            ' not stored. String.Equals is ordinal and case-sensitive, so "a" to "A" stores
            ' the new value and raises a notice. An identical value exits without a notice.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Scale_Location_Type_CD) Then
                m_Scale_Location_Type_CD = Value
                NotifyPropertyChanged("Scale_Location_Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Scale_Location_Type_CD) And String.IsNullOrEmpty(Value) Then
                m_Scale_Location_Type_CD = Value
                NotifyPropertyChanged("Scale_Location_Type_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
            Not String.IsNullOrEmpty(m_Scale_Location_Type_CD) AndAlso
            Not Value.Equals(m_Scale_Location_Type_CD) Then
                m_Scale_Location_Type_CD = Value
                NotifyPropertyChanged("Scale_Location_Type_CD")
            Else : Exit Property
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Same rules as the Scale_Location_Type_CD setter.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
            Not String.IsNullOrEmpty(m_Name_TX) AndAlso
            Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            Else : Exit Property
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            ' This returns the field unchanged, Nothing when it has no value.
            If m_Creat_DT Is Nothing Then Return Nothing Else Return m_Creat_DT.Value
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Two Nothing values raise no notice. Equals compares only the date ticks, so a
            ' value that differs only in DateTimeKind is neither stored nor notified.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso
            m_Creat_DT.HasValue AndAlso
            Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            Else : Exit Property
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Same rules as the Scale_Location_Type_CD setter.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
            Not String.IsNullOrEmpty(m_Creat_BY) AndAlso
            Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            Else : Exit Property
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If m_Mod_DT Is Nothing Then Return Nothing Else Return m_Mod_DT.Value
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Same rules as the Creat_DT setter.
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso
            m_Mod_DT.HasValue AndAlso
            Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            Else : Exit Property
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Same rules as the Scale_Location_Type_CD setter.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
            Not String.IsNullOrEmpty(m_Mod_BY) AndAlso
            Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            Else : Exit Property
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Same rules as the Scale_Location_Type_CD setter.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
            Not String.IsNullOrEmpty(m_Activ_YN) AndAlso
            Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            Else : Exit Property
            End If
        End Set
    End Property

    ' ******************************************************************
    '     These read-only properties allow read access to the original values of the
    '     object's properties.
    ' 
    '     Use these properties to retrieve the original values of the 
    '     object's properties in situations where an object is out of sync with it's
    '     corresponding record in the database.
    '     Expose the set of read-only properties that provide access to original table's
    '     Primary Key. Original values of the table Primary Keys are needed to update
    '     Table Primary Keys or any Foreign Key that refers to it.
    Public ReadOnly Property OriginalScale_Location_Type_CD() As String
        Get
            Return m_OrgScale_Location_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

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

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' Returns the Primary Key value for this object
    ''' </summary>
    ''' <value>Returns an object. The data type depends on the object's primary key</value>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Read through the property, so this is Nothing or "" for a record whose code is
            ' not set yet.
            Return Scale_Location_Type_CD
        End Get
    End Property


#End Region

#Region " Load/Get DTO "

    ''' <summary> Loads object data from an externally created Data Transport Object </summary>
    ''' <param name="dto">Externally created DTO</param>
    ''' <remarks>Called by Collection objects that are retrieving list data</remarks>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefScaleLocationType)
        ' Accepts by default, so the Original values match the loaded DTO.
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary> Loads object data from an externally created Data Transport Object </summary>
    ''' <param name="dto">Externally created DTO</param>
    ''' <param name="Accept">Optional flag to skip the AcceptChanges or resetting of the
    ''' original data values</param>
    ''' <remarks>Called by Collection objects that are retrieving list data</remarks>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefScaleLocationType, ByVal Accept As Boolean)

        Me.StartDataLoad()

        m_Dto = dto

        ' dto is dereferenced here, so passing Nothing throws a NullReferenceException.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' Values go through the setters. A field that already equals the DTO value, with
        ' Nothing and "" counted as equal, is left as it is and raises no notice.
        Scale_Location_Type_CD = dto.Scale_Location_Type_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN


        Me.EndDataLoad()

        ' With Accept False, the Original values keep what the last AcceptChanges stored, so
        ' they can differ from the data just loaded.
        If Accept Then
            Me.AcceptChanges()
        End If

        ' Runs whether or not Accept is set.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>Returns a populated Data Transport Object based on this object's current data values.</summary>
    Public Function GetDto() As PosCommon.dtoRefScaleLocationType

        ' Each call builds a new DTO and replaces m_Dto. A DTO returned earlier does not pick
        ' up later edits.
        m_Dto = New PosCommon.dtoRefScaleLocationType
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence. An inserted record that also has changes sends
        ' IsInserted True and leaves HasChanges at the DTO default. IsDeleted is copied
        ' separately.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Scale_Location_Type_CD = Scale_Location_Type_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN

        ' Called after every field is filled and before the DTO is returned.
        GetChildDtos()

        Return m_Dto

    End Function

    Public Function GetClone() As RefScaleLocationType

        ' The clone gets a new DtoGUID, so it does not share the source's transport identity.
        ' IsDeleted, ParentList and the Original values are not copied, and AcceptChanges is
        ' not called.
        Dim newObj = New RefScaleLocationType
        newObj.DtoGUID = System.Guid.NewGuid
        newObj.Scale_Location_Type_CD = Me.Scale_Location_Type_CD
        newObj.Name_TX = Me.Name_TX
        newObj.Creat_DT = Me.Creat_DT
        newObj.Creat_BY = Me.Creat_BY
        newObj.Mod_DT = Me.Mod_DT
        newObj.Mod_BY = Me.Mod_BY
        newObj.Activ_YN = Me.Activ_YN

        Return newObj

    End Function

#End Region

End Class
