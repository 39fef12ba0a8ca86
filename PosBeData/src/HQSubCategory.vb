' Holds one sub-category record as an editable object that moves data to and from a
' PosCommon.dtoHQSubCategory transfer object. Each column is kept three times: the current value
' behind the public properties, a copy cached by BeginEdit so CancelEdit can roll back, and a
' baseline set by AcceptChanges that the Original properties expose. Data normally enters through
' LoadDataFromDto, which writes through the property setters between StartDataLoad and EndDataLoad
' and by default then accepts the loaded values as the baseline. It leaves through GetDto, which
' builds a fresh transfer object flagged as inserted or changed. Setters raise
' NotifyPropertyChanged only when they store a different value, and CancelEdit also takes an
' object flagged as new out of its parent collection.
Option Explicit On
Option Strict On
Option Infer Off

''' <summary>
''' Every column appears in three parallel field sets and in each copy routine below. Adding a
''' column means touching the field lists, the parameterised constructor, AcceptChanges, BeginEdit,
''' CancelEdit, a property, an Original property, LoadDataFromDto, GetDto and GetClone.
''' </summary>
Public Class HQSubCategory
	Inherits GalriVik.BaseBizDataObject

#Region " Field Declarations "

	''' <summary>
	''' Correlation key for the transfer object. LoadDataFromDto copies it from the dto and GetDto
	''' writes it back. GetClone gives the clone a new one from Guid.NewGuid instead of copying this
	''' one.
	''' </summary>
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' Last transfer object this instance loaded from or built. GetDto replaces it with a new
	''' instance on every call, so a dto held by a caller is not updated afterwards.
	''' </summary>
	Private m_Dto As PosCommon.dtoHQSubCategory
	''' <summary>
	''' Current column values, read and written by the public properties. The parameterised
	''' constructor and CancelEdit write these fields directly, so those writes raise no change
	''' notifications.
	''' </summary>
	Private m_Sub_Category_ID As Nullable(Of Decimal)
	Private m_Category_ID As Nullable(Of Decimal)
	Private m_Name_TX As String
	Private m_Ref_Item_CD As String
	Private m_Ref_Custom_ID As Nullable(Of Decimal)
	Private m_Fract_YN As String
	Private m_Tax_YN As String
	Private m_Prompt_For_Price_YN As String
	Private m_POS_Discountable_YN As String
	Private m_Variable_Weight_YN As String
	Private m_Food_Stamps_YN As String
	Private m_Rain_Check_YN As String
	Private m_Creat_DT As Nullable(Of Date)
	Private m_Creat_BY As String
	Private m_Mod_DT As Nullable(Of Date)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Default_Tax_ID1 As Nullable(Of Decimal)
	Private m_Default_Tax_ID2 As Nullable(Of Decimal)
	Private m_Default_Tax_ID3 As Nullable(Of Decimal)
	Private m_Default_Tax_ID4 As Nullable(Of Decimal)
	Private m_Default_Tax_ID5 As Nullable(Of Decimal)
	Private m_Default_Tax_ID6 As Nullable(Of Decimal)
	Private m_StoreLiveCloud_Sub_Category_ID As Nullable(Of Decimal)
	Private m_StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)

	''' <summary>
	''' Snapshot taken by the first BeginEdit of an edit session and restored by CancelEdit. Later
	''' BeginEdit calls in the same session leave it untouched.
	''' </summary>
	Private m_OldSub_Category_ID As Nullable(Of Decimal)
	Private m_OldCategory_ID As Nullable(Of Decimal)
	Private m_OldName_TX As String
	Private m_OldRef_Item_CD As String
	Private m_OldRef_Custom_ID As Nullable(Of Decimal)
	Private m_OldFract_YN As String
	Private m_OldTax_YN As String
	Private m_OldPrompt_For_Price_YN As String
	Private m_OldPOS_Discountable_YN As String
	Private m_OldVariable_Weight_YN As String
	Private m_OldFood_Stamps_YN As String
	Private m_OldRain_Check_YN As String
	Private m_OldCreat_DT As Nullable(Of Date)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As Nullable(Of Date)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldDefault_Tax_ID1 As Nullable(Of Decimal)
	Private m_OldDefault_Tax_ID2 As Nullable(Of Decimal)
	Private m_OldDefault_Tax_ID3 As Nullable(Of Decimal)
	Private m_OldDefault_Tax_ID4 As Nullable(Of Decimal)
	Private m_OldDefault_Tax_ID5 As Nullable(Of Decimal)
	Private m_OldDefault_Tax_ID6 As Nullable(Of Decimal)
	Private m_OldStoreLiveCloud_Sub_Category_ID As Nullable(Of Decimal)
	Private m_OldStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)

	''' <summary>
	''' Baseline written only by AcceptChanges and read only by the Original properties. Until
	''' AcceptChanges runs, every field here is Nothing.
	''' </summary>
	Private m_OrgSub_Category_ID As Nullable(Of Decimal)
	Private m_OrgCategory_ID As Nullable(Of Decimal)
	Private m_OrgName_TX As String
	Private m_OrgRef_Item_CD As String
	Private m_OrgRef_Custom_ID As Nullable(Of Decimal)
	Private m_OrgFract_YN As String
	Private m_OrgTax_YN As String
	Private m_OrgPrompt_For_Price_YN As String
	Private m_OrgPOS_Discountable_YN As String
	Private m_OrgVariable_Weight_YN As String
	Private m_OrgFood_Stamps_YN As String
	Private m_OrgRain_Check_YN As String
	Private m_OrgCreat_DT As Nullable(Of Date)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As Nullable(Of Date)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgDefault_Tax_ID1 As Nullable(Of Decimal)
	Private m_OrgDefault_Tax_ID2 As Nullable(Of Decimal)
	Private m_OrgDefault_Tax_ID3 As Nullable(Of Decimal)
	Private m_OrgDefault_Tax_ID4 As Nullable(Of Decimal)
	Private m_OrgDefault_Tax_ID5 As Nullable(Of Decimal)
	Private m_OrgDefault_Tax_ID6 As Nullable(Of Decimal)
	Private m_OrgStoreLiveCloud_Sub_Category_ID As Nullable(Of Decimal)
	Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)

	''' <summary>
	''' Owning collection, declared Friend so the collection can set it directly. CancelEdit uses it
	''' to remove an abandoned new object. It is Nothing when the object belongs to no list.
	''' </summary>
	Friend m_ParentList As HQSubCategoryCollection
#End Region

#Region " Custom Code "

	''' <summary>
	''' Parameterless constructor, also used by GetClone. It assigns no column itself and leaves
	''' setup to LoadNew.
	''' </summary>
	Sub	New()
		LoadNew()
	End Sub

	''' <summary>
	''' Builds an object from explicit column values by assigning the fields directly. No
	''' NotifyPropertyChanged fires, the setters' empty-string rule does not apply, and LoadNew is
	''' not called. The baseline and edit snapshot stay Nothing until AcceptChanges or BeginEdit
	''' runs.
	''' </summary>
	Public Sub New(ByVal nSub_Category_ID As Nullable(Of Decimal), ByVal nCategory_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nRef_Item_CD As String, ByVal nRef_Custom_ID As Nullable(Of Decimal), ByVal nFract_YN As String, ByVal nTax_YN As String, ByVal nPrompt_For_Price_YN As String, ByVal nPOS_Discountable_YN As String, ByVal nVariable_Weight_YN As String, ByVal nFood_Stamps_YN As String, ByVal nRain_Check_YN As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nDefault_Tax_ID1 As Nullable(Of Decimal), ByVal nDefault_Tax_ID2 As Nullable(Of Decimal), ByVal nDefault_Tax_ID3 As Nullable(Of Decimal), ByVal nDefault_Tax_ID4 As Nullable(Of Decimal), ByVal nDefault_Tax_ID5 As Nullable(Of Decimal), ByVal nDefault_Tax_ID6 As Nullable(Of Decimal), ByVal nStoreLiveCloud_Sub_Category_ID As Nullable(Of Decimal), ByVal nStoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date))
		m_Sub_Category_ID = nSub_Category_ID
		m_Category_ID = nCategory_ID
		m_Name_TX = nName_TX
		m_Ref_Item_CD = nRef_Item_CD
		m_Ref_Custom_ID = nRef_Custom_ID
		m_Fract_YN = nFract_YN
		m_Tax_YN = nTax_YN
		m_Prompt_For_Price_YN = nPrompt_For_Price_YN
		m_POS_Discountable_YN = nPOS_Discountable_YN
		m_Variable_Weight_YN = nVariable_Weight_YN
		m_Food_Stamps_YN = nFood_Stamps_YN
		m_Rain_Check_YN = nRain_Check_YN
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Default_Tax_ID1 = nDefault_Tax_ID1
		m_Default_Tax_ID2 = nDefault_Tax_ID2
		m_Default_Tax_ID3 = nDefault_Tax_ID3
		m_Default_Tax_ID4 = nDefault_Tax_ID4
		m_Default_Tax_ID5 = nDefault_Tax_ID5
		m_Default_Tax_ID6 = nDefault_Tax_ID6
		m_StoreLiveCloud_Sub_Category_ID = nStoreLiveCloud_Sub_Category_ID
		m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
	End Sub
#End Region

#Region " ParentList "
	''' <summary>
	''' Plain access to m_ParentList. Setting it to Nothing stops CancelEdit from removing this
	''' object from any list.
	''' </summary>
	Public Property ParentList() As HQSubCategoryCollection
		Get
			Return m_ParentList
		End Get
		Set(value As HQSubCategoryCollection)
			m_ParentList = value
		End Set
	End Property
#End Region

#Region " Accept Changes "
	''' <summary>
	''' Makes the current values the new baseline by copying each one into its m_Org field, then
	''' calls the base AcceptChanges. Afterwards each Original property equals its current property
	''' until the next change. For example, if Name_TX went from "A" to "B", OriginalName_TX reads
	''' "B" after this call.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgSub_Category_ID = m_Sub_Category_ID
		m_OrgCategory_ID = m_Category_ID
		m_OrgName_TX = m_Name_TX
		m_OrgRef_Item_CD = m_Ref_Item_CD
		m_OrgRef_Custom_ID = m_Ref_Custom_ID
		m_OrgFract_YN = m_Fract_YN
		m_OrgTax_YN = m_Tax_YN
		m_OrgPrompt_For_Price_YN = m_Prompt_For_Price_YN
		m_OrgPOS_Discountable_YN = m_POS_Discountable_YN
		m_OrgVariable_Weight_YN = m_Variable_Weight_YN
		m_OrgFood_Stamps_YN = m_Food_Stamps_YN
		m_OrgRain_Check_YN = m_Rain_Check_YN
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgDefault_Tax_ID1 = m_Default_Tax_ID1
		m_OrgDefault_Tax_ID2 = m_Default_Tax_ID2
		m_OrgDefault_Tax_ID3 = m_Default_Tax_ID3
		m_OrgDefault_Tax_ID4 = m_Default_Tax_ID4
		m_OrgDefault_Tax_ID5 = m_Default_Tax_ID5
		m_OrgDefault_Tax_ID6 = m_Default_Tax_ID6
		m_OrgStoreLiveCloud_Sub_Category_ID = m_StoreLiveCloud_Sub_Category_ID
		m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT

		' Runs after all the copies, so the baseline already matches the current values when the
		' base step runs.
		MyBase.AcceptChanges()
	End Sub

