Imports GalriVik
Imports PosCommon

Partial Public Class OptionsValues
    Inherits BaseBizDataObject

    ''' <summary>
    ''' m_Dto holds the DTO last passed to LoadDataFromDto or last built by GetDto.
    ''' </summary>
    Dim m_DtoGUID As Guid
    Dim m_Dto As dtoOptionsValues


    Dim m_Options_Value_ID As System.Nullable(Of System.Decimal)
    Dim m_Name_TX As String
    Dim m_Options_Category_ID As System.Nullable(Of System.Decimal)
    Dim m_Creat_DT As System.Nullable(Of System.DateTime)
    Dim m_Creat_BY As String
    Dim m_Mod_DT As System.Nullable(Of System.DateTime)
    Dim m_Mod_BY As String
    Dim m_Activ_YN As String
    Dim m_Store_ID As System.Nullable(Of System.Decimal)


    ''' <summary>
    ''' The snapshot taken by BeginEdit, which CancelEdit restores.
    ''' </summary>
    Dim m_OldOptions_Value_ID As System.Nullable(Of System.Decimal)
    Dim m_OldName_TX As String
    Dim m_OldOptions_Category_ID As System.Nullable(Of System.Decimal)
    Dim m_OldCreat_DT As System.Nullable(Of System.DateTime)
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As System.Nullable(Of System.DateTime)
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldStore_ID As System.Nullable(Of System.Decimal)


    ''' <summary>
    ''' The values at the last AcceptChanges, exposed by the Original properties.
    ''' </summary>
    Dim m_OrgOptions_Value_ID As System.Nullable(Of System.Decimal)
    Dim m_OrgName_TX As String
    Dim m_OrgOptions_Category_ID As System.Nullable(Of System.Decimal)
    Dim m_OrgCreat_DT As System.Nullable(Of System.DateTime)
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_DT As System.Nullable(Of System.DateTime)
    Dim m_OrgMod_BY As String
    Dim m_OrgActiv_YN As String
    Dim m_OrgStore_ID As System.Nullable(Of System.Decimal)

    '-- Parent List Reference
    Friend m_ParentList As OptionsValuesCollection

    Public Overrides Sub LoadDefaults()
        ' This goes through the property setter, so it raises NotifyPropertyChanged only when
        ' Activ_YN was Nothing or "" before.
        Activ_YN = "Y"
    End Sub

    Public Sub New()
        ' Default Constructor
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fields are assigned directly, so no change notifications are raised and LoadNew is not
    ''' called. The Original values stay Nothing until AcceptChanges.
    ''' </summary>
    Public Sub New(
              ByVal nOptions_Value_ID As System.Nullable(Of System.Decimal),
              ByVal nName_TX As String,
              ByVal nOptions_Category_ID As System.Nullable(Of System.Decimal),
              ByVal nCreat_DT As System.Nullable(Of System.DateTime),
              ByVal nCreat_BY As String,
              ByVal nMod_DT As System.Nullable(Of System.DateTime),
              ByVal nMod_BY As String,
              ByVal nActiv_YN As String,
              ByVal nStore_ID As System.Nullable(Of System.Decimal)
    )

        m_Options_Value_ID = nOptions_Value_ID
        m_Name_TX = nName_TX
        m_Options_Category_ID = nOptions_Category_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Store_ID = nStore_ID
    End Sub

    ''' <summary>
    ''' List of objects is parent
    ''' </summary>
    ''' <value>OptionsValuesCollection</value>
    ''' <returns>ParentList</returns>
    Public Property ParentList As OptionsValuesCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As OptionsValuesCollection)
            m_ParentList = Value
        End Set
    End Property

    Public Overrides Sub AcceptChanges()
        ' The Org fields take the current values, not the BeginEdit snapshot. This override
        ' does not touch m_Editing or the Old fields, so a CancelEdit during an open edit
        ' still returns to the values from before BeginEdit.
        m_OrgOptions_Value_ID = m_Options_Value_ID
        m_OrgName_TX = m_Name_TX
        m_OrgOptions_Category_ID = m_Options_Category_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStore_ID = m_Store_ID

        MyBase.AcceptChanges()  ' Come here when all fields on the Object have been updated.
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes the snapshot. Repeated calls keep it, so CancelEdit
        ' goes back to the state before the outermost edit.
        If Not m_Editing Then
            'Make a disconnected copy of the object before editing occurs - so we can undo edits.
            m_OldOptions_Value_ID = m_Options_Value_ID
            m_OldName_TX = m_Name_TX
            m_OldOptions_Category_ID = m_Options_Category_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldStore_ID = m_Store_ID
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        If m_Editing Then
            'Restore Original copy of private variables before the editing occured, wipes out edits.
            m_Options_Value_ID = m_OldOptions_Value_ID
            m_Name_TX = m_OldName_TX
            m_Options_Category_ID = m_OldOptions_Category_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Store_ID = m_OldStore_ID
        End If

        ' This check does not depend on m_Editing, so a new object is removed from its parent
        ' list even when BeginEdit was never called. Field values are only restored when an
        ' edit is open.
        If m_NewObject And m_ParentList IsNot Nothing Then
            'Remove from collection if new and editing is canceled.
            m_ParentList.Remove(Me)
        End If

        m_Editing = False   '-- Set editing mode to False
    End Sub


    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            ' A plain assignment with no NotifyPropertyChanged, so changing the GUID is not
            ' reported as a field change.
            m_DtoGUID = value
        End Set
    End Property

    Public Property Options_Value_ID() As System.Nullable(Of System.Decimal)  
        Get
            ' Both branches give the same result as returning the field, because a Nullable is
            ' a value type and is copied on return.
            If Not m_Options_Value_ID.HasValue Then
                Return New System.Nullable(Of System.Decimal) 
            Else
                Return New System.Nullable(Of System.Decimal) (m_Options_Value_ID.Value)
            End If
        End Get


        Set(ByVal value As System.Nullable(Of System.Decimal)   )
            'We didn't have a value before, now we do.
            If value.HasValue = True And m_Options_Value_ID.HasValue = False Then
                m_Options_Value_ID = value
                NotifyPropertyChanged("Options_Value_ID")
                Exit Property
            End If
            'We had a value before, now we don't.
            If m_Options_Value_ID.HasValue = True And value.HasValue = False Then
                m_Options_Value_ID = value
                NotifyPropertyChanged("Options_Value_ID")
                Exit Property
            End If
            'We did and still do have a value.
            'So compare them, if they are different then we have an update.
            If value.HasValue = True AndAlso  m_Options_Value_ID.HasValue = True AndAlso value.Equals( m_Options_Value_ID) = False Then
                m_Options_Value_ID = value
                NotifyPropertyChanged("Options_Value_ID")
                Exit Property
            End If
        End Set
    End Property


    Public Property Name_TX() As String 
        Get
            Return m_Name_TX
        End Get


        Set(ByVal value As String )
            'Need to check for nothing here as we expect that
            'Either one could be nothing
            'So we check for that to avoid a crash and/or 
            'Mark as being updated when they are both nothing.
            'We didn't have a value before, now we do.
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty( m_Name_TX)  = True Then
                ' Strings are compared with IsNullOrEmpty, so Nothing and "" count as the
                ' same. Nothing to "" and "" to Nothing leave the field as it was and raise
                ' nothing. A value to "" or Nothing is stored and raises a change.
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
                Exit Property
            End If
            'We had a value before, now we don't.
            If String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
                Exit Property
            End If
            'We did and still do have a value.
            'So compare them, if they are different then we have an update.
            If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty( m_Name_TX) = False AndAlso value.Equals( m_Name_TX) = False Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
                Exit Property
            End If
        End Set
    End Property


    Public Property Options_Category_ID() As System.Nullable(Of System.Decimal)  
        Get
            If Not m_Options_Category_ID.HasValue Then
                Return New System.Nullable(Of System.Decimal) 
            Else
                Return New System.Nullable(Of System.Decimal) (m_Options_Category_ID.Value)
            End If
        End Get


        Set(ByVal value As System.Nullable(Of System.Decimal)   )
            'We didn't have a value before, now we do.
            If value.HasValue = True And m_Options_Category_ID.HasValue = False Then
                m_Options_Category_ID = value
                NotifyPropertyChanged("Options_Category_ID")
                Exit Property
            End If
            'We had a value before, now we don't.
            If m_Options_Category_ID.HasValue = True And value.HasValue = False Then
                m_Options_Category_ID = value
                NotifyPropertyChanged("Options_Category_ID")
                Exit Property
            End If
            'We did and still do have a value.
            'So compare them, if they are different then we have an update.
            If value.HasValue = True AndAlso  m_Options_Category_ID.HasValue = True AndAlso value.Equals( m_Options_Category_ID) = False Then
                m_Options_Category_ID = value
                NotifyPropertyChanged("Options_Category_ID")
                Exit Property
            End If
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of System.DateTime) 
        Get
            If Not m_Creat_DT.HasValue Then
                Return New System.Nullable(Of System.DateTime)
            Else
                Return New System.Nullable(Of System.DateTime)(m_Creat_DT.Value)
            End If
        End Get


        Set(ByVal value As System.Nullable(Of System.DateTime) )
            'We didn't have a value before, now we do.
            If value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
                Exit Property
            End If
            'We had a value before, now we don't.
            If m_Creat_DT.HasValue = True And value.HasValue = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
                Exit Property
            End If
            'We did and still do have a value.
            'So compare them, if they are different then we have an update.
            If value.HasValue = True AndAlso m_Creat_DT.HasValue = True AndAlso value.Equals( m_Creat_DT) = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
                Exit Property
            End If
        End Set
    End Property


    Public Property Creat_BY() As String 
        Get
            Return m_Creat_BY
        End Get


        Set(ByVal value As String )
            'Need to check for nothing here as we expect that
            'Either one could be nothing
            'So we check for that to avoid a crash and/or 
            'Mark as being updated when they are both nothing.
            'We didn't have a value before, now we do.
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty( m_Creat_BY)  = True Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
                Exit Property
            End If
            'We had a value before, now we don't.
            If String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(value) = True Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
                Exit Property
            End If
            'We did and still do have a value.
            'So compare them, if they are different then we have an update.
            If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty( m_Creat_BY) = False AndAlso value.Equals( m_Creat_BY) = False Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
                Exit Property
            End If
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of System.DateTime) 
        Get
            If Not m_Mod_DT.HasValue Then
                Return New System.Nullable(Of System.DateTime)
            Else
                Return New System.Nullable(Of System.DateTime)(m_Mod_DT.Value)
            End If
        End Get


        Set(ByVal value As System.Nullable(Of System.DateTime) )
            'We didn't have a value before, now we do.
            If value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
                Exit Property
            End If
            'We had a value before, now we don't.
            If m_Mod_DT.HasValue = True And value.HasValue = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
                Exit Property
            End If
            'We did and still do have a value.
            'So compare them, if they are different then we have an update.
            If value.HasValue = True AndAlso m_Mod_DT.HasValue = True AndAlso value.Equals( m_Mod_DT) = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
                Exit Property
            End If
        End Set
    End Property


    Public Property Mod_BY() As String 
        Get
            Return m_Mod_BY
        End Get


        Set(ByVal value As String )
            'Need to check for nothing here as we expect that
            'Either one could be nothing
            'So we check for that to avoid a crash and/or 
            'Mark as being updated when they are both nothing.
            'We didn't have a value before, now we do.
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty( m_Mod_BY)  = True Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
                Exit Property
            End If
            'We had a value before, now we don't.
            If String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(value) = True Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
                Exit Property
            End If
            'We did and still do have a value.
            'So compare them, if they are different then we have an update.
            If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty( m_Mod_BY) = False AndAlso value.Equals( m_Mod_BY) = False Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
                Exit Property
            End If
        End Set
    End Property

    Public Property Activ_YN() As String 
        Get
            Return m_Activ_YN
        End Get


        Set(ByVal value As String )
            'Need to check for nothing here as we expect that
            'Either one could be nothing
            'So we check for that to avoid a crash and/or 
            'Mark as being updated when they are both nothing.
            'We didn't have a value before, now we do.
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty( m_Activ_YN)  = True Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
                Exit Property
            End If
            'We had a value before, now we don't.
            If String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(value) = True Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
                Exit Property
            End If
            'We did and still do have a value.
            'So compare them, if they are different then we have an update.
            If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty( m_Activ_YN) = False AndAlso value.Equals( m_Activ_YN) = False Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
                Exit Property
            End If
        End Set
    End Property


    Public Property Store_ID() As System.Nullable(Of System.Decimal) 
        Get
            If Not m_Store_ID.HasValue Then
                Return New System.Nullable(Of System.Decimal)
            Else
                Return New System.Nullable(Of System.Decimal) (m_Store_ID.Value)
            End If
        End Get


        Set(ByVal value As System.Nullable(Of System.Decimal) )
            'We didn't have a value before, now we do.
            If value.HasValue = True And m_Store_ID.HasValue = False Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
                Exit Property
            End If
            'We had a value before, now we don't.
            If m_Store_ID.HasValue = True And value.HasValue = False Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
                Exit Property
            End If
            'We did and still do have a value.
            'So compare them, if they are different then we have an update.
            If value.HasValue = True AndAlso m_Store_ID.HasValue = True AndAlso value.Equals( m_Store_ID) = False Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
                Exit Property
            End If
        End Set
    End Property

