' Holds one nutrition-facts reference row as an editable business object that keeps three copies
' of each column: the current values behind the public properties, an edit snapshot that BeginEdit
' takes and CancelEdit restores, and an accepted baseline that AcceptChanges writes and the
' Original* properties expose. Data comes in through the field-setting constructor or
' LoadDataFromDto and goes out through GetDto, and both map the same thirteen columns to and from
' PosCommon.dtoRefNutritionFacts. Each property setter stores a value and raises
' NotifyPropertyChanged only when the value really differs, and string setters treat Nothing and
' an empty string alike. A typical round trip is LoadDataFromDto, then BeginEdit and property
' changes, then CancelEdit or AcceptChanges, then GetDto to send the row back.
Imports GalriVik

Partial Public Class RefNutritionFacts
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Carries the DtoGUID of the last loaded dto so the same value goes back out in GetDto; the
    ''' property setter stores it without any change notification.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' The last dto loaded by LoadDataFromDto or built by GetDto; GetDto replaces it with a fresh
    ''' instance on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefNutritionFacts
    Private m_Ref_Nutrition_Facts_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Zenviria_CD As String
    Private m_Value_YN As String
    Private m_Percentage_Value_YN As String
    Private m_Unit_Of_Measure_TX As String
    Private m_Daily_NR As Nullable(Of Decimal)
    Private m_Sort_Order_TX As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' The m_Old* fields are the edit snapshot. BeginEdit fills them only on the first call of an
    ''' edit, and CancelEdit copies them back.
    ''' </summary>
    Private m_OldRef_Nutrition_Facts_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldZenviria_CD As String
    Private m_OldValue_YN As String
    Private m_OldPercentage_Value_YN As String
    Private m_OldUnit_Of_Measure_TX As String
    Private m_OldDaily_NR As Nullable(Of Decimal)
    Private m_OldSort_Order_TX As Nullable(Of Decimal)
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    ''' <summary>
    ''' The m_Org* fields are the accepted baseline. Only AcceptChanges writes them, so they stay
    ''' Nothing until the first AcceptChanges, whichever constructor was used.
    ''' </summary>
    Private m_OrgRef_Nutrition_Facts_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgZenviria_CD As String
    Private m_OrgValue_YN As String
    Private m_OrgPercentage_Value_YN As String
    Private m_OrgUnit_Of_Measure_TX As String
    Private m_OrgDaily_NR As Nullable(Of Decimal)
    Private m_OrgSort_Order_TX As Nullable(Of Decimal)
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    ''' <summary>
    ''' Friend, so the owning collection in this assembly can set it directly. CancelEdit uses it to
    ''' drop a new object that was never committed.
    ''' </summary>
    Friend m_ParentList As RefNutritionFactsCollection

    ''' <summary>
    ''' Goes through the Activ_YN property, so a change from Nothing to "Y" raises a change
    ''' notification.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub


    Public Sub New()
        ' Leaves the initial setup to LoadNew in the base class. The parameterised constructor
        ' below does not call it.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the backing fields directly, so no change notifications fire and neither the Old nor
    ''' the Org snapshot is filled. The Original* properties return Nothing until AcceptChanges is
    ''' called.
    ''' </summary>
    Public Sub New(ByVal nRef_Nutrition_Facts_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nZenviria_CD As String, ByVal nValue_YN As String, ByVal nPercentage_Value_YN As String, ByVal nUnit_Of_Measure_TX As String, ByVal nDaily_NR As Nullable(Of Decimal), ByVal nSort_Order_TX As Nullable(Of Decimal), ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String)
        m_Ref_Nutrition_Facts_ID = nRef_Nutrition_Facts_ID
        m_Name_TX = nName_TX
        m_Zenviria_CD = nZenviria_CD
        m_Value_YN = nValue_YN
        m_Percentage_Value_YN = nPercentage_Value_YN
        m_Unit_Of_Measure_TX = nUnit_Of_Measure_TX
        m_Daily_NR = nDaily_NR
        m_Sort_Order_TX = nSort_Order_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

    Public Property ParentList() As RefNutritionFactsCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefNutritionFactsCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the baseline before letting the base class clear its own
    ''' state, so the Original* properties then match the current values.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Nutrition_Facts_ID = m_Ref_Nutrition_Facts_ID
        m_OrgName_TX = m_Name_TX
        m_OrgZenviria_CD = m_Zenviria_CD
        m_OrgValue_YN = m_Value_YN
        m_OrgPercentage_Value_YN = m_Percentage_Value_YN
        m_OrgUnit_Of_Measure_TX = m_Unit_Of_Measure_TX
        m_OrgDaily_NR = m_Daily_NR
        m_OrgSort_Order_TX = m_Sort_Order_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is in progress. A nested BeginEdit call therefore
    ''' keeps the values from the first call instead of overwriting them with partly edited ones.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldRef_Nutrition_Facts_ID = m_Ref_Nutrition_Facts_ID
            m_OldName_TX = m_Name_TX
            m_OldZenviria_CD = m_Zenviria_CD
            m_OldValue_YN = m_Value_YN
            m_OldPercentage_Value_YN = m_Percentage_Value_YN
            m_OldUnit_Of_Measure_TX = m_Unit_Of_Measure_TX
            m_OldDaily_NR = m_Daily_NR
            m_OldSort_Order_TX = m_Sort_Order_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        ' Set after the snapshot so that only the first of several calls copies values.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Values are restored straight into the fields, so bound listeners get no change notification
    ''' for the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Ref_Nutrition_Facts_ID = m_OldRef_Nutrition_Facts_ID
            m_Name_TX = m_OldName_TX
            m_Zenviria_CD = m_OldZenviria_CD
            m_Value_YN = m_OldValue_YN
            m_Percentage_Value_YN = m_OldPercentage_Value_YN
            m_Unit_Of_Measure_TX = m_OldUnit_Of_Measure_TX
            m_Daily_NR = m_OldDaily_NR
            m_Sort_Order_TX = m_OldSort_Order_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        ' This test does not depend on m_Editing. A new object that sits in a parent list is
        ' removed from it on every CancelEdit, even when no edit was open.
        If m_NewObject = True And Not (m_ParentList Is Nothing) Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored Nullable unchanged, with Nothing when it has no value. PkId
    ''' reads this property.
    ''' </summary>
    Public Property Ref_Nutrition_Facts_ID() As Nullable(Of Decimal)
        Get
            If (m_Ref_Nutrition_Facts_ID.HasValue = False) Then
                Return Nothing
            Else
                Return CType(m_Ref_Nutrition_Facts_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' All three branches together mean that a store and a notification happen only on a
            ' real change. Nothing to Nothing does nothing. Nullable.Equals compares decimals by
            ' value, so setting 1.00 when 1.0 is held counts as equal and keeps 1.0 with its
            ' original scale.
            If Value.HasValue = True And m_Ref_Nutrition_Facts_ID.HasValue = False Then
                m_Ref_Nutrition_Facts_ID = Value
                NotifyPropertyChanged("Ref_Nutrition_Facts_ID")
            ElseIf m_Ref_Nutrition_Facts_ID.HasValue = True And Value.HasValue = False Then
                m_Ref_Nutrition_Facts_ID = Value
                NotifyPropertyChanged("Ref_Nutrition_Facts_ID")
            ElseIf Value.HasValue = True AndAlso m_Ref_Nutrition_Facts_ID.HasValue = True AndAlso Value.Equals(m_Ref_Nutrition_Facts_ID) = False Then
                m_Ref_Nutrition_Facts_ID = Value
                NotifyPropertyChanged("Ref_Nutrition_Facts_ID")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' With non-short-circuit And, both IsNullOrEmpty calls always run, which is harmless
            ' here. Nothing and "" count as the same empty state: setting "" over Nothing matches
            ' no branch, so the field stays Nothing and no event fires, while setting "" over
            ' "abc" stores "" and notifies.
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Name_TX) = True Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Name_TX) = False AndAlso value.Equals(m_Name_TX) = False Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same empty-equivalence and ordinal comparison rules as Name_TX. LoadDataFromDto
    ''' and GetDto map it to the dto field Invatron_CD.
    ''' </summary>
    Public Property Zenviria_CD() As String
        Get
            Return m_Zenviria_CD
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Zenviria_CD) = True Then
                m_Zenviria_CD = value
                NotifyPropertyChanged("Zenviria_CD")
            ElseIf String.IsNullOrEmpty(m_Zenviria_CD) = False And String.IsNullOrEmpty(value) = True Then
                m_Zenviria_CD = value
                NotifyPropertyChanged("Zenviria_CD")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Zenviria_CD) = False AndAlso value.Equals(m_Zenviria_CD) = False Then
                m_Zenviria_CD = value
                NotifyPropertyChanged("Zenviria_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same setter rules as Name_TX. Only a real ordinal change stores a value and raises
    ''' the event.
    ''' </summary>
    Public Property Value_YN() As String
        Get
            Return m_Value_YN
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Value_YN) = True Then
                m_Value_YN = value
                NotifyPropertyChanged("Value_YN")
            ElseIf String.IsNullOrEmpty(m_Value_YN) = False And String.IsNullOrEmpty(value) = True Then
                m_Value_YN = value
                NotifyPropertyChanged("Value_YN")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Value_YN) = False AndAlso value.Equals(m_Value_YN) = False Then
                m_Value_YN = value
                NotifyPropertyChanged("Value_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same setter rules as Name_TX. A case-only difference such as "y" versus "Y" stores
    ''' the new value and notifies.
    ''' </summary>
    Public Property Percentage_Value_YN() As String
        Get
            Return m_Percentage_Value_YN
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Percentage_Value_YN) = True Then
                m_Percentage_Value_YN = value
                NotifyPropertyChanged("Percentage_Value_YN")
            ElseIf String.IsNullOrEmpty(m_Percentage_Value_YN) = False And String.IsNullOrEmpty(value) = True Then
                m_Percentage_Value_YN = value
                NotifyPropertyChanged("Percentage_Value_YN")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Percentage_Value_YN) = False AndAlso value.Equals(m_Percentage_Value_YN) = False Then
                m_Percentage_Value_YN = value
                NotifyPropertyChanged("Percentage_Value_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same setter rules as Name_TX, so an empty string never replaces Nothing.
    ''' </summary>
    Public Property Unit_Of_Measure_TX() As String
        Get
            Return m_Unit_Of_Measure_TX
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Unit_Of_Measure_TX) = True Then
                m_Unit_Of_Measure_TX = value
                NotifyPropertyChanged("Unit_Of_Measure_TX")
            ElseIf String.IsNullOrEmpty(m_Unit_Of_Measure_TX) = False And String.IsNullOrEmpty(value) = True Then
                m_Unit_Of_Measure_TX = value
                NotifyPropertyChanged("Unit_Of_Measure_TX")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Unit_Of_Measure_TX) = False AndAlso value.Equals(m_Unit_Of_Measure_TX) = False Then
                m_Unit_Of_Measure_TX = value
                NotifyPropertyChanged("Unit_Of_Measure_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same nullable rules as Ref_Nutrition_Facts_ID. For example, 2.50 after 2.5 compares
    ''' equal and leaves 2.5 stored without an event.
    ''' </summary>
    Public Property Daily_NR() As Nullable(Of Decimal)
        Get
            If (m_Daily_NR.HasValue = False) Then
                Return Nothing
            Else
                Return CType(m_Daily_NR.Value, Decimal)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True And m_Daily_NR.HasValue = False Then
                m_Daily_NR = Value
                NotifyPropertyChanged("Daily_NR")
            ElseIf m_Daily_NR.HasValue = True And Value.HasValue = False Then
                m_Daily_NR = Value
                NotifyPropertyChanged("Daily_NR")
            ElseIf Value.HasValue = True AndAlso m_Daily_NR.HasValue = True AndAlso Value.Equals(m_Daily_NR) = False Then
                m_Daily_NR = Value
                NotifyPropertyChanged("Daily_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Typed as Nullable(Of Decimal) despite the _TX suffix. Changes are detected the same way as
    ''' for the other nullable columns.
    ''' </summary>
    Public Property Sort_Order_TX() As Nullable(Of Decimal)
        Get
            If (m_Sort_Order_TX.HasValue = False) Then
                Return Nothing
            Else
                Return CType(m_Sort_Order_TX.Value, Decimal)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True And m_Sort_Order_TX.HasValue = False Then
                m_Sort_Order_TX = Value
                NotifyPropertyChanged("Sort_Order_TX")
            ElseIf m_Sort_Order_TX.HasValue = True And Value.HasValue = False Then
                m_Sort_Order_TX = Value
                NotifyPropertyChanged("Sort_Order_TX")
            ElseIf Value.HasValue = True AndAlso m_Sort_Order_TX.HasValue = True AndAlso Value.Equals(m_Sort_Order_TX) = False Then
                m_Sort_Order_TX = Value
                NotifyPropertyChanged("Sort_Order_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' DateTime comparison goes through Nullable.Equals, which compares the tick values of the two
    ''' dates, so only a different date value replaces the stored one.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If (m_Creat_DT.HasValue = False) Then
                Return Nothing
            Else
                Return CType(m_Creat_DT.Value, DateTime)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And Value.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue = True AndAlso m_Creat_DT.HasValue = True AndAlso Value.Equals(m_Creat_DT) = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same empty-equivalence setter rules as Name_TX.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Creat_BY) = True Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(value) = True Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Creat_BY) = False AndAlso value.Equals(m_Creat_BY) = False Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same nullable change detection as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If (m_Mod_DT.HasValue = False) Then
                Return Nothing
            Else
                Return CType(m_Mod_DT.Value, DateTime)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And Value.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue = True AndAlso m_Mod_DT.HasValue = True AndAlso Value.Equals(m_Mod_DT) = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same empty-equivalence setter rules as Name_TX.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Mod_BY) = True Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(value) = True Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Mod_BY) = False AndAlso value.Equals(m_Mod_BY) = False Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults writes "Y" through this property. Clearing it to "" or Nothing stores the empty
    ''' value and notifies only if a value was held.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Activ_YN) = True Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(value) = True Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Activ_YN) = False AndAlso value.Equals(m_Activ_YN) = False Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the baseline from the last AcceptChanges, or Nothing before
    ''' the first one. They are read-only because only AcceptChanges may move the baseline.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Nutrition_Facts_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Nutrition_Facts_ID
        End Get
    End Property


    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property


    Public ReadOnly Property OriginalZenviria_CD() As String
        Get
            Return m_OrgZenviria_CD
        End Get
    End Property


    Public ReadOnly Property OriginalValue_YN() As String
        Get
            Return m_OrgValue_YN
        End Get
    End Property


    Public ReadOnly Property OriginalPercentage_Value_YN() As String
        Get
            Return m_OrgPercentage_Value_YN
        End Get
    End Property


    Public ReadOnly Property OriginalUnit_Of_Measure_TX() As String
        Get
            Return m_OrgUnit_Of_Measure_TX
        End Get
    End Property


    Public ReadOnly Property OriginalDaily_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgDaily_NR
        End Get
    End Property


    Public ReadOnly Property OriginalSort_Order_TX() As Nullable(Of Decimal)
        Get
            Return m_OrgSort_Order_TX
        End Get
    End Property


    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property


    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property


    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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


    ''' <summary>
    ''' Returns the key boxed as Object. A key with no value boxes to Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Ref_Nutrition_Facts_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads the row and accepts it at once, so the loaded values also become the Original*
    ''' baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefNutritionFacts)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values pass through the property setters, not the fields. That means a dto null clears a
    ''' field, a dto empty string leaves Nothing in place, and only columns that really differ raise
    ''' change notifications.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefNutritionFacts, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' The deleted flag is taken from the dto before the columns are loaded.
        IsDeleted = dto.IsDeleted
        Ref_Nutrition_Facts_ID = dto.Ref_Nutrition_Facts_ID
        Name_TX = dto.Name_TX
        ' The dto names this column Invatron_CD. GetDto writes it back under the same dto name.
        Zenviria_CD = dto.Invatron_CD
        Value_YN = dto.Value_YN
        Percentage_Value_YN = dto.Percentage_Value_YN
        Unit_Of_Measure_TX = dto.Unit_Of_Measure_TX
        Daily_NR = dto.Daily_NR
        Sort_Order_TX = dto.Sort_Order_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        EndDataLoad()
        ' Runs after EndDataLoad so that the baseline captures the fully loaded row. With Accept =
        ' False the Original* values keep whatever they held before the load.
        If Accept = True Then AcceptChanges()
        ' Children load last, after the parent row and any AcceptChanges, whatever the Accept flag
        ' is.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on each call rather than reusing the loaded one, so earlier dtos that
    ''' callers hold are not changed.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefNutritionFacts
        m_Dto = New PosCommon.dtoRefNutritionFacts()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Only one state flag is set. An inserted row reports IsInserted alone even if it also has
        ' changes, and HasChanges is set only for rows that are not inserted.
        If (IsInserted = True) Then
            m_Dto.IsInserted = True
        ElseIf (HasChanges = True) Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Nutrition_Facts_ID = Ref_Nutrition_Facts_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Invatron_CD = Zenviria_CD
        m_Dto.Value_YN = Value_YN
        m_Dto.Percentage_Value_YN = Percentage_Value_YN
        m_Dto.Unit_Of_Measure_TX = Unit_Of_Measure_TX
        m_Dto.Daily_NR = Daily_NR
        m_Dto.Sort_Order_TX = Sort_Order_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        ' Runs after m_Dto holds this row's full data and before it is returned.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy starts from the parameterless constructor and receives the thirteen columns through
    ''' the property setters. DtoGUID, ParentList, the Old and Org snapshots and the base-class
    ''' state flags are not copied, and an empty-string column in the source arrives as Nothing in
    ''' the clone.
    ''' </summary>
    Public Function GetClone() As RefNutritionFacts
        Return New RefNutritionFacts() With {
                .Ref_Nutrition_Facts_ID = Ref_Nutrition_Facts_ID,
                .Name_TX = Name_TX,
                .Zenviria_CD = Zenviria_CD,
                .Value_YN = Value_YN,
                .Percentage_Value_YN = Percentage_Value_YN,
                .Unit_Of_Measure_TX = Unit_Of_Measure_TX,
                .Daily_NR = Daily_NR,
                .Sort_Order_TX = Sort_Order_TX,
                .Creat_DT = Creat_DT,
                .Creat_BY = Creat_BY,
                .Mod_DT = Mod_DT,
                .Mod_BY = Mod_BY,
                .Activ_YN = Activ_YN
            }
    End Function


End Class
