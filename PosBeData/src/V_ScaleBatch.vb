' Holds one scale batch row as an editable business object built on BaseBizDataObject, with a
' collection of batch detail rows as its child. Data comes in through LoadDataFromDto, which
' pushes each dto field through the change-detecting property setters, optionally fixes a baseline
' with AcceptChanges, then merges the dto's detail array into ScaleBatchDetails. Data goes out
' through GetDto, which builds a fresh dto, flags it as inserted or changed, and lets GetChildDtos
' attach only the changed, inserted or deleted details. BeginEdit and CancelEdit snapshot and
' restore the fields for a one-level undo. GetClone copies the header fields into a new object
' under a new GUID.
Imports GalriVik
Imports PosCommon

''' <summary>
''' Each DB field has three backing values. The current one sits behind the public property. An Org
''' copy is set by AcceptChanges and exposed as Original*. An Old copy is set by BeginEdit and read
''' back by CancelEdit. Only the current value raises notifications; the other two are written
''' straight to fields.
''' </summary>
Public Class V_ScaleBatch
    Inherits BaseBizDataObject
#Region "Collection Objects"
    ''' <summary>
    ''' Created with Me as its owner during field initialization, which runs before either
    ''' constructor body, so LoadNew finds a non-null collection to register.
    ''' </summary>
    Private m_ScaleBatchDetails As V_ScaleBatchDtlCollection = New V_ScaleBatchDtlCollection(Me) 'V_ScaleBatchDtlCollection
#End Region
#Region "Child Related Code"

    ''' <summary>
    ''' Assigns through the setters, so each default raises a notification only if the field held
    ''' something else. On a new object both fields are Nothing, so both notify.
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        Activ_YN = "Y"
        Ref_Batch_Status_CD = "OPEN"

    End Sub

    Public Overrides Sub LoadNew()

        ' This registers the detail collection with the base object's ChildCollections. Both
        ' constructors call this.
        ChildCollections.Add(m_ScaleBatchDetails)

    End Sub

    ''' <summary>
    ''' Fills m_Dto.ScaleBatchDetails with only the details a save needs: those changed or inserted,
    ''' followed by those in DeletedItems. Example: five details, one edited, one added and one
    ''' removed give an array of three, and the unchanged rows are left out. With nothing to send,
    ''' the array is empty, not Nothing. It writes into whatever m_Dto currently holds, so GetDto
    ''' assigns a new dto before calling it.
    ''' </summary>
    Public Overrides Sub GetChildDtos()

        Dim list As New List(Of dtoV_ScaleBatchDtl)

        ' The Where test runs once per item, so a detail that is both inserted and changed is
        ' still taken only once.
        list.AddRange(From d In ScaleBatchDetails Where d.HasChanges Or d.IsInserted Select d.GetDto)
        ' Deleted details come only from DeletedItems and are placed after the changed and
        ' inserted ones.
        list.AddRange(From d In ScaleBatchDetails.DeletedItems Select d.GetDto)
        m_Dto.ScaleBatchDetails = list.ToArray

    End Sub
    Public Overrides Sub LoadDataInChildDtos()

        ' Merges only when the dto carried a detail array. If the array is Nothing, the existing
        ' details are left as they are; an empty array is still passed to MergeDtos.
        If m_Dto.ScaleBatchDetails IsNot Nothing Then
            ScaleBatchDetails.MergeDtos(m_Dto.ScaleBatchDetails)
        End If

    End Sub

    ''' <summary>
    ''' Replacing the collection here does not touch the entry LoadNew put into ChildCollections.
    ''' That entry still refers to the collection held at construction time.
    ''' </summary>
    Public Property ScaleBatchDetails As V_ScaleBatchDtlCollection
        Get
            Return m_ScaleBatchDetails
        End Get
        Set(value As V_ScaleBatchDtlCollection)
            m_ScaleBatchDetails = value
        End Set
    End Property
