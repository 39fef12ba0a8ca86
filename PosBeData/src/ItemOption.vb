' Wraps one item-option record as an editable business object that moves data between a
' dtoItemOption and bindable properties. Each column is kept in three parallel field sets. The
' first holds the current value. The second is an edit snapshot taken by BeginEdit and restored by
' CancelEdit. The third is an accepted baseline copied by AcceptChanges and exposed through the
' read-only Original properties. LoadDataFromDto routes incoming data through the property setters
' between the base StartDataLoad and EndDataLoad calls and, by default, accepts it; GetDto builds
' a fresh dto back from the current values. Each column setter raises NotifyPropertyChanged only
' when the value really changes, treating null and empty strings as the same value.
Imports System
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon


Public Class ItemOption
  Inherits BaseBizDataObject


  ''' <summary>
  ''' Identifier carried to and from the dto. Unlike the column fields it has no edit snapshot or
  ''' original copy, and its setter raises no notification.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  ''' <summary>
  ''' Holds whichever dto was touched last. LoadDataFromDto stores the incoming dto here, and GetDto
  ''' replaces it with a newly built instance on every call.
  ''' </summary>
  Private m_Dto As dtoItemOption
  ''' <summary>
  ''' Current column values, read and written through the public properties. The constructor with
  ''' arguments and CancelEdit assign these fields directly, so those paths skip the setters' change
  ''' test and notification.
  ''' </summary>
  Private m_Item_Options_ID As Nullable(Of Decimal)
  Private m_Options_Category_ID As Nullable(Of Decimal)
  Private m_Options_Category_Name_TX As String
  Private m_Item_ID As Nullable(Of Decimal)
  Private m_Item_Name_TX As String
  Private m_Options_Value_ID As Nullable(Of Decimal)
  Private m_Options_Values_Name_TX As String
  Private m_Options_Value_TX As String
  Private m_Order_BY_NR As Nullable(Of Decimal)
  Private m_Creat_DT As Nullable(Of Date)
  Private m_Creat_BY As String
  Private m_Mod_DT As Nullable(Of Date)
  Private m_Mod_BY As String
  Private m_Activ_YN As String
  Private m_Store_ID As Nullable(Of Decimal)
  Private m_Default_YN As String
  Private m_Required_YN As String
  Private m_Multi_Select_YN As String
  Private m_Default_Qty_NR As Nullable(Of Decimal)
  Private m_Adjust_Price_NR As Nullable(Of Decimal)
  Private m_Options_Item_ID As Nullable(Of Decimal)
  Private m_Option_Item_Name_TX As String
  Private m_Option_Item_UPC_TX As String
  Private m_Show_On_POS_YN As String

  ''' <summary>
  ''' Edit snapshot. It is filled only by the first BeginEdit of an edit session and is copied back
  ''' into the current fields by CancelEdit.
  ''' </summary>
  Private m_OldItem_Options_ID As Nullable(Of Decimal)
  Private m_OldOptions_Category_ID As Nullable(Of Decimal)
  Private m_OldOptions_Category_Name_TX As String
  Private m_OldItem_ID As Nullable(Of Decimal)
  Private m_OldItem_Name_TX As String
  Private m_OldOptions_Value_ID As Nullable(Of Decimal)
  Private m_OldOptions_Values_Name_TX As String
  Private m_OldOptions_Value_TX As String
  Private m_OldOrder_BY_NR As Nullable(Of Decimal)
  Private m_OldCreat_DT As Nullable(Of Date)
  Private m_OldCreat_BY As String
  Private m_OldMod_DT As Nullable(Of Date)
  Private m_OldMod_BY As String
  Private m_OldActiv_YN As String
  Private m_OldStore_ID As Nullable(Of Decimal)
  Private m_OldDefault_YN As String
  Private m_OldRequired_YN As String
  Private m_OldMulti_Select_YN As String
  Private m_OldDefault_Qty_NR As Nullable(Of Decimal)
  Private m_OldAdjust_Price_NR As Nullable(Of Decimal)
  Private m_OldOptions_Item_ID As Nullable(Of Decimal)
  Private m_OldOption_Item_Name_TX As String
  Private m_OldOption_Item_UPC_TX As String
  Private m_OldShow_On_POS_YN As String

  ''' <summary>
  ''' Accepted baseline. AcceptChanges overwrites it with the current values, and the Original
  ''' properties return it unchanged; until AcceptChanges runs these fields keep their default of
  ''' Nothing.
  ''' </summary>
  Private m_OrgItem_Options_ID As Nullable(Of Decimal)
  Private m_OrgOptions_Category_ID As Nullable(Of Decimal)
  Private m_OrgOptions_Category_Name_TX As String
  Private m_OrgItem_ID As Nullable(Of Decimal)
  Private m_OrgItem_Name_TX As String
  Private m_OrgOptions_Value_ID As Nullable(Of Decimal)
  Private m_OrgOptions_Values_Name_TX As String
  Private m_OrgOptions_Value_TX As String
  Private m_OrgOrder_BY_NR As Nullable(Of Decimal)
  Private m_OrgCreat_DT As Nullable(Of Date)
  Private m_OrgCreat_BY As String
  Private m_OrgMod_DT As Nullable(Of Date)
  Private m_OrgMod_BY As String
  Private m_OrgActiv_YN As String
  Private m_OrgStore_ID As Nullable(Of Decimal)
  Private m_OrgDefault_YN As String
  Private m_OrgRequired_YN As String
  Private m_OrgMulti_Select_YN As String
  Private m_OrgDefault_Qty_NR As Nullable(Of Decimal)
  Private m_OrgAdjust_Price_NR As Nullable(Of Decimal)
  Private m_OrgOptions_Item_ID As Nullable(Of Decimal)
  Private m_OrgOption_Item_Name_TX As String
  Private m_OrgOption_Item_UPC_TX As String
  Private m_OrgShow_On_POS_YN As String

  ''' <summary>
  ''' Owning collection, if any; CancelEdit asks it to remove this object when the object is flagged
  ''' as new. Declared Friend, so code in the same assembly can set it without going through
  ''' ParentList.
  ''' </summary>
  Friend m_ParentList As ItemOptionCollection

  ''' <summary>
  ''' Applies defaults through the property setters, so each real change raises a notification.
  ''' Activ_YN is forced to "Y" every time, overwriting any value, while Show_On_POS_YN, Required_YN
  ''' and Multi_Select_YN become "N" only when null or empty. Default_YN and the numeric columns are
  ''' left alone. For example, with Required_YN = "Y" and Activ_YN = "N", a call keeps Required_YN
  ''' at "Y" but sets Activ_YN to "Y".
  ''' </summary>
  Public Overrides Sub LoadDefaults()
    Activ_YN = "Y"
    If Show_On_POS_YN Is Nothing OrElse Show_On_POS_YN = String.Empty Then
      Show_On_POS_YN = "N"
    End If
    If Required_YN Is Nothing OrElse Required_YN = String.Empty Then
      Required_YN = "N"
    End If
    If Multi_Select_YN Is Nothing OrElse Multi_Select_YN = String.Empty Then
      Multi_Select_YN = "N"
    End If

  End Sub

  ''' <summary>
  ''' Starts a new object through the base LoadNew. GetClone depends on this constructor running
  ''' before its initializer values are applied.
  ''' </summary>
  Public Sub New()
    LoadNew()
  End Sub

  ''' <summary>
  ''' Builds an object from a full set of column values written straight into the fields. No
  ''' NotifyPropertyChanged fires and the setters' null/empty handling does not apply. LoadNew is
  ''' not called, and DtoGUID and ParentList are not set. The Original and edit-snapshot fields stay
  ''' unset until AcceptChanges or BeginEdit run.
  ''' </summary>
  Public Sub New(nItem_Options_ID As Nullable(Of Decimal), nOptions_Category_ID As Nullable(Of Decimal), nOptions_Category_Name_TX As String, nItem_ID As Nullable(Of Decimal), nItem_Name_TX As String, nOptions_Value_ID As Nullable(Of Decimal), nOptions_Values_Name_TX As String, nOptions_Value_TX As String, nOrder_BY_NR As Nullable(Of Decimal), nCreat_DT As Nullable(Of Date), nCreat_BY As String, nMod_DT As Nullable(Of Date), nMod_BY As String, nActiv_YN As String, nStore_ID As Nullable(Of Decimal), nDefault_YN As String, nRequired_YN As String, nMulti_Select_YN As String, nDefault_Qty_NR As Nullable(Of Decimal), nAdjust_Price_NR As Nullable(Of Decimal), nOptions_Item_ID As Nullable(Of Decimal), nOption_Item_Name_TX As String, nOption_Item_UPC_TX As String, nShow_On_POS_YN As String)

    m_Item_Options_ID = nItem_Options_ID
    m_Options_Category_ID = nOptions_Category_ID
    m_Options_Category_Name_TX = nOptions_Category_Name_TX
    m_Item_ID = nItem_ID
    m_Item_Name_TX = nItem_Name_TX
    m_Options_Value_ID = nOptions_Value_ID
    m_Options_Values_Name_TX = nOptions_Values_Name_TX
    m_Options_Value_TX = nOptions_Value_TX
    m_Order_BY_NR = nOrder_BY_NR
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
    m_Store_ID = nStore_ID
    m_Default_YN = nDefault_YN
    m_Required_YN = nRequired_YN
    m_Multi_Select_YN = nMulti_Select_YN
    m_Default_Qty_NR = nDefault_Qty_NR
    m_Adjust_Price_NR = nAdjust_Price_NR
    m_Options_Item_ID = nOptions_Item_ID
    m_Option_Item_Name_TX = nOption_Item_Name_TX
    m_Option_Item_UPC_TX = nOption_Item_UPC_TX
    m_Show_On_POS_YN = nShow_On_POS_YN

  End Sub

  ''' <summary>
  ''' Public view of m_ParentList. Assigning it only records the owner that CancelEdit will call
  ''' Remove on; it does not add the object to that collection.
  ''' </summary>
  Public Property ParentList() As ItemOptionCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As ItemOptionCollection)
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' Makes the current values the new baseline: each column is copied into its Org field, then the
  ''' base AcceptChanges runs. The edit snapshot is not touched, so a CancelEdit during an open edit
  ''' still restores the values from BeginEdit rather than the accepted ones.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgItem_Options_ID = m_Item_Options_ID
    m_OrgOptions_Category_ID = m_Options_Category_ID
    m_OrgOptions_Category_Name_TX = m_Options_Category_Name_TX
    m_OrgItem_ID = m_Item_ID
    m_OrgItem_Name_TX = m_Item_Name_TX
    m_OrgOptions_Value_ID = m_Options_Value_ID
    m_OrgOptions_Values_Name_TX = m_Options_Values_Name_TX
    m_OrgOptions_Value_TX = m_Options_Value_TX
    m_OrgOrder_BY_NR = m_Order_BY_NR
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    m_OrgStore_ID = m_Store_ID
    m_OrgDefault_YN = m_Default_YN
    m_OrgRequired_YN = m_Required_YN
    m_OrgMulti_Select_YN = m_Multi_Select_YN
    m_OrgDefault_Qty_NR = m_Default_Qty_NR
    m_OrgAdjust_Price_NR = m_Adjust_Price_NR
    m_OrgOptions_Item_ID = m_Options_Item_ID
    m_OrgOption_Item_Name_TX = m_Option_Item_Name_TX
    m_OrgOption_Item_UPC_TX = m_Option_Item_UPC_TX
    m_OrgShow_On_POS_YN = m_Show_On_POS_YN
    ' The base call comes after the copy, so by the time it runs the Original properties already
    ' report the accepted values.
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Starts an edit session. The snapshot is taken only when no session is open, so repeated
  ''' BeginEdit calls keep the values from the first one. For example: BeginEdit, set Item_Name_TX
  ''' to "B", call BeginEdit again, then CancelEdit, and the name from before the first call is
  ''' restored.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If m_Editing = False Then
      m_OldItem_Options_ID = m_Item_Options_ID
      m_OldOptions_Category_ID = m_Options_Category_ID
      m_OldOptions_Category_Name_TX = m_Options_Category_Name_TX
      m_OldItem_ID = m_Item_ID
      m_OldItem_Name_TX = m_Item_Name_TX
      m_OldOptions_Value_ID = m_Options_Value_ID
      m_OldOptions_Values_Name_TX = m_Options_Values_Name_TX
      m_OldOptions_Value_TX = m_Options_Value_TX
      m_OldOrder_BY_NR = m_Order_BY_NR
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
      m_OldStore_ID = m_Store_ID
      m_OldDefault_YN = m_Default_YN
      m_OldRequired_YN = m_Required_YN
      m_OldMulti_Select_YN = m_Multi_Select_YN
      m_OldDefault_Qty_NR = m_Default_Qty_NR
      m_OldAdjust_Price_NR = m_Adjust_Price_NR
      m_OldOptions_Item_ID = m_Options_Item_ID
      m_OldOption_Item_Name_TX = m_Option_Item_Name_TX
      m_OldOption_Item_UPC_TX = m_Option_Item_UPC_TX
      m_OldShow_On_POS_YN = m_Show_On_POS_YN
    End If
    ' Set on every call, nested or not. Within this class only CancelEdit clears it again.
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Rolls back an edit session. Restoring writes the fields directly, so listeners get no
  ''' property-changed notification for the rolled-back values.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    ' Without an open session the Old fields may be unset or left over from an earlier session, so
    ' the restore is skipped entirely.
    If m_Editing = True Then
      m_Item_Options_ID = m_OldItem_Options_ID
      m_Options_Category_ID = m_OldOptions_Category_ID
      m_Options_Category_Name_TX = m_OldOptions_Category_Name_TX
      m_Item_ID = m_OldItem_ID
      m_Item_Name_TX = m_OldItem_Name_TX
      m_Options_Value_ID = m_OldOptions_Value_ID
      m_Options_Values_Name_TX = m_OldOptions_Values_Name_TX
      m_Options_Value_TX = m_OldOptions_Value_TX
      m_Order_BY_NR = m_OldOrder_BY_NR
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
      m_Store_ID = m_OldStore_ID
      m_Default_YN = m_OldDefault_YN
      m_Required_YN = m_OldRequired_YN
      m_Multi_Select_YN = m_OldMulti_Select_YN
      m_Default_Qty_NR = m_OldDefault_Qty_NR
      m_Adjust_Price_NR = m_OldAdjust_Price_NR
      m_Options_Item_ID = m_OldOptions_Item_ID
      m_Option_Item_Name_TX = m_OldOption_Item_Name_TX
      m_Option_Item_UPC_TX = m_OldOption_Item_UPC_TX
      m_Show_On_POS_YN = m_OldShow_On_POS_YN
    End If
    ' Runs whether or not an edit was open: an object flagged as new that has an owner is removed
    ' from that list on cancel. The non-short-circuit And evaluates both operands, which has no
    ' side effect here.
    If m_NewObject = True And m_ParentList IsNot Nothing Then
      m_ParentList.Remove(Me)
    End If
    ' Closes the session so the next BeginEdit takes a fresh snapshot.
    m_Editing = False

  End Sub

  ''' <summary>
  ''' Plain property with no change test, so assigning it never raises NotifyPropertyChanged.
  ''' GetClone gives each copy a new value, while LoadDataFromDto copies it from the dto.
  ''' </summary>
  Public Property DtoGUID() As System.Guid
    Get
      Return m_DtoGUID
    End Get
    Set(value As System.Guid)
      m_DtoGUID = value
    End Set
  End Property

  ''' <summary>
  ''' Primary key column, also returned by PkId. The getter rebuilds an equal Nullable, which
  ''' behaves the same as returning the field.
  ''' </summary>
  Public Property Item_Options_ID() As Nullable(Of Decimal)
    Get
      If Not m_Item_Options_ID.HasValue Then Return Nothing
      Return New Nullable(Of Decimal)(m_Item_Options_ID.Value)
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      ' Three-way change test shared by every nullable column: null to value, value to null, or
      ' two values that differ by Equals. Assigning the same value, or Nothing over Nothing, falls
      ' through with no write and no notification. Decimal equality ignores scale, so setting 5.00
      ' over a stored 5.0 keeps 5.0 and stays silent.
      If value.HasValue And Not m_Item_Options_ID.HasValue Then
        m_Item_Options_ID = value
        NotifyPropertyChanged("Item_Options_ID")
      ElseIf m_Item_Options_ID.HasValue And Not value.HasValue Then
        m_Item_Options_ID = value
        NotifyPropertyChanged("Item_Options_ID")
      ElseIf value.HasValue AndAlso m_Item_Options_ID.HasValue AndAlso Not value.Equals(m_Item_Options_ID) Then
        m_Item_Options_ID = value
        NotifyPropertyChanged("Item_Options_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change test as Item_Options_ID. LoadDataFromDto and GetClone both assign it through this
  ''' setter, so they inherit the same no-op cases.
  ''' </summary>
  Public Property Options_Category_ID() As Nullable(Of Decimal)
    Get
      If Not m_Options_Category_ID.HasValue Then Return Nothing
      Return New Nullable(Of Decimal)(m_Options_Category_ID.Value)
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If value.HasValue And Not m_Options_Category_ID.HasValue Then
        m_Options_Category_ID = value
        NotifyPropertyChanged("Options_Category_ID")
      ElseIf m_Options_Category_ID.HasValue And Not value.HasValue Then
        m_Options_Category_ID = value
        NotifyPropertyChanged("Options_Category_ID")
      ElseIf value.HasValue AndAlso m_Options_Category_ID.HasValue AndAlso Not value.Equals(m_Options_Category_ID) Then
        m_Options_Category_ID = value
        NotifyPropertyChanged("Options_Category_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' String columns use a matching three-way test in which null and empty count as the same value.
  ''' Assigning "" over Nothing, or Nothing over "", changes nothing, so the field keeps whichever
  ''' of the two it held. A non-empty value replaces an empty one. Clearing a non-empty value stores
  ''' exactly what was passed, Nothing or "".
  ''' </summary>
  Public Property Options_Category_Name_TX() As String
    Get
      Return m_Options_Category_Name_TX
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Options_Category_Name_TX) Then
        m_Options_Category_Name_TX = value
        NotifyPropertyChanged("Options_Category_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Options_Category_Name_TX) And String.IsNullOrEmpty(value) Then
        m_Options_Category_Name_TX = value
        NotifyPropertyChanged("Options_Category_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Options_Category_Name_TX) AndAlso Not value.Equals(m_Options_Category_Name_TX) Then
        m_Options_Category_Name_TX = value
        NotifyPropertyChanged("Options_Category_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Nothing and any number are distinct here, so clearing a set Item_ID writes Nothing and
  ''' notifies, while assigning an equal number does nothing.
  ''' </summary>
  Public Property Item_ID() As Nullable(Of Decimal)
    Get
      If Not m_Item_ID.HasValue Then Return Nothing
      Return New Nullable(Of Decimal)(m_Item_ID.Value)
    End Get
    Set(ByVal value As Nullable(Of Decimal))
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
  ''' Whitespace is not trimmed or treated as empty, so " " over Nothing is a real change and is
  ''' stored as given.
  ''' </summary>
  Public Property Item_Name_TX() As String
    Get
      Return m_Item_Name_TX
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Item_Name_TX) Then
        m_Item_Name_TX = value
        NotifyPropertyChanged("Item_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Item_Name_TX) And String.IsNullOrEmpty(value) Then
        m_Item_Name_TX = value
        NotifyPropertyChanged("Item_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Item_Name_TX) AndAlso Not value.Equals(m_Item_Name_TX) Then
        m_Item_Name_TX = value
        NotifyPropertyChanged("Item_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Follows the nullable change test; GetDto later copies whatever this returns, including
  ''' Nothing, into the dto.
  ''' </summary>
  Public Property Options_Value_ID() As Nullable(Of Decimal)
    Get
      If Not m_Options_Value_ID.HasValue Then Return Nothing
      Return New Nullable(Of Decimal)(m_Options_Value_ID.Value)
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If value.HasValue And Not m_Options_Value_ID.HasValue Then
        m_Options_Value_ID = value
        NotifyPropertyChanged("Options_Value_ID")
      ElseIf m_Options_Value_ID.HasValue And Not value.HasValue Then
        m_Options_Value_ID = value
        NotifyPropertyChanged("Options_Value_ID")
      ElseIf value.HasValue AndAlso m_Options_Value_ID.HasValue AndAlso Not value.Equals(m_Options_Value_ID) Then
        m_Options_Value_ID = value
        NotifyPropertyChanged("Options_Value_ID")
      End If
    End Set
  End Property

  Public Property Options_Values_Name_TX() As String
    Get
      Return m_Options_Values_Name_TX
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Options_Values_Name_TX) Then
        m_Options_Values_Name_TX = value
        NotifyPropertyChanged("Options_Values_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Options_Values_Name_TX) And String.IsNullOrEmpty(value) Then
        m_Options_Values_Name_TX = value
        NotifyPropertyChanged("Options_Values_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Options_Values_Name_TX) AndAlso Not value.Equals(m_Options_Values_Name_TX) Then
        m_Options_Values_Name_TX = value
        NotifyPropertyChanged("Options_Values_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Any text is accepted; only the null/empty equivalence and the case-sensitive comparison decide
  ''' whether a write happens.
  ''' </summary>
  Public Property Options_Value_TX() As String
    Get
      Return m_Options_Value_TX
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Options_Value_TX) Then
        m_Options_Value_TX = value
        NotifyPropertyChanged("Options_Value_TX")
      ElseIf Not String.IsNullOrEmpty(m_Options_Value_TX) And String.IsNullOrEmpty(value) Then
        m_Options_Value_TX = value
        NotifyPropertyChanged("Options_Value_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Options_Value_TX) AndAlso Not value.Equals(m_Options_Value_TX) Then
        m_Options_Value_TX = value
        NotifyPropertyChanged("Options_Value_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Zero is a real value distinct from Nothing, so setting 0 over an empty field stores it and
  ''' raises a notification.
  ''' </summary>
  Public Property Order_BY_NR() As Nullable(Of Decimal)
    Get
      If Not m_Order_BY_NR.HasValue Then Return Nothing
      Return New Nullable(Of Decimal)(m_Order_BY_NR.Value)
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If value.HasValue And Not m_Order_BY_NR.HasValue Then
        m_Order_BY_NR = value
        NotifyPropertyChanged("Order_BY_NR")
      ElseIf m_Order_BY_NR.HasValue And Not value.HasValue Then
        m_Order_BY_NR = value
        NotifyPropertyChanged("Order_BY_NR")
      ElseIf value.HasValue AndAlso m_Order_BY_NR.HasValue AndAlso Not value.Equals(m_Order_BY_NR) Then
        m_Order_BY_NR = value
        NotifyPropertyChanged("Order_BY_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Date columns use the same test. DateTime equality compares ticks only, so a new date that
  ''' differs from the stored one only in Kind counts as equal and is dropped.
  ''' </summary>
  Public Property Creat_DT() As Nullable(Of Date)
    Get
      If Not m_Creat_DT.HasValue Then Return Nothing
      Return New Nullable(Of Date)(m_Creat_DT.Value)
    End Get
    Set(ByVal value As Nullable(Of Date))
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
  ''' Stored as given, with the usual null/empty rule: loading "" over an unset value leaves it
  ''' Nothing.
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
  ''' Same tick-based comparison as Creat_DT; the setter does not stamp the time itself.
  ''' </summary>
  Public Property Mod_DT() As Nullable(Of Date)
    Get
      If Not m_Mod_DT.HasValue Then Return Nothing
      Return New Nullable(Of Date)(m_Mod_DT.Value)
    End Get
    Set(ByVal value As Nullable(Of Date))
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
  ''' LoadDefaults always sets this to "Y". The setter does not check the Y/N form, so any other
  ''' text is stored as is.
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
  ''' Nothing and any number are distinct, so clearing a set store id raises a notification, while
  ''' assigning the same number again does not.
  ''' </summary>
  Public Property Store_ID() As Nullable(Of Decimal)
    Get
      If Not m_Store_ID.HasValue Then Return Nothing
      Return New Nullable(Of Decimal)(m_Store_ID.Value)
    End Get
    Set(ByVal value As Nullable(Of Decimal))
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

  ''' <summary>
  ''' LoadDefaults gives this column no fallback, unlike Required_YN and Multi_Select_YN.
  ''' </summary>
  Public Property Default_YN() As String
    Get
      Return m_Default_YN
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Default_YN) Then
        m_Default_YN = value
        NotifyPropertyChanged("Default_YN")
      ElseIf Not String.IsNullOrEmpty(m_Default_YN) And String.IsNullOrEmpty(value) Then
        m_Default_YN = value
        NotifyPropertyChanged("Default_YN")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Default_YN) AndAlso Not value.Equals(m_Default_YN) Then
        m_Default_YN = value
        NotifyPropertyChanged("Default_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' LoadDefaults fills "N" only when this is null or empty, so an existing "Y" survives.
  ''' </summary>
  Public Property Required_YN() As String
    Get
      Return m_Required_YN
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Required_YN) Then
        m_Required_YN = value
        NotifyPropertyChanged("Required_YN")
      ElseIf Not String.IsNullOrEmpty(m_Required_YN) And String.IsNullOrEmpty(value) Then
        m_Required_YN = value
        NotifyPropertyChanged("Required_YN")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Required_YN) AndAlso Not value.Equals(m_Required_YN) Then
        m_Required_YN = value
        NotifyPropertyChanged("Required_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same defaulting as Required_YN, applied through this setter so the change is reported.
  ''' </summary>
  Public Property Multi_Select_YN() As String
    Get
      Return m_Multi_Select_YN
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Multi_Select_YN) Then
        m_Multi_Select_YN = value
        NotifyPropertyChanged("Multi_Select_YN")
      ElseIf Not String.IsNullOrEmpty(m_Multi_Select_YN) And String.IsNullOrEmpty(value) Then
        m_Multi_Select_YN = value
        NotifyPropertyChanged("Multi_Select_YN")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Multi_Select_YN) AndAlso Not value.Equals(m_Multi_Select_YN) Then
        m_Multi_Select_YN = value
        NotifyPropertyChanged("Multi_Select_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' No range check: zero or negative quantities are stored as given under the usual notification
  ''' rules.
  ''' </summary>
  Public Property Default_Qty_NR() As Nullable(Of Decimal)
    Get
      If Not m_Default_Qty_NR.HasValue Then Return Nothing
      Return New Nullable(Of Decimal)(m_Default_Qty_NR.Value)
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If value.HasValue And Not m_Default_Qty_NR.HasValue Then
        m_Default_Qty_NR = value
        NotifyPropertyChanged("Default_Qty_NR")
      ElseIf m_Default_Qty_NR.HasValue And Not value.HasValue Then
        m_Default_Qty_NR = value
        NotifyPropertyChanged("Default_Qty_NR")
      ElseIf value.HasValue AndAlso m_Default_Qty_NR.HasValue AndAlso Not value.Equals(m_Default_Qty_NR) Then
        m_Default_Qty_NR = value
        NotifyPropertyChanged("Default_Qty_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Stored as given, sign included; Decimal comparison means 1.50 over a stored 1.5 writes nothing
  ''' and raises nothing.
  ''' </summary>
  Public Property Adjust_Price_NR() As Nullable(Of Decimal)
    Get
      If Not m_Adjust_Price_NR.HasValue Then Return Nothing
      Return New Nullable(Of Decimal)(m_Adjust_Price_NR.Value)
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If value.HasValue And Not m_Adjust_Price_NR.HasValue Then
        m_Adjust_Price_NR = value
        NotifyPropertyChanged("Adjust_Price_NR")
      ElseIf m_Adjust_Price_NR.HasValue And Not value.HasValue Then
        m_Adjust_Price_NR = value
        NotifyPropertyChanged("Adjust_Price_NR")
      ElseIf value.HasValue AndAlso m_Adjust_Price_NR.HasValue AndAlso Not value.Equals(m_Adjust_Price_NR) Then
        m_Adjust_Price_NR = value
        NotifyPropertyChanged("Adjust_Price_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' A separate key from Item_ID with its own change test. Setting one never updates the other.
  ''' </summary>
  Public Property Options_Item_ID() As Nullable(Of Decimal)
    Get
      If Not m_Options_Item_ID.HasValue Then Return Nothing
      Return New Nullable(Of Decimal)(m_Options_Item_ID.Value)
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      If value.HasValue And Not m_Options_Item_ID.HasValue Then
        m_Options_Item_ID = value
        NotifyPropertyChanged("Options_Item_ID")
      ElseIf m_Options_Item_ID.HasValue And Not value.HasValue Then
        m_Options_Item_ID = value
        NotifyPropertyChanged("Options_Item_ID")
      ElseIf value.HasValue AndAlso m_Options_Item_ID.HasValue AndAlso Not value.Equals(m_Options_Item_ID) Then
        m_Options_Item_ID = value
        NotifyPropertyChanged("Options_Item_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Text copied alongside Options_Item_ID. The setter does not tie the two together, so they can
  ''' disagree if set separately.
  ''' </summary>
  Public Property Option_Item_Name_TX() As String
    Get
      Return m_Option_Item_Name_TX
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Option_Item_Name_TX) Then
        m_Option_Item_Name_TX = value
        NotifyPropertyChanged("Option_Item_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Option_Item_Name_TX) And String.IsNullOrEmpty(value) Then
        m_Option_Item_Name_TX = value
        NotifyPropertyChanged("Option_Item_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Option_Item_Name_TX) AndAlso Not value.Equals(m_Option_Item_Name_TX) Then
        m_Option_Item_Name_TX = value
        NotifyPropertyChanged("Option_Item_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Kept as text, so leading zeros survive; comparison is ordinal and case-sensitive like the
  ''' other strings.
  ''' </summary>
  Public Property Option_Item_UPC_TX() As String
    Get
      Return m_Option_Item_UPC_TX
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Option_Item_UPC_TX) Then
        m_Option_Item_UPC_TX = value
        NotifyPropertyChanged("Option_Item_UPC_TX")
      ElseIf Not String.IsNullOrEmpty(m_Option_Item_UPC_TX) And String.IsNullOrEmpty(value) Then
        m_Option_Item_UPC_TX = value
        NotifyPropertyChanged("Option_Item_UPC_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Option_Item_UPC_TX) AndAlso Not value.Equals(m_Option_Item_UPC_TX) Then
        m_Option_Item_UPC_TX = value
        NotifyPropertyChanged("Option_Item_UPC_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' LoadDefaults fills "N" only when this is null or empty.
  ''' </summary>
  Public Property Show_On_POS_YN() As String
    Get
      Return m_Show_On_POS_YN
    End Get
    Set(ByVal value As String)
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Show_On_POS_YN) Then
        m_Show_On_POS_YN = value
        NotifyPropertyChanged("Show_On_POS_YN")
      ElseIf Not String.IsNullOrEmpty(m_Show_On_POS_YN) And String.IsNullOrEmpty(value) Then
        m_Show_On_POS_YN = value
        NotifyPropertyChanged("Show_On_POS_YN")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Show_On_POS_YN) AndAlso Not value.Equals(m_Show_On_POS_YN) Then
        m_Show_On_POS_YN = value
        NotifyPropertyChanged("Show_On_POS_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' The Original getters return the baseline captured by the last AcceptChanges, so current values
  ''' can be compared with it. They never reflect edits made since then.
  ''' </summary>
  Public ReadOnly Property OriginalItem_Options_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgItem_Options_ID
    End Get
  End Property
  Public ReadOnly Property OriginalOptions_Category_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgOptions_Category_ID
    End Get
  End Property
  Public ReadOnly Property OriginalOptions_Category_Name_TX() As String
    Get
      Return m_OrgOptions_Category_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgItem_ID
    End Get
  End Property
  Public ReadOnly Property OriginalItem_Name_TX() As String
    Get
      Return m_OrgItem_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalOptions_Value_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgOptions_Value_ID
    End Get
  End Property
  Public ReadOnly Property OriginalOptions_Values_Name_TX() As String
    Get
      Return m_OrgOptions_Values_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalOptions_Value_TX() As String
    Get
      Return m_OrgOptions_Value_TX
    End Get
  End Property
  Public ReadOnly Property OriginalOrder_BY_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgOrder_BY_NR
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
  Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgStore_ID
    End Get
  End Property
  Public ReadOnly Property OriginalDefault_YN() As String
    Get
      Return m_OrgDefault_YN
    End Get
  End Property
  Public ReadOnly Property OriginalRequired_YN() As String
    Get
      Return m_OrgRequired_YN
    End Get
  End Property
  Public ReadOnly Property OriginalMulti_Select_YN() As String
    Get
      Return m_OrgMulti_Select_YN
    End Get
  End Property
  Public ReadOnly Property OriginalDefault_Qty_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgDefault_Qty_NR
    End Get
  End Property
  Public ReadOnly Property OriginalAdjust_Price_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgAdjust_Price_NR
    End Get
  End Property
  Public ReadOnly Property OriginalOptions_Item_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgOptions_Item_ID
    End Get
  End Property
  Public ReadOnly Property OriginalOption_Item_Name_TX() As String
    Get
      Return m_OrgOption_Item_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalOption_Item_UPC_TX() As String
    Get
      Return m_OrgOption_Item_UPC_TX
    End Get
  End Property
  Public ReadOnly Property OriginalShow_On_POS_YN() As String
    Get
      Return m_OrgShow_On_POS_YN
    End Get
  End Property


  ''' <summary>
  ''' Key exposed to the base class, boxed from Item_Options_ID. An unset key boxes to Nothing
  ''' rather than to an empty Nullable.
  ''' </summary>
  Public Overrides ReadOnly Property PkId As Object
    Get
      Return Item_Options_ID
    End Get
  End Property

  ''' <summary>
  ''' Convenience overload that always accepts the loaded values as the new baseline.
  ''' </summary>
  Public Overloads Sub LoadDataFromDto(dto As dtoItemOption)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' Copies a dto into the object. dto must not be Nothing, since its members are read right away.
  ''' With Accept = False the previous baseline stays, so the Original properties still show the
  ''' values from before the load.
  ''' </summary>
  Public Overloads Sub LoadDataFromDto(dto As dtoItemOption, Accept As Boolean)
    ' Columns are assigned through the property setters between StartDataLoad and EndDataLoad, so
    ' each goes through the change test. A dto field holding "" where the object holds Nothing, or
    ' the reverse, leaves the object's value as it was.
    StartDataLoad()
    m_Dto = dto
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Item_Options_ID = dto.Item_Options_ID
    Options_Category_ID = dto.Options_Category_ID
    Options_Category_Name_TX = dto.Options_Category_Name_TX
    Item_ID = dto.Item_ID
    Item_Name_TX = dto.Item_Name_TX
    Options_Value_ID = dto.Options_Value_ID
    Options_Values_Name_TX = dto.Options_Values_Name_TX
    Options_Value_TX = dto.Options_Value_TX
    Order_BY_NR = dto.Order_BY_NR
    Creat_DT = dto.Creat_DT
    Creat_BY = dto.Creat_BY
    Mod_DT = dto.Mod_DT
    Mod_BY = dto.Mod_BY
    Activ_YN = dto.Activ_YN
    Store_ID = dto.Store_ID
    Default_YN = dto.Default_YN
    Required_YN = dto.Required_YN
    Multi_Select_YN = dto.Multi_Select_YN
    Default_Qty_NR = dto.Default_Qty_NR
    Adjust_Price_NR = dto.Adjust_Price_NR
    Options_Item_ID = dto.Options_Item_ID
    Option_Item_Name_TX = dto.Option_Item_Name_TX
    Option_Item_UPC_TX = dto.Option_Item_UPC_TX
    Show_On_POS_YN = dto.Show_On_POS_YN
    EndDataLoad()
    ' Accepting happens after EndDataLoad, so the baseline is taken from the fully loaded values.
    If Accept Then
      AcceptChanges()
    End If
    ' Child dtos load last, after the optional accept, whether Accept was True or not.
    LoadDataInChildDtos()
  End Sub

  ''' <summary>
  ''' Builds a new dto from the current values on each call and keeps it in m_Dto before returning
  ''' it. Earlier dtos returned by this method are not updated.
  ''' </summary>
  Public Function GetDto() As dtoItemOption
    m_Dto = New dtoItemOption()
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' The two flags are exclusive. An inserted object reports IsInserted only, even if it also has
    ' changes. An object with neither leaves both flags as the new dto sets them.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If
    ' Values come through the property getters, so unset nullables pass as Nothing and strings
    ' pass exactly as stored, "" or Nothing.
    m_Dto.Item_Options_ID = Item_Options_ID
    m_Dto.Options_Category_ID = Options_Category_ID
    m_Dto.Options_Category_Name_TX = Options_Category_Name_TX
    m_Dto.Item_ID = Item_ID
    m_Dto.Item_Name_TX = Item_Name_TX
    m_Dto.Options_Value_ID = Options_Value_ID
    m_Dto.Options_Values_Name_TX = Options_Values_Name_TX
    m_Dto.Options_Value_TX = Options_Value_TX
    m_Dto.Order_BY_NR = Order_BY_NR
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Mod_BY = Mod_BY
    m_Dto.Activ_YN = Activ_YN
    m_Dto.Store_ID = Store_ID
    m_Dto.Default_YN = Default_YN
    m_Dto.Required_YN = Required_YN
    m_Dto.Multi_Select_YN = Multi_Select_YN
    m_Dto.Default_Qty_NR = Default_Qty_NR
    m_Dto.Adjust_Price_NR = Adjust_Price_NR
    m_Dto.Options_Item_ID = Options_Item_ID
    m_Dto.Option_Item_Name_TX = Option_Item_Name_TX
    m_Dto.Option_Item_UPC_TX = Option_Item_UPC_TX
    m_Dto.Show_On_POS_YN = Show_On_POS_YN
    ' Runs only after every column has been copied into m_Dto.
    GetChildDtos()
    Return m_Dto
  End Function

  ''' <summary>
  ''' Makes a copy through the parameterless constructor, so LoadNew runs first, and then the object
  ''' initializer. The copy gets a new DtoGUID but keeps Item_Options_ID, so it has the same PkId.
  ''' IsDeleted, ParentList, the Original baseline and the edit snapshot are not copied.
  ''' </summary>
  Public Function GetClone() As ItemOption
    ' Each initializer value is applied through its setter after the constructor has run, so the
    ' setters' change test and notifications apply to the copy.
    Return New ItemOption() With
        {
          .DtoGUID = Guid.NewGuid(),
          .Item_Options_ID = Item_Options_ID,
          .Options_Category_ID = Options_Category_ID,
          .Options_Category_Name_TX = Options_Category_Name_TX,
          .Item_ID = Item_ID,
          .Item_Name_TX = Item_Name_TX,
          .Options_Value_ID = Options_Value_ID,
          .Options_Values_Name_TX = Options_Values_Name_TX,
          .Options_Value_TX = Options_Value_TX,
          .Order_BY_NR = Order_BY_NR,
          .Creat_DT = Creat_DT,
          .Creat_BY = Creat_BY,
          .Mod_DT = Mod_DT,
          .Mod_BY = Mod_BY,
          .Activ_YN = Activ_YN,
          .Store_ID = Store_ID,
          .Default_YN = Default_YN,
          .Required_YN = Required_YN,
          .Multi_Select_YN = Multi_Select_YN,
          .Default_Qty_NR = Default_Qty_NR,
          .Adjust_Price_NR = Adjust_Price_NR,
          .Options_Item_ID = Options_Item_ID,
          .Option_Item_Name_TX = Option_Item_Name_TX,
          .Option_Item_UPC_TX = Option_Item_UPC_TX,
          .Show_On_POS_YN = Show_On_POS_YN
        }
  End Function

End Class