#End Region

#Region " BeginEdit/CancelEdit Support "
	''' <summary>
	''' Starts or continues an edit session. Only a call made while m_Editing is False snapshots the
	''' current values into the m_Old fields. A second BeginEdit before CancelEdit keeps the earlier
	''' snapshot, so cancelling returns to the state before the first call.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not m_Editing Then
			' Cache current values
			m_OldSub_Category_ID = m_Sub_Category_ID
			m_OldCategory_ID = m_Category_ID
			m_OldName_TX = m_Name_TX
			m_OldRef_Item_CD = m_Ref_Item_CD
			m_OldRef_Custom_ID = m_Ref_Custom_ID
			m_OldFract_YN = m_Fract_YN
			m_OldTax_YN = m_Tax_YN
			m_OldPrompt_For_Price_YN = m_Prompt_For_Price_YN
			m_OldPOS_Discountable_YN = m_POS_Discountable_YN
			m_OldVariable_Weight_YN = m_Variable_Weight_YN
			m_OldFood_Stamps_YN = m_Food_Stamps_YN
			m_OldRain_Check_YN = m_Rain_Check_YN
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldDefault_Tax_ID1 = m_Default_Tax_ID1
			m_OldDefault_Tax_ID2 = m_Default_Tax_ID2
			m_OldDefault_Tax_ID3 = m_Default_Tax_ID3
			m_OldDefault_Tax_ID4 = m_Default_Tax_ID4
			m_OldDefault_Tax_ID5 = m_Default_Tax_ID5
			m_OldDefault_Tax_ID6 = m_Default_Tax_ID6
			m_OldStoreLiveCloud_Sub_Category_ID = m_StoreLiveCloud_Sub_Category_ID
			m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
		End If
		' Set whether or not a snapshot was taken, so nested calls simply keep the session open.
		m_Editing = True
	End Sub

	''' <summary>
	''' Rolls back to the BeginEdit snapshot and ends the session. The restoring writes bypass the
	''' setters, so listeners get no change notifications for the restored values.
	''' </summary>
	Public Overrides Sub CancelEdit()
		' Without an open session the m_Old fields may be Nothing or hold an older snapshot, so
		' nothing is restored.
		If m_Editing Then
			' Restore all previous values
			m_Sub_Category_ID = m_OldSub_Category_ID
			m_Category_ID = m_OldCategory_ID
			m_Name_TX = m_OldName_TX
			m_Ref_Item_CD = m_OldRef_Item_CD
			m_Ref_Custom_ID = m_OldRef_Custom_ID
			m_Fract_YN = m_OldFract_YN
			m_Tax_YN = m_OldTax_YN
			m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
			m_POS_Discountable_YN = m_OldPOS_Discountable_YN
			m_Variable_Weight_YN = m_OldVariable_Weight_YN
			m_Food_Stamps_YN = m_OldFood_Stamps_YN
			m_Rain_Check_YN = m_OldRain_Check_YN
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Default_Tax_ID1 = m_OldDefault_Tax_ID1
			m_Default_Tax_ID2 = m_OldDefault_Tax_ID2
			m_Default_Tax_ID3 = m_OldDefault_Tax_ID3
			m_Default_Tax_ID4 = m_OldDefault_Tax_ID4
			m_Default_Tax_ID5 = m_OldDefault_Tax_ID5
			m_Default_Tax_ID6 = m_OldDefault_Tax_ID6
			m_StoreLiveCloud_Sub_Category_ID = m_OldStoreLiveCloud_Sub_Category_ID
			m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
		End If
		' This test sits outside the m_Editing check. A new object that has a parent list is
		' therefore removed from that list on every CancelEdit, even when no edit was open. The
		' non-short-circuit And evaluates both sides, which is harmless because neither side has
		' side effects.
		If m_NewObject And (m_ParentList Is Nothing) = False Then
			m_ParentList.Remove(Me)
		End If
		' Cleared last, so a following BeginEdit takes a fresh snapshot.
		m_Editing = False
	End Sub
