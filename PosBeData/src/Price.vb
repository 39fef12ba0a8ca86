' Holds one price record as an editable object whose properties report changes only when a value
' really changes, plus five extra fields that stay with the object alone. Data comes in through
' LoadDataFromDto, which sets each property, accepts the result as the original state and then
' loads child dtos. Data goes out through GetDto, which builds a new dtoPrice marked as inserted
' or changed. Three copies of the record values are kept: the current m_ fields, the m_Old fields
' that the first BeginEdit takes and CancelEdit puts back, and the m_Org fields that AcceptChanges
' takes and the Original properties return. LoadDefaults and CancelEdit both rely on ParentList,
' the PriceCollection that holds the object.
Option Strict On

Imports GalriVik
Imports PosCommon

''' <summary>
''' NOTES: 
'''   Save:     MODIFIY MODE For procedures that save, if the record has an ID then save to that ID else create new record (update insert logic) Mode BE = Update
'''   Save:     NEW MODE For procedures that save, always create a new record and ignore the ID passed (audit tables just insert all the time) Mode BE = Insert
'''   Delete:   Should be controled by the HasChanges property or command object, this object should not be used for a delete operation
'''   Search:   The search method req. varies per BE object, do not add a search method unless it has been agreed first.
'''             If choosen add as New Search Method in BE Extension Module with signature (itm As dtoItem, objUOW As BaseUOW) As List(Of BOItem)
''' </summary>
Public Class Price : Inherits BaseBizDataObject


#Region " Private Fields "

    ''' <summary>
    ''' These five fields sit outside the record copy logic. BeginEdit, CancelEdit, AcceptChanges,
    ''' LoadDataFromDto, GetDto and GetClone never read or write them. They keep their values
    ''' through a cancelled edit and are not carried into a dto or a clone.
    ''' </summary>
    Private _EndDateOnlyHasChanged As Boolean
    Private _ForceUpdated_TF As Boolean
    Private _Parent_Item_ID As Integer
    Private _Store_Catalog_ID As Integer
    Private _Margin As String

#End Region

#Region " Initialization "


    ''' <summary>
    ''' Defaults for a new price: active, the list's default price code, a start time of now, and
    ''' the store of the list price with the latest end date, where no end date counts as latest.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' Set Base Defaults
        MyBase.LoadDefaults()
        ' Add Additional Defaults Here
        Me.Activ_YN = "Y"
        ' ParentList must be set before LoadDefaults runs. With no list, this line throws a
        ' NullReferenceException, and the store search below walks the same list.
        Me.Ref_Price_CD = Me.ParentList.DefaultRef_Price_CD
        ' Now includes the current time of day, so a new price starts at the moment it is created
        ' rather than at midnight.
        Me.Start_Time_DT = Now

        ' Find the most open store to apply prices to
        Dim lngId As Integer = 0
        ' Holds the end date of the price chosen so far. While no price has been chosen it is
        ' Nothing, which lets the first price through the test below.
        Dim dtmEndTime As Date? = Nothing
        ' Becomes True once an open-ended price is chosen. After that the test fails for every
        ' remaining price, so the loop keeps running but changes nothing.
        Dim blnOpenFound As Boolean = False

        For Each prc As Price In Me.ParentList
            ' The first price is always taken. A price with no end date is the most open, and once
            ' one is taken no later price replaces it. Otherwise only a strictly later end date
            ' replaces the one found so far. Example: day 5 for store 3, no end for store 4 and
            ' day 20 for store 7 gives store 4.
            If Not blnOpenFound AndAlso (Not prc.End_Time_DT.HasValue OrElse Not dtmEndTime.HasValue OrElse dtmEndTime.Value < prc.End_Time_DT.Value) Then

                ' A dated price replaces a dated one only when its end date is strictly later. Of
                ' two prices ending on the same day, the one earlier in the list keeps its store.
                dtmEndTime = prc.End_Time_DT
                blnOpenFound = Not prc.End_Time_DT.HasValue
                ' A chosen price without a Store_ID leaves lngId at the store of the previous
                ' pick. For example, day 5 for store 3 followed by day 20 with no store gives
                ' lngId 3. CInt rounds a fractional Decimal to the nearest integer, with halves
                ' going to the even one.
                If prc.Store_ID.HasValue Then lngId = CInt(prc.Store_ID.Value)

            End If
        Next

        ' If the list is empty, or no chosen price has a Store_ID, lngId stays 0, which AllStores
        ' reads as every store.
        Store_ID = lngId

    End Sub

#End Region


