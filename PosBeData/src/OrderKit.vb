' Wraps one order-kit record as an editable business object on GalriVik.BaseBizDataObject and
' keeps three copies of each of its five values. The current values sit behind the public
' properties, BeginEdit takes an edit snapshot that CancelEdit restores, and AcceptChanges writes
' an accepted baseline that the Original properties expose. Data comes in through LoadDataFromDto,
' which passes each dto value through the change-detecting setters between StartDataLoad and
' EndDataLoad and by default then accepts the result as the baseline. GetDto goes the other way
' and builds a fresh dtoOrderKit flagged as inserted or changed. The ParentList link lets
' CancelEdit drop a new item from its collection.
Imports GalriVik
Imports PosCommon

Public Class OrderKit
    Inherits GalriVik.BaseBizDataObject


#Region "Private Variables"

    ''' <summary>
    ''' Identity carried across dto round trips: LoadDataFromDto takes it from the dto and GetDto
    ''' writes it back unchanged.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' Holds either the dto last passed to LoadDataFromDto or the one GetDto built most recently,
    ''' whichever came last.
    ''' </summary>
    Private m_Dto As PosCommon.dtoOrderKit
    Private m_Item_Name_TX As String
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Activ_YN As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Kit_Item_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Edit snapshot, written by BeginEdit only when no edit is open and read back by CancelEdit.
    ''' </summary>
    Private m_OldItem_Name_TX As String
    Private m_OldQty_NR As Nullable(Of Decimal)
    Private m_OldActiv_YN As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldKit_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted baseline, written only by AcceptChanges and read by the Original properties, so it
    ''' stays Nothing until the first accept.
    ''' </summary>
    Private m_OrgItem_Name_TX As String
    Private m_OrgQty_NR As Nullable(Of Decimal)
    Private m_OrgActiv_YN As String
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgKit_Item_ID As Nullable(Of Decimal)

#End Region