#End Region

#Region " DtoGUID "
	''' <summary>
	''' Unlike the column properties, this setter assigns without comparing and raises no
	''' NotifyPropertyChanged.
	''' </summary>
	Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

#End Region

#Region " Properties "

	''' <summary>
	''' Key column, also returned by PkId. The getter rebuilds a Nullable from the stored value,
	''' which gives the same result as returning the field: Nothing when empty, otherwise the same
	''' number.
	''' </summary>
	Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            If m_Sub_Category_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Sub_Category_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            ' The setter assigns and notifies in three cases only: Nothing to a value, a value to
            ' Nothing, or one value to a different value. Setting Nothing over Nothing, or 12 over
            ' 12, does nothing. For example, with 12 stored and 15 set, the first two tests fail
            ' and the third passes, so the field becomes 15 and the event fires.
            If (value.HasValue = True) And (m_Sub_Category_ID.HasValue = False) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (m_Sub_Category_ID.HasValue = True) And (value.HasValue = False) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso (value.Equals(m_Sub_Category_ID) = False) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

	''' <summary>
	''' Same three-case rule as Sub_Category_ID. Writing the value already held, as when the same
	''' dto is loaded twice, raises no event.
	''' </summary>
	Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If m_Category_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Category_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue = True) And (m_Category_ID.HasValue = False) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf (m_Category_ID.HasValue = True) And (value.HasValue = False) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf value.HasValue AndAlso m_Category_ID.HasValue AndAlso (value.Equals(m_Category_ID) = False) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

	''' <summary>
	''' String columns return the field as stored, so a caller can see either Nothing or "" and must
	''' handle both.
	''' </summary>
	Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            ' String setters treat Nothing and "" as one empty state. Setting "" over Nothing, or
            ' Nothing over "", matches no branch, so the field keeps its old form and no event
            ' fires. Setting "" over "Deli" hits the second branch and stores "".
            If (String.IsNullOrEmpty(value) = False) And (String.IsNullOrEmpty(m_Name_TX) = True) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (String.IsNullOrEmpty(m_Name_TX) = False) And (String.IsNullOrEmpty(value) = True) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (String.IsNullOrEmpty(value) = False) AndAlso (String.IsNullOrEmpty(m_Name_TX) = False) AndAlso (value.Equals(m_Name_TX) = False) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

	''' <summary>
	''' Follows the Name_TX rules. A code that differs only by case or by a trailing space is stored
	''' and notified as a new value.
	''' </summary>
	Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As String)
            If (String.IsNullOrEmpty(value) = False) And (String.IsNullOrEmpty(m_Ref_Item_CD) = True) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (String.IsNullOrEmpty(m_Ref_Item_CD) = False) And (String.IsNullOrEmpty(value) = True) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (String.IsNullOrEmpty(value) = False) AndAlso (String.IsNullOrEmpty(m_Ref_Item_CD) = False) AndAlso (value.Equals(m_Ref_Item_CD) = False) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property

	''' <summary>
	''' Same three-case Nullable rule. Clearing a held value to Nothing notifies once, and clearing
	''' it again does nothing.
	''' </summary>
	Public Property Ref_Custom_ID() As Nullable(Of Decimal)
        Get
            If m_Ref_Custom_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Ref_Custom_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue = True) And (m_Ref_Custom_ID.HasValue = False) Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf (m_Ref_Custom_ID.HasValue = True) And (value.HasValue = False) Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf value.HasValue AndAlso m_Ref_Custom_ID.HasValue AndAlso (value.Equals(m_Ref_Custom_ID) = False) Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            End If
        End Set
    End Property

	''' <summary>
	''' The setter applies only the empty and equality tests, so whatever text is passed is stored
	''' exactly as given.
	''' </summary>
	Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(value As String)
            If (String.IsNullOrEmpty(value) = False) And (String.IsNullOrEmpty(m_Fract_YN) = True) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            ElseIf (String.IsNullOrEmpty(m_Fract_YN) = False) And (String.IsNullOrEmpty(value) = True) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            ElseIf (String.IsNullOrEmpty(value) = False) AndAlso (String.IsNullOrEmpty(m_Fract_YN) = False) AndAlso (value.Equals(m_Fract_YN) = False) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            End If
        End Set
    End Property

	''' <summary>
	''' Same empty and equality tests as the other string columns. Writing "Y" over "Y" is ignored,
	''' while "y" over "Y" is a change.
	''' </summary>
	Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(value As String)
            If (String.IsNullOrEmpty(value) = False) And (String.IsNullOrEmpty(m_Tax_YN) = True) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (String.IsNullOrEmpty(m_Tax_YN) = False) And (String.IsNullOrEmpty(value) = True) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (String.IsNullOrEmpty(value) = False) AndAlso (String.IsNullOrEmpty(m_Tax_YN) = False) AndAlso (value.Equals(m_Tax_YN) = False) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property

	''' <summary>
	''' Follows the shared string-setter rule. The first non-empty value written after Nothing or ""
	''' always takes the first branch.
	''' </summary>
	Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(value As String)
            If (String.IsNullOrEmpty(value) = False) And (String.IsNullOrEmpty(m_Prompt_For_Price_YN) = True) Then
                m_Prompt_For_Price_YN = value
                ' The property's own name is passed as text, so renaming the property means
                ' updating this string too.
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf (String.IsNullOrEmpty(m_Prompt_For_Price_YN) = False) And (String.IsNullOrEmpty(value) = True) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf (String.IsNullOrEmpty(value) = False) AndAlso (String.IsNullOrEmpty(m_Prompt_For_Price_YN) = False) AndAlso (value.Equals(m_Prompt_For_Price_YN) = False) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            End If
        End Set
    End Property

	''' <summary>
	''' Same string rule. Moving from a value back to Nothing uses the second branch and stores
	''' Nothing, not "".
	''' </summary>
	Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(value As String)
            If (String.IsNullOrEmpty(value) = False) And (String.IsNullOrEmpty(m_POS_Discountable_YN) = True) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf (String.IsNullOrEmpty(m_POS_Discountable_YN) = False) And (String.IsNullOrEmpty(value) = True) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf (String.IsNullOrEmpty(value) = False) AndAlso (String.IsNullOrEmpty(m_POS_Discountable_YN) = False) AndAlso (value.Equals(m_POS_Discountable_YN) = False) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property

	''' <summary>
	''' Same string rule. Because "" over Nothing is ignored, a cleared field may read back as
	''' Nothing even after "" was assigned.
	''' </summary>
	Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(value As String)
            If (String.IsNullOrEmpty(value) = False) And (String.IsNullOrEmpty(m_Variable_Weight_YN) = True) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf (String.IsNullOrEmpty(m_Variable_Weight_YN) = False) And (String.IsNullOrEmpty(value) = True) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf (String.IsNullOrEmpty(value) = False) AndAlso (String.IsNullOrEmpty(m_Variable_Weight_YN) = False) AndAlso (value.Equals(m_Variable_Weight_YN) = False) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            End If
        End Set
    End Property

	''' <summary>
	''' Follows the shared string-setter rule, notifying under the name "Food_Stamps_YN".
	''' </summary>
	Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(value As String)
            If (String.IsNullOrEmpty(value) = False) And (String.IsNullOrEmpty(m_Food_Stamps_YN) = True) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf (String.IsNullOrEmpty(m_Food_Stamps_YN) = False) And (String.IsNullOrEmpty(value) = True) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf (String.IsNullOrEmpty(value) = False) AndAlso (String.IsNullOrEmpty(m_Food_Stamps_YN) = False) AndAlso (value.Equals(m_Food_Stamps_YN) = False) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property

	''' <summary>
	''' Follows the shared string-setter rule, notifying under the name "Rain_Check_YN".
	''' </summary>
	Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(value As String)
            If (String.IsNullOrEmpty(value) = False) And (String.IsNullOrEmpty(m_Rain_Check_YN) = True) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf (String.IsNullOrEmpty(m_Rain_Check_YN) = False) And (String.IsNullOrEmpty(value) = True) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf (String.IsNullOrEmpty(value) = False) AndAlso (String.IsNullOrEmpty(m_Rain_Check_YN) = False) AndAlso (value.Equals(m_Rain_Check_YN) = False) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            End If
        End Set
    End Property

	''' <summary>
	''' Date columns compare through Nullable Equals, which for Date compares tick counts. Two times
	''' one millisecond apart therefore count as different and notify.
	''' </summary>
	Public Property Creat_DT() As Nullable(Of Date)
        Get
            If m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of Date))
            If (value.HasValue = True) And (m_Creat_DT.HasValue = False) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue = True) And (value.HasValue = False) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso (value.Equals(m_Creat_DT) = False) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

	''' <summary>
	''' Same string rule as Name_TX. The value is stored as given, with no trimming or case folding.
	''' </summary>
	Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            If (String.IsNullOrEmpty(value) = False) And (String.IsNullOrEmpty(m_Creat_BY) = True) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (String.IsNullOrEmpty(m_Creat_BY) = False) And (String.IsNullOrEmpty(value) = True) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (String.IsNullOrEmpty(value) = False) AndAlso (String.IsNullOrEmpty(m_Creat_BY) = False) AndAlso (value.Equals(m_Creat_BY) = False) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

	''' <summary>
	''' Same Date rule as Creat_DT. Reassigning the identical timestamp raises no event.
	''' </summary>
	Public Property Mod_DT() As Nullable(Of Date)
        Get
            If m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of Date))
            If (value.HasValue = True) And (m_Mod_DT.HasValue = False) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue = True) And (value.HasValue = False) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso (value.Equals(m_Mod_DT) = False) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

	''' <summary>
	''' Same string rule as Name_TX.
	''' </summary>
	Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            If (String.IsNullOrEmpty(value) = False) And (String.IsNullOrEmpty(m_Mod_BY) = True) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (String.IsNullOrEmpty(m_Mod_BY) = False) And (String.IsNullOrEmpty(value) = True) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (String.IsNullOrEmpty(value) = False) AndAlso (String.IsNullOrEmpty(m_Mod_BY) = False) AndAlso (value.Equals(m_Mod_BY) = False) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

	''' <summary>
	''' Same string rule. A switch from "Y" to "N" takes the third branch and notifies once.
	''' </summary>
	Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            If (String.IsNullOrEmpty(value) = False) And (String.IsNullOrEmpty(m_Activ_YN) = True) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (String.IsNullOrEmpty(m_Activ_YN) = False) And (String.IsNullOrEmpty(value) = True) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (String.IsNullOrEmpty(value) = False) AndAlso (String.IsNullOrEmpty(m_Activ_YN) = False) AndAlso (value.Equals(m_Activ_YN) = False) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

	''' <summary>
	''' First of six tax slots. Each slot is set and compared on its own, and the code neither
	''' orders the six nor compares them with each other.
	''' </summary>
	Public Property Default_Tax_ID1() As Nullable(Of Decimal)
        Get
            If m_Default_Tax_ID1.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Default_Tax_ID1.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue = True) And (m_Default_Tax_ID1.HasValue = False) Then
                m_Default_Tax_ID1 = value
                NotifyPropertyChanged("Default_Tax_ID1")
            ElseIf (m_Default_Tax_ID1.HasValue = True) And (value.HasValue = False) Then
                m_Default_Tax_ID1 = value
                NotifyPropertyChanged("Default_Tax_ID1")
            ElseIf value.HasValue AndAlso m_Default_Tax_ID1.HasValue AndAlso (value.Equals(m_Default_Tax_ID1) = False) Then
                m_Default_Tax_ID1 = value
                NotifyPropertyChanged("Default_Tax_ID1")
            End If
        End Set
    End Property

	''' <summary>
	''' Second tax slot, with the same Nullable rule as Default_Tax_ID1.
	''' </summary>
	Public Property Default_Tax_ID2() As Nullable(Of Decimal)
        Get
            If m_Default_Tax_ID2.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Default_Tax_ID2.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue = True) And (m_Default_Tax_ID2.HasValue = False) Then
                m_Default_Tax_ID2 = value
                NotifyPropertyChanged("Default_Tax_ID2")
            ElseIf (m_Default_Tax_ID2.HasValue = True) And (value.HasValue = False) Then
                m_Default_Tax_ID2 = value
                NotifyPropertyChanged("Default_Tax_ID2")
            ElseIf value.HasValue AndAlso m_Default_Tax_ID2.HasValue AndAlso (value.Equals(m_Default_Tax_ID2) = False) Then
                m_Default_Tax_ID2 = value
                NotifyPropertyChanged("Default_Tax_ID2")
            End If
        End Set
    End Property

	''' <summary>
	''' Third tax slot, with the same Nullable rule.
	''' </summary>
	Public Property Default_Tax_ID3() As Nullable(Of Decimal)
        Get
            If m_Default_Tax_ID3.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Default_Tax_ID3.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue = True) And (m_Default_Tax_ID3.HasValue = False) Then
                m_Default_Tax_ID3 = value
                NotifyPropertyChanged("Default_Tax_ID3")
            ElseIf (m_Default_Tax_ID3.HasValue = True) And (value.HasValue = False) Then
                m_Default_Tax_ID3 = value
                NotifyPropertyChanged("Default_Tax_ID3")
            ElseIf value.HasValue AndAlso m_Default_Tax_ID3.HasValue AndAlso (value.Equals(m_Default_Tax_ID3) = False) Then
                m_Default_Tax_ID3 = value
                NotifyPropertyChanged("Default_Tax_ID3")
            End If
        End Set
    End Property

	''' <summary>
	''' Fourth tax slot, with the same Nullable rule.
	''' </summary>
	Public Property Default_Tax_ID4() As Nullable(Of Decimal)
        Get
            If m_Default_Tax_ID4.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Default_Tax_ID4.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue = True) And (m_Default_Tax_ID4.HasValue = False) Then
                m_Default_Tax_ID4 = value
                NotifyPropertyChanged("Default_Tax_ID4")
            ElseIf (m_Default_Tax_ID4.HasValue = True) And (value.HasValue = False) Then
                m_Default_Tax_ID4 = value
                NotifyPropertyChanged("Default_Tax_ID4")
            ElseIf value.HasValue AndAlso m_Default_Tax_ID4.HasValue AndAlso (value.Equals(m_Default_Tax_ID4) = False) Then
                m_Default_Tax_ID4 = value
                NotifyPropertyChanged("Default_Tax_ID4")
            End If
        End Set
    End Property

	''' <summary>
	''' Fifth tax slot, with the same Nullable rule.
	''' </summary>
	Public Property Default_Tax_ID5() As Nullable(Of Decimal)
        Get
            If m_Default_Tax_ID5.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Default_Tax_ID5.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue = True) And (m_Default_Tax_ID5.HasValue = False) Then
                m_Default_Tax_ID5 = value
                NotifyPropertyChanged("Default_Tax_ID5")
            ElseIf (m_Default_Tax_ID5.HasValue = True) And (value.HasValue = False) Then
                m_Default_Tax_ID5 = value
                NotifyPropertyChanged("Default_Tax_ID5")
            ElseIf value.HasValue AndAlso m_Default_Tax_ID5.HasValue AndAlso (value.Equals(m_Default_Tax_ID5) = False) Then
                m_Default_Tax_ID5 = value
                NotifyPropertyChanged("Default_Tax_ID5")
            End If
        End Set
    End Property

	''' <summary>
	''' Sixth tax slot, with the same Nullable rule.
	''' </summary>
	Public Property Default_Tax_ID6() As Nullable(Of Decimal)
        Get
            If m_Default_Tax_ID6.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Default_Tax_ID6.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue = True) And (m_Default_Tax_ID6.HasValue = False) Then
                m_Default_Tax_ID6 = value
                NotifyPropertyChanged("Default_Tax_ID6")
            ElseIf (m_Default_Tax_ID6.HasValue = True) And (value.HasValue = False) Then
                m_Default_Tax_ID6 = value
                NotifyPropertyChanged("Default_Tax_ID6")
            ElseIf value.HasValue AndAlso m_Default_Tax_ID6.HasValue AndAlso (value.Equals(m_Default_Tax_ID6) = False) Then
                m_Default_Tax_ID6 = value
                NotifyPropertyChanged("Default_Tax_ID6")
            End If
        End Set
    End Property

	''' <summary>
	''' A second identifier kept beside Sub_Category_ID. It has its own field and notification and
	''' does not feed PkId.
	''' </summary>
	Public Property StoreLiveCloud_Sub_Category_ID() As Nullable(Of Decimal)
        Get
            If m_StoreLiveCloud_Sub_Category_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_StoreLiveCloud_Sub_Category_ID.Value)
            End If
        End Get
        Set(value As Nullable(Of Decimal))
            If (value.HasValue = True) And (m_StoreLiveCloud_Sub_Category_ID.HasValue = False) Then
                m_StoreLiveCloud_Sub_Category_ID = value
                NotifyPropertyChanged("StoreLiveCloud_Sub_Category_ID")
            ElseIf (m_StoreLiveCloud_Sub_Category_ID.HasValue = True) And (value.HasValue = False) Then
                m_StoreLiveCloud_Sub_Category_ID = value
                NotifyPropertyChanged("StoreLiveCloud_Sub_Category_ID")
            ElseIf value.HasValue AndAlso m_StoreLiveCloud_Sub_Category_ID.HasValue AndAlso (value.Equals(m_StoreLiveCloud_Sub_Category_ID) = False) Then
                m_StoreLiveCloud_Sub_Category_ID = value
                NotifyPropertyChanged("StoreLiveCloud_Sub_Category_ID")
            End If
        End Set
    End Property

	''' <summary>
	''' Same Date rule as Creat_DT. Setting Nothing over a held date clears it and notifies.
	''' </summary>
	Public Property StoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of Date)
        Get
            If m_StoreLiveCloud_LastLocalUpdate_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_StoreLiveCloud_LastLocalUpdate_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of Date))
            If (value.HasValue = True) And (m_StoreLiveCloud_LastLocalUpdate_DT.HasValue = False) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf (m_StoreLiveCloud_LastLocalUpdate_DT.HasValue = True) And (value.HasValue = False) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf value.HasValue AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue AndAlso (value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT) = False) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            End If
        End Set
    End Property


#End Region

#Region " Original Properties "

	''' <summary>
	''' Returns the baseline from the last AcceptChanges, not the BeginEdit snapshot. It is Nothing
	''' if AcceptChanges has never run on this instance.
	''' </summary>
	Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgSub_Category_ID
		End Get
	End Property

	Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgCategory_ID
		End Get
	End Property

	''' <summary>
	''' Compared with Name_TX, this shows whether the name changed since the last accept. Note that
	''' Nothing and "" differ here, even though the setter treats them alike.
	''' </summary>
	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Item_CD() As String
		Get
			Return m_OrgRef_Item_CD
		End Get
	End Property

	Public ReadOnly Property OriginalRef_Custom_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgRef_Custom_ID
		End Get
	End Property

	Public ReadOnly Property OriginalFract_YN() As String
		Get
			Return m_OrgFract_YN
		End Get
	End Property

	Public ReadOnly Property OriginalTax_YN() As String
		Get
			Return m_OrgTax_YN
		End Get
	End Property

	Public ReadOnly Property OriginalPrompt_For_Price_YN() As String
		Get
			Return m_OrgPrompt_For_Price_YN
		End Get
	End Property

	Public ReadOnly Property OriginalPOS_Discountable_YN() As String
		Get
			Return m_OrgPOS_Discountable_YN
		End Get
	End Property

	Public ReadOnly Property OriginalVariable_Weight_YN() As String
		Get
			Return m_OrgVariable_Weight_YN
		End Get
	End Property

	Public ReadOnly Property OriginalFood_Stamps_YN() As String
		Get
			Return m_OrgFood_Stamps_YN
		End Get
	End Property

	Public ReadOnly Property OriginalRain_Check_YN() As String
		Get
			Return m_OrgRain_Check_YN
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

	''' <summary>
	''' Reads the baseline for the first tax slot. The other slots follow the same pattern.
	''' </summary>
	Public ReadOnly Property OriginalDefault_Tax_ID1() As Nullable(Of Decimal)
		Get
			Return m_OrgDefault_Tax_ID1
		End Get
	End Property

	Public ReadOnly Property OriginalDefault_Tax_ID2() As Nullable(Of Decimal)
		Get
			Return m_OrgDefault_Tax_ID2
		End Get
	End Property

	Public ReadOnly Property OriginalDefault_Tax_ID3() As Nullable(Of Decimal)
		Get
			Return m_OrgDefault_Tax_ID3
		End Get
	End Property

	Public ReadOnly Property OriginalDefault_Tax_ID4() As Nullable(Of Decimal)
		Get
			Return m_OrgDefault_Tax_ID4
		End Get
	End Property

	Public ReadOnly Property OriginalDefault_Tax_ID5() As Nullable(Of Decimal)
		Get
			Return m_OrgDefault_Tax_ID5
		End Get
	End Property

	Public ReadOnly Property OriginalDefault_Tax_ID6() As Nullable(Of Decimal)
		Get
			Return m_OrgDefault_Tax_ID6
		End Get
	End Property

	Public ReadOnly Property OriginalStoreLiveCloud_Sub_Category_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgStoreLiveCloud_Sub_Category_ID
		End Get
	End Property

	''' <summary>
	''' Last Original property. Like the others it returns the m_Org field directly, with no
	''' copying.
	''' </summary>
	Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of Date)
		Get
			Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
		End Get
	End Property