#Region "Original Values"

    Public ReadOnly Property OriginalOptions_Value_ID() As System.Nullable(Of System.Decimal) 
        Get
            Return m_OrgOptions_Value_ID
        End Get

    End Property

    Public ReadOnly Property OriginalName_TX() As String 
        Get
            Return m_OrgName_TX
        End Get

    End Property

    Public ReadOnly Property OriginalOptions_Category_ID() As System.Nullable(Of System.Decimal) 
        Get
            Return m_OrgOptions_Category_ID
        End Get

    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String 
        Get
            Return m_OrgCreat_BY
        End Get

    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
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

    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of System.Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

#End Region


    Public Overrides ReadOnly Property PkId As Object
        Get
            ' The Nullable is boxed here, so an ID with no value comes back as Nothing rather
            ' than a boxed empty Nullable.
            Return Options_Value_ID
        End Get
    End Property


    Public Sub LoadDataFromDto(ByVal dto As dtoOptionsValues)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing. The first member access throws after StartDataLoad has run, and
    ''' EndDataLoad is then skipped.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoOptionsValues, Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Values go through the property setters, so the rules on Nothing and "" apply.
        ' Loading a DTO with "" onto a field holding Nothing keeps Nothing, and a value equal
        ' to the current one raises no change.
        Options_Value_ID = dto.Options_Value_ID
        Name_TX = dto.Name_TX
        Options_Category_ID = dto.Options_Category_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Store_ID = dto.Store_ID

        EndDataLoad()
        ' AcceptChanges runs after EndDataLoad, so the Original values match the DTO just
        ' loaded. With Accept False they keep whatever was accepted before.
        If Accept Then
            AcceptChanges()
        End If

        ' This runs whether or not Accept is True, and after the field values are set.
        LoadDataInChildDtos()

    End Sub


    Public Function GetDto() As dtoOptionsValues
        ' A new DTO is built on every call and replaces m_Dto. DtoGUID is copied so the DTO
        ' can be matched back to this object.
        m_Dto = New dtoOptionsValues
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. An inserted object never sets HasChanges on the DTO,
        ' even if it was edited afterwards.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges = True Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Options_Value_ID = Options_Value_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Options_Category_ID = Options_Category_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Store_ID = Store_ID

        GetChildDtos()

        Return m_Dto
    End Function

    Public Function GetClone() As OptionsValues
        Dim ct As New OptionsValues
        ' The clone gets a fresh GUID so its DTO cannot be confused with the source's.
        ' IsDeleted, ParentList, the Original values and the edit snapshot are not copied.
        ct.DtoGUID = Guid.NewGuid
        ' Copying through the setters raises NotifyPropertyChanged on the clone for each field
        ' that differs from its starting value.
        ct.Options_Value_ID = Me.Options_Value_ID
        ct.Name_TX = Me.Name_TX
        ct.Options_Category_ID = Me.Options_Category_ID
        ct.Creat_DT = Me.Creat_DT
        ct.Creat_BY = Me.Creat_BY
        ct.Mod_DT = Me.Mod_DT
        ct.Mod_BY = Me.Mod_BY
        ct.Activ_YN = Me.Activ_YN
        ct.Store_ID = Me.Store_ID

        Return ct
    End Function

End Class
