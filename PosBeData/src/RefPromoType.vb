' Holds one RefPromoType row as an editable object with three copies of each column. The current
' values are what the properties read and write. An edit snapshot is taken by BeginEdit and
' restored by CancelEdit. An accepted baseline is taken by AcceptChanges and exposed through the
' Original* properties. LoadDataFromDto feeds each column of a dtoRefPromoType through the
' change-checking setters between StartDataLoad and EndDataLoad, then by default accepts the
' loaded values. GetDto goes the other way, packing the current values and at most one state flag
' into a fresh dto, and PkId reports Ref_Promo_Type_CD as the key.
Imports PosCommon
Imports GalriVik

Public Class RefPromoType
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Copied from and back to the dto's DtoGUID; it has no Old or Org copy, so neither CancelEdit
    ''' nor AcceptChanges touches it.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the most recent dto; LoadDataFromDto and GetDto each overwrite it.
    ''' </summary>
    Dim m_Dto As dtoRefPromoType
    Dim m_Ref_Promo_Type_CD As String
    Dim m_Name_TX As String
    Dim m_Creat_DT As DateTime?
    Dim m_Creat_BY As String
    Dim m_Mod_DT As DateTime?
    Dim m_Mod_BY As String
    Dim m_Activ_YN As String
    Dim m_Order_By_NR As Decimal?

    ''' <summary>
    ''' Edit snapshot, written only by the first BeginEdit of a session and read back only by
    ''' CancelEdit.
    ''' </summary>
    Dim m_OldRef_Promo_Type_CD As String
    Dim m_OldName_TX As String
    Dim m_OldCreat_DT As DateTime?
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As DateTime?
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldOrder_By_NR As Decimal?

    ''' <summary>
    ''' Accepted baseline, written only by AcceptChanges and read only by the Original* properties;
    ''' these stay Nothing until the first AcceptChanges.
    ''' </summary>
    Dim m_OrgRef_Promo_Type_CD As String
    Dim m_OrgName_TX As String
    Dim m_OrgCreat_DT As DateTime?
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_DT As DateTime?
    Dim m_OrgMod_BY As String
    Dim m_OrgActiv_YN As String
    Dim m_OrgOrder_By_NR As Decimal?

    ''' <summary>
    ''' Declared Friend, so code in the same assembly can set it without going through ParentList;
    ''' CancelEdit uses it to drop a new object from its list.
    ''' </summary>
    Friend m_ParentList As RefPromoTypeCollection


    ''' <summary>
    ''' GetClone uses this constructor, so LoadNew runs before any of the initializer's property
    ''' assignments.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly instead of through the setters, so no NotifyPropertyChanged fires
    ''' and LoadNew is not called; the Original* values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nRef_Promo_Type_CD As String, _
        ByVal nName_TX As String, _
        ByVal nCreat_DT As Date?, _
        ByVal nCreat_BY As String, _
        ByVal nMod_DT As Date?, _
        ByVal nMod_BY As String, _
        ByVal nActiv_YN As String, _
        ByVal nOrder_By_NR As Decimal?)
        m_Ref_Promo_Type_CD = nRef_Promo_Type_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Order_By_NR = nOrder_By_NR

    End Sub 'New

    Public Property ParentList() As RefPromoTypeCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefPromoTypeCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' The Org fields are filled before the base call, so Original* reports exactly what was
    ''' current at acceptance: after loading Name_TX "A", accepting, then setting "B", Name_TX is
    ''' "B" while OriginalName_TX is still "A".
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Promo_Type_CD = m_Ref_Promo_Type_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgOrder_By_NR = m_Order_By_NR

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of a session takes the snapshot. A second BeginEdit while m_Editing is
    ''' True keeps the earlier values, so CancelEdit rolls back to the state before the first
    ''' BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldRef_Promo_Type_CD = m_Ref_Promo_Type_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldOrder_By_NR = m_Order_By_NR

        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' The rollback assigns fields directly, bypassing the setters, so it raises no property-change
    ''' notifications.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Ref_Promo_Type_CD = m_OldRef_Promo_Type_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Order_By_NR = m_OldOrder_By_NR

        End If
        ' Checked even when no edit was open, so cancelling a new object that has a parent list
        ' always removes it from that list.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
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

    ''' <summary>
    ''' Nothing and "" count as the same blank value here. Going from blank to non-blank, from
    ''' non-blank to blank, or between two different non-blank strings stores the value and
    ''' notifies. Blank to blank does nothing, so assigning "" to a field holding Nothing leaves
    ''' Nothing. The last branch uses String.Equals, which is case-sensitive, so "ab" to "AB" is a
    ''' change. Every string property in this class follows this pattern.
    ''' </summary>
    Public Property Ref_Promo_Type_CD() As String
        Get
            Return m_Ref_Promo_Type_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Promo_Type_CD) Then
                m_Ref_Promo_Type_CD = Value
                NotifyPropertyChanged("Ref_Promo_Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Promo_Type_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Promo_Type_CD = Value
                NotifyPropertyChanged("Ref_Promo_Type_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Promo_Type_CD) AndAlso Not Value.Equals(m_Ref_Promo_Type_CD) Then
                m_Ref_Promo_Type_CD = Value
                NotifyPropertyChanged("Ref_Promo_Type_CD")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Nothing or a nullable holding the same date. The setter stores and
    ''' notifies when a value appears, disappears or differs under Nullable Equals, so assigning the
    ''' same date twice raises one notification at most.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return (Nothing)
            Else
                Return (New Date?(m_Creat_DT.Value))
            End If
        End Get
        Set(ByVal Value As Date?)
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

    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return (Nothing)
            Else
                Return (New Date?(m_Mod_DT.Value))
            End If
        End Get
        Set(ByVal Value As Date?)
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

    ''' <summary>
    ''' Works like the date properties. Decimal equality compares numeric value and ignores scale,
    ''' so changing 1.5 to 1.50 is not treated as a change and raises nothing.
    ''' </summary>
    Public Property Order_By_NR() As Decimal?
        Get
            If Not m_Order_By_NR.HasValue Then
                Return (Nothing)
            Else
                Return (New Decimal?(m_Order_By_NR.Value))
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Order_By_NR.HasValue Then
                m_Order_By_NR = Value
                NotifyPropertyChanged("Order_By_NR")
            ElseIf m_Order_By_NR.HasValue And Not Value.HasValue Then
                m_Order_By_NR = Value
                NotifyPropertyChanged("Order_By_NR")
            ElseIf Value.HasValue AndAlso m_Order_By_NR.HasValue AndAlso Not Value.Equals(m_Order_By_NR) Then
                m_Order_By_NR = Value
                NotifyPropertyChanged("Order_By_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the AcceptChanges baseline, not the BeginEdit snapshot.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Promo_Type_CD() As String
        Get
            Return m_OrgRef_Promo_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Date?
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

    Public ReadOnly Property OriginalOrder_By_NR() As Decimal?
        Get
            Return m_OrgOrder_By_NR
        End Get
    End Property

    ''' <summary>
    ''' Returns the code itself, so changing Ref_Promo_Type_CD changes the key this object reports.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return (Ref_Promo_Type_CD)
        End Get
    End Property

    ''' <summary>
    ''' This default overload always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(dto As dtoRefPromoType)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Values go through the property setters, so the blank-equivalence rules apply to incoming
    ''' data: a dto holding "" leaves an existing Nothing untouched. With Accept False, the Org
    ''' fields keep their earlier values, so Original* can be compared against what was just loaded.
    ''' Child dtos are loaded last, after any AcceptChanges.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(dto As dtoRefPromoType, Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Promo_Type_CD = dto.Ref_Promo_Type_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Order_By_NR = dto.Order_By_NR


        EndDataLoad()
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and replaces m_Dto with it.
    ''' </summary>
    Public Overloads Function GetDto() As dtoRefPromoType
        m_Dto = New dtoRefPromoType
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' At most one flag is set, and IsInserted wins. An inserted object that was edited
        ' afterwards reports only IsInserted, and an object that is neither inserted nor changed
        ' sets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Promo_Type_CD = Ref_Promo_Type_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Order_By_NR = Order_By_NR


        ' m_Dto already holds this call's fully populated dto when GetChildDtos runs.
        GetChildDtos()
        Return (m_Dto)
    End Function

    ''' <summary>
    ''' The clone is built through the parameterless constructor and then the setters. DtoGUID,
    ''' IsDeleted, ParentList and the Original* baseline are not copied, so the clone keeps whatever
    ''' that constructor leaves for them.
    ''' </summary>
    Public Overloads Function GetClone() As RefPromoType
        Return New RefPromoType With {
        .Ref_Promo_Type_CD = Ref_Promo_Type_CD,
        .Name_TX = Name_TX,
        .Creat_DT = Creat_DT,
        .Creat_BY = Creat_BY,
        .Mod_DT = Mod_DT,
        .Mod_BY = Mod_BY,
        .Activ_YN = Activ_YN,
        .Order_By_NR = Order_By_NR
        }
    End Function

End Class