#End Region

#Region " PkId "

	''' <summary>
	''' Boxes Sub_Category_ID as Object. An empty Nullable boxes to Nothing, and a held value such
	''' as 12 boxes to a plain Decimal 12, not to a Nullable.
	''' </summary>
	Public Overrides ReadOnly Property PkId As Object
		Get
			Return Me.Sub_Category_ID
		End Get
	End Property

#End Region

#Region " LoadDataFromDto "

	''' <summary>
	''' Loads a dto and accepts it as the baseline, exactly like calling the two-argument overload
	''' with Accept True.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoHQSubCategory)
		LoadDataFromDto(dto, True)
	End Sub

	''' <summary>
	''' Copies every column from dto through the property setters, so each field that really changes
	''' raises NotifyPropertyChanged between StartDataLoad and EndDataLoad. With Accept True the
	''' loaded values become the baseline. With False the previous baseline stays, so the Original
	''' properties still show the earlier values.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoHQSubCategory, ByVal Accept As Boolean)

		Me.StartDataLoad()

		' dto must not be Nothing, because reading dto.DtoGUID on the next line would throw.
		m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		' IsDeleted is taken straight from the dto. IsInserted and HasChanges are not read from
		' it.
		IsDeleted = dto.IsDeleted
		Me.Sub_Category_ID = dto.Sub_Category_ID
		Me.Category_ID = dto.Category_ID
		' Going through the setters means the empty rule applies. If the dto's Name_TX is "" while
		' this object holds Nothing, the field stays Nothing.
		Me.Name_TX = dto.Name_TX
		Me.Ref_Item_CD = dto.Ref_Item_CD
		Me.Ref_Custom_ID = dto.Ref_Custom_ID
		Me.Fract_YN = dto.Fract_YN
		Me.Tax_YN = dto.Tax_YN
		Me.Prompt_For_Price_YN = dto.Prompt_For_Price_YN
		Me.POS_Discountable_YN = dto.POS_Discountable_YN
		Me.Variable_Weight_YN = dto.Variable_Weight_YN
		Me.Food_Stamps_YN = dto.Food_Stamps_YN
		Me.Rain_Check_YN = dto.Rain_Check_YN
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Default_Tax_ID1 = dto.Default_Tax_ID1
		Me.Default_Tax_ID2 = dto.Default_Tax_ID2
		Me.Default_Tax_ID3 = dto.Default_Tax_ID3
		Me.Default_Tax_ID4 = dto.Default_Tax_ID4
		Me.Default_Tax_ID5 = dto.Default_Tax_ID5
		Me.Default_Tax_ID6 = dto.Default_Tax_ID6
		Me.StoreLiveCloud_Sub_Category_ID = dto.StoreLiveCloud_Sub_Category_ID
		Me.StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT

		Me.EndDataLoad()

		' Runs after EndDataLoad, so the baseline is taken from the fully loaded values.
		If Accept = True Then
			AcceptChanges()
		End If

		' Runs whether Accept was True or False, after any accept step.
		LoadDataInChildDtos()

	End Sub

