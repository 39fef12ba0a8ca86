' Holds one file record (an ID, a name, a type, a byte payload, audit stamps, an active flag and a
' path) as an editable business object that moves data to and from a dtoRef_File. Each field has
' three copies: the live value, an "Old" copy that BeginEdit saves for CancelEdit to restore, and
' an "Org" copy that AcceptChanges fixes as the committed baseline behind the Original*
' properties. Property setters raise NotifyPropertyChanged only when the stored value really
' changes. LoadDataFromDto fills the object and by default accepts the result as its baseline,
' while GetDto builds a fresh dto and GetClone copies the record under a new DtoGUID.
Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic
#If Not SILVERLIGHT Then
Imports System.Data.SqlClient
#End If
Imports System
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports GalriVik
Imports System.Collections.Generic
Imports PosCommon
Partial Public Class Ref_File
Inherits BaseBizDataObject
#Region "Data Memebers"
    ''' <summary>
    ''' Identity carried to and from the dto; GetClone gives the copy a new value, so a clone never
    ''' shares its source's GUID.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_Dto As PosCommon.dtoRef_File
    Private m_Ref_File_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Type As String
    Private m_Value_BL As Byte()
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_FilePath As String
    
    ''' <summary>
    ''' Undo copies saved by BeginEdit and written back by CancelEdit; they are only meaningful
    ''' while an edit is open.
    ''' </summary>
    Private m_OldRef_File_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldType As String
    Private m_OldValue_BL As Byte()
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldFilePath As String
    
    ''' <summary>
    ''' Committed baseline set by AcceptChanges and exposed read-only through the Original*
    ''' properties.
    ''' </summary>
    Private m_OrgRef_File_ID As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgType As String
    Private m_OrgValue_BL As Byte()
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgFilePath As String
    
    ''' <summary>
    ''' The list that owns this object; CancelEdit uses it to remove a new object that is cancelled.
    ''' </summary>
    Friend m_ParentList As Ref_FileCollection

#End Region
#Region "Constructors"
    Public Sub New()
        ' The parameterless path runs LoadNew, which the field-wise constructor below does not.
        LoadNew()
    End Sub
    
    Public Sub New(ByVal nRef_File_ID As System.Nullable(Of Decimal), ByVal nName_TX As String, ByVal nType As String, ByVal nValue_BL As Byte(), _
                        ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, _
                        ByVal nActiv_YN As String, ByVal nFilePath As String)
        ' Fields are assigned directly, bypassing the setters, so no change notifications fire and
        ' the Old and Org copies stay unset until BeginEdit or AcceptChanges runs.
        m_Ref_File_ID = nRef_File_ID
        m_Name_TX = nName_TX
        m_Type = nType
        m_Value_BL = nValue_BL
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_FilePath = nFilePath
    End Sub
#End Region
#Region "Collection Property"
    Public Property ParentList() As Ref_FileCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As Ref_FileCollection)
            m_ParentList = Value
        End Set
    End Property
#End Region
#Region "TransactionControl"
    Public Overrides Sub AcceptChanges()
        ' Copies every live field into its Org copy, so after this call each Original* property
        ' equals the current value until the next edit.
        m_OrgRef_File_ID = m_Ref_File_ID
        m_OrgName_TX = m_Name_TX
        m_OrgType = m_Type
        m_OrgValue_BL = m_Value_BL
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgFilePath = m_FilePath
        
        MyBase.AcceptChanges
    End Sub
    
    Public Overrides Sub BeginEdit()
        ' The guard keeps the first snapshot when BeginEdit is called twice without a CancelEdit
        ' in between. A second call does not overwrite the undo point with half-edited values.
        If Not m_Editing Then
            m_OldRef_File_ID = m_Ref_File_ID
            m_OldName_TX = m_Name_TX
            m_OldType = m_Type
            m_OldValue_BL = m_Value_BL
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldFilePath = m_FilePath
        End If
        m_Editing = True
    End Sub
    
    Public Overrides Sub CancelEdit()
        ' Restores the snapshot only when an edit is open, so a CancelEdit with no matching
        ' BeginEdit leaves the fields as they are.
        If m_Editing Then
            m_Ref_File_ID = m_OldRef_File_ID
            m_Name_TX = m_OldName_TX
            m_Type = m_OldType
            m_Value_BL = m_OldValue_BL
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_FilePath = m_OldFilePath
        End If
        ' Runs whether or not an edit was open. A new object that belongs to a list is taken out
        ' of that list, so cancelling a freshly added row discards it.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