#Region "  Validation  "


    ''' <summary>
    ''' Adds no price-specific checks; every property name goes straight to the base class
    ''' validation.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)

        MyBase.Validate(prop)

    End Sub


#End Region


#Region "  Public Properties  "
    ''' <summary>
    ''' Pass Through to Store_ID
    ''' </summary>
    Public Property AllStores As Boolean
        Get
            ' Store 0 is the all-stores value that LoadDefaults falls back to. A Store_ID with no
            ' value does not match Case 0, because comparing an empty nullable gives Nothing, so
            ' it reads as False.
            Select Case Me.Store_ID
                Case 0 : Return True
                Case Else : Return False
            End Select
        End Get
        Set(ByVal value As Boolean)
            ' Writing True stores 0. Writing False always stores 2 and replaces any specific
            ' store: Store_ID 7 becomes 2 after AllStores = False, and so does 0.
            If value Then
                Me.Store_ID = 0
            Else
                Me.Store_ID = 2
            End If
        End Set
    End Property

    ''' <summary>
    ''' See if this is normal or calculated first
    ''' </summary>
    Public Property RegPriceCalcPrice As String
        Get
            ' A formula wins over any amount, so with Formula_TX set the text Calculated Price
            ' appears even when Amnt_NR has a value. In VB a Nothing string equals String.Empty,
            ' so a formula of Nothing counts as no formula. An amount of 1234.5 is shown with two
            ' decimals and the culture's group separator, for example 1,234.50 under an English
            ' culture.
            If Me.Formula_TX <> String.Empty Then
                Return "Calculated Price"
            ElseIf Me.Amnt_NR.HasValue Then
                Return Me.Amnt_NR.Value.ToString("n2")
            Else
                ' With no formula and no amount, this fixed text is returned rather than a zero
                ' formatted by culture.
                Return "$0.00"
            End If
        End Get
        Set(value As String)
            ' An empty or Nothing value sets the amount to 0 rather than clearing it. When a
            ' formula is present, any input also gives 0. Writing back the getter's Calculated
            ' Price text therefore never reaches CDec.
            If value <> String.Empty Then
                If Me.Formula_TX <> String.Empty Then
                    Me.Amnt_NR = 0
                Else
                    ' CDec parses with the current culture and throws an InvalidCastException for
                    ' text that is not a number.
                    Me.Amnt_NR = CDec(value)
                End If
            Else
                Me.Amnt_NR = 0
            End If
        End Set
    End Property

    Public Property EndDateOnlyHasChanged As Boolean
        Get
            Return _EndDateOnlyHasChanged
        End Get
        Set(ByVal value As Boolean)
            _EndDateOnlyHasChanged = value
        End Set
    End Property

    Public Property ForceUpdated_TF As Boolean
        Get
            Return _ForceUpdated_TF
        End Get
        Set(ByVal value As Boolean)
            _ForceUpdated_TF = value
        End Set
    End Property

    Public Property Parent_Item_ID As Integer
        Get
            Return _Parent_Item_ID
        End Get
        Set(ByVal value As Integer)
            _Parent_Item_ID = value
        End Set
    End Property

    Public Property Store_Catalog_ID As Integer
        Get
            Return _Store_Catalog_ID
        End Get
        Set(ByVal value As Integer)
            _Store_Catalog_ID = value
        End Set
    End Property

    Public Property Margin As String
        Get
            Return _Margin
        End Get
        Set(ByVal value As String)
            _Margin = value
        End Set
    End Property
#End Region


#Region "  Constructors and Reset  "

    ''' <summary>
    ''' Default new object constructor calls LoadNew() to set all values
    ''' to null or default values, also should set default values for required fields.  
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub


    ''' <summary>
    ''' Fills the backing fields directly, so no NotifyPropertyChanged call, LoadNew or
    ''' AcceptChanges happens here. The Original properties and the edit snapshot stay at Nothing
    ''' until AcceptChanges or BeginEdit runs. Empty strings are kept exactly as given, unlike
    ''' through the setters, which never replace Nothing with an empty string.
    ''' </summary>
    Public Sub New(ByVal nPrice_ID As Decimal?, ByVal nAmnt_NR As Decimal?, ByVal nRef_Price_CD As String, ByVal nStart_Time_DT As Date?, ByVal nEnd_Time_DT As Date?, ByVal nItem_ID As Decimal?, ByVal nStore_ID As Decimal?, ByVal nMix_Match_ID As Decimal?, ByVal nPromo_ID As Decimal?, ByVal nCreat_DT As Date?, ByVal nCreat_BY As String, ByVal nMod_DT As Date?, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nPromo_Name_TX As String, ByVal nPart_ID As Decimal?, ByVal nRef_Discount_CD As String, ByVal nMax_Discount_NR As Decimal?, ByVal nRef_Cust_Group_ID As Decimal?, ByVal nFormula_TX As String, ByVal nQualify_Qty_NR As Decimal?)

        m_Price_ID = nPrice_ID
        m_Amnt_NR = nAmnt_NR
        m_Ref_Price_CD = nRef_Price_CD
        m_Start_Time_DT = nStart_Time_DT
        m_End_Time_DT = nEnd_Time_DT
        m_Item_ID = nItem_ID
        m_Store_ID = nStore_ID
        m_Mix_Match_ID = nMix_Match_ID
        m_Promo_ID = nPromo_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Promo_Name_TX = nPromo_Name_TX
        m_Part_ID = nPart_ID
        m_Ref_Discount_CD = nRef_Discount_CD
        m_Max_Discount_NR = nMax_Discount_NR
        m_Ref_Cust_Group_ID = nRef_Cust_Group_ID
        m_Formula_TX = nFormula_TX
        m_Qualify_Qty_NR = nQualify_Qty_NR

    End Sub

#End Region


