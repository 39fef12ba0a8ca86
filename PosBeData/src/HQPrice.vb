' Holds one price row as a bindable business object: twenty nullable or string fields, each
' exposed through a property whose setter stores a new value and calls NotifyPropertyChanged only
' when the value really differs. Three copies of the fields are kept: the current values, an
' original snapshot taken by AcceptChanges and read through the Original properties, and an edit
' snapshot taken by BeginEdit that CancelEdit restores. Data comes in through LoadDataFromDto,
' which runs the setters between StartDataLoad and EndDataLoad and by default then accepts. Data
' goes out through GetDto, which builds a fresh dtoHQPrice carrying insert or change flags. A
' rollback restores values only if BeginEdit came first, and GetClone copies the current values
' into a new object with its own DtoGUID.
Imports System.Collections.ObjectModel
Imports GalriVik
Imports PosCommon


    
Partial Public Class HQPrice
    Inherits BaseBizDataObject

    Private _EndDateOnlyHasChanged As Boolean
    ''' <summary>
    ''' Plain read/write flag that starts False. No setter, load step or edit method in this class
    ''' touches it, so it holds whatever a caller last assigned.
    ''' </summary>
    Public Property EndDateOnlyHasChanged As Boolean
    Get
        Return _EndDateOnlyHasChanged
    End Get
    Set(value As Boolean)
        _EndDateOnlyHasChanged = value
    End Set
End Property
    #Region "New"

    ''' <summary>
    ''' After the base constructor this calls LoadNew. In GetClone, any defaults LoadNew applies are
    ''' therefore already in place before the object initializer runs its setters.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        LoadNew()
    End Sub

    ''' <summary>
    ''' Builds an instance straight from twenty column values. It writes the backing fields
    ''' directly, so no NotifyPropertyChanged fires and LoadNew is not called. The Original and edit
    ''' snapshots stay Nothing until AcceptChanges or BeginEdit copies them. Unlike the property
    ''' setters, this stores an empty string exactly as given.
    ''' </summary>
    Public Sub New(
                   ByVal nPrice_ID As System.Nullable(Of Decimal), _
                   ByVal nAmnt_NR As System.Nullable(Of Decimal), _
                   ByVal nRef_Price_CD As String, _
                   ByVal nStart_Time_DT As System.Nullable(Of DateTime), _
                   ByVal nEnd_Time_DT As System.Nullable(Of DateTime), _
                   ByVal nItem_ID As System.Nullable(Of Decimal), _
                   ByVal nStore_ID As System.Nullable(Of Decimal), _
                   ByVal nMix_Match_ID As System.Nullable(Of Decimal), _
                   ByVal nPromo_ID As System.Nullable(Of Decimal), _
                   ByVal nCreat_DT As System.Nullable(Of DateTime), _
                   ByVal nCreat_BY As String, _
                   ByVal nMod_DT As System.Nullable(Of DateTime), _
                   ByVal nMod_BY As String, _
                   ByVal nActiv_YN As String, _
                   ByVal nPart_ID As System.Nullable(Of Decimal), _
                   ByVal nRef_Discount_CD As String, _
                   ByVal nMax_Discount_NR As System.Nullable(Of Decimal), _
                   ByVal nRef_Cust_Group_ID As System.Nullable(Of Decimal), _
                   ByVal nFormula_TX As String, _
                   ByVal nQualify_Qty_NR As System.Nullable(Of Decimal))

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
        m_Part_ID = nPart_ID
        m_Ref_Discount_CD = nRef_Discount_CD
        m_Max_Discount_NR = nMax_Discount_NR
        m_Ref_Cust_Group_ID = nRef_Cust_Group_ID
        m_Formula_TX = nFormula_TX
        m_Qualify_Qty_NR = nQualify_Qty_NR
    End Sub

#End Region ' New


    ''' <summary>
    ''' Collection that holds this object, if any. CancelEdit uses it to drop a new, cancelled
    ''' object from its list. It is declared Friend, so code in the same assembly can set it without
    ''' going through the property.
    ''' </summary>
    Friend m_ParentList As HQPriceCollection

    Public Property ParentList As HQPriceCollection
        Get
            Return m_ParentList
        End Get
        Set(value As HQPriceCollection)
            m_ParentList = value
        End Set
    End Property

    #Region "Managed Properties"

    ''' <summary>
    ''' Identifier carried to and from the DTO. LoadDataFromDto copies it in, GetDto copies it out,
    ''' and GetClone gives each copy a fresh Guid so the copies can be told apart.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The DTO last loaded or built. GetDto replaces it with a new dtoHQPrice on every call.
    ''' </summary>
    Private m_Dto As dtoHQPrice

    ''' <summary>
    ''' Current values, read and written by the public properties. The parameterised constructor and
    ''' CancelEdit write these fields directly, which skips the change test and notification.
    ''' </summary>
    Private m_Price_ID As Decimal?
    Private m_Amnt_NR As Decimal?
    Private m_Ref_Price_CD As String
    Private m_Start_Time_DT As DateTime?
    Private m_End_Time_DT As DateTime?
    Private m_Item_ID As Decimal?
    Private m_Store_ID As Decimal?
    Private m_Mix_Match_ID As Decimal?
    Private m_Promo_ID As Decimal?
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Part_ID As Decimal?
    Private m_Ref_Discount_CD As String
    Private m_Max_Discount_NR As Decimal?
    Private m_Ref_Cust_Group_ID As Decimal?
    Private m_Formula_TX As String
    Private m_Qualify_Qty_NR As Decimal?