#End Region

#Region " GetDto "

	''' <summary>
	''' Builds a new transfer object from the current values on every call and keeps it in m_Dto. An
	''' inserted object is sent with IsInserted True and HasChanges left at the dto's default.
	''' Otherwise HasChanges is set True only when this object has changes; it is never explicitly
	''' set False.
	''' </summary>
	Public Function GetDto() As PosCommon.dtoHQSubCategory

		m_Dto = New PosCommon.dtoHQSubCategory

		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		If IsInserted = True Then
			m_Dto.IsInserted = True
		Else
			If HasChanges = True Then
				m_Dto.HasChanges = True
			End If
		End If
		' Values come through the getters, so nullable columns arrive as Nothing or their number,
		' and strings arrive exactly as stored, keeping "" and Nothing distinct.
		m_Dto.Sub_Category_ID = Me.Sub_Category_ID
		m_Dto.Category_ID = Me.Category_ID
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.Ref_Item_CD = Me.Ref_Item_CD
		m_Dto.Ref_Custom_ID = Me.Ref_Custom_ID
		m_Dto.Fract_YN = Me.Fract_YN
		m_Dto.Tax_YN = Me.Tax_YN
		m_Dto.Prompt_For_Price_YN = Me.Prompt_For_Price_YN
		m_Dto.POS_Discountable_YN = Me.POS_Discountable_YN
		m_Dto.Variable_Weight_YN = Me.Variable_Weight_YN
		m_Dto.Food_Stamps_YN = Me.Food_Stamps_YN
		m_Dto.Rain_Check_YN = Me.Rain_Check_YN
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Default_Tax_ID1 = Me.Default_Tax_ID1
		m_Dto.Default_Tax_ID2 = Me.Default_Tax_ID2
		m_Dto.Default_Tax_ID3 = Me.Default_Tax_ID3
		m_Dto.Default_Tax_ID4 = Me.Default_Tax_ID4
		m_Dto.Default_Tax_ID5 = Me.Default_Tax_ID5
		m_Dto.Default_Tax_ID6 = Me.Default_Tax_ID6
		m_Dto.StoreLiveCloud_Sub_Category_ID = Me.StoreLiveCloud_Sub_Category_ID
		m_Dto.StoreLiveCloud_LastLocalUpdate_DT = Me.StoreLiveCloud_LastLocalUpdate_DT

		' Called once the columns and flags are already in m_Dto, and before m_Dto is returned.
		GetChildDtos()

		Return m_Dto

	End Function

