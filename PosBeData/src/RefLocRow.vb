' Holds one location row as a change-tracking business object: seven column values live in current
' fields, a BeginEdit snapshot (m_Old*) lets CancelEdit roll back, and an AcceptChanges snapshot
' (m_Org*) is exposed through the Original* properties. Data comes in through LoadDataFromDto,
' which pushes each dto value through the property setters between StartDataLoad and EndDataLoad
' and by default then accepts it. Data goes out as a fresh dto from GetDto. Setters raise
' NotifyPropertyChanged only on a real change. A row may point at its RefLocRowCollection, which
' CancelEdit uses to drop a new row.
Imports PosCommon

Public Class RefLocRow
	Inherits GalriVik.BaseBizDataObject
	''' <summary>
	''' Copied to and from the dto's DtoGUID so a returned dto can be matched to this row.
	''' </summary>
	Dim m_DtoGUID As Guid
	''' <summary>
	''' Last dto loaded or built; LoadDataFromDto and GetDto both replace it before the child-dto
	''' calls run.
	''' </summary>
	Dim m_Dto As dtoRefLocRow
    ''' <summary>
    ''' Current values; the setters below are the only paths that raise change notifications.
    ''' </summary>
    Dim m_Loc_Row_ID As Decimal?
        Dim m_Name_TX As String
        Dim m_Creat_DT As Date?
        Dim m_Creat_BY As String
        Dim m_Mod_DT As Date?
        Dim m_Mod_BY As String
        Dim m_Activ_YN As String
        ''' <summary>
        ''' Snapshot taken by the first BeginEdit and restored by CancelEdit.
        ''' </summary>
        Dim m_OldLoc_Row_ID As Decimal?
        Dim m_OldName_TX As String
        Dim m_OldCreat_DT As Date?
        Dim m_OldCreat_BY As String
        Dim m_OldMod_DT As Date?
        Dim m_OldMod_BY As String
        Dim m_OldActiv_YN As String


	''' <summary>Override this function to set default values</summary>
	Overrides Sub LoadDefaults()
			' Goes through the setter, so a notification is raised when the field was empty or
			' held another value.
			Me.Activ_YN = "Y"

	End Sub

	Public Sub New()
		Me.LoadNew()

	End Sub

    ''' <summary>
    ''' Assigns fields directly, so no notification is raised and the Original* values stay Nothing
    ''' until AcceptChanges runs; LoadNew is not called here.
    ''' </summary>
    Public Sub New(ByVal nLoc_Row_ID As Decimal?, _
                   ByVal nName_TX As String, _
                   ByVal nCreat_DT As Date?, _
                   ByVal nCreat_BY As String, _
                   ByVal nMod_DT As Date?, _
                   ByVal nMod_BY As String, _
                   ByVal nActiv_YN As String)
        m_Loc_Row_ID = nLoc_Row_ID
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

#Region "POINTERS TO PARENTS LISTS"
	''' <summary>
	''' Friend so collection code in the same assembly can set it without the property; CancelEdit
	''' reads it.
	''' </summary>
	Friend m_ParentList As RefLocRowCollection
	Public Property ParentList() As RefLocRowCollection
		Get
            Return (m_ParentList)
		End Get
		Set(ByVal Value As RefLocRowCollection)
            m_ParentList = Value
		End Set
	End Property
#End Region

#Region "ACCEPT CHANGE OR CANCEL CHANGES"
	''' <summary>
	''' Makes the current values the new baseline for the Original* properties before the base class
	''' does its own bookkeeping.
	''' </summary>
	Overrides Sub AcceptChanges()
        m_OrgLoc_Row_ID = m_Loc_Row_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes the snapshot, so nested BeginEdit calls do not
        ' overwrite the values CancelEdit will restore.
        If Me.m_Editing = False Then
            Me.m_OldLoc_Row_ID = m_Loc_Row_ID
            Me.m_OldName_TX = m_Name_TX
            Me.m_OldCreat_DT = m_Creat_DT
            Me.m_OldCreat_BY = m_Creat_BY
            Me.m_OldMod_DT = m_Mod_DT
            Me.m_OldMod_BY = m_Mod_BY
            Me.m_OldActiv_YN = m_Activ_YN
        End If
        Me.m_Editing = True
    End Sub

    Overrides Sub CancelEdit()
        If Me.m_Editing = True Then
            ' Restores the fields directly rather than through the setters, so no change
            ' notifications fire on rollback.
            Me.m_Loc_Row_ID = Me.m_OldLoc_Row_ID
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
        End If
        ' This runs even when no edit was open, so cancelling a row that is still new always
        ' removes it from its parent list if one is set.
        If Me.m_NewObject = True And Not Me.m_ParentList Is Nothing Then
            Me.m_ParentList.Remove(Me)
        End If
        Me.m_Editing = False
    End Sub