#End Region

    #Region "Original and Undo/Redo Properties"

    ''' <summary>
    ''' Original snapshot, set only by AcceptChanges and read through the Original properties. It
    ''' holds the values as of the last accept, and every field is Nothing before the first accept.
    ''' </summary>
    Private m_OrgPrice_ID As System.Nullable(Of Decimal)
    Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
    Private m_OrgRef_Price_CD As String
    Private m_OrgStart_Time_DT As System.Nullable(Of Date)
    Private m_OrgEnd_Time_DT As System.Nullable(Of Date)
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgMix_Match_ID As System.Nullable(Of Decimal)
    Private m_OrgPromo_ID As System.Nullable(Of Decimal)
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgPart_ID As System.Nullable(Of Decimal)
    Private m_OrgRef_Discount_CD As String
    Private m_OrgMax_Discount_NR As System.Nullable(Of Decimal)
    Private m_OrgRef_Cust_Group_ID As System.Nullable(Of Decimal)
    Private m_OrgFormula_TX As String
    Private m_OrgQualify_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Edit snapshot, filled by the first BeginEdit of an edit and copied back by CancelEdit.
    ''' </summary>
    Private m_OldPrice_ID As System.Nullable(Of Decimal)
    Private m_OldAmnt_NR As System.Nullable(Of Decimal)
    Private m_OldRef_Price_CD As String
    Private m_OldStart_Time_DT As System.Nullable(Of Date)
    Private m_OldEnd_Time_DT As System.Nullable(Of Date)
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldMix_Match_ID As System.Nullable(Of Decimal)
    Private m_OldPromo_ID As System.Nullable(Of Decimal)
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldPart_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Discount_CD As String
    Private m_OldMax_Discount_NR As System.Nullable(Of Decimal)
    Private m_OldRef_Cust_Group_ID As System.Nullable(Of Decimal)
    Private m_OldFormula_TX As String
    Private m_OldQualify_Qty_NR As System.Nullable(Of Decimal)
#End Region

#Region "Cancel Edit, Accept Changes"

    ''' <summary>
    ''' Copies every current value into the original snapshot, then runs the base AcceptChanges.
    ''' Example: Amnt_NR loaded as 10 and then set to 12 reports OriginalAmnt_NR 10 until this runs,
    ''' and 12 afterwards.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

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
        m_OrgPart_ID = m_Part_ID
        m_OrgRef_Discount_CD = m_Ref_Discount_CD
        m_OrgMax_Discount_NR = m_Max_Discount_NR
        m_OrgRef_Cust_Group_ID = m_Ref_Cust_Group_ID
        m_OrgFormula_TX = m_Formula_TX
        m_OrgQualify_Qty_NR = m_Qualify_Qty_NR

        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Saves the edit snapshot only when no edit is open. Repeated BeginEdit calls keep the values
    ''' from the first call, so a later CancelEdit rolls back to that point, not to the most recent
    ''' BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then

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
            m_OldPart_ID = m_Part_ID
            m_OldRef_Discount_CD = m_Ref_Discount_CD
            m_OldMax_Discount_NR = m_Max_Discount_NR
            m_OldRef_Cust_Group_ID = m_Ref_Cust_Group_ID
            m_OldFormula_TX = m_Formula_TX
            m_OldQualify_Qty_NR = m_Qualify_Qty_NR
        End If
        ' Set on every call. This is the flag CancelEdit checks before restoring.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back to the BeginEdit snapshot by writing the fields directly, so no
    ''' NotifyPropertyChanged fires for restored values. If BeginEdit was never called, nothing is
    ''' restored.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then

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
            m_Part_ID = m_OldPart_ID
            m_Ref_Discount_CD = m_OldRef_Discount_CD
            m_Max_Discount_NR = m_OldMax_Discount_NR
            m_Ref_Cust_Group_ID = m_OldRef_Cust_Group_ID
            m_Formula_TX = m_OldFormula_TX
            m_Qualify_Qty_NR = m_OldQualify_Qty_NR
        End If

        ' This check runs whether or not an edit was open. A new object that sits in a parent list
        ' is removed from it on cancel, so an added and then abandoned row leaves the collection.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' The cast treats the parent list as a Collection(Of HQPrice) and calls its Remove,
            ' which takes out the first item equal to this object. If the object is not in the
            ' list, Remove returns False and the list is unchanged.
            CType(m_ParentList, Collection(Of HQPrice)).Remove(Me)
        End If

        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

#End Region

#Region "Public Properties"

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

''' <summary>
''' The getter returns Nothing when empty and the stored value otherwise. The setter stores and
''' notifies in three cases only: Nothing to a value, a value to Nothing, or a value to a different
''' value; Nothing over Nothing does nothing. Decimal equality is numeric, so assigning 5.0 over a
''' stored 5.00 is no change: the field keeps 5.00 and nothing is raised.
''' </summary>
Public Property Price_ID() As System.Nullable(Of Decimal)
    Get
        If Not m_Price_ID.HasValue Then
            Return Nothing
        Else
            Return CDec(m_Price_ID.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))

        If value.HasValue And Not m_Price_ID.HasValue Then

            m_Price_ID = value
            NotifyPropertyChanged("Price_ID")
        ElseIf m_Price_ID.HasValue And Not value.HasValue Then

            m_Price_ID = value
            NotifyPropertyChanged("Price_ID")
        ElseIf value.HasValue AndAlso m_Price_ID.HasValue AndAlso Not value.Equals(m_Price_ID) Then

            m_Price_ID = value
            NotifyPropertyChanged("Price_ID")
        End If

    End Set
End Property

''' <summary>
''' Same change test as Price_ID. Zero is a value, not Nothing, so going from Nothing to 0 stores
''' and notifies.
''' </summary>
Public Property Amnt_NR() As System.Nullable(Of Decimal)
    Get
        If Not m_Amnt_NR.HasValue Then
            Return Nothing
        Else
            Return CDec(m_Amnt_NR.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))

        If value.HasValue And Not m_Amnt_NR.HasValue Then

            m_Amnt_NR = value
            NotifyPropertyChanged("Amnt_NR")
        ElseIf m_Amnt_NR.HasValue And Not value.HasValue Then

            m_Amnt_NR = value
            NotifyPropertyChanged("Amnt_NR")
        ElseIf value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not value.Equals(m_Amnt_NR) Then

            m_Amnt_NR = value
            NotifyPropertyChanged("Amnt_NR")
        End If

    End Set
End Property

''' <summary>
''' The string setter treats Nothing and the empty string alike, so switching between the two
''' matches no case. Assigning "" over Nothing keeps Nothing, and the reverse keeps "", with no
''' notification. Clearing a filled value stores whichever of the two was passed. Other comparisons
''' are ordinal and case-sensitive, so "abc" over "ABC" stores and notifies.
''' </summary>
Public Property Ref_Price_CD() As String
    Get
        Return m_Ref_Price_CD
    End Get
    Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Price_CD) Then

            m_Ref_Price_CD = value
            NotifyPropertyChanged("Ref_Price_CD")

        ElseIf Not String.IsNullOrEmpty(m_Ref_Price_CD) And String.IsNullOrEmpty(value) Then

            m_Ref_Price_CD = value
            NotifyPropertyChanged("Ref_Price_CD")

        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Price_CD) AndAlso Not value.Equals(m_Ref_Price_CD) Then

            m_Ref_Price_CD = value
            NotifyPropertyChanged("Ref_Price_CD")
        End If

    End Set
End Property

''' <summary>
''' DateTime equality compares ticks only. A value that differs just in Kind, with the same ticks,
''' is therefore not treated as a change and keeps the stored Kind.
''' </summary>
Public Property Start_Time_DT() As System.Nullable(Of DateTime)
    Get
        If Not m_Start_Time_DT.HasValue Then
            Return Nothing
        Else
            Return CDate(m_Start_Time_DT.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of DateTime))

        If value.HasValue And Not m_Start_Time_DT.HasValue Then

            m_Start_Time_DT = value
            NotifyPropertyChanged("Start_Time_DT")
        ElseIf m_Start_Time_DT.HasValue And Not value.HasValue Then

            m_Start_Time_DT = value
            NotifyPropertyChanged("Start_Time_DT")
        ElseIf value.HasValue AndAlso m_Start_Time_DT.HasValue AndAlso Not value.Equals(m_Start_Time_DT) Then

            m_Start_Time_DT = value
            NotifyPropertyChanged("Start_Time_DT")
        End If

    End Set
End Property

''' <summary>
''' Same change test as Start_Time_DT. Nothing here checks End_Time_DT against Start_Time_DT, so an
''' end before the start is stored as given.
''' </summary>
Public Property End_Time_DT() As System.Nullable(Of DateTime)
    Get
        If Not m_End_Time_DT.HasValue Then
            Return Nothing
        Else
            Return CDate(m_End_Time_DT.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of DateTime))

        If value.HasValue And Not m_End_Time_DT.HasValue Then

            m_End_Time_DT = value
            NotifyPropertyChanged("End_Time_DT")
        ElseIf m_End_Time_DT.HasValue And Not value.HasValue Then

            m_End_Time_DT = value
            NotifyPropertyChanged("End_Time_DT")
        ElseIf value.HasValue AndAlso m_End_Time_DT.HasValue AndAlso Not value.Equals(m_End_Time_DT) Then

            m_End_Time_DT = value
            NotifyPropertyChanged("End_Time_DT")
        End If

    End Set
End Property

''' <summary>
''' Same three-case change test as Price_ID, also used by Store_ID, Mix_Match_ID and Promo_ID below.
''' </summary>
Public Property Item_ID() As System.Nullable(Of Decimal)
    Get
        If Not m_Item_ID.HasValue Then
            Return Nothing
        Else
            Return CDec(m_Item_ID.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))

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

