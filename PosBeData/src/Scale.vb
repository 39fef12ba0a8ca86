' Scale is a change-tracked business object for one scale record, carried to and from a dtoScale.
' Each column is kept in three sets of fields: the current values, an Old copy that BeginEdit
' saves and CancelEdit puts back, and an Org baseline that AcceptChanges stores and the Original
' properties return. Data comes in through LoadDataFromDto, which runs every value through the
' property setters inside a StartDataLoad/EndDataLoad bracket and then usually accepts the result
' as the baseline. Data goes out through GetDto, which builds a fresh dtoScale from the current
' values. The setters raise NotifyPropertyChanged only when a value really changes, so loading the
' same data twice stays quiet.
Imports GalriVik
Imports PosCommon

Public Class Scale
    Inherits BaseBizDataObject

    'Extension fields 
    Public Property Scale_Group_Names As String = String.Empty
    Public Property Scale_Names As String = String.Empty
    Public Property Selected As Boolean = False

    ''' <summary>
    ''' Each instance starts with its own empty list, so adding IDs to one Scale never shows up in
    ''' another.
    ''' </summary>
    Public Property ScaleIDs As New List(Of Integer)

    ''' <summary>
    ''' The default constructor calls LoadNew, while the full constructor below does not.
    ''' </summary>
    Public Sub New()
        Call LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the backing fields directly and skips the setters, so no change notifications are
    ''' raised. The Org baseline is also left empty, which means every Original property returns
    ''' Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nScale_ID As Decimal?, ByVal nName_TX As String, ByVal nRef_Scale_CD As String, ByVal nScale_Dept_TX As String, ByVal nPort_TX As String, ByVal nIP_TX As String, ByVal nScale_Comm_Activ_YN As String, ByVal nCreat_BY As String, ByVal nCreat_DT As Date?, ByVal nMod_BY As String, ByVal nMod_DT As Date?, ByVal nScale_Location_ID As Decimal?, ByVal nActiv_YN As String, ByVal nIngredients_Replace_Params_TX As String, ByVal nIngredients_Line_Length As Decimal?)
        m_Scale_ID = nScale_ID
        m_Name_TX = nName_TX
        m_Ref_Scale_CD = nRef_Scale_CD
        m_Scale_Dept_TX = nScale_Dept_TX
        m_Port_TX = nPort_TX
        m_IP_TX = nIP_TX
        m_Scale_Comm_Activ_YN = nScale_Comm_Activ_YN
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Scale_Location_ID = nScale_Location_ID
        m_Activ_YN = nActiv_YN
        m_Ingredients_Replace_Params_TX = nIngredients_Replace_Params_TX
        m_Ingredients_Line_Length = nIngredients_Line_Length

    End Sub

    ''' <summary>
    ''' Both flags default to "Y". They go through the setters, so on a fresh object each one moves
    ''' from Nothing to "Y" and raises a notification.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Me.Scale_Comm_Activ_YN = "Y"
        Me.Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' CancelEdit uses this back-reference to take a new, unsaved object out of its collection. It
    ''' is Friend so the collection can set it without going through the property.
    ''' </summary>
    Friend m_ParentList As ScaleCollection

    Public Property ParentList As ScaleCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As ScaleCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current column into the Org fields before the base call, so the Original
    ''' properties report the values as they stood at this moment. The Old edit snapshot is left as
    ''' it is.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgScale_ID = m_Scale_ID
        m_OrgName_TX = m_Name_TX
        m_OrgRef_Scale_CD = m_Ref_Scale_CD
        m_OrgScale_Dept_TX = m_Scale_Dept_TX
        m_OrgPort_TX = m_Port_TX
        m_OrgIP_TX = m_IP_TX
        m_OrgScale_Comm_Activ_YN = m_Scale_Comm_Activ_YN
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgScale_Location_ID = m_Scale_Location_ID
        m_OrgActiv_YN = m_Activ_YN
        m_OrgIngredients_Replace_Params_TX = m_Ingredients_Replace_Params_TX
        m_OrgIngredients_Line_Length = m_Ingredients_Line_Length
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' The snapshot is taken only on the first call of an edit. A second BeginEdit before
    ''' CancelEdit keeps the first snapshot, so a cancel goes all the way back to where the edit
    ''' began.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldScale_ID = m_Scale_ID
            m_OldName_TX = m_Name_TX
            m_OldRef_Scale_CD = m_Ref_Scale_CD
            m_OldScale_Dept_TX = m_Scale_Dept_TX
            m_OldPort_TX = m_Port_TX
            m_OldIP_TX = m_IP_TX
            m_OldScale_Comm_Activ_YN = m_Scale_Comm_Activ_YN
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldScale_Location_ID = m_Scale_Location_ID
            m_OldActiv_YN = m_Activ_YN
            m_OldIngredients_Replace_Params_TX = m_Ingredients_Replace_Params_TX
            m_OldIngredients_Line_Length = m_Ingredients_Line_Length
        End If
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Values are put back straight into the fields and skip the setters, so a cancel raises no
    ''' property-change notifications for the restored columns.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Scale_ID = m_OldScale_ID
            m_Name_TX = m_OldName_TX
            m_Ref_Scale_CD = m_OldRef_Scale_CD
            m_Scale_Dept_TX = m_OldScale_Dept_TX
            m_Port_TX = m_OldPort_TX
            m_IP_TX = m_OldIP_TX
            m_Scale_Comm_Activ_YN = m_OldScale_Comm_Activ_YN
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Scale_Location_ID = m_OldScale_Location_ID
            m_Activ_YN = m_OldActiv_YN
            m_Ingredients_Replace_Params_TX = m_OldIngredients_Replace_Params_TX
            m_Ingredients_Line_Length = m_OldIngredients_Line_Length
        End If
        ' An object that is still new and belongs to a list is removed from that list when its
        ' edit is cancelled, even if BeginEdit was never called. Because Remove is called with Me,
        ' the list drops this exact instance.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub


    ''' <summary>
    ''' m_Dto holds the last dtoScale this object loaded or produced. LoadDataFromDto and GetDto
    ''' both replace it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_Dto As dtoScale
    Private m_Scale_ID As Decimal?
    Private m_Name_TX As String
    Private m_Ref_Scale_CD As String
    Private m_Scale_Dept_TX As String
    Private m_Port_TX As String
    Private m_IP_TX As String
    Private m_Scale_Comm_Activ_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    Private m_Mod_BY As String
    Private m_Mod_DT As Date?
    Private m_Scale_Location_ID As Decimal?
    Private m_Activ_YN As String
    Private m_Ingredients_Replace_Params_TX As String
    Private m_Ingredients_Line_Length As Decimal?
    ''' <summary>
    ''' This is the Old set. BeginEdit fills it and CancelEdit restores from it, and nothing else
    ''' reads it.
    ''' </summary>
    Private m_OldScale_ID As Decimal?
    Private m_OldName_TX As String
    Private m_OldRef_Scale_CD As String
    Private m_OldScale_Dept_TX As String
    Private m_OldPort_TX As String
    Private m_OldIP_TX As String
    Private m_OldScale_Comm_Activ_YN As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldScale_Location_ID As Decimal?
    Private m_OldActiv_YN As String
    Private m_OldIngredients_Replace_Params_TX As String
    Private m_OldIngredients_Line_Length As Decimal?
    ''' <summary>
    ''' This is the Org set. Only AcceptChanges fills it, and it serves as the baseline that the
    ''' Original properties return.
    ''' </summary>
    Private m_OrgScale_ID As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgRef_Scale_CD As String
    Private m_OrgScale_Dept_TX As String
    Private m_OrgPort_TX As String
    Private m_OrgIP_TX As String
    Private m_OrgScale_Comm_Activ_YN As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgScale_Location_ID As Decimal?
    Private m_OrgActiv_YN As String
    Private m_OrgIngredients_Replace_Params_TX As String
    Private m_OrgIngredients_Line_Length As Decimal?

    ''' <summary>
    ''' The GUID travels in both directions between object and dto, so it can pair a returned dto
    ''' with this instance. GetClone gives each clone a new one.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The three branches handle set from Nothing, clear to Nothing, and change between two values.
    ''' Nothing to 5 notifies, 5 to Nothing notifies, 5 to 6 notifies, 5 to 5 stays silent, and
    ''' Nothing to Nothing does nothing. Equals on the nullable compares the decimal values.
    ''' </summary>
    Public Property Scale_ID As Decimal?
        Get
            Return m_Scale_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Scale_ID.HasValue Then
                m_Scale_ID = value
                MyBase.NotifyPropertyChanged("Scale_ID")
            ElseIf m_Scale_ID.HasValue And Not value.HasValue Then
                m_Scale_ID = value
                MyBase.NotifyPropertyChanged("Scale_ID")
            ElseIf value.HasValue AndAlso m_Scale_ID.HasValue AndAlso Not value.Equals(m_Scale_ID) Then
                m_Scale_ID = value
                MyBase.NotifyPropertyChanged("Scale_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing and "" count as the same empty value here. If the field is Nothing and the new value
    ''' is "", no branch matches, so the field stays Nothing and nothing is raised. "A" to "" takes
    ''' the second branch and stores "". The third branch uses String.Equals, which is
    ''' case-sensitive, so "abc" to "ABC" counts as a change.
    ''' </summary>
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rules as Name_TX: Nothing and "" count as equal, and a change in letter
    ''' case counts as a change.
    ''' </summary>
    Public Property Ref_Scale_CD As String
        Get
            Return m_Ref_Scale_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Scale_CD) Then
                m_Ref_Scale_CD = value
                MyBase.NotifyPropertyChanged("Ref_Scale_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Scale_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Scale_CD = value
                MyBase.NotifyPropertyChanged("Ref_Scale_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Scale_CD) AndAlso Not value.Equals(m_Ref_Scale_CD) Then
                m_Ref_Scale_CD = value
                MyBase.NotifyPropertyChanged("Ref_Scale_CD")
            End If
        End Set
    End Property

    Public Property Scale_Dept_TX As String
        Get
            Return m_Scale_Dept_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Scale_Dept_TX) Then
                m_Scale_Dept_TX = value
                MyBase.NotifyPropertyChanged("Scale_Dept_TX")
            ElseIf Not String.IsNullOrEmpty(m_Scale_Dept_TX) And String.IsNullOrEmpty(value) Then
                m_Scale_Dept_TX = value
                MyBase.NotifyPropertyChanged("Scale_Dept_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Scale_Dept_TX) AndAlso Not value.Equals(m_Scale_Dept_TX) Then
                m_Scale_Dept_TX = value
                MyBase.NotifyPropertyChanged("Scale_Dept_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The port is kept as text and stored as given, with no parsing or range check. It follows the
    ''' same rule as the other strings, where Nothing and "" count as equal.
    ''' </summary>
    Public Property Port_TX As String
        Get
            Return m_Port_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Port_TX) Then
                m_Port_TX = value
                MyBase.NotifyPropertyChanged("Port_TX")
            ElseIf Not String.IsNullOrEmpty(m_Port_TX) And String.IsNullOrEmpty(value) Then
                m_Port_TX = value
                MyBase.NotifyPropertyChanged("Port_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Port_TX) AndAlso Not value.Equals(m_Port_TX) Then
                m_Port_TX = value
                MyBase.NotifyPropertyChanged("Port_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The address is stored as given, with no format check. A value of "" never replaces Nothing,
    ''' and Nothing never replaces "".
    ''' </summary>
    Public Property IP_TX As String
        Get
            Return m_IP_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_IP_TX) Then
                m_IP_TX = value
                MyBase.NotifyPropertyChanged("IP_TX")
            ElseIf Not String.IsNullOrEmpty(m_IP_TX) And String.IsNullOrEmpty(value) Then
                m_IP_TX = value
                MyBase.NotifyPropertyChanged("IP_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_IP_TX) AndAlso Not value.Equals(m_IP_TX) Then
                m_IP_TX = value
                MyBase.NotifyPropertyChanged("IP_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults gives this "Y". The setter accepts any non-empty text, not only "Y" or "N".
    ''' </summary>
    Public Property Scale_Comm_Activ_YN As String
        Get
            Return m_Scale_Comm_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Scale_Comm_Activ_YN) Then
                m_Scale_Comm_Activ_YN = value
                MyBase.NotifyPropertyChanged("Scale_Comm_Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Scale_Comm_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Scale_Comm_Activ_YN = value
                MyBase.NotifyPropertyChanged("Scale_Comm_Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Scale_Comm_Activ_YN) AndAlso Not value.Equals(m_Scale_Comm_Activ_YN) Then
                m_Scale_Comm_Activ_YN = value
                MyBase.NotifyPropertyChanged("Scale_Comm_Activ_YN")
            End If
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                MyBase.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is the same three-branch nullable rule as Scale_ID. Date equality compares the exact
    ''' stored value, so two times that differ only in seconds still count as a change.
    ''' </summary>
    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                MyBase.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Scale_Location_ID As Decimal?
        Get
            Return m_Scale_Location_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Scale_Location_ID.HasValue Then
                m_Scale_Location_ID = value
                MyBase.NotifyPropertyChanged("Scale_Location_ID")
            ElseIf m_Scale_Location_ID.HasValue And Not value.HasValue Then
                m_Scale_Location_ID = value
                MyBase.NotifyPropertyChanged("Scale_Location_ID")
            ElseIf value.HasValue AndAlso m_Scale_Location_ID.HasValue AndAlso Not value.Equals(m_Scale_Location_ID) Then
                m_Scale_Location_ID = value
                MyBase.NotifyPropertyChanged("Scale_Location_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults gives this "Y". The setter itself accepts any non-empty text.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                MyBase.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The text is stored as is, and nothing in this class parses it.
    ''' </summary>
    Public Property Ingredients_Replace_Params_TX As String
        Get
            Return m_Ingredients_Replace_Params_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ingredients_Replace_Params_TX) Then
                m_Ingredients_Replace_Params_TX = value
                MyBase.NotifyPropertyChanged("Ingredients_Replace_Params_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ingredients_Replace_Params_TX) And String.IsNullOrEmpty(value) Then
                m_Ingredients_Replace_Params_TX = value
                MyBase.NotifyPropertyChanged("Ingredients_Replace_Params_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_Replace_Params_TX) AndAlso Not value.Equals(m_Ingredients_Replace_Params_TX) Then
                m_Ingredients_Replace_Params_TX = value
                MyBase.NotifyPropertyChanged("Ingredients_Replace_Params_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No range check is applied, so a zero or negative value is accepted like any other.
    ''' </summary>
    Public Property Ingredients_Line_Length As Decimal?
        Get
            Return m_Ingredients_Line_Length
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Ingredients_Line_Length.HasValue Then
                m_Ingredients_Line_Length = value
                MyBase.NotifyPropertyChanged("Ingredients_Line_Length")
            ElseIf m_Ingredients_Line_Length.HasValue And Not value.HasValue Then
                m_Ingredients_Line_Length = value
                MyBase.NotifyPropertyChanged("Ingredients_Line_Length")
            ElseIf value.HasValue AndAlso m_Ingredients_Line_Length.HasValue AndAlso Not value.Equals(m_Ingredients_Line_Length) Then
                m_Ingredients_Line_Length = value
                MyBase.NotifyPropertyChanged("Ingredients_Line_Length")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Original property returns the value AcceptChanges last captured, not the value at the
    ''' start of the current edit. Before the first AcceptChanges each one returns Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalScale_ID As Decimal?
        Get
            Return m_OrgScale_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Scale_CD As String
        Get
            Return m_OrgRef_Scale_CD
        End Get
    End Property
    Public ReadOnly Property OriginalScale_Dept_TX As String
        Get
            Return m_OrgScale_Dept_TX
        End Get
    End Property
    Public ReadOnly Property OriginalPort_TX As String
        Get
            Return m_OrgPort_TX
        End Get
    End Property
    Public ReadOnly Property OriginalIP_TX As String
        Get
            Return m_OrgIP_TX
        End Get
    End Property
    Public ReadOnly Property OriginalScale_Comm_Activ_YN As String
        Get
            Return m_OrgScale_Comm_Activ_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalScale_Location_ID As Decimal?
        Get
            Return m_OrgScale_Location_ID
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalIngredients_Replace_Params_TX As String
        Get
            Return m_OrgIngredients_Replace_Params_TX
        End Get
    End Property
    Public ReadOnly Property OriginalIngredients_Line_Length As Decimal?
        Get
            Return m_OrgIngredients_Line_Length
        End Get
    End Property

    ''' <summary>
    ''' Returns the current Scale_ID, not the original, so changing Scale_ID changes the key this
    ''' object reports. The key is Nothing until an ID is assigned.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Scale_ID
        End Get
    End Property

    ''' <summary>
    ''' This single-argument overload always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoScale)
        Call LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Every column passes through its setter, so only fields that differ from the current values
    ''' raise notifications, and a dto value of "" leaves a Nothing field as Nothing. DtoGUID and
    ''' IsDeleted are copied before the columns. A dto of Nothing throws at dto.DtoGUID, which runs
    ''' after StartDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoScale, Accept As Boolean)

        Call MyBase.StartDataLoad()

        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        Me.Scale_ID = dto.Scale_ID
        Me.Name_TX = dto.Name_TX
        Me.Ref_Scale_CD = dto.Ref_Scale_CD
        Me.Scale_Dept_TX = dto.Scale_Dept_TX
        Me.Port_TX = dto.Port_TX
        Me.IP_TX = dto.IP_TX
        Me.Scale_Comm_Activ_YN = dto.Scale_Comm_Activ_YN
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Scale_Location_ID = dto.Scale_Location_ID
        Me.Activ_YN = dto.Activ_YN
        Me.Ingredients_Replace_Params_TX = dto.Ingredients_Replace_Params_TX
        Me.Ingredients_Line_Length = dto.Ingredients_Line_Length
        Call MyBase.EndDataLoad()

        ' When Accept is True, the Org baseline ends up equal to the loaded dto. When it is False,
        ' the previous baseline stays, so the Original properties still show the values from
        ' before the load.
        If Accept Then AcceptChanges()

        ' Child dtos are loaded last, after the parent's own columns and accept step are done.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Each call builds a new dtoScale and replaces m_Dto, so a dto returned earlier is never
    ''' updated afterward.
    ''' </summary>
    Public Function GetDto() As dtoScale
        m_Dto = New PosCommon.dtoScale
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence over HasChanges. A new object sends only IsInserted = True
        ' and leaves HasChanges at the dto's default, while an existing object that has edits
        ' sends HasChanges = True.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Scale_ID = Me.Scale_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Ref_Scale_CD = Me.Ref_Scale_CD
        m_Dto.Scale_Dept_TX = Me.Scale_Dept_TX
        m_Dto.Port_TX = Me.Port_TX
        m_Dto.IP_TX = Me.IP_TX
        m_Dto.Scale_Comm_Activ_YN = Me.Scale_Comm_Activ_YN
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Scale_Location_ID = Me.Scale_Location_ID
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Ingredients_Replace_Params_TX = Me.Ingredients_Replace_Params_TX
        m_Dto.Ingredients_Line_Length = Me.Ingredients_Line_Length
        ' GetChildDtos runs after every column has been copied into m_Dto.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Builds the clone through the default constructor and then runs each value through the
    ''' setters, so each non-empty value raises a notification on the clone. Scale_ID is copied
    ''' unchanged, so the clone reports the same PkId. DtoGUID is new. ParentList, the extension
    ''' fields and the Org baseline are not copied.
    ''' </summary>
    Public Function GetClone() As Scale
        Dim newScale As New Scale With {
            .DtoGUID = Guid.NewGuid(),
            .Scale_ID = Me.Scale_ID,
            .Name_TX = Me.Name_TX,
            .Ref_Scale_CD = Me.Ref_Scale_CD,
            .Scale_Dept_TX = Me.Scale_Dept_TX,
            .Port_TX = Me.Port_TX,
            .IP_TX = Me.IP_TX,
            .Scale_Comm_Activ_YN = Me.Scale_Comm_Activ_YN,
            .Creat_BY = Me.Creat_BY,
            .Creat_DT = Me.Creat_DT,
            .Mod_BY = Me.Mod_BY,
            .Mod_DT = Me.Mod_DT,
            .Scale_Location_ID = Me.Scale_Location_ID,
            .Activ_YN = Me.Activ_YN,
            .Ingredients_Replace_Params_TX = Me.Ingredients_Replace_Params_TX,
            .Ingredients_Line_Length = Me.Ingredients_Line_Length
        }
        Return newScale
    End Function

End Class
