' Holds one UPC row as an editable business object that keeps three copies of every column. The
' first copy is the current values. The second is a BeginEdit snapshot that CancelEdit restores.
' The third is an AcceptChanges baseline, read through the Original properties. Data comes in
' through LoadDataFromDto, whose property setters raise a change notice only on a real change, and
' goes out through GetDto, which marks the outgoing DTO as inserted or changed. The base class
' supplies the load, notify, state and child DTO hooks these methods call.
Option Infer On

Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon
Imports System.Linq

''' <summary>
''' BO for TabletUPC
''' Inherits From ======> BaseBizDataObject
''' </summary>
Public Class TabletUPC
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Calls LoadNew from the base after construction. The field-by-field constructor below does
    ''' not, and GetClone builds on this one.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly and skips the setters, so no change notice is raised. The
    ''' Original values stay Nothing until AcceptChanges is called, and DtoGUID and m_Dto are left
    ''' unset.
    ''' </summary>
    Public Sub New(ByVal nUPC_ID As Decimal?, ByVal nUPC_TX As String, ByVal nItem_ID As Decimal?, ByVal nPrimary_YN As String, ByVal nRef_UPC_CD As String, ByVal nCreat_DT As DateTime?, ByVal nCreat_BY As String, ByVal nMod_DT As DateTime?, ByVal nMod_BY As String, ByVal nActiv_YN As String)
        MyBase.New()

        m_UPC_ID = nUPC_ID
        m_UPC_TX = nUPC_TX
        m_Item_ID = nItem_ID
        m_Primary_YN = nPrimary_YN
        m_Ref_UPC_CD = nRef_UPC_CD
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

    ''' <summary>
    ''' Declared Friend so code in this assembly can set it without the property. CancelEdit reads
    ''' it to drop a new object from its collection.
    ''' </summary>
    Friend m_ParentList As TabletUPCCollection
    Public Property ParentList() As TabletUPCCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As TabletUPCCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current values into the Org fields before the base call, so afterwards each
    ''' Original property equals its current property. For example, after UPC_TX goes from "A" to
    ''' "B" and is accepted, OriginalUPC_TX reads "B".
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgUPC_ID = m_UPC_ID
        m_OrgUPC_TX = m_UPC_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgPrimary_YN = m_Primary_YN
        m_OrgRef_UPC_CD = m_Ref_UPC_CD
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is open. Repeated BeginEdit calls therefore keep
        ' the earliest values, and one CancelEdit rolls back past all of them.
        If Not m_Editing Then
            m_OldUPC_ID = m_UPC_ID
            m_OldUPC_TX = m_UPC_TX
            m_OldItem_ID = m_Item_ID
            m_OldPrimary_YN = m_Primary_YN
            m_OldRef_UPC_CD = m_Ref_UPC_CD
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores the BeginEdit snapshot only when an edit is open. The rollback writes fields
        ' directly, so it raises no change notices.
        If m_Editing Then
            m_UPC_ID = m_OldUPC_ID
            m_UPC_TX = m_OldUPC_TX
            m_Item_ID = m_OldItem_ID
            m_Primary_YN = m_OldPrimary_YN
            m_Ref_UPC_CD = m_OldRef_UPC_CD
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        ' Runs whether or not an edit was open, so a new object that has a parent list is removed
        ' from it on any cancel. m_NewObject is not set anywhere in this class.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Holds the last DTO loaded or built. GetDto replaces it with a fresh instance on each call.
    ''' </summary>
    Private m_Dto As dtoTabletUPC
    Private m_DtoGUID As Guid
    Private m_UPC_ID? As Decimal
    Private m_UPC_TX As String
    Private m_Item_ID? As Decimal
    Private m_Primary_YN As String
    Private m_Ref_UPC_CD As String
    Private m_Creat_DT? As DateTime
    Private m_Creat_BY As String
    Private m_Mod_DT? As DateTime
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Snapshot written by BeginEdit and copied back by CancelEdit.
    ''' </summary>
    Private m_OldUPC_ID? As Decimal
    Private m_OldUPC_TX As String
    Private m_OldItem_ID? As Decimal
    Private m_OldPrimary_YN As String
    Private m_OldRef_UPC_CD As String
    Private m_OldCreat_DT? As DateTime
    Private m_OldCreat_BY As String
    Private m_OldMod_DT? As DateTime
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    ''' <summary>
    ''' Baseline written only by AcceptChanges and read through the Original properties.
    ''' </summary>
    Private m_OrgUPC_ID? As Decimal
    Private m_OrgUPC_TX As String
    Private m_OrgItem_ID? As Decimal
    Private m_OrgPrimary_YN As String
    Private m_OrgRef_UPC_CD As String
    Private m_OrgCreat_DT? As DateTime
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT? As DateTime
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Passed from the DTO and back to it unchanged. The setter raises no change notice.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>PK, tablet, not nullable in database, DB type: numeric</summary>
    Public Property UPC_ID() As Decimal?
        Get
            ' Returns the same value as the field. A field with no value comes back as Nothing.
            If Not m_UPC_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_UPC_ID.Value, Decimal?)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Stores and notifies only on a real change: empty to filled, filled to empty, or a
            ' different value. Decimal equality compares numeric value, so setting 1.00 over 1.0
            ' is ignored and the old scale is kept.
            If Value.HasValue And Not m_UPC_ID.HasValue Then
                m_UPC_ID = Value
                NotifyPropertyChanged("UPC_ID")
            ElseIf m_UPC_ID.HasValue And Not Value.HasValue Then
                m_UPC_ID = Value
                NotifyPropertyChanged("UPC_ID")
            ElseIf Value.HasValue AndAlso m_UPC_ID.HasValue AndAlso Not Value.Equals(m_UPC_ID) Then
                m_UPC_ID = Value
                NotifyPropertyChanged("UPC_ID")
            End If
        End Set
    End Property

    ''' <summary>None PK, tablet, not nullable in database, DB type: varchar</summary>
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            ' Null and empty count as the same state here. Setting "" over Nothing, or Nothing
            ' over "", matches no branch, so the field keeps its old form and no notice is raised.
            ' String Equals is ordinal and case-sensitive, so "y" over "Y" counts as a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX) Then
                m_UPC_TX = Value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property

    ''' <summary>None PK, tablet, not nullable in database, DB type: numeric</summary>
    Public Property Item_ID() As Decimal?
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Item_ID.Value, Decimal?)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            ' Same rule as UPC_ID: a notice is raised only when presence or numeric value changes.
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>None PK, tablet, not nullable in database, DB type: varchar</summary>
    Public Property Primary_YN() As String
        Get
            Return m_Primary_YN
        End Get
        Set(ByVal Value As String)
            ' Same null-or-empty rule as UPC_TX. A "Y" over "Y" stores nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Primary_YN) Then
                m_Primary_YN = Value
                NotifyPropertyChanged("Primary_YN")
            ElseIf Not String.IsNullOrEmpty(m_Primary_YN) And String.IsNullOrEmpty(Value) Then
                m_Primary_YN = Value
                NotifyPropertyChanged("Primary_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Primary_YN) AndAlso Not Value.Equals(m_Primary_YN) Then
                m_Primary_YN = Value
                NotifyPropertyChanged("Primary_YN")
            End If
        End Set
    End Property

    ''' <summary>None PK, tablet, not nullable in database, DB type: varchar</summary>
    Public Property Ref_UPC_CD() As String
        Get
            Return m_Ref_UPC_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_UPC_CD) Then
                m_Ref_UPC_CD = Value
                NotifyPropertyChanged("Ref_UPC_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_UPC_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_UPC_CD = Value
                NotifyPropertyChanged("Ref_UPC_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_UPC_CD) AndAlso Not Value.Equals(m_Ref_UPC_CD) Then
                m_Ref_UPC_CD = Value
                NotifyPropertyChanged("Ref_UPC_CD")
            End If
        End Set
    End Property

    ''' <summary>None PK, tablet, nullable in database, DB type: date</summary>
    Public Property Creat_DT() As DateTime?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Creat_DT.Value, DateTime?)
            End If
        End Get
        Set(ByVal Value As DateTime?)
            ' DateTime equality compares ticks only. A value that differs only in Kind therefore
            ' counts as unchanged and is not stored.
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

    ''' <summary>None PK, tablet, nullable in database, DB type: varchar</summary>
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

    ''' <summary>None PK, tablet, nullable in database, DB type: date</summary>
    Public Property Mod_DT() As DateTime?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Mod_DT.Value, DateTime?)
            End If
        End Get
        Set(ByVal Value As DateTime?)
            ' Same presence-or-ticks rule as Creat_DT.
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

    ''' <summary>None PK, tablet, nullable in database, DB type: varchar</summary>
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

    ''' <summary>None PK, tablet, not nullable in database, DB type: varchar</summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Same null-or-empty rule as UPC_TX. Clearing with "" over Nothing leaves Nothing.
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

#Region "Original Value Property"
    ''' <summary>PK, tablet, not nullable in database, DB type: numeric</summary>
    Public ReadOnly Property OriginalUPC_ID() As Decimal?
        Get
            Return m_OrgUPC_ID
        End Get
    End Property

    ''' <summary>None PK, tablet, not nullable in database, DB type: varchar</summary>
    Public ReadOnly Property OriginalUPC_TX() As String
        Get
            Return m_OrgUPC_TX
        End Get
    End Property

    ''' <summary>None PK, tablet, not nullable in database, DB type: numeric</summary>
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    ''' <summary>None PK, tablet, not nullable in database, DB type: varchar</summary>
    Public ReadOnly Property OriginalPrimary_YN() As String
        Get
            Return m_OrgPrimary_YN
        End Get
    End Property

    ''' <summary>None PK, tablet, not nullable in database, DB type: varchar</summary>
    Public ReadOnly Property OriginalRef_UPC_CD() As String
        Get
            Return m_OrgRef_UPC_CD
        End Get
    End Property

    ''' <summary>None PK, tablet, nullable in database, DB type: date</summary>
    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    ''' <summary>None PK, tablet, nullable in database, DB type: varchar</summary>
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    ''' <summary>None PK, tablet, nullable in database, DB type: date</summary>
    Public ReadOnly Property OriginalMod_DT() As DateTime?
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    ''' <summary>None PK, tablet, nullable in database, DB type: varchar</summary>
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    ''' <summary>None PK, tablet, not nullable in database, DB type: varchar</summary>
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Returns UPC_ID as an object, so the key is Nothing until an ID has been set or loaded.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return UPC_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, which makes the loaded values the new Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoTabletUPC)
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoTabletUPC, ByVal Accept As Boolean)
        ' Every column goes through its property setter between StartDataLoad and EndDataLoad, so
        ' the setter rules apply. For example, a DTO value of Nothing over an existing "" leaves
        ' "" in place. A Nothing dto fails at the first member access.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID()
        IsDeleted = dto.IsDeleted()
        UPC_ID = dto.UPC_ID
        UPC_TX = dto.UPC_TX
        Item_ID = dto.Item_ID
        Primary_YN = dto.Primary_YN
        Ref_UPC_CD = dto.Ref_UPC_CD
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        EndDataLoad()
        ' With Accept False, the Original values keep their earlier baseline. Acceptance, when it
        ' happens, comes before the child DTOs are loaded.
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub


    Public Function GetDto() As dtoTabletUPC
        ' Builds a new DTO on every call and keeps it in m_Dto.
        m_Dto = New dtoTabletUPC
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence over HasChanges. An inserted row goes out with only
        ' IsInserted set, and an unchanged row with neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.UPC_ID = UPC_ID
        m_Dto.UPC_TX = UPC_TX
        m_Dto.Item_ID = Item_ID
        m_Dto.Primary_YN = Primary_YN
        m_Dto.Ref_UPC_CD = Ref_UPC_CD
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        ' Runs only after m_Dto already holds every scalar field.
        GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As TabletUPC
        ' The parameterless constructor runs LoadNew, and then each value passes through its
        ' setter. DtoGUID, IsDeleted, ParentList and the Original values are not copied, so the
        ' clone has no baseline until AcceptChanges.
        Return New TabletUPC() _
           With {
               .UPC_ID = Me.UPC_ID,
               .UPC_TX = Me.UPC_TX,
               .Item_ID = Me.Item_ID,
               .Primary_YN = Me.Primary_YN,
               .Ref_UPC_CD = Me.Ref_UPC_CD,
               .Creat_DT = Me.Creat_DT,
               .Creat_BY = Me.Creat_BY,
               .Mod_DT = Me.Mod_DT,
               .Mod_BY = Me.Mod_BY,
               .Activ_YN = Me.Activ_YN
           }
    End Function


End Class