Public Property Store_ID() As System.Nullable(Of Decimal)
    Get
        If Not m_Store_ID.HasValue Then
            Return Nothing
        Else
            Return CDec(m_Store_ID.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))

        If value.HasValue And Not m_Store_ID.HasValue Then

            m_Store_ID = value
            NotifyPropertyChanged("Store_ID")
        ElseIf m_Store_ID.HasValue And Not value.HasValue Then

            m_Store_ID = value
            NotifyPropertyChanged("Store_ID")
        ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then

            m_Store_ID = value
            NotifyPropertyChanged("Store_ID")
        End If

    End Set
End Property

Public Property Mix_Match_ID() As System.Nullable(Of Decimal)
    Get
        If Not m_Mix_Match_ID.HasValue Then
            Return Nothing
        Else
            Return CDec(m_Mix_Match_ID.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))

        If value.HasValue And Not m_Mix_Match_ID.HasValue Then

            m_Mix_Match_ID = value
            NotifyPropertyChanged("Mix_Match_ID")
        ElseIf m_Mix_Match_ID.HasValue And Not value.HasValue Then

            m_Mix_Match_ID = value
            NotifyPropertyChanged("Mix_Match_ID")
        ElseIf value.HasValue AndAlso m_Mix_Match_ID.HasValue AndAlso Not value.Equals(m_Mix_Match_ID) Then

            m_Mix_Match_ID = value
            NotifyPropertyChanged("Mix_Match_ID")
        End If

    End Set
