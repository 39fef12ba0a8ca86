' Holds one email log record as an editable business object with three copies of its twelve data
' values: the live fields, an "Original" set captured by AcceptChanges, and an "Old" set captured
' by BeginEdit and restored by CancelEdit. Values arrive through LoadDataFromDto or the
' constructors, change through property setters that raise NotifyPropertyChanged only on a real
' change, and leave through GetDto or GetClone. The object can belong to an EmailLogCollection,
' which supplies the DataManager used to look up the creating user. Loading and accepting must
' happen in order so that the Original values match what was loaded.
Imports GalriVik

Public Class EmailLog
    Inherits BaseBizDataObject

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last DTO this object was loaded from or produced; LoadDataFromDto and GetDto each overwrite
    ''' it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoEmailLog
    ''' <summary>
    ''' Live field values; the public setters guard every change, but the long constructor and
    ''' CancelEdit write these directly without raising change notifications.
    ''' </summary>
    Private m_Email_ID As Nullable(Of Decimal)
    Private m_Description_TX As String
    Private m_Receiving_Email_TX As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Activ_YN As String
    Private m_Email_Source_TX As String
    Private m_Doc_NR As Nullable(Of Decimal)
    Private m_Doc_TX As String
    Private m_Postmark_Response_TX As String

    ''' <summary>
    ''' Runs a new UserCollection query on every read, matching user id against Creat_BY, and
    ''' returns the first match's Name or "" when nothing matches; results are not cached.
    ''' </summary>
    Public ReadOnly Property UserTX As String
        Get
            ' Needs m_ParentList to be set, since its DataManager is dereferenced; with no parent
            ' list the read throws NullReferenceException.
            Dim ul As New UserCollection(m_ParentList.DataManager)
            ul.Query.SetWhere_UserId_Equals(Creat_BY)
            ul.LoadDataUsingQuery()
            If ul.Count > 0 Then
                Return ul(0).Name
            Else
                Return ""
            End If
        End Get
    End Property


    ''' <summary>
    ''' Goes through LoadNew, unlike the parameterised constructor, so this is the path to use for a
    ''' fresh record; GetClone also starts here through its object initializer.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no NotifyPropertyChanged fires and LoadNew is not called;
    ''' the Original and Old sets stay at their defaults until AcceptChanges or BeginEdit runs.
    ''' </summary>
    Public Sub New(ByVal nEmail_ID As Nullable(Of Decimal), ByVal nDescription_TX As String, ByVal nReceiving_Email_TX As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nCreat_BY As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nActiv_YN As String, ByVal nEmail_Source_TX As String, ByVal nDoc_NR As Nullable(Of Decimal), ByVal nDoc_TX As String, ByVal nPostmark_Response_TX As String)
        m_Email_ID = nEmail_ID
        m_Description_TX = nDescription_TX
        m_Receiving_Email_TX = nReceiving_Email_TX
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Activ_YN = nActiv_YN
        m_Email_Source_TX = nEmail_Source_TX
        m_Doc_NR = nDoc_NR
        m_Doc_TX = nDoc_TX
        m_Postmark_Response_TX = nPostmark_Response_TX

    End Sub

    ''' <summary>
    ''' Friend so the collection can link the item without the property; CancelEdit and UserTX both
    ''' depend on it.
    ''' </summary>
    Friend m_ParentList As EmailLogCollection
    Public Property ParentList As EmailLogCollection
        Get
            Return m_ParentList
        End Get
        Set(value As EmailLogCollection)
            m_ParentList = value
        End Set
    End Property