#Region "  Internal Members And Parent Property  "

    Private m_OldPrice_ID As Decimal?
    Private m_OldAmnt_NR As Decimal?
    Private m_OldRef_Price_CD As String
    Private m_OldStart_Time_DT As Date?
    Private m_OldEnd_Time_DT As Date?
    Private m_OldItem_ID As Decimal?
    Private m_OldStore_ID As Decimal?
    Private m_OldMix_Match_ID As Decimal?
    Private m_OldPromo_ID As Decimal?
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldPromo_Name_TX As String
    Private m_OldPart_ID As Decimal?
    Private m_OldRef_Discount_CD As String
    Private m_OldMax_Discount_NR As Decimal?
    Private m_OldRef_Cust_Group_ID As Decimal?
    Private m_OldFormula_TX As String
    Private m_OldQualify_Qty_NR As Decimal?

    ''' <summary>
    ''' Being Friend, this field can be set directly by other code in the assembly. LoadDefaults
    ''' reads the list through the property, and CancelEdit uses this field to remove a new object
    ''' from it.
    ''' </summary>
    Friend m_ParentList As PriceCollection

    ''' <summary>
    ''' Reads and writes the same m_ParentList field that CancelEdit uses.
    ''' </summary>
    Public Overloads Property ParentList() As PriceCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As PriceCollection)
            m_ParentList = Value
        End Set
    End Property


    ''' <summary>
    ''' Reset the object (i.e. mark it as Unchanged) and its children, to prevent data from being 
    ''' duplicated or changes saved to the database.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        'Set Software and Audit object values to current Values
        m_OrgPrice_ID = m_Price_ID
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgRef_Price_CD = m_Ref_Price_CD
        m_OrgStart_Time_DT = m_Start_Time_DT
        m_OrgEnd_Time_DT = m_End_Time_DT
        m_OrgItem_ID = m_Item_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgMix_Match_ID = m_Mix_Match_ID
        m_OrgPromo_ID = m_Promo_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgPromo_Name_TX = m_Promo_Name_TX
        m_OrgPart_ID = m_Part_ID
        m_OrgRef_Discount_CD = m_Ref_Discount_CD
        m_OrgMax_Discount_NR = m_Max_Discount_NR
        m_OrgRef_Cust_Group_ID = m_Ref_Cust_Group_ID
        m_OrgFormula_TX = m_Formula_TX
        m_OrgQualify_Qty_NR = m_Qualify_Qty_NR

        ' The Org copies are taken before the base call, so they already hold the accepted values
        ' when the base method runs. Afterwards the Original properties return these values until
        ' the next AcceptChanges.
        MyBase.AcceptChanges()

    End Sub


    ''' <summary>
    ''' Takes the m_Old snapshot only on the first call of an edit. A second BeginEdit before
    ''' CancelEdit keeps the first snapshot, so a cancel returns to the state before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If m_Editing = False Then
            ' The snapshot covers only the m_ backing fields of the record properties. DtoGUID,
            ' IsDeleted, ParentList and the five extra fields are not saved, so a cancel leaves
            ' them as they are.
            m_OldPrice_ID = m_Price_ID
            m_OldAmnt_NR = m_Amnt_NR
            m_OldRef_Price_CD = m_Ref_Price_CD
            m_OldStart_Time_DT = m_Start_Time_DT
            m_OldEnd_Time_DT = m_End_Time_DT
            m_OldItem_ID = m_Item_ID
            m_OldStore_ID = m_Store_ID
            m_OldMix_Match_ID = m_Mix_Match_ID
            m_OldPromo_ID = m_Promo_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldPromo_Name_TX = m_Promo_Name_TX
            m_OldPart_ID = m_Part_ID
            m_OldRef_Discount_CD = m_Ref_Discount_CD
            m_OldMax_Discount_NR = m_Max_Discount_NR
            m_OldRef_Cust_Group_ID = m_Ref_Cust_Group_ID
            m_OldFormula_TX = m_Formula_TX
            m_OldQualify_Qty_NR = m_Qualify_Qty_NR

        End If

        ' Set after the snapshot, so the check above sees the state from before this call.
        m_Editing = True

    End Sub


    ''' <summary>
    ''' Restores the backing fields straight from the snapshot, so no change notifications are
    ''' raised for the restored values. Without an earlier BeginEdit nothing is restored, but the
    ''' removal below still runs.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing = True Then
            'Time to Restore Data to original values
            m_Price_ID = m_OldPrice_ID
            m_Amnt_NR = m_OldAmnt_NR
            m_Ref_Price_CD = m_OldRef_Price_CD
            m_Start_Time_DT = m_OldStart_Time_DT
            m_End_Time_DT = m_OldEnd_Time_DT
            m_Item_ID = m_OldItem_ID
            m_Store_ID = m_OldStore_ID
            m_Mix_Match_ID = m_OldMix_Match_ID
            m_Promo_ID = m_OldPromo_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Promo_Name_TX = m_OldPromo_Name_TX
            m_Part_ID = m_OldPart_ID
            m_Ref_Discount_CD = m_OldRef_Discount_CD
            m_Max_Discount_NR = m_OldMax_Discount_NR
            m_Ref_Cust_Group_ID = m_OldRef_Cust_Group_ID
            m_Formula_TX = m_OldFormula_TX
            m_Qualify_Qty_NR = m_OldQualify_Qty_NR

        End If

        ' A new object is taken out of its list on cancel whether or not an edit was open. An
        ' object with no ParentList is left alone.
        If m_NewObject And Not m_ParentList Is Nothing Then
            'If this was a New Record then Remove from Parent List
            m_ParentList.Remove(Me)
        End If

        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

#End Region