End Property

Public Property Promo_ID() As System.Nullable(Of Decimal)
    Get
        If Not m_Promo_ID.HasValue Then
            Return Nothing
        Else
            Return CDec(m_Promo_ID.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))

        If value.HasValue And Not m_Promo_ID.HasValue Then

            m_Promo_ID = value
            NotifyPropertyChanged("Promo_ID")
        ElseIf m_Promo_ID.HasValue And Not value.HasValue Then

            m_Promo_ID = value
            NotifyPropertyChanged("Promo_ID")
        ElseIf value.HasValue AndAlso m_Promo_ID.HasValue AndAlso Not value.Equals(m_Promo_ID) Then

            m_Promo_ID = value
            NotifyPropertyChanged("Promo_ID")
        End If

    End Set
End Property

''' <summary>
''' GetClone copies this field, so a clone keeps the source's creation stamp and Creat_BY rather
''' than getting new ones.
''' </summary>
Public Property Creat_DT() As System.Nullable(Of DateTime)
    Get
        If Not m_Creat_DT.HasValue Then
            Return Nothing
        Else
            Return CDate(m_Creat_DT.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of DateTime))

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
''' Same Nothing-versus-empty handling as Ref_Price_CD.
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
''' No other setter here updates this field, so changing other fields leaves the modification stamp
''' as it was.
''' </summary>
Public Property Mod_DT() As System.Nullable(Of DateTime)
    Get
        If Not m_Mod_DT.HasValue Then
            Return Nothing
        Else
            Return CDate(m_Mod_DT.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of DateTime))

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
''' Nothing limits the flag's content: any non-empty string that differs from the current one is
''' stored and notified.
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