#End Region

#Region " GetClone "

	''' <summary>
	''' Returns a separate object with the same column values and a fresh DtoGUID. It is built with
	''' the parameterless constructor and filled through setters. IsDeleted, ParentList and both
	''' snapshots are not carried over, so the clone's Original properties stay Nothing until
	''' AcceptChanges is called on it.
	''' </summary>
	Public Function GetClone() As HQSubCategory

    'Instantiate a new bizDataObject class to hold the clone.
    Dim bizDO As New HQSubCategory()

    'Assign values to bizDataObject properties (which parallel the columns in the database) 
    'from the properties. This essentially copies current values to the clone
    bizDO.DtoGUID = System.Guid.NewGuid()
    ' The key is copied too, so the clone and this object report the same PkId.
    bizDO.Sub_Category_ID = Me.Sub_Category_ID
    bizDO.Category_ID = Me.Category_ID
    ' String copies pass through the empty rule. A "" here becomes whatever empty form the clone's
    ' field already holds, and a Nothing here clears any non-empty value in that field.
    bizDO.Name_TX = Me.Name_TX
    bizDO.Ref_Item_CD = Me.Ref_Item_CD
    bizDO.Ref_Custom_ID = Me.Ref_Custom_ID
    bizDO.Fract_YN = Me.Fract_YN
    bizDO.Tax_YN = Me.Tax_YN
    bizDO.Prompt_For_Price_YN = Me.Prompt_For_Price_YN
    bizDO.POS_Discountable_YN = Me.POS_Discountable_YN
    bizDO.Variable_Weight_YN = Me.Variable_Weight_YN
    bizDO.Food_Stamps_YN = Me.Food_Stamps_YN
    bizDO.Rain_Check_YN = Me.Rain_Check_YN
    ' Dates and nullable numbers copy by value, so later changes to either object do not affect
    ' the other.
    bizDO.Creat_DT = Me.Creat_DT
    bizDO.Creat_BY = Me.Creat_BY
    bizDO.Mod_DT = Me.Mod_DT
    bizDO.Mod_BY = Me.Mod_BY
    bizDO.Activ_YN = Me.Activ_YN
    bizDO.Default_Tax_ID1 = Me.Default_Tax_ID1
    bizDO.Default_Tax_ID2 = Me.Default_Tax_ID2
    bizDO.Default_Tax_ID3 = Me.Default_Tax_ID3
    bizDO.Default_Tax_ID4 = Me.Default_Tax_ID4
    bizDO.Default_Tax_ID5 = Me.Default_Tax_ID5
    bizDO.Default_Tax_ID6 = Me.Default_Tax_ID6
    bizDO.StoreLiveCloud_Sub_Category_ID = Me.StoreLiveCloud_Sub_Category_ID
    bizDO.StoreLiveCloud_LastLocalUpdate_DT = Me.StoreLiveCloud_LastLocalUpdate_DT

		' The clone is returned without being added to any collection and with its ParentList left
		' unset.
		Return bizDO

	End Function

#End Region

End Class