#End Region
    Private m_IsPriceBatch As Boolean = False
    Private m_Selected As Boolean = False
    ''' <summary>
    ''' A plain flag kept only on this object. GetDto, GetClone, BeginEdit, CancelEdit and
    ''' AcceptChanges never read or copy it.
    ''' </summary>
    Public Property Selected() As Boolean
        Get
            Return m_Selected
        End Get
        Set(ByVal value As Boolean)
            m_Selected = value
        End Set
    End Property
    Public Property IsPriceBatch() As Boolean
        Get
            ' Derived from Price_Change_CD alone. It is True whenever that field is not Nothing,
            ' including when it holds an empty string.
            Return If(Price_Change_CD Is Nothing, False, True)
        End Get
        Set(ByVal value As Boolean)
            m_IsPriceBatch = value
        End Set
    End Property

    Public ReadOnly Property Group_Or_Scale_IP As String
        Get
            ' Prefers Location_Name_TX and falls back to IP_TX only when the name is Nothing or
            ' empty. A name of a single space is not empty and is returned as is. This property
            ' raises no notification of its own when either source field changes.
            Return If(String.IsNullOrEmpty(Location_Name_TX), IP_TX, Location_Name_TX)
        End Get
    End Property

    ''' <summary>
    ''' Runs the field initializers, then LoadNew. No DB field is set, so every DB property starts
    ''' as Nothing until LoadDefaults, a dto load or the setters fill it.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' This assigns the backing fields directly. It raises no change notifications, and there is no
    ''' Original* baseline until AcceptChanges. It calls LoadNew, so the detail collection is
    ''' added to ChildCollections. Unlike the setters, it stores empty strings as given.
    ''' </summary>
    Public Sub New(ByVal nScale_Batch_ID As System.Nullable(Of Decimal),
ByVal nScale_Location_ID As System.Nullable(Of Decimal),
ByVal nScale_ID As System.Nullable(Of Decimal),
ByVal nIP_TX As String,
ByVal nName_TX As String,
ByVal nCreat_DT As System.Nullable(Of Date),
ByVal nCreat_BY As String,
ByVal nMod_DT As System.Nullable(Of Date),
ByVal nMod_BY As String,
ByVal nActiv_YN As String,
ByVal nLog_TX As String,
ByVal nRef_Batch_Status_CD As String,
ByVal nScale_Batch_DT As System.Nullable(Of Date),
ByVal nLocation_Value_TX As String,
ByVal nType_CD As String,
ByVal nStore_ID As System.Nullable(Of Decimal),
ByVal nPath_TX As String,
ByVal nPrice_Change_CD As String,
ByVal nLocation_Name_TX As String)

        LoadNew()
        m_Scale_Batch_ID = nScale_Batch_ID
        m_Scale_Location_ID = nScale_Location_ID
        m_Scale_ID = nScale_ID
        m_IP_TX = nIP_TX
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Log_TX = nLog_TX
        m_Ref_Batch_Status_CD = nRef_Batch_Status_CD
        m_Scale_Batch_DT = nScale_Batch_DT
        m_Location_Value_TX = nLocation_Value_TX
        m_Type_CD = nType_CD
        m_Store_ID = nStore_ID
        m_Path_TX = nPath_TX
        m_Price_Change_CD = nPrice_Change_CD
        m_Location_Name_TX = nLocation_Name_TX

    End Sub

    ''' <summary>
    ''' Left Nothing by both constructors. CancelEdit uses it to remove a new, cancelled object from
    ''' that list. Friend access lets code in the same assembly assign it without going through the
    ''' property.
    ''' </summary>
    Friend m_ParentList As V_ScaleBatchCollection
    Public Property ParentList As V_ScaleBatchCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_ScaleBatchCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Makes the current values the baseline read by the Original* properties, so right after a
    ''' call each Original* equals its current property. Before the first call, every Original* is
    ''' Nothing.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgScale_Batch_ID = m_Scale_Batch_ID
        m_OrgScale_Location_ID = m_Scale_Location_ID
        m_OrgScale_ID = m_Scale_ID
        m_OrgIP_TX = m_IP_TX
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgLog_TX = m_Log_TX
        m_OrgRef_Batch_Status_CD = m_Ref_Batch_Status_CD
        m_OrgScale_Batch_DT = m_Scale_Batch_DT
        m_OrgLocation_Value_TX = m_Location_Value_TX
        m_OrgType_CD = m_Type_CD
        m_OrgStore_ID = m_Store_ID
        m_OrgPath_TX = m_Path_TX
        m_OrgPrice_Change_CD = m_Price_Change_CD
        m_OrgLocation_Name_TX = m_Location_Name_TX

        ' Runs after the Org copies are taken, so base-class logic sees the updated baseline.
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first call. A second BeginEdit before CancelEdit keeps
        ' the first snapshot, so cancelling returns to the values from before the first call.
        If Not m_Editing Then
            'Setup values as current values incase of cancel
            m_OldScale_Batch_ID = m_Scale_Batch_ID
            m_OldScale_Location_ID = m_Scale_Location_ID
            m_OldScale_ID = m_Scale_ID
            m_OldIP_TX = m_IP_TX
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldLog_TX = m_Log_TX
            m_OldRef_Batch_Status_CD = m_Ref_Batch_Status_CD
            m_OldScale_Batch_DT = m_Scale_Batch_DT
            m_OldLocation_Value_TX = m_Location_Value_TX
            m_OldType_CD = m_Type_CD
            m_OldStore_ID = m_Store_ID
            m_OldPath_TX = m_Path_TX
            m_OldPrice_Change_CD = m_Price_Change_CD
            m_OldLocation_Name_TX = m_Location_Name_TX

        End If
        ' Set on every call; only the first call since the flag was last cleared takes a snapshot.
        Me.m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores only if an edit is open, writing straight into the fields, so no notifications
        ' fire for the restored values.
        If Me.m_Editing Then
            'Reload the original values
            m_Scale_Batch_ID = m_OldScale_Batch_ID
            m_Scale_Location_ID = m_OldScale_Location_ID
            m_Scale_ID = m_OldScale_ID
            m_IP_TX = m_OldIP_TX
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Log_TX = m_OldLog_TX
            m_Ref_Batch_Status_CD = m_OldRef_Batch_Status_CD
            m_Scale_Batch_DT = m_OldScale_Batch_DT
            m_Location_Value_TX = m_OldLocation_Value_TX
            m_Type_CD = m_OldType_CD
            m_Store_ID = m_OldStore_ID
            m_Path_TX = m_OldPath_TX
            m_Price_Change_CD = m_OldPrice_Change_CD
            m_Location_Name_TX = m_OldLocation_Name_TX

        End If

        ' Runs whether or not an edit was open: a new object whose edit is cancelled removes
        ' itself from its parent list. Existing objects stay in the list with their restored
        ' values.
        If Me.m_NewObject And m_ParentList IsNot Nothing Then
            Me.m_ParentList.Remove(Me)
        End If
        'Set Edit Flag to false
        Me.m_Editing = False
    End Sub

    ''' <summary>
    ''' Identifies this object in dto exchange. It is copied to and from the dto and replaced by a
    ''' fresh Guid in GetClone. It is not part of the edit snapshot or the Org baseline.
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