Public Property Part_ID() As System.Nullable(Of Decimal)
    Get
        If Not m_Part_ID.HasValue Then
            Return Nothing
        Else
            Return CDec(m_Part_ID.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))

        If value.HasValue And Not m_Part_ID.HasValue Then

            m_Part_ID = value
            NotifyPropertyChanged("Part_ID")
        ElseIf m_Part_ID.HasValue And Not value.HasValue Then

            m_Part_ID = value
            NotifyPropertyChanged("Part_ID")
        ElseIf value.HasValue AndAlso m_Part_ID.HasValue AndAlso Not value.Equals(m_Part_ID) Then

            m_Part_ID = value
            NotifyPropertyChanged("Part_ID")
        End If

    End Set
End Property

Public Property Ref_Discount_CD() As String
    Get
        Return m_Ref_Discount_CD
    End Get
    Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Discount_CD) Then

            m_Ref_Discount_CD = value
            NotifyPropertyChanged("Ref_Discount_CD")

        ElseIf Not String.IsNullOrEmpty(m_Ref_Discount_CD) And String.IsNullOrEmpty(value) Then

            m_Ref_Discount_CD = value
            NotifyPropertyChanged("Ref_Discount_CD")

        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Discount_CD) AndAlso Not value.Equals(m_Ref_Discount_CD) Then

            m_Ref_Discount_CD = value
            NotifyPropertyChanged("Ref_Discount_CD")
        End If

    End Set
