' Holds one item image record as a bindable object that keeps three copies of every column: the
' live values, a snapshot taken when editing begins, and an accepted baseline exposed through the
' Original properties. LoadDataFromDto pushes a dto's values through the property setters and, by
' default, then calls AcceptChanges so the baseline matches what was loaded. GetDto goes the other
' way, building a fresh dto from the live values and flagging it as inserted or changed. BeginEdit
' and CancelEdit form an undo pair over the live values, and CancelEdit also drops a new object
' from its ParentList. The setters raise PropertyChanged only when a value differs from the stored
' one, except Image_BT, which notifies on every assignment.
Option Strict On

Imports System.Collections.ObjectModel
Imports GalriVik
Imports PosCommon

Public Class ItemImage
    Inherits BaseBizDataObject

    ' Reference to parent collection

    Friend m_ParentList As ItemImageCollection

    ''' <summary>
    ''' Identity carried across the dto round trip; LoadDataFromDto copies it in, GetDto copies it
    ''' out, and GetClone gives the copy a new one so the two are never matched to each other.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Points at the last dto loaded or built; GetDto replaces it on every call, so it holds the
    ''' most recent dto, not the first one.
    ''' </summary>
    Private m_Dto As dtoItemImage
    ''' <summary>
    ''' Live values, read and written by the public properties and the only set that GetDto and
    ''' GetClone read.
    ''' </summary>
    Private m_Item_Image_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Item_Path_TX As String
    ''' <summary>
    ''' Arrays are reference types, so every copy of this field in the Old and Org sets and in dtos
    ''' shares one array; changing its bytes in place changes all of them and raises no
    ''' notification.
    ''' </summary>
    Private m_Image_BT As Byte()
    Private m_Primary_YN As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Web_Link_ID As String
    Private m_Name_TX As String
    Private m_Alt_Text_TX As String
    Private m_Image_Dimensions_TX As String
    Private m_Image_FileSize_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Edit snapshot, written by BeginEdit only on its first call and read back by CancelEdit.
    ''' </summary>
    Private m_OldItem_Image_ID As Nullable(Of Decimal)
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldItem_Path_TX As String
    Private m_OldImage_BT As Byte()
    Private m_OldPrimary_YN As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldWeb_Link_ID As String
    Private m_OldName_TX As String
    Private m_OldAlt_Text_TX As String
    Private m_OldImage_Dimensions_TX As String
    Private m_OldImage_FileSize_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted baseline, written only by AcceptChanges and exposed read-only through the Original
    ''' properties.
    ''' </summary>
    Private m_OrgItem_Image_ID As Nullable(Of Decimal)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgItem_Path_TX As String
    Private m_OrgImage_BT As Byte()
    Private m_OrgPrimary_YN As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgWeb_Link_ID As String
    Private m_OrgName_TX As String
    Private m_OrgAlt_Text_TX As String
    Private m_OrgImage_Dimensions_TX As String
    Private m_OrgImage_FileSize_NR As Nullable(Of Decimal)

    ' Enter default values into all properties
    Public Overrides Sub LoadDefaults()
        ' These go through the setters, so each one raises PropertyChanged when it changes the
        ' stored value.
        Item_Path_TX = "DB"
        Primary_YN = "N"
        Activ_YN = "Y"
    End Sub

    Public Sub New()
        MyBase.New()
        ' The parameterless path is the one that runs LoadNew; the overload below does not call
        ' it.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no PropertyChanged fires, and it calls neither LoadNew nor
    ''' AcceptChanges, leaving the Old and Original values empty until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nItem_Image_ID As Nullable(Of Decimal), _
                   ByVal nItem_ID As Nullable(Of Decimal), _
                   ByVal nItem_Path_TX As String, _
                   ByVal nImage_BT As Byte(), _
                   ByVal nPrimary_YN As String, _
                   ByVal nCreat_DT As Nullable(Of Date), _
                   ByVal nCreat_BY As String, _
                   ByVal nMod_DT As Nullable(Of Date), _
                   ByVal nMod_BY As String, _
                   ByVal nActiv_YN As String, _
                   ByVal nWeb_Link_ID As String, _
                   ByVal nName_TX As String, _
                   ByVal nAlt_Text_TX As String, _
                   ByVal nImage_Dimensions_TX As String, _
                   ByVal nImage_FileSize_NR As Nullable(Of Decimal))

        m_Item_Image_ID = nItem_Image_ID
        m_Item_ID = nItem_ID
        m_Item_Path_TX = nItem_Path_TX
        m_Image_BT = nImage_BT
        m_Primary_YN = nPrimary_YN
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Web_Link_ID = nWeb_Link_ID
        m_Name_TX = nName_TX
        m_Alt_Text_TX = nAlt_Text_TX
        m_Image_Dimensions_TX = nImage_Dimensions_TX
        m_Image_FileSize_NR = nImage_FileSize_NR

    End Sub
    ''' <summary>
    ''' The setter only stores the reference; CancelEdit reads it when deciding whether to remove a
    ''' new object from the list.
    ''' </summary>
    Public Property ParentList() As ItemImageCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As ItemImageCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current state the baseline, so afterwards each Original property equals its live
    ''' counterpart; LoadDataFromDto calls this when Accept is True.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Copy current values into the original values
        m_OrgItem_Image_ID = m_Item_Image_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgItem_Path_TX = m_Item_Path_TX
        m_OrgImage_BT = m_Image_BT
        m_OrgPrimary_YN = m_Primary_YN
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgWeb_Link_ID = m_Web_Link_ID
        m_OrgName_TX = m_Name_TX
        m_OrgAlt_Text_TX = m_Alt_Text_TX
        m_OrgImage_Dimensions_TX = m_Image_Dimensions_TX
        m_OrgImage_FileSize_NR = m_Image_FileSize_NR

        ' The base call runs only after the baseline fields are copied.
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit session takes the snapshot, so nested calls keep the
        ' values from before the first one; the session ends only through CancelEdit.
        If Not m_Editing Then
            ' Copy current values into the old values
            m_OldItem_Image_ID = m_Item_Image_ID
            m_OldItem_ID = m_Item_ID
            m_OldItem_Path_TX = m_Item_Path_TX
            m_OldImage_BT = m_Image_BT
            m_OldPrimary_YN = m_Primary_YN
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldWeb_Link_ID = m_Web_Link_ID
            m_OldName_TX = m_Name_TX
            m_OldAlt_Text_TX = m_Alt_Text_TX
            m_OldImage_Dimensions_TX = m_Image_Dimensions_TX
            m_OldImage_FileSize_NR = m_Image_FileSize_NR
        End If

        ' Set unconditionally, so repeated calls leave the object in editing mode without
        ' refreshing the snapshot.
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores by writing the fields directly, so bound controls get no PropertyChanged for
        ' the rolled-back values.
        If m_Editing Then
            ' Copy old values over current values
            m_Item_Image_ID = m_OldItem_Image_ID
            m_Item_ID = m_OldItem_ID
            m_Item_Path_TX = m_OldItem_Path_TX
            m_Image_BT = m_OldImage_BT
            m_Primary_YN = m_OldPrimary_YN
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Web_Link_ID = m_OldWeb_Link_ID
            m_Name_TX = m_OldName_TX
            m_Alt_Text_TX = m_OldAlt_Text_TX
            m_Image_Dimensions_TX = m_OldImage_Dimensions_TX
            m_Image_FileSize_NR = m_OldImage_FileSize_NR
        End If

        ' If this is a new item, remove it from the list
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' This check sits outside the editing test, so a new object with a parent list is
            ' removed even when CancelEdit is called without a prior BeginEdit.
            m_ParentList.Remove(Me)
        End If

        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Item_Image_ID() As Nullable(Of Decimal)
        Get
            ' Returning an empty Nullable is equivalent to returning the field itself; both paths
            ' give the same result.
            If Not m_Item_Image_ID.HasValue Then
                Return New Nullable(Of Decimal)()
            Else
                Return m_Item_Image_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The three branches cover null to value, value to null, and value to a different
            ' value, so null to null and equal values do nothing; Decimal equality ignores scale,
            ' so setting 5.00 over a stored 5.0 is a no-op and the stored value keeps scale 1.
            If value.HasValue And Not m_Item_Image_ID.HasValue Then
                m_Item_Image_ID = value
                NotifyPropertyChanged("Item_Image_ID")
            ElseIf m_Item_Image_ID.HasValue And Not value.HasValue Then
                m_Item_Image_ID = value
                NotifyPropertyChanged("Item_Image_ID")
            ElseIf value.HasValue AndAlso m_Item_Image_ID.HasValue AndAlso
                    value.Equals(m_Item_Image_ID) = False Then
                m_Item_Image_ID = value
                NotifyPropertyChanged("Item_Image_ID")
            End If
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return New Nullable(Of Decimal)()
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso
                    value.Equals(m_Item_ID) = False Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Item_Path_TX() As String
        Get
            Return m_Item_Path_TX
        End Get
        Set(ByVal value As String)
            ' Null and empty are treated as the same value: setting "" over Nothing, or Nothing
            ' over "", matches no branch, so the field keeps its old form and no notification
            ' fires; otherwise the comparison is ordinal and case-sensitive, so "db" over "DB"
            ' counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Item_Path_TX) Then
                m_Item_Path_TX = value
                NotifyPropertyChanged("Item_Path_TX")
            ElseIf Not String.IsNullOrEmpty(m_Item_Path_TX) And String.IsNullOrEmpty(value) Then
                m_Item_Path_TX = value
                NotifyPropertyChanged("Item_Path_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
                    Not String.IsNullOrEmpty(m_Item_Path_TX) AndAlso
                    Not value.Equals(m_Item_Path_TX) Then
                m_Item_Path_TX = value
                NotifyPropertyChanged("Item_Path_TX")
            End If
        End Set
    End Property

    Public Property Image_BT() As Byte()
        Get
            Return m_Image_BT
        End Get
        Set(ByVal value As Byte())
            ' No comparison is made, so assigning the same array again still notifies.
            m_Image_BT = value
            NotifyPropertyChanged("Image_BT")
        End Set
    End Property

    Public Property Primary_YN() As String
        Get
            Return m_Primary_YN
        End Get
        Set(ByVal value As String)
            ' Uses the same null-equals-empty rule, so clearing a stored "N" to "" is stored and
            ' notified, while "" over Nothing is ignored.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Primary_YN) Then
                m_Primary_YN = value
                NotifyPropertyChanged("Primary_YN")
            ElseIf Not String.IsNullOrEmpty(m_Primary_YN) And String.IsNullOrEmpty(value) Then
                m_Primary_YN = value
                NotifyPropertyChanged("Primary_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
                    Not String.IsNullOrEmpty(m_Primary_YN) AndAlso
                    Not value.Equals(m_Primary_YN) Then
                m_Primary_YN = value
                NotifyPropertyChanged("Primary_YN")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return New Nullable(Of Date)()
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Date equality compares ticks, so two values for the same instant but with different
            ' Kind compare equal and are not stored.
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso
                    value.Equals(m_Creat_DT) = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' Same change rule as the other text columns; a value that differs only in case is a
            ' change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
                    Not String.IsNullOrEmpty(m_Creat_BY) AndAlso
                    Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return New Nullable(Of Date)()
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Mod_DT follows the same three-branch rule as Creat_DT.
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso
                    value.Equals(m_Mod_DT) = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            ' Mod_BY follows the same null-equals-empty rule as the other text columns.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
                    Not String.IsNullOrEmpty(m_Mod_BY) AndAlso
                    Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' LoadDefaults sets this to "Y" through this setter; a later "y" is stored because the
            ' comparison is case-sensitive.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
                    Not String.IsNullOrEmpty(m_Activ_YN) AndAlso
                    Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Web_Link_ID() As String
        Get
            Return m_Web_Link_ID
        End Get
        Set(ByVal value As String)
            ' Same rule: Nothing and "" are never stored over each other.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Link_ID) Then
                m_Web_Link_ID = value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Web_Link_ID) And String.IsNullOrEmpty(value) Then
                m_Web_Link_ID = value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
                    Not String.IsNullOrEmpty(m_Web_Link_ID) AndAlso
                    Not value.Equals(m_Web_Link_ID) Then
                m_Web_Link_ID = value
                NotifyPropertyChanged("Web_Link_ID")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Name_TX follows the same null-equals-empty rule.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
                    Not String.IsNullOrEmpty(m_Name_TX) AndAlso
                    Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Alt_Text_TX() As String
        Get
            Return m_Alt_Text_TX
        End Get
        Set(ByVal value As String)
            ' Alt_Text_TX follows the same rule.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Alt_Text_TX) Then
                m_Alt_Text_TX = value
                NotifyPropertyChanged("Alt_Text_TX")
            ElseIf Not String.IsNullOrEmpty(m_Alt_Text_TX) And String.IsNullOrEmpty(value) Then
                m_Alt_Text_TX = value
                NotifyPropertyChanged("Alt_Text_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
                    Not String.IsNullOrEmpty(m_Alt_Text_TX) AndAlso
                    Not value.Equals(m_Alt_Text_TX) Then
                m_Alt_Text_TX = value
                NotifyPropertyChanged("Alt_Text_TX")
            End If
        End Set
    End Property

    Public Property Image_Dimensions_TX() As String
        Get
            Return m_Image_Dimensions_TX
        End Get
        Set(ByVal value As String)
            ' The value is kept as text; this setter does no parsing or format checking.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Image_Dimensions_TX) Then
                m_Image_Dimensions_TX = value
                NotifyPropertyChanged("Image_Dimensions_TX")
            ElseIf Not String.IsNullOrEmpty(m_Image_Dimensions_TX) And String.IsNullOrEmpty(value) Then
                m_Image_Dimensions_TX = value
                NotifyPropertyChanged("Image_Dimensions_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
                    Not String.IsNullOrEmpty(m_Image_Dimensions_TX) AndAlso
                    Not value.Equals(m_Image_Dimensions_TX) Then
                m_Image_Dimensions_TX = value
                NotifyPropertyChanged("Image_Dimensions_TX")
            End If
        End Set
    End Property

    Public Property Image_FileSize_NR() As Nullable(Of Decimal)
        Get
            If Not m_Image_FileSize_NR.HasValue Then
                Return New Nullable(Of Decimal)()
            Else
                Return m_Image_FileSize_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Same three-branch rule as Item_Image_ID, so a size of 100 over a stored 100.0 is not
            ' treated as a change.
            If value.HasValue And Not m_Image_FileSize_NR.HasValue Then
                m_Image_FileSize_NR = value
                NotifyPropertyChanged("Image_FileSize_NR")
            ElseIf m_Image_FileSize_NR.HasValue And Not value.HasValue Then
                m_Image_FileSize_NR = value
                NotifyPropertyChanged("Image_FileSize_NR")
            ElseIf value.HasValue AndAlso m_Image_FileSize_NR.HasValue AndAlso
                    value.Equals(m_Image_FileSize_NR) = False Then
                m_Image_FileSize_NR = value
                NotifyPropertyChanged("Image_FileSize_NR")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalItem_Image_ID() As Nullable(Of Decimal)
        Get
            ' Each Original property returns the value captured by the last AcceptChanges and
            ' stays empty until AcceptChanges has run once.
            Return m_OrgItem_Image_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Path_TX() As String
        Get
            Return m_OrgItem_Path_TX
        End Get
    End Property

    Public ReadOnly Property OriginalImage_BT() As Byte()
        Get
            ' Returns the same array the live property held at AcceptChanges time, not a copy.
            Return m_OrgImage_BT
        End Get
    End Property

    Public ReadOnly Property OriginalPrimary_YN() As String
        Get
            Return m_OrgPrimary_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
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

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Link_ID() As String
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAlt_Text_TX() As String
        Get
            Return m_OrgAlt_Text_TX
        End Get
    End Property

    Public ReadOnly Property OriginalImage_Dimensions_TX() As String
        Get
            Return m_OrgImage_Dimensions_TX
        End Get
    End Property

    Public ReadOnly Property OriginalImage_FileSize_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgImage_FileSize_NR
        End Get
    End Property

    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' When Item_Image_ID has no value, boxing the empty Nullable gives Nothing, so callers
            ' see Nothing rather than a boxed empty value.
            Return Item_Image_ID
        End Get
    End Property


    Public Sub LoadDataFromDto(ByVal dto As dtoItemImage)
        ' Loading without an explicit Accept flag always accepts, so the Original values match the
        ' dto afterwards.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoItemImage, ByVal Accept As Boolean)
        ' Opens the load bracket that EndDataLoad closes below, around all the setter calls.
        StartDataLoad()

        ' Keeps the reference to the caller's dto; GetDto later replaces it with a new one.
        m_Dto = dto

        ' dto is dereferenced at once, so passing Nothing throws here.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        ' Values go through the setters, so the null-equals-empty rule applies: a dto "" over a
        ' stored Nothing leaves Nothing, while a dto Nothing over a stored value clears it.
        Item_Image_ID = dto.Item_Image_ID
        Item_ID = dto.Item_ID
        Item_Path_TX = dto.Item_Path_TX
        Image_BT = dto.Image_BT
        Primary_YN = dto.Primary_YN
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Web_Link_ID = dto.Web_Link_ID
        Name_TX = dto.Name_TX
        Alt_Text_TX = dto.Alt_Text_TX
        Image_Dimensions_TX = dto.Image_Dimensions_TX
        Image_FileSize_NR = dto.Image_FileSize_NR

        EndDataLoad()
        ' AcceptChanges runs after EndDataLoad, so the baseline is taken from the fully loaded
        ' values; with Accept False the Original values stay as they were.
        If Accept Then
            AcceptChanges()
        End If

        ' Runs last, after the live values and any baseline are in place.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoItemImage

        'Fill the dto with current values
        m_Dto = New dtoItemImage()
        ' The deleted flag travels with the dto even though the row data is also filled below.
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted

        ' Mark Dto as Inserted or HasChanges as appropriate.
        If IsInserted Then
            ' IsInserted takes precedence, so an inserted object never also gets HasChanges set;
            ' when neither is true both flags keep the dto's defaults.
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the properties, so empty Nullables stay empty and Image_BT is
        ' passed as the same array, not a copy.
        m_Dto.Item_Image_ID = Item_Image_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Item_Path_TX = Item_Path_TX
        m_Dto.Image_BT = Image_BT
        m_Dto.Primary_YN = Primary_YN
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Web_Link_ID = Web_Link_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Alt_Text_TX = Alt_Text_TX
        m_Dto.Image_Dimensions_TX = Image_Dimensions_TX
        m_Dto.Image_FileSize_NR = Image_FileSize_NR

        ' Called after the row values are filled, while m_Dto already points at the new dto.
        GetChildDtos()

        Return m_Dto
    End Function
    Public Function GetClone() As ItemImage
        ' The clone is built by the parameterless constructor, so LoadNew runs first, and the
        ' initializer then assigns through the setters; it gets a new DtoGUID and shares the
        ' Image_BT array, but ParentList, IsDeleted and the Old and Original values are not
        ' copied.
        Return New ItemImage() With {.DtoGUID = System.Guid.NewGuid(),
                                   .Item_Image_ID = Item_Image_ID,
                                   .Item_ID = Item_ID,
                                   .Item_Path_TX = Item_Path_TX,
                                   .Image_BT = Image_BT,
                                   .Primary_YN = Primary_YN,
                                   .Creat_DT = Creat_DT,
                                   .Creat_BY = Creat_BY,
                                   .Mod_DT = Mod_DT,
                                   .Mod_BY = Mod_BY,
                                   .Activ_YN = Activ_YN,
                                   .Web_Link_ID = Web_Link_ID,
                                   .Name_TX = Name_TX,
                                   .Alt_Text_TX = Alt_Text_TX,
                                   .Image_Dimensions_TX = Image_Dimensions_TX,
                                   .Image_FileSize_NR = Image_FileSize_NR}
    End Function
End Class
