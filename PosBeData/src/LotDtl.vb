' Holds one lot detail row as an editable object and keeps three copies of each of its twelve
' fields. The live values are what the properties read and write. A snapshot taken by BeginEdit
' lets CancelEdit restore them, and a baseline set by AcceptChanges is exposed through the
' Original properties. LoadDataFromDto writes a dto's values through the property setters between
' StartDataLoad and EndDataLoad and, by default, then accepts them as the baseline, while GetDto
' and GetClone copy the live values out into a new dto or a new instance. Each setter calls
' NotifyPropertyChanged only when the stored value actually changes.
Imports System.Collections.Generic

Public Class LotDtl
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Identity carried between this object and its dto: LoadDataFromDto copies it in, GetDto
    ''' copies it back out, and GetClone leaves the clone's own value as it was.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Dto last loaded or built; GetDto replaces it with a new instance before filling it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoLotDtl

    ''' <summary>
    ''' Live values, read and written by the public properties and set directly by the full
    ''' constructor.
    ''' </summary>
    Private m_Lot_Dtl_ID As Nullable(Of Decimal)
    Private m_Lot_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Scan_TX As String
    Private m_Amount_NR As Nullable(Of Decimal)
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Session_ID_TX As String


    ''' <summary>
    ''' Snapshot of the live values, filled only by the first BeginEdit of an edit and copied back
    ''' by CancelEdit.
    ''' </summary>
    Private m_OldLot_Dtl_ID As Nullable(Of Decimal)
    Private m_OldLot_ID As Nullable(Of Decimal)
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldScan_TX As String
    Private m_OldAmount_NR As Nullable(Of Decimal)
    Private m_OldQty_NR As Nullable(Of Decimal)
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldSession_ID_TX As String


    ''' <summary>
    ''' Baseline as of the last AcceptChanges, read only through the Original properties; these
    ''' fields are assigned nowhere else in the class, so they stay Nothing until AcceptChanges
    ''' runs.
    ''' </summary>
    Private m_OrgLot_Dtl_ID As Nullable(Of Decimal)
    Private m_OrgLot_ID As Nullable(Of Decimal)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgScan_TX As String
    Private m_OrgAmount_NR As Nullable(Of Decimal)
    Private m_OrgQty_NR As Nullable(Of Decimal)
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgSession_ID_TX As String


    ''' <summary>
    ''' Collection this row belongs to; CancelEdit removes a new row from it.
    ''' </summary>
    Friend m_ParentList As LotDtlCollection


    ''' <summary>
    ''' Starts from the base LoadNew, unlike the full constructor below.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly instead of through the properties, so no change notification
    ''' fires and neither the edit snapshot nor the baseline is set; call AcceptChanges afterwards
    ''' if the passed values should become the baseline.
    ''' </summary>
    Public Sub New(ByVal nLot_Dtl_ID As Nullable(Of Decimal),
                   ByVal nLot_ID As Nullable(Of Decimal),
                   ByVal nItem_ID As Nullable(Of Decimal),
                   ByVal nScan_TX As String,
                   ByVal nAmount_NR As Nullable(Of Decimal),
                   ByVal nQty_NR As Nullable(Of Decimal),
                   ByVal nCreat_DT As Nullable(Of Date),
                   ByVal nCreat_BY As String,
                   ByVal nMod_DT As Nullable(Of Date),
                   ByVal nMod_BY As String,
                   ByVal nActiv_YN As String,
                   ByVal nSession_ID_TX As String)

        m_Lot_Dtl_ID = nLot_Dtl_ID
        m_Lot_ID = nLot_ID
        m_Item_ID = nItem_ID
        m_Scan_TX = nScan_TX
        m_Amount_NR = nAmount_NR
        m_Qty_NR = nQty_NR
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Session_ID_TX = nSession_ID_TX

    End Sub

    ''' <summary>
    ''' Setting this only records which list CancelEdit removes the row from; it does not add the
    ''' row to that list.
    ''' </summary>
    Public Property ParentList() As LotDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As LotDtlCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every live value into the baseline before the base class finishes, so afterwards each
    ''' Original property equals its live property; for example, Qty_NR 3 accepted and then set to 5
    ''' gives OriginalQty_NR 3 and Qty_NR 5 until the next AcceptChanges.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgLot_Dtl_ID = m_Lot_Dtl_ID
        m_OrgLot_ID = m_Lot_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgScan_TX = m_Scan_TX
        m_OrgAmount_NR = m_Amount_NR
        m_OrgQty_NR = m_Qty_NR
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgSession_ID_TX = m_Session_ID_TX
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is open, so a second BeginEdit before CancelEdit
        ' keeps the first snapshot, and a cancel rolls back to the state at the first call.
        If Not m_Editing Then
            m_OldLot_Dtl_ID = m_Lot_Dtl_ID
            m_OldLot_ID = m_Lot_ID
            m_OldItem_ID = m_Item_ID
            m_OldScan_TX = m_Scan_TX
            m_OldAmount_NR = m_Amount_NR
            m_OldQty_NR = m_Qty_NR
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldSession_ID_TX = m_Session_ID_TX
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restoring writes the fields directly, so no property notification fires for the
        ' rolled-back values; with no open edit the live values are left as they are.
        If m_Editing Then
            m_Lot_Dtl_ID = m_OldLot_Dtl_ID
            m_Lot_ID = m_OldLot_ID
            m_Item_ID = m_OldItem_ID
            m_Scan_TX = m_OldScan_TX
            m_Amount_NR = m_OldAmount_NR
            m_Qty_NR = m_OldQty_NR
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Session_ID_TX = m_OldSession_ID_TX
        End If
        ' Runs whether or not an edit was open, so cancelling a new row that has a parent list
        ' detaches it from that list in both cases.
        If m_NewObject And Not ParentList Is Nothing Then
            ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Unlike the data properties, this stores the value without comparing it or raising a
    ''' notification.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands back the stored value or Nothing, which is the same Nullable the field
    ''' already holds.
    ''' </summary>
    Public Property Lot_Dtl_ID() As Nullable(Of Decimal)
        Get
            If Not m_Lot_Dtl_ID.HasValue Then
                Return Nothing
            Else
                Return m_Lot_Dtl_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Three cases store and notify: no value to a value, a value to no value, and two
            ' different values; assigning an equal value, or no value over no value, does nothing.
            ' The same rule holds for every Nullable property here, and because Decimal equality
            ' ignores scale, setting 5.00 over a stored 5.0 keeps 5.0 with no notification.
            If Value.HasValue And Not m_Lot_Dtl_ID.HasValue Then
                m_Lot_Dtl_ID = Value
                NotifyPropertyChanged("Lot_Dtl_ID")
            ElseIf m_Lot_Dtl_ID.HasValue And Not Value.HasValue Then
                m_Lot_Dtl_ID = Value
                NotifyPropertyChanged("Lot_Dtl_ID")
            ElseIf Value.HasValue AndAlso m_Lot_Dtl_ID.HasValue AndAlso Not Value.Equals(m_Lot_Dtl_ID) Then
                m_Lot_Dtl_ID = Value
                NotifyPropertyChanged("Lot_Dtl_ID")
            End If
        End Set
    End Property

    Public Property Lot_ID() As Nullable(Of Decimal)
        Get
            If Not m_Lot_ID.HasValue Then
                Return Nothing
            Else
                Return m_Lot_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Lot_ID.HasValue Then
                m_Lot_ID = Value
                NotifyPropertyChanged("Lot_ID")
            ElseIf m_Lot_ID.HasValue And Not Value.HasValue Then
                m_Lot_ID = Value
                NotifyPropertyChanged("Lot_ID")
            ElseIf Value.HasValue AndAlso m_Lot_ID.HasValue AndAlso Not Value.Equals(m_Lot_ID) Then
                m_Lot_ID = Value
                NotifyPropertyChanged("Lot_ID")
            End If
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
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

    Public Property Scan_TX() As String
        Get
            Return m_Scan_TX
        End Get
        Set(ByVal Value As String)
            ' Null and empty strings count as one empty state, so assigning an empty string over
            ' Nothing leaves Nothing stored without notifying, and Nothing over an empty string
            ' likewise changes nothing. Non-empty values compare with String.Equals, which is
            ' ordinal and case-sensitive, so "abc" over "ABC" is stored and notified; the other
            ' string properties follow the same rule.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Scan_TX) Then
                m_Scan_TX = Value
                NotifyPropertyChanged("Scan_TX")
            ElseIf Not String.IsNullOrEmpty(m_Scan_TX) And String.IsNullOrEmpty(Value) Then
                m_Scan_TX = Value
                NotifyPropertyChanged("Scan_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Scan_TX) AndAlso Not Value.Equals(m_Scan_TX) Then
                m_Scan_TX = Value
                NotifyPropertyChanged("Scan_TX")
            End If
        End Set
    End Property

    Public Property Amount_NR() As Nullable(Of Decimal)
        Get
            If Not m_Amount_NR.HasValue Then
                Return Nothing
            Else
                Return m_Amount_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Amount_NR.HasValue Then
                m_Amount_NR = Value
                NotifyPropertyChanged("Amount_NR")
            ElseIf m_Amount_NR.HasValue And Not Value.HasValue Then
                m_Amount_NR = Value
                NotifyPropertyChanged("Amount_NR")
            ElseIf Value.HasValue AndAlso m_Amount_NR.HasValue AndAlso Not Value.Equals(m_Amount_NR) Then
                m_Amount_NR = Value
                NotifyPropertyChanged("Amount_NR")
            End If
        End Set
    End Property

    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            If Not m_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Qty_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Qty_NR.HasValue Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR.HasValue And Not Value.HasValue Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Value.HasValue AndAlso m_Qty_NR.HasValue AndAlso Not Value.Equals(m_Qty_NR) Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Date equality compares ticks only, so a value that differs from the stored one only
            ' in its Kind counts as unchanged and is not stored.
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

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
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

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Any non-empty string is accepted; nothing here limits the value to a fixed set.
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

    Public Property Session_ID_TX() As String
        Get
            Return m_Session_ID_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Session_ID_TX) Then
                m_Session_ID_TX = Value
                NotifyPropertyChanged("Session_ID_TX")
            ElseIf Not String.IsNullOrEmpty(m_Session_ID_TX) And String.IsNullOrEmpty(Value) Then
                m_Session_ID_TX = Value
                NotifyPropertyChanged("Session_ID_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Session_ID_TX) AndAlso Not Value.Equals(m_Session_ID_TX) Then
                m_Session_ID_TX = Value
                NotifyPropertyChanged("Session_ID_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the baseline directly, without the Nothing check used by the
    ''' live getters.
    ''' </summary>
    Public ReadOnly Property OriginalLot_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgLot_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLot_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgLot_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalScan_TX() As String
        Get
            Return m_OrgScan_TX
        End Get
    End Property
    Public ReadOnly Property OriginalAmount_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgAmount_NR
        End Get
    End Property
    Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgQty_NR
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
    Public ReadOnly Property OriginalSession_ID_TX() As String
        Get
            Return m_OrgSession_ID_TX
        End Get
    End Property
    ''' <summary>
    ''' Boxing a Lot_Dtl_ID that has no value yields Nothing, so a row whose key is not yet assigned
    ''' reports a null key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Lot_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one call, the same as passing True.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoLotDtl)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Fields go through the property setters, so the setter rules apply to loaded data: a dto
    ''' value of Nothing clears a stored value, but an empty string from the dto does not replace a
    ''' stored Nothing. A dto of Nothing throws at the DtoGUID read, after StartDataLoad has run and
    ''' before EndDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoLotDtl, ByVal Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID

        Me.IsDeleted = dto.IsDeleted

        Me.Lot_Dtl_ID = dto.Lot_Dtl_ID
        Me.Lot_ID = dto.Lot_ID
        Me.Item_ID = dto.Item_ID
        Me.Scan_TX = dto.Scan_TX
        Me.Amount_NR = dto.Amount_NR
        Me.Qty_NR = dto.Qty_NR
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Session_ID_TX = dto.Session_ID_TX
        Me.EndDataLoad()
        ' AcceptChanges comes after EndDataLoad, so the baseline records the loaded values; with
        ' Accept False the Original properties keep their earlier contents and can differ from
        ' what was just loaded.
        If Accept Then
            Me.AcceptChanges()
        End If

        ' Child dtos load last, after any accept, and run whether Accept was True or False.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call instead of reusing the one that was loaded.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoLotDtl
        m_Dto = New PosCommon.dtoLotDtl()

        m_Dto.DtoGUID = Me.DtoGUID

        m_Dto.IsDeleted = Me.IsDeleted

        ' Insert takes priority: an inserted row sets only IsInserted and leaves the dto's
        ' HasChanges at its default, even when HasChanges is also true here.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Lot_Dtl_ID = Me.Lot_Dtl_ID
        m_Dto.Lot_ID = Me.Lot_ID
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Scan_TX = Me.Scan_TX
        m_Dto.Amount_NR = Me.Amount_NR
        m_Dto.Qty_NR = Me.Qty_NR
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Session_ID_TX = Me.Session_ID_TX
        ' By this point m_Dto refers to the new dto with every field filled, ready for the child
        ' dtos.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' The clone starts from the parameterless constructor and receives only the twelve data
    ''' values, passed through its setters; DtoGUID, IsDeleted, ParentList, the edit snapshot and
    ''' the baseline are not copied.
    ''' </summary>
    Public Function GetClone() As LotDtl
        Dim CloneObject As LotDtl = New LotDtl()

        CloneObject.Lot_Dtl_ID = Me.Lot_Dtl_ID
        CloneObject.Lot_ID = Me.Lot_ID
        CloneObject.Item_ID = Me.Item_ID
        CloneObject.Scan_TX = Me.Scan_TX
        CloneObject.Amount_NR = Me.Amount_NR
        CloneObject.Qty_NR = Me.Qty_NR
        CloneObject.Creat_DT = Me.Creat_DT
        CloneObject.Creat_BY = Me.Creat_BY
        CloneObject.Mod_DT = Me.Mod_DT
        CloneObject.Mod_BY = Me.Mod_BY
        CloneObject.Activ_YN = Me.Activ_YN
        CloneObject.Session_ID_TX = Me.Session_ID_TX


        ' The clone's Original properties stay Nothing until AcceptChanges is called on it.
        Return CloneObject
    End Function

End Class