#End Region
#Region "Public Properties"
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property Ref_File_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns Nothing when empty; otherwise it returns the same decimal in a new Nullable,
            ' so callers always see the stored value.
            If Not m_Ref_File_ID.HasValue Then

                Return Nothing

            Else
                Return New System.Nullable(Of Decimal)(m_Ref_File_ID.Value)
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' The three branches cover set-from-empty, clear-to-empty and change-between-values,
            ' and each raises one notification. Assigning the same value, or Nothing over Nothing,
            ' changes nothing and stays silent.
            If value.HasValue And Not m_Ref_File_ID.HasValue Then
                m_Ref_File_ID = value
                NotifyPropertyChanged("Ref_File_ID")
            ElseIf m_Ref_File_ID.HasValue And Not value.HasValue Then
                m_Ref_File_ID = value
                NotifyPropertyChanged("Ref_File_ID")
            ElseIf value.HasValue AndAlso m_Ref_File_ID.HasValue AndAlso Not value.Equals(m_Ref_File_ID) Then
                m_Ref_File_ID = value
                NotifyPropertyChanged("Ref_File_ID")
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            ' Nothing and "" count as the same empty state: with m_Name_TX = Nothing, assigning ""
            ' matches no branch, so the field stays Nothing and no event fires. Non-empty values
            ' are compared with String.Equals, which is case-sensitive, so "a" to "A" counts as a
            ' change.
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
    Public Property Type() As String
        Get
            Return m_Type
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Type) Then
                m_Type = value
                NotifyPropertyChanged("Type")
            ElseIf Not String.IsNullOrEmpty(m_Type) And String.IsNullOrEmpty(value) Then
                m_Type = value
                NotifyPropertyChanged("Type")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Type) AndAlso Not value.Equals(m_Type) Then
                m_Type = value
                NotifyPropertyChanged("Type")
            End If
        End Set
    End Property
    Public Property Value_BL() As Byte()
        Get
            Return m_Value_BL
        End Get
        Set(value As Byte())
            ' Unlike the other setters, there is no equality check here. Every assignment
            ' notifies, even for the same array. The reference is stored as given, so later
            ' changes to that array's bytes show through this property.
            m_Value_BL = value
            NotifyPropertyChanged("Value_BL")
        End Set
    End Property
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then

                Return Nothing

            Else
                Return New System.Nullable(Of DateTime)(m_Creat_DT.Value)
            End If
        End Get
        Set(value As System.Nullable(Of DateTime))
            ' Same three-way rule as Ref_File_ID. Nullable Equals compares the wrapped DateTime
            ' values, so reassigning an equal timestamp does not notify.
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
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            ' Same empty-equals-null, case-sensitive rule as Name_TX.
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
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then

                Return Nothing

            Else
                Return New System.Nullable(Of DateTime)(m_Mod_DT.Value)
            End If
        End Get
        Set(value As System.Nullable(Of DateTime))
            ' Same three-way nullable rule as Creat_DT.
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
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            ' Same empty-equals-null, case-sensitive rule as Name_TX.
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
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            ' Same empty-equals-null rule; any non-empty text is accepted, because the setter does
            ' not restrict the values.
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
    Public Property FilePath() As String
        Get
            Return m_FilePath
        End Get
        Set(value As String)
            ' Same empty-equals-null, case-sensitive rule as Name_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_FilePath) Then
                m_FilePath = value
                NotifyPropertyChanged("FilePath")
            ElseIf Not String.IsNullOrEmpty(m_FilePath) And String.IsNullOrEmpty(value) Then
                m_FilePath = value
                NotifyPropertyChanged("FilePath")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_FilePath) AndAlso Not value.Equals(m_FilePath) Then
                m_FilePath = value
                NotifyPropertyChanged("FilePath")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Shows the value as of the last AcceptChanges. It stays Nothing until AcceptChanges has run
    ''' at least once.
    ''' </summary>
    Public ReadOnly Property OriginalRef_File_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRef_File_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalType() As String
        Get
            Return m_OrgType
        End Get
    End Property
    ''' <summary>
    ''' Returns the array reference captured at AcceptChanges. If the live array's contents are
    ''' later changed in place, this reflects those changes too.
    ''' </summary>
    Public ReadOnly Property OriginalValue_BL() As Byte()
        Get
            Return m_OrgValue_BL
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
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
    Public ReadOnly Property OriginalFilePath() As String
        Get
            Return m_OrgFilePath
        End Get
    End Property

    ''' <summary>
    ''' Boxes Ref_File_ID, so the key is Nothing for a record that has no ID yet.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_File_ID
        End Get
    End Property