#Region "  Public Properties  "


    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or built by GetDto. GetDto replaces it with a
    ''' new instance on each call.
    ''' </summary>
    Private m_Dto As dtoPrice

    ''' <summary>
    ''' Outside the edit snapshot, so CancelEdit keeps it. LoadDataFromDto copies it from the dto,
    ''' and GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_Price_ID As Decimal?
    Public Property Price_ID() As Decimal?
        Get
            ' Is Nothing on a nullable is true when it has no value, so an empty ID comes back as
            ' Nothing. Otherwise the number is wrapped again as Decimal?.
            If m_Price_ID Is Nothing Then Return Nothing
            If Not m_Price_ID.HasValue Then Return Nothing
            Return CType(m_Price_ID, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            ' Every nullable setter in this class follows the same four steps. Going from empty to
            ' a value sets and notifies, and going from a value to empty clears and notifies.
            ' Empty to empty does nothing, and two values notify only when Equals finds them
            ' different. So assigning 5 over 5 raises no notification, and neither does Nothing
            ' over Nothing.
            If Value.HasValue = True And m_Price_ID.HasValue = False Then m_Price_ID = Value : NotifyPropertyChanged("Price_ID") : Exit Property
            If m_Price_ID.HasValue = True And Value.HasValue = False Then m_Price_ID = Value : NotifyPropertyChanged("Price_ID") : Exit Property
            If Value.HasValue = False OrElse m_Price_ID.HasValue = False Then Exit Property
            ' Decimal equality ignores trailing zeros. Writing 5.00 over 5.0 counts as unchanged,
            ' and the stored value keeps its old scale.
            If Not Value.Equals(m_Price_ID) Then
                m_Price_ID = Value
                NotifyPropertyChanged("Price_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' RegPriceCalcPrice formats this amount and overwrites it. While Formula_TX is set, the getter
    ''' there shows text instead of this value.
    ''' </summary>
    Private m_Amnt_NR As Decimal?
    Public Property Amnt_NR() As Decimal?
        Get
            If m_Amnt_NR Is Nothing Then Return Nothing
            If Not m_Amnt_NR.HasValue Then Return Nothing
            Return CType(m_Amnt_NR, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Amnt_NR.HasValue = False Then m_Amnt_NR = Value : NotifyPropertyChanged("Amnt_NR") : Exit Property
            If m_Amnt_NR.HasValue = True And Value.HasValue = False Then m_Amnt_NR = Value : NotifyPropertyChanged("Amnt_NR") : Exit Property
            If Value.HasValue = False OrElse m_Amnt_NR.HasValue = False Then Exit Property
            If Not Value.Equals(m_Amnt_NR) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults fills this from the list's DefaultRef_Price_CD for a new price.
    ''' </summary>
    Private m_Ref_Price_CD As String
    Public Property Ref_Price_CD() As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(ByVal Value As String)
            ' String setters use the same four steps, with IsNullOrEmpty standing for no value, so
            ' Nothing and an empty string count as the same. Writing an empty string over Nothing
            ' keeps Nothing and raises nothing. Writing either one over a text replaces it with
            ' the value given and notifies.
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Ref_Price_CD) = True Then m_Ref_Price_CD = Value : NotifyPropertyChanged("Ref_Price_CD") : Exit Property
            If Not String.IsNullOrEmpty(m_Ref_Price_CD) = True And String.IsNullOrEmpty(Value) = True Then m_Ref_Price_CD = Value : NotifyPropertyChanged("Ref_Price_CD") : Exit Property
            If String.IsNullOrEmpty(Value) = True OrElse String.IsNullOrEmpty(m_Ref_Price_CD) = True Then Exit Property
            ' String.Equals is ordinal and case-sensitive, so a change in letter case alone counts
            ' as a change and notifies.
            If Not Value.Equals(m_Ref_Price_CD) Then
                m_Ref_Price_CD = Value
                NotifyPropertyChanged("Ref_Price_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets this to Now. Date equality compares ticks only, so two times that differ
    ''' only in Kind count as equal and do not notify.
    ''' </summary>
    Private m_Start_Time_DT As Date?
    Public Property Start_Time_DT() As Date?
        Get
            If m_Start_Time_DT Is Nothing Then Return Nothing
            If Not m_Start_Time_DT.HasValue Then Return Nothing
            Return CType(m_Start_Time_DT, Date)
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue = True And m_Start_Time_DT.HasValue = False Then m_Start_Time_DT = Value : NotifyPropertyChanged("Start_Time_DT") : Exit Property
            If m_Start_Time_DT.HasValue = True And Value.HasValue = False Then m_Start_Time_DT = Value : NotifyPropertyChanged("Start_Time_DT") : Exit Property
            If Value.HasValue = False OrElse m_Start_Time_DT.HasValue = False Then Exit Property
            If Not Value.Equals(m_Start_Time_DT) Then
                m_Start_Time_DT = Value
                NotifyPropertyChanged("Start_Time_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No value here means an open-ended price. LoadDefaults ranks such a price above any dated one
    ''' when it picks the default store.
    ''' </summary>
    Private m_End_Time_DT As Date?
    Public Property End_Time_DT() As Date?
        Get
            If m_End_Time_DT Is Nothing Then Return Nothing
            If Not m_End_Time_DT.HasValue Then Return Nothing
            Return CType(m_End_Time_DT, Date)
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue = True And m_End_Time_DT.HasValue = False Then m_End_Time_DT = Value : NotifyPropertyChanged("End_Time_DT") : Exit Property
            If m_End_Time_DT.HasValue = True And Value.HasValue = False Then m_End_Time_DT = Value : NotifyPropertyChanged("End_Time_DT") : Exit Property
            If Value.HasValue = False OrElse m_End_Time_DT.HasValue = False Then Exit Property
            If Not Value.Equals(m_End_Time_DT) Then
                m_End_Time_DT = Value
                NotifyPropertyChanged("End_Time_DT")
            End If
        End Set
    End Property

    Private m_Item_ID As Decimal?
    Public Property Item_ID() As Decimal?
        Get
            If m_Item_ID Is Nothing Then Return Nothing
            If Not m_Item_ID.HasValue Then Return Nothing
            Return CType(m_Item_ID, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Item_ID.HasValue = False Then m_Item_ID = Value : NotifyPropertyChanged("Item_ID") : Exit Property
            If m_Item_ID.HasValue = True And Value.HasValue = False Then m_Item_ID = Value : NotifyPropertyChanged("Item_ID") : Exit Property
            If Value.HasValue = False OrElse m_Item_ID.HasValue = False Then Exit Property
            If Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' AllStores reads 0 here as every store, and LoadDefaults writes the picked store here. An
    ''' Integer assigned to this Decimal? widens without loss.
    ''' </summary>
    Private m_Store_ID As Decimal?
    Public Property Store_ID() As Decimal?
        Get
            If m_Store_ID Is Nothing Then Return Nothing
            If Not m_Store_ID.HasValue Then Return Nothing
            Return CType(m_Store_ID, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Store_ID.HasValue = False Then m_Store_ID = Value : NotifyPropertyChanged("Store_ID") : Exit Property
            If m_Store_ID.HasValue = True And Value.HasValue = False Then m_Store_ID = Value : NotifyPropertyChanged("Store_ID") : Exit Property
            If Value.HasValue = False OrElse m_Store_ID.HasValue = False Then Exit Property
            If Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Private m_Mix_Match_ID As Decimal?
    Public Property Mix_Match_ID() As Decimal?
        Get
            If m_Mix_Match_ID Is Nothing Then Return Nothing
            If Not m_Mix_Match_ID.HasValue Then Return Nothing
            Return CType(m_Mix_Match_ID, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Mix_Match_ID.HasValue = False Then m_Mix_Match_ID = Value : NotifyPropertyChanged("Mix_Match_ID") : Exit Property
            If m_Mix_Match_ID.HasValue = True And Value.HasValue = False Then m_Mix_Match_ID = Value : NotifyPropertyChanged("Mix_Match_ID") : Exit Property
            If Value.HasValue = False OrElse m_Mix_Match_ID.HasValue = False Then Exit Property
            If Not Value.Equals(m_Mix_Match_ID) Then
                m_Mix_Match_ID = Value
                NotifyPropertyChanged("Mix_Match_ID")
            End If
        End Set
    End Property

    Private m_Promo_ID As Decimal?
    Public Property Promo_ID() As Decimal?
        Get
            If m_Promo_ID Is Nothing Then Return Nothing
            If Not m_Promo_ID.HasValue Then Return Nothing
            Return CType(m_Promo_ID, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Promo_ID.HasValue = False Then m_Promo_ID = Value : NotifyPropertyChanged("Promo_ID") : Exit Property
            If m_Promo_ID.HasValue = True And Value.HasValue = False Then m_Promo_ID = Value : NotifyPropertyChanged("Promo_ID") : Exit Property
            If Value.HasValue = False OrElse m_Promo_ID.HasValue = False Then Exit Property
            If Not Value.Equals(m_Promo_ID) Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            End If
        End Set
    End Property

    Private m_Creat_DT As Date?
    Public Property Creat_DT() As Date?
        Get
            If m_Creat_DT Is Nothing Then Return Nothing
            If Not m_Creat_DT.HasValue Then Return Nothing
            Return CType(m_Creat_DT, Date)
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue = True And m_Creat_DT.HasValue = False Then m_Creat_DT = Value : NotifyPropertyChanged("Creat_DT") : Exit Property
            If m_Creat_DT.HasValue = True And Value.HasValue = False Then m_Creat_DT = Value : NotifyPropertyChanged("Creat_DT") : Exit Property
            If Value.HasValue = False OrElse m_Creat_DT.HasValue = False Then Exit Property
            If Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Creat_BY) = True Then m_Creat_BY = Value : NotifyPropertyChanged("Creat_BY") : Exit Property
            If Not String.IsNullOrEmpty(m_Creat_BY) = True And String.IsNullOrEmpty(Value) = True Then m_Creat_BY = Value : NotifyPropertyChanged("Creat_BY") : Exit Property
            If String.IsNullOrEmpty(Value) = True OrElse String.IsNullOrEmpty(m_Creat_BY) = True Then Exit Property
            If Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Private m_Mod_DT As Date?
    Public Property Mod_DT() As Date?
        Get
            If m_Mod_DT Is Nothing Then Return Nothing
            If Not m_Mod_DT.HasValue Then Return Nothing
            Return CType(m_Mod_DT, Date)
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue = True And m_Mod_DT.HasValue = False Then m_Mod_DT = Value : NotifyPropertyChanged("Mod_DT") : Exit Property
            If m_Mod_DT.HasValue = True And Value.HasValue = False Then m_Mod_DT = Value : NotifyPropertyChanged("Mod_DT") : Exit Property
            If Value.HasValue = False OrElse m_Mod_DT.HasValue = False Then Exit Property
            If Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Mod_BY) = True Then m_Mod_BY = Value : NotifyPropertyChanged("Mod_BY") : Exit Property
            If Not String.IsNullOrEmpty(m_Mod_BY) = True And String.IsNullOrEmpty(Value) = True Then m_Mod_BY = Value : NotifyPropertyChanged("Mod_BY") : Exit Property
            If String.IsNullOrEmpty(Value) = True OrElse String.IsNullOrEmpty(m_Mod_BY) = True Then Exit Property
            If Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults writes Y here for a new price.
    ''' </summary>
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Activ_YN) = True Then m_Activ_YN = Value : NotifyPropertyChanged("Activ_YN") : Exit Property
            If Not String.IsNullOrEmpty(m_Activ_YN) = True And String.IsNullOrEmpty(Value) = True Then m_Activ_YN = Value : NotifyPropertyChanged("Activ_YN") : Exit Property
            If String.IsNullOrEmpty(Value) = True OrElse String.IsNullOrEmpty(m_Activ_YN) = True Then Exit Property
            If Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Private m_Promo_Name_TX As String
    Public Property Promo_Name_TX() As String
        Get
            Return m_Promo_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Promo_Name_TX) = True Then m_Promo_Name_TX = Value : NotifyPropertyChanged("Promo_Name_TX") : Exit Property
            If Not String.IsNullOrEmpty(m_Promo_Name_TX) = True And String.IsNullOrEmpty(Value) = True Then m_Promo_Name_TX = Value : NotifyPropertyChanged("Promo_Name_TX") : Exit Property
            If String.IsNullOrEmpty(Value) = True OrElse String.IsNullOrEmpty(m_Promo_Name_TX) = True Then Exit Property
            If Not Value.Equals(m_Promo_Name_TX) Then
                m_Promo_Name_TX = Value
                NotifyPropertyChanged("Promo_Name_TX")
            End If
        End Set
    End Property

    Private m_Part_ID As Decimal?
    Public Property Part_ID() As Decimal?
        Get
            If m_Part_ID Is Nothing Then Return Nothing
            If Not m_Part_ID.HasValue Then Return Nothing
            Return CType(m_Part_ID, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Part_ID.HasValue = False Then m_Part_ID = Value : NotifyPropertyChanged("Part_ID") : Exit Property
            If m_Part_ID.HasValue = True And Value.HasValue = False Then m_Part_ID = Value : NotifyPropertyChanged("Part_ID") : Exit Property
            If Value.HasValue = False OrElse m_Part_ID.HasValue = False Then Exit Property
            If Not Value.Equals(m_Part_ID) Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            End If
        End Set
    End Property

    Private m_Ref_Discount_CD As String
    Public Property Ref_Discount_CD() As String
        Get
            Return m_Ref_Discount_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Ref_Discount_CD) = True Then m_Ref_Discount_CD = Value : NotifyPropertyChanged("Ref_Discount_CD") : Exit Property
            If Not String.IsNullOrEmpty(m_Ref_Discount_CD) = True And String.IsNullOrEmpty(Value) = True Then m_Ref_Discount_CD = Value : NotifyPropertyChanged("Ref_Discount_CD") : Exit Property
            If String.IsNullOrEmpty(Value) = True OrElse String.IsNullOrEmpty(m_Ref_Discount_CD) = True Then Exit Property
            If Not Value.Equals(m_Ref_Discount_CD) Then
                m_Ref_Discount_CD = Value
                NotifyPropertyChanged("Ref_Discount_CD")
            End If
        End Set
    End Property

    Private m_Max_Discount_NR As Decimal?
    Public Property Max_Discount_NR() As Decimal?
        Get
            If m_Max_Discount_NR Is Nothing Then Return Nothing
            If Not m_Max_Discount_NR.HasValue Then Return Nothing
            Return CType(m_Max_Discount_NR, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Max_Discount_NR.HasValue = False Then m_Max_Discount_NR = Value : NotifyPropertyChanged("Max_Discount_NR") : Exit Property
            If m_Max_Discount_NR.HasValue = True And Value.HasValue = False Then m_Max_Discount_NR = Value : NotifyPropertyChanged("Max_Discount_NR") : Exit Property
            If Value.HasValue = False OrElse m_Max_Discount_NR.HasValue = False Then Exit Property
            If Not Value.Equals(m_Max_Discount_NR) Then
                m_Max_Discount_NR = Value
                NotifyPropertyChanged("Max_Discount_NR")
            End If
        End Set
    End Property

    Private m_Ref_Cust_Group_ID As Decimal?
    Public Property Ref_Cust_Group_ID() As Decimal?
        Get
            If m_Ref_Cust_Group_ID Is Nothing Then Return Nothing
            If Not m_Ref_Cust_Group_ID.HasValue Then Return Nothing
            Return CType(m_Ref_Cust_Group_ID, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Ref_Cust_Group_ID.HasValue = False Then m_Ref_Cust_Group_ID = Value : NotifyPropertyChanged("Ref_Cust_Group_ID") : Exit Property
            If m_Ref_Cust_Group_ID.HasValue = True And Value.HasValue = False Then m_Ref_Cust_Group_ID = Value : NotifyPropertyChanged("Ref_Cust_Group_ID") : Exit Property
            If Value.HasValue = False OrElse m_Ref_Cust_Group_ID.HasValue = False Then Exit Property
            If Not Value.Equals(m_Ref_Cust_Group_ID) Then
                m_Ref_Cust_Group_ID = Value
                NotifyPropertyChanged("Ref_Cust_Group_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any non-empty text here makes RegPriceCalcPrice show Calculated Price and makes its setter
    ''' store 0 in Amnt_NR.
    ''' </summary>
    Private m_Formula_TX As String
    Public Property Formula_TX() As String
        Get
            Return m_Formula_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Formula_TX) = True Then m_Formula_TX = Value : NotifyPropertyChanged("Formula_TX") : Exit Property
            If Not String.IsNullOrEmpty(m_Formula_TX) = True And String.IsNullOrEmpty(Value) = True Then m_Formula_TX = Value : NotifyPropertyChanged("Formula_TX") : Exit Property
            If String.IsNullOrEmpty(Value) = True OrElse String.IsNullOrEmpty(m_Formula_TX) = True Then Exit Property
            If Not Value.Equals(m_Formula_TX) Then
                m_Formula_TX = Value
                NotifyPropertyChanged("Formula_TX")
            End If
        End Set
    End Property

    Private m_Qualify_Qty_NR As Decimal?
    Public Property Qualify_Qty_NR() As Decimal?
        Get
            If m_Qualify_Qty_NR Is Nothing Then Return Nothing
            If Not m_Qualify_Qty_NR.HasValue Then Return Nothing
            Return CType(m_Qualify_Qty_NR, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue = True And m_Qualify_Qty_NR.HasValue = False Then m_Qualify_Qty_NR = Value : NotifyPropertyChanged("Qualify_Qty_NR") : Exit Property
            If m_Qualify_Qty_NR.HasValue = True And Value.HasValue = False Then m_Qualify_Qty_NR = Value : NotifyPropertyChanged("Qualify_Qty_NR") : Exit Property
            If Value.HasValue = False OrElse m_Qualify_Qty_NR.HasValue = False Then Exit Property
            If Not Value.Equals(m_Qualify_Qty_NR) Then
                m_Qualify_Qty_NR = Value
                NotifyPropertyChanged("Qualify_Qty_NR")
            End If
        End Set
    End Property

#End Region


#Region "  Retrieve Only Properties  "

    ''' <summary>
    ''' Only AcceptChanges writes the Org fields. Each Original property returns Nothing until the
    ''' first accept, then the value at the last accept. LoadDataFromDto triggers an accept when
    ''' Accept is True, while edits and CancelEdit leave these fields alone.
    ''' </summary>
    Private m_OrgPrice_ID As Decimal?
    Public ReadOnly Property OriginalPrice_ID() As Decimal?
        Get
            Return m_OrgPrice_ID
        End Get
    End Property

    Private m_OrgAmnt_NR As Decimal?
    Public ReadOnly Property OriginalAmnt_NR() As Decimal?
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    Private m_OrgRef_Price_CD As String
    Public ReadOnly Property OriginalRef_Price_CD() As String
        Get
            Return m_OrgRef_Price_CD
        End Get
    End Property

    Private m_OrgStart_Time_DT As Date?
    Public ReadOnly Property OriginalStart_Time_DT() As Date?
        Get
            Return m_OrgStart_Time_DT
        End Get
    End Property

    Private m_OrgEnd_Time_DT As Date?
    Public ReadOnly Property OriginalEnd_Time_DT() As Date?
        Get
            Return m_OrgEnd_Time_DT
        End Get
    End Property

    Private m_OrgItem_ID As Decimal?
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Private m_OrgStore_ID As Decimal?
    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Private m_OrgMix_Match_ID As Decimal?
    Public ReadOnly Property OriginalMix_Match_ID() As Decimal?
        Get
            Return m_OrgMix_Match_ID
        End Get
    End Property

    Private m_OrgPromo_ID As Decimal?
    Public ReadOnly Property OriginalPromo_ID() As Decimal?
        Get
            Return m_OrgPromo_ID
        End Get
    End Property

    Private m_OrgCreat_DT As Date?
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Private m_OrgMod_DT As Date?
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Private m_OrgPromo_Name_TX As String
    Public ReadOnly Property OriginalPromo_Name_TX() As String
        Get
            Return m_OrgPromo_Name_TX
        End Get
    End Property

    Private m_OrgPart_ID As Decimal?
    Public ReadOnly Property OriginalPart_ID() As Decimal?
        Get
            Return m_OrgPart_ID
        End Get
    End Property

    Private m_OrgRef_Discount_CD As String
    Public ReadOnly Property OriginalRef_Discount_CD() As String
        Get
            Return m_OrgRef_Discount_CD
        End Get
    End Property

    Private m_OrgMax_Discount_NR As Decimal?
    Public ReadOnly Property OriginalMax_Discount_NR() As Decimal?
        Get
            Return m_OrgMax_Discount_NR
        End Get
    End Property

    Private m_OrgRef_Cust_Group_ID As Decimal?
    Public ReadOnly Property OriginalRef_Cust_Group_ID() As Decimal?
        Get
            Return m_OrgRef_Cust_Group_ID
        End Get
    End Property

    Private m_OrgFormula_TX As String
    Public ReadOnly Property OriginalFormula_TX() As String
        Get
            Return m_OrgFormula_TX
        End Get
    End Property

    Private m_OrgQualify_Qty_NR As Decimal?
    Public ReadOnly Property OriginalQualify_Qty_NR() As Decimal?
        Get
            Return m_OrgQualify_Qty_NR
        End Get
    End Property

#End Region

#Region " BaseBizDataObject Implementation "

    ''' <summary>
    ''' Boxes Price_ID, so a price with no ID gives Nothing. A clone from GetClone reports the same
    ''' key as its source.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Me.Price_ID
        End Get
    End Property

#End Region

#Region "  Load Data and Get Dto Methods  "


    ''' <summary>
    ''' Loads and accepts in one step, so after this call the Original properties equal the loaded
    ''' values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoPrice)

        LoadDataFromDto(dto, True)

    End Sub

    ''' <summary>
    ''' With Accept False, the Original properties keep the values from the last accept.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoPrice, ByVal Accept As Boolean)

        ' The property sets sit between StartDataLoad and EndDataLoad, and EndDataLoad runs before
        ' AcceptChanges and before the child dtos load.
        StartDataLoad()
        ' Stored before the sets, so this dto is the one held while the child dtos load at the
        ' end.
        m_Dto = dto

        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' Values go through the setters, so the empty-value rules apply. A dto with no amount
        ' clears an existing amount of 10, but an empty Creat_BY leaves a current Nothing as
        ' Nothing.
        Me.Price_ID = dto.Price_ID
        Me.Amnt_NR = dto.Amnt_NR
        Me.Ref_Price_CD = dto.Ref_Price_CD
        Me.Start_Time_DT = dto.Start_Time_DT
        Me.End_Time_DT = dto.End_Time_DT
        Me.Item_ID = dto.Item_ID
        Me.Store_ID = dto.Store_ID
        Me.Mix_Match_ID = dto.Mix_Match_ID
        Me.Promo_ID = dto.Promo_ID
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Promo_Name_TX = dto.Promo_Name_TX
        Me.Part_ID = dto.Part_ID
        Me.Ref_Discount_CD = dto.Ref_Discount_CD
        Me.Max_Discount_NR = dto.Max_Discount_NR
        Me.Ref_Cust_Group_ID = dto.Ref_Cust_Group_ID
        Me.Formula_TX = dto.Formula_TX
        Me.Qualify_Qty_NR = dto.Qualify_Qty_NR

        EndDataLoad()
        If Accept = True Then Me.AcceptChanges()

        ' Child dtos load after the accept step and outside the StartDataLoad bracket.
        Call LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a fresh dtoPrice on every call and points m_Dto at it. Changes made to a dto returned
    ''' earlier are not seen here.
    ''' </summary>
    Public Function GetDto() As dtoPrice

        m_Dto = New dtoPrice
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes precedence. An inserted object goes out with IsInserted set and
        ' HasChanges left as the new dto has it. Otherwise HasChanges is set only when the object
        ' has changes. For example, a new price edited twice still goes out as an insert.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then m_Dto.HasChanges = True
        End If
        ' Values are read through the getters and strings pass as stored, so a Nothing code stays
        ' Nothing in the dto.
        m_Dto.Price_ID = Me.Price_ID
        m_Dto.Amnt_NR = Me.Amnt_NR
        m_Dto.Ref_Price_CD = Me.Ref_Price_CD
        m_Dto.Start_Time_DT = Me.Start_Time_DT
        m_Dto.End_Time_DT = Me.End_Time_DT
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Mix_Match_ID = Me.Mix_Match_ID
        m_Dto.Promo_ID = Me.Promo_ID
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Promo_Name_TX = Me.Promo_Name_TX
        m_Dto.Part_ID = Me.Part_ID
        m_Dto.Ref_Discount_CD = Me.Ref_Discount_CD
        m_Dto.Max_Discount_NR = Me.Max_Discount_NR
        m_Dto.Ref_Cust_Group_ID = Me.Ref_Cust_Group_ID
        m_Dto.Formula_TX = Me.Formula_TX
        m_Dto.Qualify_Qty_NR = Me.Qualify_Qty_NR

        ' Child dtos are gathered after this object's own fields, into the same m_Dto.
        Call GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Makes a detached copy with a new DtoGUID and no ParentList, while Price_ID is copied so both
    ''' objects share a key. IsDeleted, the Original values and the five extra fields are not
    ''' copied. Values go through the setters after the constructor's LoadNew. A Nothing source
    ''' value clears what LoadNew left, but an empty string source cannot replace a Nothing.
    ''' </summary>
    Public Function GetClone() As Price
        Return (New Price With {.DtoGUID = Guid.NewGuid,
                .Price_ID = Me.Price_ID,
                .Amnt_NR = Me.Amnt_NR,
                .Ref_Price_CD = Me.Ref_Price_CD,
                .Start_Time_DT = Me.Start_Time_DT,
                .End_Time_DT = Me.End_Time_DT,
                .Item_ID = Me.Item_ID,
                .Store_ID = Me.Store_ID,
                .Mix_Match_ID = Me.Mix_Match_ID,
                .Promo_ID = Me.Promo_ID,
                .Creat_DT = Me.Creat_DT,
                .Creat_BY = Me.Creat_BY,
                .Mod_DT = Me.Mod_DT,
                .Mod_BY = Me.Mod_BY,
                .Activ_YN = Me.Activ_YN,
                .Promo_Name_TX = Me.Promo_Name_TX,
                .Part_ID = Me.Part_ID,
                .Ref_Discount_CD = Me.Ref_Discount_CD,
                .Max_Discount_NR = Me.Max_Discount_NR,
                .Ref_Cust_Group_ID = Me.Ref_Cust_Group_ID,
                .Formula_TX = Me.Formula_TX,
                .Qualify_Qty_NR = Me.Qualify_Qty_NR})
    End Function

#End Region

End Class
