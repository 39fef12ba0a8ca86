' Holds one nutrition-fact row for an item as an editable object and moves its column values in
' from and out to a dtoHQNutritionFacts. Each column is kept three times: the live value, a
' snapshot that BeginEdit takes for CancelEdit to restore, and a baseline that AcceptChanges sets
' and the Original properties expose. Property setters store a value and raise a change
' notification only when it really differs. Loading a DTO through those setters and then accepting
' sets the baseline. CancelEdit restores only after BeginEdit has set the editing flag, and GetDto
' reports whatever the flags and fields hold when it is called.
Imports GalriVik
Imports PosCommon


Public Class HQNutritionFacts
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Identity carried to and from the DTO. GetClone gives each copy a fresh one, so a clone never
    ''' shares it with its source.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last DTO seen by this object. LoadDataFromDto keeps a reference to the caller's DTO, and
    ''' GetDto replaces it with a newly built one on every call.
    ''' </summary>
    Private m_Dto As dtoHQNutritionFacts

    ''' <summary>
    ''' Live values, read and written by the public properties and copied to or from the snapshot
    ''' and baseline sets below.
    ''' </summary>
    Private m_Nutrition_Facts_ID As Decimal?
    Private m_Item_ID As Decimal?
    Private m_Ref_Nutrition_Facts_ID As Decimal?
    Private m_Value_TX As String
    Private m_Percentage_Value_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Ref_Name_TX As String
    Private m_Value_YN As String
    Private m_Percentage_Value_YN As String
    Private m_Unit_Of_Measure_TX As String
    Private m_Daily_NR As Decimal?
    Private m_Sort_Order_TX As Decimal?
    Private m_Ref_Nutrition_Facts_Activ_YN As String
    Private m_Invatron_CD As String
    Private m_Eplum_CD As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session. CancelEdit copies these back into
    ''' the live fields.
    ''' </summary>
    Private m_OldNutrition_Facts_ID As Decimal?
    Private m_OldItem_ID As Decimal?
    Private m_OldRef_Nutrition_Facts_ID As Decimal?
    Private m_OldValue_TX As String
    Private m_OldPercentage_Value_TX As String
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldRef_Name_TX As String
    Private m_OldValue_YN As String
    Private m_OldPercentage_Value_YN As String
    Private m_OldUnit_Of_Measure_TX As String
    Private m_OldDaily_NR As Decimal?
    Private m_OldSort_Order_TX As Decimal?
    Private m_OldRef_Nutrition_Facts_Activ_YN As String
    Private m_OldInvatron_CD As String
    Private m_OldEplum_CD As String

    ''' <summary>
    ''' Baseline set by AcceptChanges and read through the Original properties. The field-taking
    ''' constructor leaves these at Nothing until AcceptChanges runs.
    ''' </summary>
    Private m_OrgNutrition_Facts_ID As Decimal?
    Private m_OrgItem_ID As Decimal?
    Private m_OrgRef_Nutrition_Facts_ID As Decimal?
    Private m_OrgValue_TX As String
    Private m_OrgPercentage_Value_TX As String
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgRef_Name_TX As String
    Private m_OrgValue_YN As String
    Private m_OrgPercentage_Value_YN As String
    Private m_OrgUnit_Of_Measure_TX As String
    Private m_OrgDaily_NR As Decimal?
    Private m_OrgSort_Order_TX As Decimal?
    Private m_OrgRef_Nutrition_Facts_Activ_YN As String
    Private m_OrgInvatron_CD As String
    Private m_OrgEplum_CD As String

    ''' <summary>
    ''' Collection that holds this row, if any. CancelEdit uses it to drop a new row whose edit is
    ''' cancelled. Being Friend, code in the same assembly can set it without going through
    ''' ParentList.
    ''' </summary>
    Friend m_ParentList As HQNutritionFactsCollection
    ''' <summary>
    ''' Parameterless constructor, also used by GetClone. Setting up a new row is left to LoadNew.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the live fields directly instead of using the setters, so no change notifications are
    ''' raised, and neither the snapshot nor the baseline is taken.
    ''' </summary>
    Public Sub New(ByVal nNutrition_Facts_ID As Decimal?,
                    ByVal nItem_ID As Decimal?,
                    ByVal nRef_Nutrition_Facts_ID As Decimal?,
                    ByVal nValue_TX As String,
                    ByVal nPercentage_Value_TX As String,
                    ByVal nCreat_DT As Date?,
                    ByVal nCreat_BY As String,
                    ByVal nMod_DT As Date?,
                    ByVal nMod_BY As String,
                    ByVal nActiv_YN As String,
                    ByVal nRef_Name_TX As String,
                    ByVal nValue_YN As String,
                    ByVal nPercentage_Value_YN As String,
                    ByVal nUnit_Of_Measure_TX As String,
                    ByVal nDaily_NR As Decimal?,
                    ByVal nSort_Order_TX As Decimal?,
                    ByVal nRef_Nutrition_Facts_Activ_YN As String,
                    ByVal nInvatron_CD As String,
                    ByVal nEplum_CD As String)
        m_Nutrition_Facts_ID = nNutrition_Facts_ID
        m_Item_ID = nItem_ID
        m_Ref_Nutrition_Facts_ID = nRef_Nutrition_Facts_ID
        m_Value_TX = nValue_TX
        m_Percentage_Value_TX = nPercentage_Value_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Ref_Name_TX = nRef_Name_TX
        m_Value_YN = nValue_YN
        m_Percentage_Value_YN = nPercentage_Value_YN
        m_Unit_Of_Measure_TX = nUnit_Of_Measure_TX
        m_Daily_NR = nDaily_NR
        m_Sort_Order_TX = nSort_Order_TX
        m_Ref_Nutrition_Facts_Activ_YN = nRef_Nutrition_Facts_Activ_YN
        m_Invatron_CD = nInvatron_CD
        m_Eplum_CD = nEplum_CD

    End Sub
    ''' <summary>
    ''' Plain access to m_ParentList. Setting it to Nothing means a cancelled new row is no longer
    ''' removed from any list.
    ''' </summary>
    Public Property ParentList() As HQNutritionFactsCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As HQNutritionFactsCollection)
            m_ParentList = value
        End Set
    End Property
    ''' <summary>
    ''' Copies every live value into the baseline before handing on to the base class, so afterwards
    ''' each Original property returns the same value as its live property.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgNutrition_Facts_ID = m_Nutrition_Facts_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgRef_Nutrition_Facts_ID = m_Ref_Nutrition_Facts_ID
        m_OrgValue_TX = m_Value_TX
        m_OrgPercentage_Value_TX = m_Percentage_Value_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgRef_Name_TX = m_Ref_Name_TX
        m_OrgValue_YN = m_Value_YN
        m_OrgPercentage_Value_YN = m_Percentage_Value_YN
        m_OrgUnit_Of_Measure_TX = m_Unit_Of_Measure_TX
        m_OrgDaily_NR = m_Daily_NR
        m_OrgSort_Order_TX = m_Sort_Order_TX
        m_OrgRef_Nutrition_Facts_Activ_YN = m_Ref_Nutrition_Facts_Activ_YN
        m_OrgInvatron_CD = m_Invatron_CD
        m_OrgEplum_CD = m_Eplum_CD
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Only the first call of a session takes the snapshot. A second BeginEdit before CancelEdit
    ''' keeps the earlier values, so a cancel still returns to the state before the first edit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldNutrition_Facts_ID = m_Nutrition_Facts_ID
            m_OldItem_ID = m_Item_ID
            m_OldRef_Nutrition_Facts_ID = m_Ref_Nutrition_Facts_ID
            m_OldValue_TX = m_Value_TX
            m_OldPercentage_Value_TX = m_Percentage_Value_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldRef_Name_TX = m_Ref_Name_TX
            m_OldValue_YN = m_Value_YN
            m_OldPercentage_Value_YN = m_Percentage_Value_YN
            m_OldUnit_Of_Measure_TX = m_Unit_Of_Measure_TX
            m_OldDaily_NR = m_Daily_NR
            m_OldSort_Order_TX = m_Sort_Order_TX
            m_OldRef_Nutrition_Facts_Activ_YN = m_Ref_Nutrition_Facts_Activ_YN
            m_OldInvatron_CD = m_Invatron_CD
            m_OldEplum_CD = m_Eplum_CD
        End If
        ' Set even when already editing, so repeated calls change nothing further.
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Rolls back by writing the fields directly, so no change notifications are raised for the
    ''' restored values. Without an earlier BeginEdit the live values are left alone.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Nutrition_Facts_ID = m_OldNutrition_Facts_ID
            m_Item_ID = m_OldItem_ID
            m_Ref_Nutrition_Facts_ID = m_OldRef_Nutrition_Facts_ID
            m_Value_TX = m_OldValue_TX
            m_Percentage_Value_TX = m_OldPercentage_Value_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Ref_Name_TX = m_OldRef_Name_TX
            m_Value_YN = m_OldValue_YN
            m_Percentage_Value_YN = m_OldPercentage_Value_YN
            m_Unit_Of_Measure_TX = m_OldUnit_Of_Measure_TX
            m_Daily_NR = m_OldDaily_NR
            m_Sort_Order_TX = m_OldSort_Order_TX
            m_Ref_Nutrition_Facts_Activ_YN = m_OldRef_Nutrition_Facts_Activ_YN
            m_Invatron_CD = m_OldInvatron_CD
            m_Eplum_CD = m_OldEplum_CD
        End If
        ' Runs whether or not an edit was open. A new row that is cancelled is taken out of its
        ' parent list, and a new row with no parent list stays where it is.
        If m_NewObject Then
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Clearing the flag means the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
    ''' <summary>
    ''' Not routed through change notification, unlike the column properties.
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
    ''' Getters on nullable properties return Nothing or the stored value, which is the same as
    ''' returning the field. The setter has three cases: empty to value, value to empty, and value
    ''' to a different value. When both sides are Nothing or equal, nothing is stored and no
    ''' notification is raised.
    ''' </summary>
    Public Property Nutrition_Facts_ID() As Decimal?
        Get
            If Not m_Nutrition_Facts_ID.HasValue Then
                Return Nothing
            Else
                Return m_Nutrition_Facts_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' And evaluates both sides here, which cannot fail because HasValue works on an empty
            ' nullable. Decimal equality compares by value, so setting 1.00 when 1.0 is stored
            ' counts as equal and neither stores nor notifies.
            If value.HasValue And Not m_Nutrition_Facts_ID.HasValue Then
                m_Nutrition_Facts_ID = value
                NotifyPropertyChanged("Nutrition_Facts_ID")
            ElseIf m_Nutrition_Facts_ID.HasValue And Not value.HasValue Then
                m_Nutrition_Facts_ID = value
                NotifyPropertyChanged("Nutrition_Facts_ID")
            ElseIf value.HasValue AndAlso m_Nutrition_Facts_ID.HasValue AndAlso Not value.Equals(m_Nutrition_Facts_ID) Then
                m_Nutrition_Facts_ID = value
                NotifyPropertyChanged("Nutrition_Facts_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same nullable pattern. For example, setting Nothing when 5 is stored takes the
    ''' second branch, clears the field and notifies.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable pattern, applied to the referenced fact's ID.
    ''' </summary>
    Public Property Ref_Nutrition_Facts_ID() As Decimal?
        Get
            If Not m_Ref_Nutrition_Facts_ID.HasValue Then
                Return Nothing
            Else
                Return m_Ref_Nutrition_Facts_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Ref_Nutrition_Facts_ID.HasValue Then
                m_Ref_Nutrition_Facts_ID = value
                NotifyPropertyChanged("Ref_Nutrition_Facts_ID")
            ElseIf m_Ref_Nutrition_Facts_ID.HasValue And Not value.HasValue Then
                m_Ref_Nutrition_Facts_ID = value
                NotifyPropertyChanged("Ref_Nutrition_Facts_ID")
            ElseIf value.HasValue AndAlso m_Ref_Nutrition_Facts_ID.HasValue AndAlso Not value.Equals(m_Ref_Nutrition_Facts_ID) Then
                m_Ref_Nutrition_Facts_ID = value
                NotifyPropertyChanged("Ref_Nutrition_Facts_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' String properties treat Nothing and "" as the same empty state. If the field is Nothing,
    ''' setting "" fails all three tests and the field stays Nothing. If the field holds "abc",
    ''' setting "" takes the second branch, so "" is stored and a notification is raised.
    ''' </summary>
    Public Property Value_TX() As String
        Get
            Return m_Value_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Value_TX) Then
                m_Value_TX = value
                NotifyPropertyChanged("Value_TX")
            ElseIf Not String.IsNullOrEmpty(m_Value_TX) And String.IsNullOrEmpty(value) Then
                m_Value_TX = value
                NotifyPropertyChanged("Value_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Value_TX) AndAlso Not value.Equals(m_Value_TX) Then
                m_Value_TX = value
                NotifyPropertyChanged("Value_TX")
            End If
        End Set
    End Property
    Public Property Percentage_Value_TX() As String
        Get
            Return m_Percentage_Value_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Percentage_Value_TX) Then
                m_Percentage_Value_TX = value
                NotifyPropertyChanged("Percentage_Value_TX")
            ElseIf Not String.IsNullOrEmpty(m_Percentage_Value_TX) And String.IsNullOrEmpty(value) Then
                m_Percentage_Value_TX = value
                NotifyPropertyChanged("Percentage_Value_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Percentage_Value_TX) AndAlso Not value.Equals(m_Percentage_Value_TX) Then
                m_Percentage_Value_TX = value
                NotifyPropertyChanged("Percentage_Value_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Dates are compared by their ticks, so any difference in the time of day counts as a change
    ''' and notifies.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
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
    ''' <summary>
    ''' Same string rule as Value_TX. Replacing the creator name with Nothing when it was "" raises
    ''' no notification.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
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
    ''' <summary>
    ''' Same nullable date pattern as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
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
    ''' <summary>
    ''' Same string rule. Leading or trailing spaces make values differ, because no trimming is
    ''' done.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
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
    ''' <summary>
    ''' Any non-empty string is stored as given. Nothing here limits the value to particular
    ''' letters.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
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
    ''' <summary>
    ''' Same string rule as the other text columns.
    ''' </summary>
    Public Property Ref_Name_TX() As String
        Get
            Return m_Ref_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Name_TX) Then
                m_Ref_Name_TX = value
                NotifyPropertyChanged("Ref_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Ref_Name_TX = value
                NotifyPropertyChanged("Ref_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Name_TX) AndAlso Not value.Equals(m_Ref_Name_TX) Then
                m_Ref_Name_TX = value
                NotifyPropertyChanged("Ref_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rule. As with Activ_YN, the stored text is not checked against any set of
    ''' allowed values.
    ''' </summary>
    Public Property Value_YN() As String
        Get
            Return m_Value_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Value_YN) Then
                m_Value_YN = value
                NotifyPropertyChanged("Value_YN")
            ElseIf Not String.IsNullOrEmpty(m_Value_YN) And String.IsNullOrEmpty(value) Then
                m_Value_YN = value
                NotifyPropertyChanged("Value_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Value_YN) AndAlso Not value.Equals(m_Value_YN) Then
                m_Value_YN = value
                NotifyPropertyChanged("Value_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rule as Value_YN.
    ''' </summary>
    Public Property Percentage_Value_YN() As String
        Get
            Return m_Percentage_Value_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Percentage_Value_YN) Then
                m_Percentage_Value_YN = value
                NotifyPropertyChanged("Percentage_Value_YN")
            ElseIf Not String.IsNullOrEmpty(m_Percentage_Value_YN) And String.IsNullOrEmpty(value) Then
                m_Percentage_Value_YN = value
                NotifyPropertyChanged("Percentage_Value_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Percentage_Value_YN) AndAlso Not value.Equals(m_Percentage_Value_YN) Then
                m_Percentage_Value_YN = value
                NotifyPropertyChanged("Percentage_Value_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rule. A unit changed only in letter case still counts as a change.
    ''' </summary>
    Public Property Unit_Of_Measure_TX() As String
        Get
            Return m_Unit_Of_Measure_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Of_Measure_TX) Then
                m_Unit_Of_Measure_TX = value
                NotifyPropertyChanged("Unit_Of_Measure_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Of_Measure_TX) And String.IsNullOrEmpty(value) Then
                m_Unit_Of_Measure_TX = value
                NotifyPropertyChanged("Unit_Of_Measure_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Unit_Of_Measure_TX) AndAlso Not value.Equals(m_Unit_Of_Measure_TX) Then
                m_Unit_Of_Measure_TX = value
                NotifyPropertyChanged("Unit_Of_Measure_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable pattern. For example, 2000 followed by 2000.0 is treated as equal and raises
    ''' no notification.
    ''' </summary>
    Public Property Daily_NR() As Decimal?
        Get
            If Not m_Daily_NR.HasValue Then
                Return Nothing
            Else
                Return m_Daily_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Daily_NR.HasValue Then
                m_Daily_NR = value
                NotifyPropertyChanged("Daily_NR")
            ElseIf m_Daily_NR.HasValue And Not value.HasValue Then
                m_Daily_NR = value
                NotifyPropertyChanged("Daily_NR")
            ElseIf value.HasValue AndAlso m_Daily_NR.HasValue AndAlso Not value.Equals(m_Daily_NR) Then
                m_Daily_NR = value
                NotifyPropertyChanged("Daily_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Despite the _TX suffix this holds a Decimal?, and its setter follows the nullable pattern
    ''' rather than the string rule.
    ''' </summary>
    Public Property Sort_Order_TX() As Decimal?
        Get
            If Not m_Sort_Order_TX.HasValue Then
                Return Nothing
            Else
                Return m_Sort_Order_TX.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Sort_Order_TX.HasValue Then
                m_Sort_Order_TX = value
                NotifyPropertyChanged("Sort_Order_TX")
            ElseIf m_Sort_Order_TX.HasValue And Not value.HasValue Then
                m_Sort_Order_TX = value
                NotifyPropertyChanged("Sort_Order_TX")
            ElseIf value.HasValue AndAlso m_Sort_Order_TX.HasValue AndAlso Not value.Equals(m_Sort_Order_TX) Then
                m_Sort_Order_TX = value
                NotifyPropertyChanged("Sort_Order_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rule as Activ_YN, applied to the referenced fact's active flag.
    ''' </summary>
    Public Property Ref_Nutrition_Facts_Activ_YN() As String
        Get
            Return m_Ref_Nutrition_Facts_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Nutrition_Facts_Activ_YN) Then
                m_Ref_Nutrition_Facts_Activ_YN = value
                NotifyPropertyChanged("Ref_Nutrition_Facts_Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Nutrition_Facts_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Ref_Nutrition_Facts_Activ_YN = value
                NotifyPropertyChanged("Ref_Nutrition_Facts_Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Nutrition_Facts_Activ_YN) AndAlso Not value.Equals(m_Ref_Nutrition_Facts_Activ_YN) Then
                m_Ref_Nutrition_Facts_Activ_YN = value
                NotifyPropertyChanged("Ref_Nutrition_Facts_Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The two code columns below follow the same string rule: Nothing and "" count as the same
    ''' value, and any other difference notifies.
    ''' </summary>
    Public Property Invatron_CD() As String
        Get
            Return m_Invatron_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Invatron_CD) Then
                m_Invatron_CD = value
                NotifyPropertyChanged("Invatron_CD")
            ElseIf Not String.IsNullOrEmpty(m_Invatron_CD) And String.IsNullOrEmpty(value) Then
                m_Invatron_CD = value
                NotifyPropertyChanged("Invatron_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Invatron_CD) AndAlso Not value.Equals(m_Invatron_CD) Then
                m_Invatron_CD = value
                NotifyPropertyChanged("Invatron_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Last column setter. It matches the string pattern used above.
    ''' </summary>
    Public Property Eplum_CD() As String
        Get
            Return m_Eplum_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Eplum_CD) Then
                m_Eplum_CD = value
                NotifyPropertyChanged("Eplum_CD")
            ElseIf Not String.IsNullOrEmpty(m_Eplum_CD) And String.IsNullOrEmpty(value) Then
                m_Eplum_CD = value
                NotifyPropertyChanged("Eplum_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Eplum_CD) AndAlso Not value.Equals(m_Eplum_CD) Then
                m_Eplum_CD = value
                NotifyPropertyChanged("Eplum_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Original properties return the baseline from the last AcceptChanges. Comparing them with the
    ''' live properties shows what changed since then. After the field-taking constructor, and
    ''' before any AcceptChanges, they return Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalNutrition_Facts_ID() As Decimal?
        Get
            Return m_OrgNutrition_Facts_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Nutrition_Facts_ID() As Decimal?
        Get
            Return m_OrgRef_Nutrition_Facts_ID
        End Get
    End Property
    Public ReadOnly Property OriginalValue_TX() As String
        Get
            Return m_OrgValue_TX
        End Get
    End Property
    Public ReadOnly Property OriginalPercentage_Value_TX() As String
        Get
            Return m_OrgPercentage_Value_TX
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
    Public ReadOnly Property OriginalRef_Name_TX() As String
        Get
            Return m_OrgRef_Name_TX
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
    Public ReadOnly Property OriginalDaily_NR() As Decimal?
        Get
            Return m_OrgDaily_NR
        End Get
    End Property
    Public ReadOnly Property OriginalSort_Order_TX() As Decimal?
        Get
            Return m_OrgSort_Order_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Nutrition_Facts_Activ_YN() As String
        Get
            Return m_OrgRef_Nutrition_Facts_Activ_YN
        End Get
    End Property
    Public ReadOnly Property OriginalInvatron_CD() As String
        Get
            Return m_OrgInvatron_CD
        End Get
    End Property
    Public ReadOnly Property OriginalEplum_CD() As String
        Get
            Return m_OrgEplum_CD
        End Get
    End Property
    ''' <summary>
    ''' Key handed to the base class. It is a boxed Decimal when set, and Nothing while the row has
    ''' no ID.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Nutrition_Facts_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts, so the loaded values become the baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoHQNutritionFacts)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Values go through the property setters, so each value that differs raises a notification
    ''' between StartDataLoad and EndDataLoad. An empty string in the DTO leaves a Nothing field
    ''' unchanged, while Nothing in the DTO clears a filled field.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoHQNutritionFacts, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' The deleted state is taken from the DTO along with the columns. GetDto sends it back the
        ' same way.
        IsDeleted = dto.IsDeleted
        Nutrition_Facts_ID = dto.Nutrition_Facts_ID
        Item_ID = dto.Item_ID
        Ref_Nutrition_Facts_ID = dto.Ref_Nutrition_Facts_ID
        Value_TX = dto.Value_TX
        Percentage_Value_TX = dto.Percentage_Value_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Ref_Name_TX = dto.Ref_Name_TX
        Value_YN = dto.Value_YN
        Percentage_Value_YN = dto.Percentage_Value_YN
        Unit_Of_Measure_TX = dto.Unit_Of_Measure_TX
        Daily_NR = dto.Daily_NR
        Sort_Order_TX = dto.Sort_Order_TX
        Ref_Nutrition_Facts_Activ_YN = dto.Ref_Nutrition_Facts_Activ_YN
        Invatron_CD = dto.Invatron_CD
        Eplum_CD = dto.Eplum_CD
        EndDataLoad()
        ' With Accept False, the baseline keeps its earlier values, so the Original properties and
        ' the live ones can differ right after a load.
        If Accept Then
            AcceptChanges()
        End If
        ' Child DTOs are loaded after acceptance, whatever Accept is.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new DTO on every call and stores it in m_Dto. DTOs returned by earlier calls are
    ''' not touched again here.
    ''' </summary>
    Public Function GetDto() As dtoHQNutritionFacts
        m_Dto = New dtoHQNutritionFacts
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Inserted takes priority over changed. A new row that was also edited is marked only
        ' IsInserted, and an existing unchanged row gets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Nutrition_Facts_ID = Nutrition_Facts_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Ref_Nutrition_Facts_ID = Ref_Nutrition_Facts_ID
        m_Dto.Value_TX = Value_TX
        m_Dto.Percentage_Value_TX = Percentage_Value_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Ref_Name_TX = Ref_Name_TX
        m_Dto.Value_YN = Value_YN
        m_Dto.Percentage_Value_YN = Percentage_Value_YN
        m_Dto.Unit_Of_Measure_TX = Unit_Of_Measure_TX
        m_Dto.Daily_NR = Daily_NR
        m_Dto.Sort_Order_TX = Sort_Order_TX
        m_Dto.Ref_Nutrition_Facts_Activ_YN = Ref_Nutrition_Facts_Activ_YN
        m_Dto.Invatron_CD = Invatron_CD
        m_Dto.Eplum_CD = Eplum_CD
        ' Called only after m_Dto holds the new DTO with every column filled.
        GetChildDtos()

        Return m_Dto
    End Function
    ''' <summary>
    ''' Copies the column values into a fresh object through its setters. The copy gets a new GUID
    ''' but keeps the same Nutrition_Facts_ID. It does not receive IsDeleted, ParentList, the
    ''' snapshot or the baseline of this row, and AcceptChanges is not called on it here.
    ''' </summary>
    Public Function GetClone() As HQNutritionFacts
        ' Built with the parameterless constructor, so LoadNew runs before the values are copied
        ' in.
        Dim clone As New HQNutritionFacts
        ' A fresh GUID separates the copy's DTO identity from the source's.
        clone.DtoGUID = System.Guid.NewGuid
        clone.Nutrition_Facts_ID = Nutrition_Facts_ID
        clone.Item_ID = Item_ID
        clone.Ref_Nutrition_Facts_ID = Ref_Nutrition_Facts_ID
        clone.Value_TX = Value_TX
        clone.Percentage_Value_TX = Percentage_Value_TX
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN
        clone.Ref_Name_TX = Ref_Name_TX
        clone.Value_YN = Value_YN
        clone.Percentage_Value_YN = Percentage_Value_YN
        clone.Unit_Of_Measure_TX = Unit_Of_Measure_TX
        clone.Daily_NR = Daily_NR
        clone.Sort_Order_TX = Sort_Order_TX
        clone.Ref_Nutrition_Facts_Activ_YN = Ref_Nutrition_Facts_Activ_YN
        clone.Invatron_CD = Invatron_CD
        clone.Eplum_CD = Eplum_CD
        ' Nothing else is copied after the columns, so the caller decides whether to accept the
        ' copy or add it to a list.
        Return clone
    End Function
End Class