#End Region
#Region "Load Data From Dto"
    Public Sub LoadDataFromDto(dto As dtoRef_File)
        ' Convenience overload that always accepts the loaded values as the baseline.
        LoadDataFromDto(dto, True)
    End Sub
    Public Sub LoadDataFromDto(dto As dtoRef_File, Accept As Boolean)
        ' Property assignments between StartDataLoad and EndDataLoad go through the setters above.
        ' Only DtoGUID, IsDeleted, Ref_File_ID, Name_TX, Type, Value_BL, Mod_DT, Activ_YN and
        ' FilePath are taken from the dto, so Creat_DT, Creat_BY and Mod_BY keep whatever value
        ' they had before.
        StartDataLoad()
        m_Dto = dto
        ' The dto's GUID is adopted, so a later GetDto returns a dto with the same identity.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_File_ID = dto.Ref_File_ID
        Name_TX = dto.Name_TX
        Type = dto.Type
        Value_BL = dto.Value_BL
        Mod_DT = dto.Mod_DT
        Activ_YN = dto.Activ_YN
        FilePath = dto.FilePath
        EndDataLoad()
        ' With Accept = True the loaded values become the Org baseline. With False the previous
        ' baseline remains, so the Original* properties still show the earlier values.
        If Accept Then AcceptChanges()
        ' Child dtos are loaded after the parent's own fields and baseline are settled.
        LoadDataInChildDtos()
    End Sub
#End Region
#Region "GetDto"
    Public Function GetDto() As dtoRef_File
        ' Builds a new dto on each call and keeps it in m_Dto, replacing any dto stored by an
        ' earlier load or export.
        m_Dto = New dtoRef_File
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' At most one state flag is set. An inserted object reports IsInserted even if it also has
        ' changes, so a new row is not also sent as a modified one.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' The same subset of fields as LoadDataFromDto is written, so the audit values Creat_DT,
        ' Creat_BY and Mod_BY are not carried in the dto.
        m_Dto.Ref_File_ID = Ref_File_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Type = Type
        m_Dto.Value_BL = Value_BL
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Activ_YN = Activ_YN
        m_Dto.FilePath = FilePath
        ' Child dtos are collected last, after m_Dto holds the parent's values.
        GetChildDtos()
        Return m_Dto
    End Function
#End Region
    
#Region " GetClone "
    Public Function GetClone() As Ref_File
        ' The clone starts through the parameterless constructor, so LoadNew runs for it. Each
        ' assignment below goes through the setters and can raise notifications on the clone.
        Dim newRef_File  As New Ref_File
        ' A fresh GUID keeps the clone distinct from the source as a dto identity, though
        ' Ref_File_ID is copied unchanged.
        newRef_File.DtoGUID = Guid.NewGuid
        newRef_File.Ref_File_ID = Ref_File_ID
        newRef_File.Name_TX = Name_TX
        newRef_File.Type = Type
        ' Only the array reference is copied, so the clone and the source share one byte buffer.
        newRef_File.Value_BL = Value_BL
        newRef_File.Creat_DT = Creat_DT
        newRef_File.Creat_BY = Creat_BY
        newRef_File.Mod_DT = Mod_DT
        newRef_File.Mod_BY = Mod_BY
        newRef_File.Activ_YN = Activ_YN
        newRef_File.FilePath = FilePath
        ' No edit snapshot, baseline or parent list is copied: the clone starts with no
        ' ParentList, and its Old and Org copies stay unset until BeginEdit or AcceptChanges runs
        ' on it.
        Return newRef_File
    End Function
#End Region
End Class