End Property

''' <summary>
''' No range check is applied, so a zero or negative maximum is stored like any other value.
''' </summary>
Public Property Max_Discount_NR() As System.Nullable(Of Decimal)
    Get
        If Not m_Max_Discount_NR.HasValue Then
            Return Nothing
        Else
            Return CDec(m_Max_Discount_NR.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))

        If value.HasValue And Not m_Max_Discount_NR.HasValue Then

            m_Max_Discount_NR = value
            NotifyPropertyChanged("Max_Discount_NR")
        ElseIf m_Max_Discount_NR.HasValue And Not value.HasValue Then

            m_Max_Discount_NR = value
            NotifyPropertyChanged("Max_Discount_NR")
        ElseIf value.HasValue AndAlso m_Max_Discount_NR.HasValue AndAlso Not value.Equals(m_Max_Discount_NR) Then

            m_Max_Discount_NR = value
            NotifyPropertyChanged("Max_Discount_NR")
        End If

    End Set
End Property

Public Property Ref_Cust_Group_ID() As System.Nullable(Of Decimal)
    Get
        If Not m_Ref_Cust_Group_ID.HasValue Then
            Return Nothing
        Else
            Return CDec(m_Ref_Cust_Group_ID.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))

        If value.HasValue And Not m_Ref_Cust_Group_ID.HasValue Then

            m_Ref_Cust_Group_ID = value
            NotifyPropertyChanged("Ref_Cust_Group_ID")
        ElseIf m_Ref_Cust_Group_ID.HasValue And Not value.HasValue Then

            m_Ref_Cust_Group_ID = value
            NotifyPropertyChanged("Ref_Cust_Group_ID")
        ElseIf value.HasValue AndAlso m_Ref_Cust_Group_ID.HasValue AndAlso Not value.Equals(m_Ref_Cust_Group_ID) Then

            m_Ref_Cust_Group_ID = value
            NotifyPropertyChanged("Ref_Cust_Group_ID")
        End If

    End Set
End Property

''' <summary>
''' The formula text is stored as given; nothing in this class parses or validates it.
''' </summary>
Public Property Formula_TX() As String
    Get
        Return m_Formula_TX
    End Get
    Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Formula_TX) Then

            m_Formula_TX = value
            NotifyPropertyChanged("Formula_TX")

        ElseIf Not String.IsNullOrEmpty(m_Formula_TX) And String.IsNullOrEmpty(value) Then

            m_Formula_TX = value
            NotifyPropertyChanged("Formula_TX")

        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Formula_TX) AndAlso Not value.Equals(m_Formula_TX) Then

            m_Formula_TX = value
            NotifyPropertyChanged("Formula_TX")
        End If

    End Set
End Property