#Region " BeginEdit, CancelEdit, Accept Changes and Original methods "

    ''' <summary>
    ''' Snapshot of the values at the last AcceptChanges, exposed through the read-only Original
    ''' properties for comparing against the current values.
    ''' </summary>
    Private m_OrgEmail_ID As Nullable(Of Decimal)
    Private m_OrgDescription_TX As String
    Private m_OrgReceiving_Email_TX As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgActiv_YN As String
    Private m_OrgEmail_Source_TX As String
    Private m_OrgDoc_NR As Nullable(Of Decimal)
    Private m_OrgDoc_TX As String
    Private m_OrgPostmark_Response_TX As String

    ''' <summary>
    ''' Copies every live value into the Original set before handing off to the base class, so a
    ''' later comparison of Original against current starts out equal.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgEmail_ID = m_Email_ID
        m_OrgDescription_TX = m_Description_TX
        m_OrgReceiving_Email_TX = m_Receiving_Email_TX
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgEmail_Source_TX = m_Email_Source_TX
        m_OrgDoc_NR = m_Doc_NR
        m_OrgDoc_TX = m_Doc_TX
        m_OrgPostmark_Response_TX = m_Postmark_Response_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and written back by CancelEdit.
    ''' </summary>
    Private m_OldEmail_ID As Nullable(Of Decimal)
    Private m_OldDescription_TX As String
    Private m_OldReceiving_Email_TX As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldActiv_YN As String
    Private m_OldEmail_Source_TX As String
    Private m_OldDoc_NR As Nullable(Of Decimal)
    Private m_OldDoc_TX As String
    Private m_OldPostmark_Response_TX As String

    Public Overrides Sub BeginEdit()
        ' ------------------------------------------------------------------------------------
        ' --- Only save the values once at the begining of the transaction
        ' --- so if BeginEdit() is called twice, the second time will not 
        ' --- reset the old values and canceling an edit will always restore 
        ' --- the object back to the point in time when BeginEdit() was first called.
        ' ------------------------------------------------------------------------------------
        If m_Editing = False Then
            m_OldEmail_ID = m_Email_ID
            m_OldDescription_TX = m_Description_TX
            m_OldReceiving_Email_TX = m_Receiving_Email_TX
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldEmail_Source_TX = m_Email_Source_TX
            m_OldDoc_NR = m_Doc_NR
            m_OldDoc_TX = m_Doc_TX
            m_OldPostmark_Response_TX = m_Postmark_Response_TX
        End If
        ' Set even when the snapshot was skipped, so repeated BeginEdit calls keep the session
        ' open without moving the restore point.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the Old values only while an edit is open; a call without a prior BeginEdit leaves
    ''' the fields untouched.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Email_ID = m_OldEmail_ID
            m_Description_TX = m_OldDescription_TX
            m_Receiving_Email_TX = m_OldReceiving_Email_TX
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Activ_YN = m_OldActiv_YN
            m_Email_Source_TX = m_OldEmail_Source_TX
            m_Doc_NR = m_OldDoc_NR
            m_Doc_TX = m_OldDoc_TX
            m_Postmark_Response_TX = m_OldPostmark_Response_TX
        End If
        ' Runs whether or not an edit was open: a new object still in its parent list removes
        ' itself, so cancelling an unsaved row discards it rather than leaving a blank entry.
        If m_NewObject = True And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Closes the session so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Tags the object across DTO round trips; LoadDataFromDto copies it from the DTO and GetClone
    ''' replaces it with a new Guid.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands back the stored value, or Nothing when there is none, converting through
    ''' Decimal and back to Nullable without changing it.
    ''' </summary>
    Public Property Email_ID() As Nullable(Of Decimal)
        Get
            If m_Email_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Email_ID, Decimal)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            ' The three branches cover Nothing to value, value to Nothing, and value to a
            ' different value, so assigning an equal value, or Nothing over Nothing, neither
            ' stores nor notifies; for example setting 5 over 5 falls through all branches
            ' silently.
            If Value IsNot Nothing _
                And m_Email_ID Is Nothing Then
                m_Email_ID = Value
                NotifyPropertyChanged("Email_ID")
            ElseIf m_Email_ID IsNot Nothing _
                And Value Is Nothing Then
                m_Email_ID = Value
                NotifyPropertyChanged("Email_ID")
            ElseIf Value IsNot Nothing _
                And m_Email_ID IsNot Nothing _
                AndAlso Value.Equals(m_Email_ID) = False Then
                m_Email_ID = Value
                NotifyPropertyChanged("Email_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' String setters treat Nothing and "" alike: the field changes only when going from empty to
    ''' non-empty, non-empty to empty, or between two different non-empty values.
    ''' </summary>
    Public Property Description_TX() As String
        Get
            Return m_Description_TX
        End Get
        Set(Value As String)
            ' Worked case: field Nothing and Value "" matches no branch, so the field stays
            ' Nothing; field "abc" and Value "" takes the second branch and stores "".
            ' Value.Equals is ordinal and case-sensitive, so "ABC" over "abc" counts as a change.
            If String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Description_TX) Then
                m_Description_TX = Value
                NotifyPropertyChanged("Description_TX")
            ElseIf String.IsNullOrEmpty(m_Description_TX) = False _
                And String.IsNullOrEmpty(Value) Then
                m_Description_TX = Value
                NotifyPropertyChanged("Description_TX")
            ElseIf String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Description_TX) = False _
                AndAlso Value.Equals(m_Description_TX) = False Then
                m_Description_TX = Value
                NotifyPropertyChanged("Description_TX")
            End If
        End Set
    End Property

    Public Property Receiving_Email_TX() As String
        Get
            Return m_Receiving_Email_TX
        End Get
        Set(Value As String)
            If String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Receiving_Email_TX) Then
                m_Receiving_Email_TX = Value
                NotifyPropertyChanged("Receiving_Email_TX")
            ElseIf String.IsNullOrEmpty(m_Receiving_Email_TX) = False _
                And String.IsNullOrEmpty(Value) Then
                m_Receiving_Email_TX = Value
                NotifyPropertyChanged("Receiving_Email_TX")
            ElseIf String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Receiving_Email_TX) = False _
                AndAlso Value.Equals(m_Receiving_Email_TX) = False Then
                m_Receiving_Email_TX = Value
                NotifyPropertyChanged("Receiving_Email_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-branch change test as Email_ID; Nullable Equals compares the underlying
    ''' dates, so an identical date and time raises no notification.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Mod_DT, Date)
            End If
        End Get
        Set(Value As Nullable(Of Date))
            If Value IsNot Nothing _
                And m_Mod_DT Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing _
                And Value Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value IsNot Nothing _
                And m_Mod_DT IsNot Nothing _
                AndAlso Value.Equals(m_Mod_DT) = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(Value As String)
            If String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(m_Mod_BY) = False _
                And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Mod_BY) = False _
                AndAlso Value.Equals(m_Mod_BY) = False Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(Value As String)
            If String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(m_Creat_BY) = False _
                And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Creat_BY) = False _
                AndAlso Value.Equals(m_Creat_BY) = False Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Creat_DT, Date)
            End If
        End Get
        Set(Value As Nullable(Of Date))
            If Value IsNot Nothing _
                And m_Creat_DT Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing _
                And Value Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value IsNot Nothing _
                And m_Creat_DT IsNot Nothing _
                AndAlso Value.Equals(m_Creat_DT) = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(Value As String)
            If String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(m_Activ_YN) = False _
                And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Activ_YN) = False _
                AndAlso Value.Equals(m_Activ_YN) = False Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Email_Source_TX() As String
        Get
            Return m_Email_Source_TX
        End Get
        Set(Value As String)
            If String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Email_Source_TX) Then
                m_Email_Source_TX = Value
                NotifyPropertyChanged("Email_Source_TX")
            ElseIf String.IsNullOrEmpty(m_Email_Source_TX) = False _
                And String.IsNullOrEmpty(Value) Then
                m_Email_Source_TX = Value
                NotifyPropertyChanged("Email_Source_TX")
            ElseIf String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Email_Source_TX) = False _
                AndAlso Value.Equals(m_Email_Source_TX) = False Then
                m_Email_Source_TX = Value
                NotifyPropertyChanged("Email_Source_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change test as Email_ID and Mod_DT, applied to Doc_NR.
    ''' </summary>
    Public Property Doc_NR() As Nullable(Of Decimal)
        Get
            If m_Doc_NR Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Doc_NR, Decimal)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            If Value IsNot Nothing _
                And m_Doc_NR Is Nothing Then
                m_Doc_NR = Value
                NotifyPropertyChanged("Doc_NR")
            ElseIf m_Doc_NR IsNot Nothing _
                And Value Is Nothing Then
                m_Doc_NR = Value
                NotifyPropertyChanged("Doc_NR")
            ElseIf Value IsNot Nothing _
                And m_Doc_NR IsNot Nothing _
                AndAlso Value.Equals(m_Doc_NR) = False Then
                m_Doc_NR = Value
                NotifyPropertyChanged("Doc_NR")
            End If
        End Set
    End Property

    Public Property Doc_TX() As String
        Get
            Return m_Doc_TX
        End Get
        Set(Value As String)
            If String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Doc_TX) Then
                m_Doc_TX = Value
                NotifyPropertyChanged("Doc_TX")
            ElseIf String.IsNullOrEmpty(m_Doc_TX) = False _
                And String.IsNullOrEmpty(Value) Then
                m_Doc_TX = Value
                NotifyPropertyChanged("Doc_TX")
            ElseIf String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Doc_TX) = False _
                AndAlso Value.Equals(m_Doc_TX) = False Then
                m_Doc_TX = Value
                NotifyPropertyChanged("Doc_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty-equals-Nothing rule as the other string setters, applied to Postmark_Response_TX.
    ''' </summary>
    Public Property Postmark_Response_TX() As String
        Get
            Return m_Postmark_Response_TX
        End Get
        Set(Value As String)
            If String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Postmark_Response_TX) Then
                m_Postmark_Response_TX = Value
                NotifyPropertyChanged("Postmark_Response_TX")
            ElseIf String.IsNullOrEmpty(m_Postmark_Response_TX) = False _
                And String.IsNullOrEmpty(Value) Then
                m_Postmark_Response_TX = Value
                NotifyPropertyChanged("Postmark_Response_TX")
            ElseIf String.IsNullOrEmpty(Value) = False _
                And String.IsNullOrEmpty(m_Postmark_Response_TX) = False _
                AndAlso Value.Equals(m_Postmark_Response_TX) = False Then
                m_Postmark_Response_TX = Value
                NotifyPropertyChanged("Postmark_Response_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the value captured at the last AcceptChanges; before any AcceptChanges this is
    ''' Nothing regardless of the live value.
    ''' </summary>
    Public ReadOnly Property OriginalEmail_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgEmail_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDescription_TX() As String
        Get
            Return m_OrgDescription_TX
        End Get
    End Property

    Public ReadOnly Property OriginalReceiving_Email_TX() As String
        Get
            Return m_OrgReceiving_Email_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalEmail_Source_TX() As String
        Get
            Return m_OrgEmail_Source_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDoc_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgDoc_NR
        End Get
    End Property

    Public ReadOnly Property OriginalDoc_TX() As String
        Get
            Return m_OrgDoc_TX
        End Get
    End Property

    Public ReadOnly Property OriginalPostmark_Response_TX() As String
        Get
            Return m_OrgPostmark_Response_TX
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Exposes Email_ID as the key for the base class; it is Nothing until an id has been assigned.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Email_ID
        End Get
    End Property


#Region "DataTransferObject code"

    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new Original set.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoEmailLog)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The DTO must not be Nothing, because its members are read straight away; passing Accept
    ''' False leaves the previous Original values in place, so the loaded values show up as
    ''' differences.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoEmailLog, ByVal Accept As Boolean)

        ' Brackets the property assignments so the base class can tell a data load apart from user
        ' edits.
        StartDataLoad()

        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        ' Goes through the public setters, so the change rules apply: a DTO string of "" does not
        ' replace a field that is Nothing, and equal values raise no notification.
        Email_ID = dto.Email_ID
        Description_TX = dto.Description_TX
        Receiving_Email_TX = dto.Receiving_Email_TX
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Activ_YN = dto.Activ_YN
        Email_Source_TX = dto.Email_Source_TX
        Doc_NR = dto.Doc_NR
        Doc_TX = dto.Doc_TX
        Postmark_Response_TX = dto.Postmark_Response_TX

        EndDataLoad()

        ' Runs after EndDataLoad so the accepted state reflects the fully loaded values.
        If Accept Then AcceptChanges()

        ' Child DTOs are handled only after this object's own values are in place and accepted.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a fresh DTO on every call, replacing m_Dto, and copies the flags and all twelve
    ''' values before collecting child DTOs.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoEmailLog

        m_Dto = New PosCommon.dtoEmailLog

        m_Dto.DtoGUID = DtoGUID

        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object never gets HasChanges set here, even if
        ' edited after insertion, and an unchanged object gets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Email_ID = Email_ID
        m_Dto.Description_TX = Description_TX
        m_Dto.Receiving_Email_TX = Receiving_Email_TX
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Email_Source_TX = Email_Source_TX
        m_Dto.Doc_NR = Doc_NR
        m_Dto.Doc_TX = Doc_TX
        m_Dto.Postmark_Response_TX = Postmark_Response_TX

        ' Child DTOs are gathered after the parent values so the returned DTO is complete before
        ' it goes back to the caller.
        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' The copy goes through New() and the public setters, so it starts as a new object with its
    ''' own DtoGUID but the same Email_ID; ParentList, the deleted flag and the Original and Old
    ''' sets are not carried over.
    ''' </summary>
    Public Function GetClone() As EmailLog
        Return New EmailLog With {
                    .DtoGUID = Guid.NewGuid(),
    .Email_ID = Email_ID,
    .Description_TX = Description_TX,
    .Receiving_Email_TX = Receiving_Email_TX,
    .Mod_DT = Mod_DT,
    .Mod_BY = Mod_BY,
    .Creat_BY = Creat_BY,
    .Creat_DT = Creat_DT,
    .Activ_YN = Activ_YN,
    .Email_Source_TX = Email_Source_TX,
    .Doc_NR = Doc_NR,
    .Doc_TX = Doc_TX,
    .Postmark_Response_TX = Postmark_Response_TX
                }
    End Function


#End Region

End Class