#Region "DB Fields"


    ''' <summary>
    ''' The dto most recently loaded or built. LoadDataInChildDtos reads its detail array and
    ''' GetChildDtos writes into it, so both need this field set first.
    ''' </summary>
    Private m_Dto As dtoV_ScaleBatch

    Private m_Scale_Batch_ID As System.Nullable(Of Decimal)
    Public Property Scale_Batch_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns an equal copy: an empty Nullable when unset, otherwise one wrapping the same
            ' value.
            If Not m_Scale_Batch_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Scale_Batch_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Every nullable field uses these three branches: unset to set, set to unset, and set
            ' to a different value. Assigning the same value, or Nothing over Nothing, changes
            ' nothing and raises no notification.
            If value.HasValue And Not m_Scale_Batch_ID.HasValue Then
                m_Scale_Batch_ID = value
                NotifyPropertyChanged("Scale_Batch_ID")
            ElseIf m_Scale_Batch_ID.HasValue And Not value.HasValue Then
                m_Scale_Batch_ID = value
                NotifyPropertyChanged("Scale_Batch_ID")
            ElseIf value.HasValue AndAlso m_Scale_Batch_ID.HasValue AndAlso Not value.Equals(m_Scale_Batch_ID) Then
                m_Scale_Batch_ID = value
                NotifyPropertyChanged("Scale_Batch_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Baseline written only by AcceptChanges; there is no setter.
    ''' </summary>
    Private m_OrgScale_Batch_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalScale_Batch_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgScale_Batch_ID
        End Get
    End Property

    ''' <summary>
    ''' Snapshot written only by BeginEdit and read back only by CancelEdit.
    ''' </summary>
    Private m_OldScale_Batch_ID As System.Nullable(Of Decimal)

    Private m_Scale_Location_ID As System.Nullable(Of Decimal)
    Public Property Scale_Location_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Scale_Location_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Scale_Location_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Scale_Location_ID.HasValue Then
                m_Scale_Location_ID = value
                NotifyPropertyChanged("Scale_Location_ID")
            ElseIf m_Scale_Location_ID.HasValue And Not value.HasValue Then
                m_Scale_Location_ID = value
                NotifyPropertyChanged("Scale_Location_ID")
            ElseIf value.HasValue AndAlso m_Scale_Location_ID.HasValue AndAlso Not value.Equals(m_Scale_Location_ID) Then
                m_Scale_Location_ID = value
                NotifyPropertyChanged("Scale_Location_ID")
            End If
        End Set
    End Property

    Private m_OrgScale_Location_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalScale_Location_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgScale_Location_ID
        End Get
    End Property

    Private m_OldScale_Location_ID As System.Nullable(Of Decimal)

    Private m_Scale_ID As System.Nullable(Of Decimal)
    Public Property Scale_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Scale_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Scale_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Scale_ID.HasValue Then
                m_Scale_ID = value
                NotifyPropertyChanged("Scale_ID")
            ElseIf m_Scale_ID.HasValue And Not value.HasValue Then
                m_Scale_ID = value
                NotifyPropertyChanged("Scale_ID")
            ElseIf value.HasValue AndAlso m_Scale_ID.HasValue AndAlso Not value.Equals(m_Scale_ID) Then
                m_Scale_ID = value
                NotifyPropertyChanged("Scale_ID")
            End If
        End Set
    End Property

    Private m_OrgScale_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalScale_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgScale_ID
        End Get
    End Property

    Private m_OldScale_ID As System.Nullable(Of Decimal)

    Private m_IP_TX As String
    ''' <summary>
    ''' Also the fallback for Group_Or_Scale_IP when Location_Name_TX is empty.
    ''' </summary>
    Public Property IP_TX() As String
        Get
            Return m_IP_TX
        End Get
        Set(ByVal value As String)
            ' Every string setter treats Nothing and the empty string as the same empty state.
            ' From Nothing, assigning an empty string matches no branch, so the field stays
            ' Nothing and nothing is raised. From an empty string, assigning Nothing likewise
            ' leaves the empty string in place.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_IP_TX) Then
                m_IP_TX = value
                NotifyPropertyChanged("IP_TX")
            ElseIf Not String.IsNullOrEmpty(m_IP_TX) And String.IsNullOrEmpty(value) Then
                m_IP_TX = value
                NotifyPropertyChanged("IP_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_IP_TX) AndAlso Not value.Equals(m_IP_TX) Then
                m_IP_TX = value
                NotifyPropertyChanged("IP_TX")
            End If
        End Set
    End Property

    Private m_OrgIP_TX As String
    Public ReadOnly Property OriginalIP_TX() As String
        Get
            Return m_OrgIP_TX
        End Get
    End Property

    Private m_OldIP_TX As String

    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Private m_OldName_TX As String

    Private m_Creat_DT As System.Nullable(Of Date)
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Private m_OldCreat_DT As System.Nullable(Of Date)

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Private m_OldCreat_BY As String

    Private m_Mod_DT As System.Nullable(Of Date)
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Private m_OrgMod_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Private m_OldMod_DT As System.Nullable(Of Date)

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Private m_OldMod_BY As String

    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Private m_OldActiv_YN As String

    Private m_Log_TX As String
    Public Property Log_TX() As String
        Get
            Return m_Log_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Log_TX) Then
                m_Log_TX = value
                NotifyPropertyChanged("Log_TX")
            ElseIf Not String.IsNullOrEmpty(m_Log_TX) And String.IsNullOrEmpty(value) Then
                m_Log_TX = value
                NotifyPropertyChanged("Log_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Log_TX) AndAlso Not value.Equals(m_Log_TX) Then
                m_Log_TX = value
                NotifyPropertyChanged("Log_TX")
            End If
        End Set
    End Property

    Private m_OrgLog_TX As String
    Public ReadOnly Property OriginalLog_TX() As String
        Get
            Return m_OrgLog_TX
        End Get
    End Property

    Private m_OldLog_TX As String

    Private m_Ref_Batch_Status_CD As String
    Public Property Ref_Batch_Status_CD() As String
        Get
            Return m_Ref_Batch_Status_CD
        End Get
        Set(ByVal value As String)
            ' LoadDefaults sets OPEN through here. A later Nothing or empty assignment clears it
            ' only if it currently holds a non-empty code.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Batch_Status_CD) Then
                m_Ref_Batch_Status_CD = value
                NotifyPropertyChanged("Ref_Batch_Status_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Batch_Status_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Batch_Status_CD = value
                NotifyPropertyChanged("Ref_Batch_Status_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Batch_Status_CD) AndAlso Not value.Equals(m_Ref_Batch_Status_CD) Then
                m_Ref_Batch_Status_CD = value
                NotifyPropertyChanged("Ref_Batch_Status_CD")
            End If
        End Set
    End Property

    Private m_OrgRef_Batch_Status_CD As String
    Public ReadOnly Property OriginalRef_Batch_Status_CD() As String
        Get
            Return m_OrgRef_Batch_Status_CD
        End Get
    End Property

    Private m_OldRef_Batch_Status_CD As String

    Private m_Scale_Batch_DT As System.Nullable(Of Date)
    Public Property Scale_Batch_DT() As System.Nullable(Of Date)
        Get
            If Not m_Scale_Batch_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(m_Scale_Batch_DT.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If value.HasValue And Not m_Scale_Batch_DT.HasValue Then
                m_Scale_Batch_DT = value
                NotifyPropertyChanged("Scale_Batch_DT")
            ElseIf m_Scale_Batch_DT.HasValue And Not value.HasValue Then
                m_Scale_Batch_DT = value
                NotifyPropertyChanged("Scale_Batch_DT")
            ElseIf value.HasValue AndAlso m_Scale_Batch_DT.HasValue AndAlso Not value.Equals(m_Scale_Batch_DT) Then
                m_Scale_Batch_DT = value
                NotifyPropertyChanged("Scale_Batch_DT")
            End If
        End Set
    End Property

    Private m_OrgScale_Batch_DT As System.Nullable(Of Date)
    Public ReadOnly Property OriginalScale_Batch_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgScale_Batch_DT
        End Get
    End Property

    Private m_OldScale_Batch_DT As System.Nullable(Of Date)

    Private m_Location_Value_TX As String
    Public Property Location_Value_TX() As String
        Get
            Return m_Location_Value_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location_Value_TX) Then
                m_Location_Value_TX = value
                NotifyPropertyChanged("Location_Value_TX")
            ElseIf Not String.IsNullOrEmpty(m_Location_Value_TX) And String.IsNullOrEmpty(value) Then
                m_Location_Value_TX = value
                NotifyPropertyChanged("Location_Value_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Value_TX) AndAlso Not value.Equals(m_Location_Value_TX) Then
                m_Location_Value_TX = value
                NotifyPropertyChanged("Location_Value_TX")
            End If
        End Set
    End Property

    Private m_OrgLocation_Value_TX As String
    Public ReadOnly Property OriginalLocation_Value_TX() As String
        Get
            Return m_OrgLocation_Value_TX
        End Get
    End Property

    Private m_OldLocation_Value_TX As String

    Private m_Type_CD As String
    Public Property Type_CD() As String
        Get
            Return m_Type_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Type_CD) Then
                m_Type_CD = value
                NotifyPropertyChanged("Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Type_CD) And String.IsNullOrEmpty(value) Then
                m_Type_CD = value
                NotifyPropertyChanged("Type_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Type_CD) AndAlso Not value.Equals(m_Type_CD) Then
                m_Type_CD = value
                NotifyPropertyChanged("Type_CD")
            End If
        End Set
    End Property

    Private m_OrgType_CD As String
    Public ReadOnly Property OriginalType_CD() As String
        Get
            Return m_OrgType_CD
        End Get
    End Property

    Private m_OldType_CD As String

    Private m_Store_ID As System.Nullable(Of Decimal)
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Store_ID.Value)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Private m_OldStore_ID As System.Nullable(Of Decimal)

    Private m_Path_TX As String
    Public Property Path_TX() As String
        Get
            Return m_Path_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Path_TX) Then
                m_Path_TX = value
                NotifyPropertyChanged("Path_TX")
            ElseIf Not String.IsNullOrEmpty(m_Path_TX) And String.IsNullOrEmpty(value) Then
                m_Path_TX = value
                NotifyPropertyChanged("Path_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Path_TX) AndAlso Not value.Equals(m_Path_TX) Then
                m_Path_TX = value
                NotifyPropertyChanged("Path_TX")
            End If
        End Set
    End Property

    Private m_OrgPath_TX As String
    Public ReadOnly Property OriginalPath_TX() As String
        Get
            Return m_OrgPath_TX
        End Get
    End Property

    Private m_OldPath_TX As String

    Private m_Price_Change_CD As String
    Public Property Price_Change_CD() As String
        Get
            Return m_Price_Change_CD
        End Get
        Set(ByVal value As String)
            ' IsPriceBatch reads this field. Example: clearing "X" to Nothing here makes
            ' IsPriceBatch False. Assigning Nothing over an empty string leaves the empty string
            ' in place, so IsPriceBatch stays True.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Price_Change_CD) Then
                m_Price_Change_CD = value
                NotifyPropertyChanged("Price_Change_CD")
            ElseIf Not String.IsNullOrEmpty(m_Price_Change_CD) And String.IsNullOrEmpty(value) Then
                m_Price_Change_CD = value
                NotifyPropertyChanged("Price_Change_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Price_Change_CD) AndAlso Not value.Equals(m_Price_Change_CD) Then
                m_Price_Change_CD = value
                NotifyPropertyChanged("Price_Change_CD")
            End If
        End Set
    End Property

    Private m_OrgPrice_Change_CD As String
    Public ReadOnly Property OriginalPrice_Change_CD() As String
        Get
            Return m_OrgPrice_Change_CD
        End Get
    End Property

    Private m_OldPrice_Change_CD As String

    Private m_Location_Name_TX As String
    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal value As String)
            ' Read first by Group_Or_Scale_IP, ahead of IP_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location_Name_TX) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso Not value.Equals(m_Location_Name_TX) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            End If
        End Set
    End Property

    Private m_OrgLocation_Name_TX As String
    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get
            Return m_OrgLocation_Name_TX
        End Get
    End Property

    Private m_OldLocation_Name_TX As String
#End Region

    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Boxing Scale_Batch_ID yields Nothing when it has no value and a boxed Decimal
            ' otherwise. Callers therefore get Nothing for a batch that has no ID yet.
            Return Scale_Batch_ID
        End Get
    End Property


    Public Sub LoadDataFromDto(ByVal dto As dtoV_ScaleBatch)
        ' Loads and accepts in one step, so the loaded values become the Original* baseline.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' With Accept False, Original* keeps whatever the last AcceptChanges recorded. Passing Nothing
    ''' for dto fails at the first member access.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_ScaleBatch, ByVal Accept As Boolean)
        StartDataLoad()
        ' Stored before the fields are read so that LoadDataInChildDtos, called last, can reach
        ' the dto's detail array.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' Each field goes through its setter, so the change rules apply. A dto empty string over a
        ' current Nothing leaves Nothing, while a dto Nothing over a current value clears it.
        Me.Scale_Batch_ID = dto.Scale_Batch_ID
        Me.Scale_Location_ID = dto.Scale_Location_ID
        Me.Scale_ID = dto.Scale_ID
        Me.IP_TX = dto.IP_TX
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Log_TX = dto.Log_TX
        Me.Ref_Batch_Status_CD = dto.Ref_Batch_Status_CD
        Me.Scale_Batch_DT = dto.Scale_Batch_DT
        Me.Location_Value_TX = dto.Location_Value_TX
        Me.Type_CD = dto.Type_CD
        Me.Store_ID = dto.Store_ID
        Me.Path_TX = dto.Path_TX
        Me.Price_Change_CD = dto.Price_Change_CD
        Me.Location_Name_TX = dto.Location_Name_TX
        EndDataLoad()
        If Accept Then
            AcceptChanges()

        End If
        ' Children are merged after the header's AcceptChanges, whether Accept is True or False.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_ScaleBatch
        ' Builds a new dto on every call and replaces m_Dto with it. A dto returned by an earlier
        ' call is no longer the one GetChildDtos writes to.
        m_Dto = New dtoV_ScaleBatch
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted wins over changed: an inserted object that was also edited is sent with
        ' IsInserted True, and HasChanges is not set here. IsDeleted is copied above regardless of
        ' these two flags.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Scale_Batch_ID = Me.Scale_Batch_ID
        m_Dto.Scale_Location_ID = Me.Scale_Location_ID
        m_Dto.Scale_ID = Me.Scale_ID
        m_Dto.IP_TX = Me.IP_TX
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Log_TX = Me.Log_TX
        m_Dto.Ref_Batch_Status_CD = Me.Ref_Batch_Status_CD
        m_Dto.Scale_Batch_DT = Me.Scale_Batch_DT
        m_Dto.Location_Value_TX = Me.Location_Value_TX
        m_Dto.Type_CD = Me.Type_CD
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Path_TX = Me.Path_TX
        m_Dto.Price_Change_CD = Me.Price_Change_CD
        m_Dto.Location_Name_TX = Me.Location_Name_TX
        ' Must follow the field copies and the m_Dto assignment, since it fills this same dto's
        ' detail array.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Copies only the header fields. Details, IsDeleted, Selected, ParentList and the Original*
    ''' baseline are not carried over.
    ''' </summary>
    Public Function GetClone() As V_ScaleBatch
        ' The parameterless constructor registers an empty detail collection and leaves every
        ' field Nothing, so each setter below starts from Nothing.
        Dim cloned As New V_ScaleBatch
        ' A fresh Guid keeps the clone from sharing the source's dto identity.
        cloned.DtoGUID = Guid.NewGuid
        ' The clone raises a notification for each source value that is set and non-empty. An
        ' empty string on the source matches no setter branch, so that field stays Nothing on the
        ' clone.
        cloned.Scale_Batch_ID = Me.Scale_Batch_ID
        cloned.Scale_Location_ID = Me.Scale_Location_ID
        cloned.Scale_ID = Me.Scale_ID
        cloned.IP_TX = Me.IP_TX
        cloned.Name_TX = Me.Name_TX
        cloned.Creat_DT = Me.Creat_DT
        cloned.Creat_BY = Me.Creat_BY
        cloned.Mod_DT = Me.Mod_DT
        cloned.Mod_BY = Me.Mod_BY
        cloned.Activ_YN = Me.Activ_YN
        cloned.Log_TX = Me.Log_TX
        cloned.Ref_Batch_Status_CD = Me.Ref_Batch_Status_CD
        cloned.Scale_Batch_DT = Me.Scale_Batch_DT
        cloned.Location_Value_TX = Me.Location_Value_TX
        cloned.Type_CD = Me.Type_CD
        cloned.Store_ID = Me.Store_ID
        cloned.Path_TX = Me.Path_TX
        cloned.Price_Change_CD = Me.Price_Change_CD
        cloned.Location_Name_TX = Me.Location_Name_TX
        Return cloned
    End Function

End Class