#End Region

	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As Guid)
			m_DtoGUID = Value
		End Set
	End Property

	''' <summary>Nullable Decimal</summary>
	Public Property Loc_Row_ID() As Decimal?
		Get
                ' The getter returns the same value as the field; Nothing when empty.
                If Not m_Loc_Row_ID.HasValue Then
                    Return (Nothing)
                Else
                    Return (New Decimal?(m_Loc_Row_ID.Value))
                End If

            End Get
		Set(ByVal Value As Decimal?)
                ' Three cases count as a change: empty to value, value to empty, or value to a
                ' different value. Setting Nothing over Nothing falls through all branches and
                ' does nothing.
                If Value.HasValue = True And Not m_Loc_Row_ID.HasValue Then
                    m_Loc_Row_ID = Value
                    Me.NotifyPropertyChanged("Loc_Row_ID")
                    Return
                ElseIf Not Value.HasValue = True And m_Loc_Row_ID.HasValue Then
                    m_Loc_Row_ID = Value
                    Me.NotifyPropertyChanged("Loc_Row_ID")
                    Return
                ElseIf Value.HasValue = True And m_Loc_Row_ID.HasValue Then
                    ' Decimal equality compares numeric value, so setting 5.00 when 5.0 is stored
                    ' counts as no change.
                    If Not Value.Equals(m_Loc_Row_ID) Then
                        m_Loc_Row_ID = Value
                        Me.NotifyPropertyChanged("Loc_Row_ID")
                    End If
                End If

		End Set
    End Property


    Public Property Name_TX() As String
      Get
        Return m_Name_TX
      End Get
      Set(ByVal Value As String)
            ' Nothing and "" are both treated as empty. With the field Nothing, setting "" matches
            ' no branch, so the field stays Nothing and no notification fires. With the field "A",
            ' setting "" takes the second branch and stores "".
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Name_TX) = True Then
                m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
                Return
            ElseIf String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Name_TX) = True Then
                m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
                Return
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Name_TX) = True Then
                ' String Equals is ordinal and case-sensitive, so "a" replacing "A" is a change.
                If Not Value.Equals(m_Name_TX) Then
                    m_Name_TX = Value
                    Me.NotifyPropertyChanged("Name_TX")
                End If
            End If

      End Set
    End Property


	''' <summary>Nullable Date</summary>
	Public Property Creat_DT() As Date?
		Get
                If Not m_Creat_DT.HasValue Then
                    Return (Nothing)
                Else
                    Return (New Date?(m_Creat_DT.Value))
                End If

            End Get
		Set(ByVal Value As Date?)
                ' Same three-case change test as Loc_Row_ID; only a differing date replaces an
                ' existing one.
                If Value.HasValue = True And Not m_Creat_DT.HasValue Then
                    m_Creat_DT = Value
                    Me.NotifyPropertyChanged("Creat_DT")
                    Return
                ElseIf Not Value.HasValue = True And m_Creat_DT.HasValue Then
                    m_Creat_DT = Value
                    Me.NotifyPropertyChanged("Creat_DT")
                    Return
                ElseIf Value.HasValue = True And m_Creat_DT.HasValue Then
                    If Not Value.Equals(m_Creat_DT) Then
                        m_Creat_DT = Value
                        Me.NotifyPropertyChanged("Creat_DT")
                    End If
                End If

		End Set
    End Property


    Public Property Creat_BY() As String
      Get
        Return m_Creat_BY
      End Get
      Set(ByVal Value As String)
            ' Same empty-versus-null rule as Name_TX.
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Creat_BY) = True Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
                Return
            ElseIf String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Creat_BY) = True Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
                Return
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Creat_BY) = True Then
                If Not Value.Equals(m_Creat_BY) Then
                    m_Creat_BY = Value
                    Me.NotifyPropertyChanged("Creat_BY")
                End If
            End If

      End Set
    End Property


	''' <summary>Nullable Date</summary>
	Public Property Mod_DT() As Date?
		Get
                If Not m_Mod_DT.HasValue Then
                    Return (Nothing)
                Else
                    Return (New Date?(m_Mod_DT.Value))
                End If

            End Get
		Set(ByVal Value As Date?)
                If Value.HasValue = True And Not m_Mod_DT.HasValue Then
                    m_Mod_DT = Value
                    Me.NotifyPropertyChanged("Mod_DT")
                    Return
                ElseIf Not Value.HasValue = True And m_Mod_DT.HasValue Then
                    m_Mod_DT = Value
                    Me.NotifyPropertyChanged("Mod_DT")
                    Return
                ElseIf Value.HasValue = True And m_Mod_DT.HasValue Then
                    If Not Value.Equals(m_Mod_DT) Then
                        m_Mod_DT = Value
                        Me.NotifyPropertyChanged("Mod_DT")
                    End If
                End If

		End Set
    End Property


    Public Property Mod_BY() As String
      Get
        Return m_Mod_BY
      End Get
      Set(ByVal Value As String)
            ' Same empty-versus-null rule as Name_TX.
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Mod_BY) = True Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
                Return
            ElseIf String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Mod_BY) = True Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
                Return
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Mod_BY) = True Then
                If Not Value.Equals(m_Mod_BY) Then
                    m_Mod_BY = Value
                    Me.NotifyPropertyChanged("Mod_BY")
                End If
            End If

      End Set
    End Property


    Public Property Activ_YN() As String
      Get
        Return m_Activ_YN
      End Get
      Set(ByVal Value As String)
            ' Same empty-versus-null rule as Name_TX.
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Activ_YN) = True Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
                Return
            ElseIf String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Activ_YN) = True Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
                Return
            ElseIf Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Activ_YN) = True Then
                If Not Value.Equals(m_Activ_YN) Then
                    m_Activ_YN = Value
                    Me.NotifyPropertyChanged("Activ_YN")
                End If
            End If

      End Set
    End Property


#Region "ACCESS ROW'S ORIGINAL VALUE IF NEEDED"
    ''' <summary>
    ''' Baseline values set only by AcceptChanges; these read-only properties never change on edit
    ''' or cancel.
    ''' </summary>
    Dim m_OrgLoc_Row_ID As Decimal?
    Public ReadOnly Property OriginalLoc_Row_ID() As Decimal?
        Get
            Return (m_OrgLoc_Row_ID)
        End Get
    End Property

    Dim m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return (m_OrgName_TX)
        End Get
    End Property

    Dim m_OrgCreat_DT As Date?
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return (m_OrgCreat_DT)
        End Get
    End Property

    Dim m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return (m_OrgCreat_BY)
        End Get
    End Property

    Dim m_OrgMod_DT As Date?
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return (m_OrgMod_DT)
        End Get
    End Property

    Dim m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return (m_OrgMod_BY)
        End Get
    End Property

    Dim m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return (m_OrgActiv_YN)
        End Get
    End Property

#End Region


    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Boxed Loc_Row_ID, or Nothing when the id has no value.
            Return Loc_Row_ID
        End Get
    End Property

#Region "LOAD DATA FROM DTO AND GET DTO FOR SERIALIZATION"
	Public Sub LoadDataFromDto(ByVal dto As dtoRefLocRow)
        ' Defaults to accepting the loaded values as the new baseline.
        LoadDataFromDto(dto, True)
  End Sub

	''' <summary>
	''' dto must not be Nothing, since its members are read immediately.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoRefLocRow, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto, while insert and change flags are left to the base
        ' class.
        Me.IsDeleted = dto.IsDeleted
        ' Values pass through the setters, so an empty dto string does not replace a field that is
        ' still Nothing.
        Me.Loc_Row_ID = dto.Loc_Row_ID
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        EndDataLoad()
        ' With Accept True the Original* values equal what was just loaded; with False they keep
        ' their earlier baseline.
        If Accept = True Then
            AcceptChanges()
        End If

        ' Runs after m_Dto points at the incoming dto and after any accept.
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoRefLocRow
        m_Dto = New dtoRefLocRow
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Insert wins over change: an inserted row sends IsInserted only, never HasChanges as
        ' well.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Loc_Row_ID = Me.Loc_Row_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        ' Runs after m_Dto has been replaced with the fresh dto built above.
        Me.GetChildDtos()
        Return (m_Dto)
    End Function
#End Region

    ''' <summary>
    ''' Copies only the seven column values through the setters. DtoGUID, ParentList, the Original*
    ''' snapshot and the state flags are not carried over, and an empty source string is not copied
    ''' onto a clone field that is still Nothing.
    ''' </summary>
    Public Function GetClone() As RefLocRow
        Dim clone As New RefLocRow
        clone.Loc_Row_ID = Me.Loc_Row_ID
        clone.Name_TX = Me.Name_TX
        clone.Creat_DT = Me.Creat_DT
        clone.Creat_BY = Me.Creat_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Mod_BY = Me.Mod_BY
        clone.Activ_YN = Me.Activ_YN

        Return (clone)
    End Function

End Class
