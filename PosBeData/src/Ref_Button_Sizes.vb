' Holds one button size record, a code with a name and a nullable width and height, as an editable
' business object that keeps three copies of every column. The live values change through the
' setters, an edit snapshot is saved by BeginEdit and restored by CancelEdit, and an accepted
' baseline is recorded by AcceptChanges and read through the Original properties. LoadDataFromDto
' fills the live values through the setters, between StartDataLoad and EndDataLoad, and by default
' accepts them. GetDto turns the live values back into a new transfer object marked as inserted or
' changed, and GetClone makes a separate copy under a new GUID.
Imports GalriVik

Public Class Ref_Button_Sizes
    Inherits BaseBizDataObject

    ''' <summary>
    ''' GUID copied to and from the transfer object; GetClone gives each copy a new one, so a copy's
    ''' GUID differs from its source's.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' Last transfer object loaded or built; GetDto overwrites it on each call.
    ''' </summary>
    Dim m_Dto As PosCommon.dtoRef_Button_Sizes
    Dim m_Ref_Button_Sizes_CD As String
    Dim m_Name_TX As String
    Dim m_Width_NR As Decimal?
    Dim m_Height_NR As Decimal?
    Dim m_Activ_YN As String
    Dim m_Creat_DT As DateTime?
    Dim m_Creat_BY As String
    Dim m_Mod_DT As DateTime?
    Dim m_Mod_BY As String
    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit and read back by CancelEdit.
    ''' </summary>
    Dim m_OldRef_Button_Sizes_CD As String
    Dim m_OldName_TX As String
    Dim m_OldWidth_NR As Decimal?
    Dim m_OldHeight_NR As Decimal?
    Dim m_OldActiv_YN As String
    Dim m_OldCreat_DT As DateTime?
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As DateTime?
    Dim m_OldMod_BY As String
    ''' <summary>
    ''' Baseline from the last AcceptChanges, exposed by the Original properties.
    ''' </summary>
    Dim m_OrgRef_Button_Sizes_CD As String
    Dim m_OrgName_TX As String
    Dim m_OrgWidth_NR As Decimal?
    Dim m_OrgHeight_NR As Decimal?
    Dim m_OrgActiv_YN As String
    Dim m_OrgCreat_DT As DateTime?
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_DT As DateTime?
    Dim m_OrgMod_BY As String
    ''' <summary>
    ''' Collection holding this item, used by CancelEdit to take back a new item; Friend access lets
    ''' the same assembly set it without the property.
    ''' </summary>
    Friend m_ParentList As Ref_Button_SizesCollection

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Stores the arguments straight into the fields, bypassing the setters' change checks and
    ''' notifications; LoadNew does not run, and the Original values are left for AcceptChanges to
    ''' fill.
    ''' </summary>
    Public Sub New(
         ByVal nRef_Button_Sizes_CD As String,
         ByVal nName_TX As String,
         ByVal nWidth_NR As Decimal?,
         ByVal nHeight_NR As Decimal?,
         ByVal nActiv_YN As String,
         ByVal nCreat_DT As DateTime?,
         ByVal nCreat_BY As String,
         ByVal nMod_DT As DateTime?,
         ByVal nMod_BY As String
   )

        m_Ref_Button_Sizes_CD = nRef_Button_Sizes_CD
        m_Name_TX = nName_TX
        m_Width_NR = nWidth_NR
        m_Height_NR = nHeight_NR
        m_Activ_YN = nActiv_YN
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
    End Sub

    Public Property ParentList As Ref_Button_SizesCollection
        Get
            Return m_ParentList
        End Get
        Set(value As Ref_Button_SizesCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies each live value into its baseline field, then lets the base class finish; running it
    ''' right after a load is what makes the Original properties match the loaded row.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Button_Sizes_CD = m_Ref_Button_Sizes_CD
        m_OrgName_TX = m_Name_TX
        m_OrgWidth_NR = m_Width_NR
        m_OrgHeight_NR = m_Height_NR
        m_OrgActiv_YN = m_Activ_YN
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first call of an open edit saves the snapshot; a second BeginEdit before
        ' CancelEdit keeps the earlier one.
        If Not m_Editing Then
            'save current state of the object
            m_OldRef_Button_Sizes_CD = m_Ref_Button_Sizes_CD
            m_OldName_TX = m_Name_TX
            m_OldWidth_NR = m_Width_NR
            m_OldHeight_NR = m_Height_NR
            m_OldActiv_YN = m_Activ_YN
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
        End If

        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        If m_Editing Then
            'put everything back
            m_Ref_Button_Sizes_CD = m_OldRef_Button_Sizes_CD
            m_Name_TX = m_OldName_TX
            m_Width_NR = m_OldWidth_NR
            m_Height_NR = m_OldHeight_NR
            m_Activ_YN = m_OldActiv_YN
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
        End If

        ' This check does not depend on m_Editing: cancelling a new item that has a parent list
        ' removes it from that list even when no edit was open.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(DirectCast(Me, Ref_Button_Sizes))
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Ref_Button_Sizes_CD() As String
        Get
            Return m_Ref_Button_Sizes_CD
        End Get
        Set(ByVal Value As String)

            ' Null and empty are one state here. A value moves into an empty field, an empty value
            ' clears a filled field, and two filled values are compared with String.Equals, which
            ' is ordinal and case-sensitive. So "S" over "s" is stored and notifies, "" over
            ' Nothing matches no branch and the field stays Nothing, and the same text written
            ' again does nothing. Because this is the key PkId returns, clearing it also clears
            ' PkId.
            If Not String.IsNullOrEmpty(Value) And
                String.IsNullOrEmpty(m_Ref_Button_Sizes_CD) Then
                m_Ref_Button_Sizes_CD = Value
                NotifyPropertyChanged("Ref_Button_Sizes_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Button_Sizes_CD) And
                String.IsNullOrEmpty(Value) Then
                m_Ref_Button_Sizes_CD = Value
                NotifyPropertyChanged("Ref_Button_Sizes_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                Not String.IsNullOrEmpty(m_Ref_Button_Sizes_CD) AndAlso
                Not Value.Equals(m_Ref_Button_Sizes_CD) Then
                m_Ref_Button_Sizes_CD = Value
                NotifyPropertyChanged("Ref_Button_Sizes_CD")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)

            ' Same rule as the code property: a write that only trades Nothing for an empty string
            ' keeps the old value.
            If Not String.IsNullOrEmpty(Value) And
                String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And
                String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                Not String.IsNullOrEmpty(m_Name_TX) AndAlso
                Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Width_NR() As Decimal?
        Get
            ' Equivalent to returning the field; an empty width comes back as Nothing.
            If Not m_Width_NR.HasValue Then
                Return Nothing
            Else
                Return m_Width_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)

            ' Nullable Equals compares decimals numerically, so 1.5 written over 1.50 counts as
            ' equal: no branch matches, the field keeps 1.50 with its two-place scale, and nothing
            ' is raised. A width of 0 written over Nothing is stored, because the first branch
            ' checks only HasValue.
            If Value.HasValue And
                Not m_Width_NR.HasValue Then
                m_Width_NR = Value
                NotifyPropertyChanged("Width_NR")
            ElseIf m_Width_NR.HasValue And
                Not Value.HasValue Then
                m_Width_NR = Value
                NotifyPropertyChanged("Width_NR")
            ElseIf Value.HasValue AndAlso
                m_Width_NR.HasValue AndAlso
                Not Value.Equals(m_Width_NR) Then
                m_Width_NR = Value
                NotifyPropertyChanged("Width_NR")
            End If
        End Set
    End Property

    Public Property Height_NR() As Decimal?
        Get
            If Not m_Height_NR.HasValue Then
                Return Nothing
            Else
                Return m_Height_NR.Value
            End If
        End Get
        Set(ByVal Value As Decimal?)

            ' Height follows the width rule, including numeric rather than textual equality of
            ' decimals.
            If Value.HasValue And
                Not m_Height_NR.HasValue Then
                m_Height_NR = Value
                NotifyPropertyChanged("Height_NR")
            ElseIf m_Height_NR.HasValue And
                Not Value.HasValue Then
                m_Height_NR = Value
                NotifyPropertyChanged("Height_NR")
            ElseIf Value.HasValue AndAlso
                m_Height_NR.HasValue AndAlso
                Not Value.Equals(m_Height_NR) Then
                m_Height_NR = Value
                NotifyPropertyChanged("Height_NR")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)

            If Not String.IsNullOrEmpty(Value) And
                String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And
                String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                Not String.IsNullOrEmpty(m_Activ_YN) AndAlso
                Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Creat_DT() As DateTime?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As DateTime?)

            ' DateTime equality compares ticks only, so a value that differs from the stored one
            ' just in Kind is treated as unchanged and not written.
            If Value.HasValue And
                Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And
                Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso
                m_Creat_DT.HasValue AndAlso
                Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)

            If Not String.IsNullOrEmpty(Value) And
                String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And
                String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                Not String.IsNullOrEmpty(m_Creat_BY) AndAlso
                Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As DateTime?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As DateTime?)

            ' Same as Creat_DT: a notification is raised when a date appears, is cleared or moves
            ' to different ticks.
            If Value.HasValue And
                Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And
                Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso
                m_Mod_DT.HasValue AndAlso
                Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)

            If Not String.IsNullOrEmpty(Value) And
                String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And
                String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
                Not String.IsNullOrEmpty(m_Mod_BY) AndAlso
                Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the baseline from AcceptChanges; BeginEdit and CancelEdit do
    ''' not touch it.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Button_Sizes_CD() As String
        Get
            Return m_OrgRef_Button_Sizes_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWidth_NR() As Decimal?
        Get
            Return m_OrgWidth_NR
        End Get
    End Property

    Public ReadOnly Property OriginalHeight_NR() As Decimal?
        Get
            Return m_OrgHeight_NR
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As DateTime?
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    ''' <summary>
    ''' Reads the live code, so after an edit PkId and OriginalRef_Button_Sizes_CD can differ.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Ref_Button_Sizes_CD
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRef_Button_Sizes)
        ' Shortcut that accepts the loaded values as the baseline.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRef_Button_Sizes, ByVal Accept As Boolean)
        ' The setters' change checks still run during the load, so a dto column equal to the
        ' current value, or empty where the field is Nothing, raises no notification and keeps the
        ' existing value.
        StartDataLoad()
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        Ref_Button_Sizes_CD = dto.Ref_Button_Sizes_CD
        Name_TX = dto.Name_TX
        Width_NR = dto.Width_NR
        Height_NR = dto.Height_NR
        Activ_YN = dto.Activ_YN
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        EndDataLoad()

        ' Passing False keeps the earlier baseline in the Original properties; LoadDataInChildDtos
        ' runs either way, after the accept step.
        If Accept Then
            AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As PosCommon.dtoRef_Button_Sizes
        ' A fresh object is built on each call and becomes the new m_Dto.
        m_Dto = New PosCommon.dtoRef_Button_Sizes
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted row is flagged only as inserted, even when it also has changes; a row that
        ' is neither inserted nor changed carries neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Ref_Button_Sizes_CD = Me.Ref_Button_Sizes_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Width_NR = Me.Width_NR
        m_Dto.Height_NR = Me.Height_NR
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY

        ' Called once m_Dto holds the new object with every column filled.
        GetChildDtos()

        Return m_Dto
    End Function

    Public Function GetClone() As Ref_Button_Sizes
        ' Built through the parameterless constructor, so LoadNew runs for the copy; values pass
        ' through the setters, and the parent list, IsDeleted flag, edit snapshot and Original
        ' values are not taken from this object.
        Dim clone As New Ref_Button_Sizes
        clone.DtoGUID = Guid.NewGuid
        clone.Ref_Button_Sizes_CD = Me.Ref_Button_Sizes_CD
        clone.Name_TX = Me.Name_TX
        clone.Width_NR = Me.Width_NR
        clone.Height_NR = Me.Height_NR
        clone.Activ_YN = Me.Activ_YN
        clone.Creat_DT = Me.Creat_DT
        clone.Creat_BY = Me.Creat_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Mod_BY = Me.Mod_BY


        Return clone
    End Function
End Class