#Region "Constructors"


    ''' <summary>
    ''' Starts from the base LoadNew path, which the value constructor below skips.
    ''' </summary>
    Public Sub New()

        Call MyBase.New()
        Call LoadNew()

    End Sub

    ''' <summary>
    ''' Assigns the backing fields directly, so no NotifyPropertyChanged is raised and LoadNew is
    ''' not called. The Original values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nItem_Name_TX As String, ByVal nQty_NR As Nullable(Of Decimal), ByVal nActiv_YN As String, ByVal nItem_ID As Nullable(Of Decimal), ByVal nKit_Item_ID As Nullable(Of Decimal))

        Call MyBase.New()
        m_Item_Name_TX = nItem_Name_TX
        m_Qty_NR = nQty_NR
        m_Activ_YN = nActiv_YN
        m_Item_ID = nItem_ID
        m_Kit_Item_ID = nKit_Item_ID


    End Sub

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Declared Friend, so code in the same assembly can set it without the property. CancelEdit
    ''' uses it to remove this item while it is still new.
    ''' </summary>
    Friend m_ParentList As OrderKitCollection
    Public Property ParentList As OrderKitCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As OrderKitCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Copies the current values into the baseline before the base class does its own accept work,
    ''' so each Original property equals its current property afterwards.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_Name_TX = m_Item_Name_TX
        m_OrgQty_NR = m_Qty_NR
        m_OrgActiv_YN = m_Activ_YN
        m_OrgItem_ID = m_Item_ID
        m_OrgKit_Item_ID = m_Kit_Item_ID
        Call MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit session takes the snapshot, and later calls keep it.
        ' A CancelEdit therefore returns to the state before the first call.
        If Not m_Editing Then
            m_OldItem_Name_TX = m_Item_Name_TX
            m_OldQty_NR = m_Qty_NR
            m_OldActiv_YN = m_Activ_YN
            m_OldItem_ID = m_Item_ID
            m_OldKit_Item_ID = m_Kit_Item_ID
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores the backing fields directly, so these lines raise no property-change
        ' notifications.
        If m_Editing Then
            m_Item_Name_TX = m_OldItem_Name_TX
            m_Qty_NR = m_OldQty_NR
            m_Activ_YN = m_OldActiv_YN
            m_Item_ID = m_OldItem_ID
            m_Kit_Item_ID = m_OldKit_Item_ID
        End If


        ' This check sits outside the editing check, so a new object leaves its parent list even
        ' when CancelEdit runs without an earlier BeginEdit.
        If m_NewObject Then
            If Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
        End If

        m_Editing = False

    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal value As String)

            ' Null and empty strings count as the same value. For example, if the field is Nothing
            ' and the value is "", no branch matches, the field stays Nothing and nothing is
            ' raised. Equals is case-sensitive, so changing "ab" to "AB" counts as a change.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Item_Name_TX)) Then
                m_Item_Name_TX = value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Item_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Item_Name_TX = value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) And (Not String.IsNullOrEmpty(m_Item_Name_TX)) Then
                If Not value.Equals(m_Item_Name_TX) Then
                    m_Item_Name_TX = value
                    NotifyPropertyChanged("Item_Name_TX")
                End If
            End If
        End Set
    End Property

    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            ' Returns the same thing as the field: Nothing when it has no value, otherwise that
            ' value.
            If Not m_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Qty_NR.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            ' Setting Nothing over Nothing matches no branch. When both sides have values, Decimal
            ' equality is numeric, so setting 1.00 over a stored 1.0 raises nothing and the stored
            ' 1.0 keeps its scale.
            If (value.HasValue) And (Not m_Qty_NR.HasValue) Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf (m_Qty_NR.HasValue) And (Not value.HasValue) Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf (value.HasValue) And (m_Qty_NR.HasValue) Then
                If Not value.Equals(m_Qty_NR) Then
                    m_Qty_NR = value
                    NotifyPropertyChanged("Qty_NR")
                End If
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)

            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) And (Not String.IsNullOrEmpty(m_Activ_YN)) Then
                If Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Item_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            If (value.HasValue) And (Not m_Item_ID.HasValue) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue) And (Not value.HasValue) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf (value.HasValue) And (m_Item_ID.HasValue) Then
                If Not value.Equals(m_Item_ID) Then
                    m_Item_ID = value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property

    Public Property Kit_Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Kit_Item_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Kit_Item_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            If (value.HasValue) And (Not m_Kit_Item_ID.HasValue) Then
                m_Kit_Item_ID = value
                NotifyPropertyChanged("Kit_Item_ID")
            ElseIf (m_Kit_Item_ID.HasValue) And (Not value.HasValue) Then
                m_Kit_Item_ID = value
                NotifyPropertyChanged("Kit_Item_ID")
            ElseIf (value.HasValue) And (m_Kit_Item_ID.HasValue) Then
                If Not value.Equals(m_Kit_Item_ID) Then
                    m_Kit_Item_ID = value
                    NotifyPropertyChanged("Kit_Item_ID")
                End If
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalItem_Name_TX() As String
        Get
            Return m_OrgItem_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgQty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalKit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgKit_Item_ID
        End Get
    End Property


    ''' <summary>
    ''' Keyed by the kit item id, so the key is Nothing until Kit_Item_ID has a value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Kit_Item_ID
        End Get
    End Property

#End Region

#Region "Dto Functions"

    Public Sub LoadDataFromDto(ByVal dto As dtoOrderKit)
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoOrderKit, ByVal Accept As Boolean)

        ' The assignments below go through the setters, so only values that differ from the
        ' current ones raise NotifyPropertyChanged. An empty string in the dto does not replace a
        ' current Nothing.
        Call StartDataLoad()

        m_Dto = dto

        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        Item_Name_TX = dto.Item_Name_TX
        Qty_NR = dto.Qty_NR
        Activ_YN = dto.Activ_YN
        Item_ID = dto.Item_ID
        Kit_Item_ID = dto.Kit_Item_ID

        Call EndDataLoad()

        ' Accepting copies the loaded values into the baseline. Passing False leaves the Original
        ' properties holding the earlier accepted values.
        If Accept Then AcceptChanges()

        ' Child dtos load after the accept step.
        Call LoadDataInChildDtos()

    End Sub

    Public Function GetDto() As PosCommon.dtoOrderKit

        ' Builds a new dto on each call. IsInserted takes precedence, so this method never sets
        ' HasChanges on an inserted object's dto.
        m_Dto = New dtoOrderKit

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted

        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If

        m_Dto.Item_Name_TX = Item_Name_TX
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Item_ID = Item_ID
        m_Dto.Kit_Item_ID = Kit_Item_ID

        ' Runs after all field values are copied onto the new dto.
        Call GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' The copy is made with New(), so it starts from LoadNew, and is then filled through the
    ''' setters. DtoGUID, IsDeleted, the parent list and the baseline are not copied.
    ''' </summary>
    Public Function GetClone() As OrderKit
        Dim clone As New OrderKit
        clone.Item_Name_TX = Item_Name_TX
        clone.Qty_NR = Qty_NR
        clone.Activ_YN = Activ_YN
        clone.Item_ID = Item_ID
        clone.Kit_Item_ID = Kit_Item_ID
        Return clone
    End Function
#End Region

End Class