''' <summary>
''' Same change test as Price_ID.
''' </summary>
Public Property Qualify_Qty_NR() As System.Nullable(Of Decimal)
    Get
        If Not m_Qualify_Qty_NR.HasValue Then
            Return Nothing
        Else
            Return CDec(m_Qualify_Qty_NR.Value)
        End If
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))

        If value.HasValue And Not m_Qualify_Qty_NR.HasValue Then

            m_Qualify_Qty_NR = value
            NotifyPropertyChanged("Qualify_Qty_NR")
        ElseIf m_Qualify_Qty_NR.HasValue And Not value.HasValue Then

            m_Qualify_Qty_NR = value
            NotifyPropertyChanged("Qualify_Qty_NR")
        ElseIf value.HasValue AndAlso m_Qualify_Qty_NR.HasValue AndAlso Not value.Equals(m_Qualify_Qty_NR) Then

            m_Qualify_Qty_NR = value
            NotifyPropertyChanged("Qualify_Qty_NR")
        End If

    End Set
End Property

#End Region

#Region "Original Public Properties"

''' <summary>
''' The Original properties return the snapshot fields with no conversion. They change only when
''' AcceptChanges runs.
''' </summary>
Public ReadOnly Property OriginalPrice_ID() As System.Nullable(Of Decimal)
    Get
        Return m_OrgPrice_ID
    End Get
End Property

Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
    Get
        Return m_OrgAmnt_NR
    End Get
End Property

Public ReadOnly Property OriginalRef_Price_CD() As String
    Get
        Return m_OrgRef_Price_CD
    End Get
End Property

Public ReadOnly Property OriginalStart_Time_DT() As System.Nullable(Of DateTime)
    Get
        Return m_OrgStart_Time_DT
    End Get
End Property

Public ReadOnly Property OriginalEnd_Time_DT() As System.Nullable(Of DateTime)
    Get
        Return m_OrgEnd_Time_DT
    End Get
End Property

Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
    Get
        Return m_OrgItem_ID
    End Get
End Property

Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
    Get
        Return m_OrgStore_ID
    End Get
End Property

Public ReadOnly Property OriginalMix_Match_ID() As System.Nullable(Of Decimal)
    Get
        Return m_OrgMix_Match_ID
    End Get
End Property

Public ReadOnly Property OriginalPromo_ID() As System.Nullable(Of Decimal)
    Get
        Return m_OrgPromo_ID
    End Get
End Property

Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
    Get
        Return m_OrgCreat_DT
    End Get
End Property

Public ReadOnly Property OriginalCreat_BY() As String
    Get
        Return m_OrgCreat_BY
    End Get
End Property

Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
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

Public ReadOnly Property OriginalPart_ID() As System.Nullable(Of Decimal)
    Get
        Return m_OrgPart_ID
    End Get
End Property

Public ReadOnly Property OriginalRef_Discount_CD() As String
    Get
        Return m_OrgRef_Discount_CD
    End Get
End Property

Public ReadOnly Property OriginalMax_Discount_NR() As System.Nullable(Of Decimal)
    Get
        Return m_OrgMax_Discount_NR
    End Get
End Property

Public ReadOnly Property OriginalRef_Cust_Group_ID() As System.Nullable(Of Decimal)
    Get
        Return m_OrgRef_Cust_Group_ID
    End Get
End Property

Public ReadOnly Property OriginalFormula_TX() As String
    Get
        Return m_OrgFormula_TX
    End Get
End Property

Public ReadOnly Property OriginalQualify_Qty_NR() As System.Nullable(Of Decimal)
    Get
        Return m_OrgQualify_Qty_NR
    End Get
End Property

#End Region

#Region "PK Properties"

    ''' <summary>
    ''' The primary key for the base class is Price_ID, boxed as Object. When Price_ID has no value,
    ''' boxing the empty nullable yields Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
    Return Price_ID
    End Get
    End Property

#End Region

#Region "Load and Get Dto"

''' <summary>
''' Loads and accepts in one step, so the loaded values also become the originals.
''' </summary>
Public Sub LoadDataFromDto( ByVal dto As dtoHQPrice)
    LoadDataFromDto(dto, True)
End Sub

''' <summary>
''' Assigns through the public setters between StartDataLoad and EndDataLoad, so each field whose
''' DTO value differs from the current one calls NotifyPropertyChanged. String fields follow the
''' setters' rule, so an empty DTO string does not replace a field that is Nothing. With Accept
''' False, the Original properties keep their earlier values.
''' </summary>
Public Sub LoadDataFromDto( ByVal dto As dtoHQPrice, Accept As Boolean)


        StartDataLoad()

        ' Keeps a reference to the loaded DTO; the next GetDto replaces it with a new instance.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Price_ID = dto.Price_ID
        Amnt_NR = dto.Amnt_NR
        Ref_Price_CD = dto.Ref_Price_CD
        Start_Time_DT = dto.Start_Time_DT
        End_Time_DT = dto.End_Time_DT
        Item_ID = dto.Item_ID
        Store_ID = dto.Store_ID
        Mix_Match_ID = dto.Mix_Match_ID
        Promo_ID = dto.Promo_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Part_ID = dto.Part_ID
        Ref_Discount_CD = dto.Ref_Discount_CD
        Max_Discount_NR = dto.Max_Discount_NR
        Ref_Cust_Group_ID = dto.Ref_Cust_Group_ID
        Formula_TX = dto.Formula_TX
        Qualify_Qty_NR = dto.Qualify_Qty_NR

        EndDataLoad()

        ' Accepting comes after EndDataLoad, so the original snapshot is taken of the fully loaded
        ' values.
        If Accept Then
            AcceptChanges()
        End If

        ' Runs last, after EndDataLoad and any accept step.
        LoadDataInChildDtos()

    End Sub

''' <summary>
''' Builds a new dtoHQPrice on every call from the current property values. Two calls return
''' separate objects, and later edits to a returned DTO do not reach this object.
''' </summary>
Public Function GetDto( ) As dtoHQPrice

    m_Dto = New dtoHQPrice()

    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' Inserted wins over changed: an inserted object sets IsInserted only and never sets
    ' HasChanges on the DTO, even if it was edited since. HasChanges is only ever set to True
    ' here, so an unchanged object leaves the DTO's default.
    If IsInserted Then
        m_Dto.IsInserted = True
    Else
        If HasChanges Then
            m_Dto.HasChanges = True
        End If
    End If

    m_Dto.Price_ID = Price_ID
    m_Dto.Amnt_NR = Amnt_NR
    m_Dto.Ref_Price_CD = Ref_Price_CD
    m_Dto.Start_Time_DT = Start_Time_DT
    m_Dto.End_Time_DT = End_Time_DT
    m_Dto.Item_ID = Item_ID
    m_Dto.Store_ID = Store_ID
    m_Dto.Mix_Match_ID = Mix_Match_ID
    m_Dto.Promo_ID = Promo_ID
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Activ_YN = Activ_YN
    m_Dto.Part_ID = Part_ID
    m_Dto.Ref_Discount_CD = Ref_Discount_CD
    m_Dto.Max_Discount_NR = Max_Discount_NR
    m_Dto.Ref_Cust_Group_ID = Ref_Cust_Group_ID
    m_Dto.Formula_TX = Formula_TX
    m_Dto.Qualify_Qty_NR = Qualify_Qty_NR

    ' Runs after m_Dto has been filled and before it is returned, so it sees the new DTO in m_Dto.
    GetChildDtos()

    Return m_Dto

End Function

#End Region

#Region "Clone"

''' <summary>
''' Copies the twenty current values into a new HQPrice through its setters, after its constructor
''' and LoadNew have run, and gives it a fresh DtoGUID. IsDeleted, ParentList, both snapshots and
''' EndDateOnlyHasChanged are not copied. Price_ID is copied as is, so the clone shares the source's
''' key. An empty source string does not replace a field the clone holds as Nothing.
''' </summary>
Public Function GetClone( ) As HQPrice

    Return New HQPrice With { _
       .DtoGUID = Guid.NewGuid(), _
       .Price_ID = Price_ID, _
       .Amnt_NR = Amnt_NR, _
       .Ref_Price_CD = Ref_Price_CD, _
       .Start_Time_DT = Start_Time_DT, _
       .End_Time_DT = End_Time_DT, _
       .Item_ID = Item_ID, _
       .Store_ID = Store_ID, _
       .Mix_Match_ID = Mix_Match_ID, _
       .Promo_ID = Promo_ID, _
       .Creat_DT = Creat_DT, _
       .Creat_BY = Creat_BY, _
       .Mod_DT = Mod_DT, _
       .Mod_BY = Mod_BY, _
       .Activ_YN = Activ_YN, _
       .Part_ID = Part_ID, _
       .Ref_Discount_CD = Ref_Discount_CD, _
       .Max_Discount_NR = Max_Discount_NR, _
       .Ref_Cust_Group_ID = Ref_Cust_Group_ID, _
       .Formula_TX = Formula_TX, _
       .Qualify_Qty_NR = Qualify_Qty_NR _
   }

End Function

#End Region

End Class
