''' <summary>
''' One row of the vendor change list: an item with one of its vendor part numbers and that
''' part's cost, as the VendorChange transfer object carries them.
''' </summary>
Public Class VendorChange
	Inherits GalriVik.BaseBizDataObject

#Region "Private Members"

	''' <summary>
	''' Holds the transfer object this row was last loaded from or last built into. LoadDataFromDto
	''' stores the caller's instance and GetDto replaces it with a fresh one on every call, so it
	''' points at whichever of the two ran last.
	''' </summary>
	Private m_Dto As PosCommon.dtoVendorChange

#End Region

#Region "Class Overrides"

#End Region

#Region "Constructors"

	''' <summary>
	''' Every instance, including each clone made by GetClone, is created through this constructor.
	''' Each one therefore starts from the state the base LoadNew sets up before any data property
	''' is assigned.
	''' </summary>
	Public Sub New()

		LoadNew()

	End Sub

#End Region

#Region "Parent List"

	''' <summary>
	''' Declared Friend rather than Private so the collection type in the same assembly can attach a
	''' row directly without going through the property. CancelEdit reads it to take a new row back
	''' out of its list.
	''' </summary>
	Friend m_ParentList As VendorChangeCollection

	''' <summary>
	''' A plain pass-through with no checks. Assigning it does not add this row to the list or
	''' remove it from a previous one, so the caller must keep it in step with the row's actual list
	''' membership.
	''' </summary>
	Public Property ParentList As VendorChangeCollection
		Get
			Return m_ParentList
		End Get
		Set(value As VendorChangeCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Public Overrides"

	''' <summary>
	''' Only the first BeginEdit takes the snapshot that CancelEdit restores.
	''' </summary>
	Public Overrides Sub BeginEdit()

		' The snapshot covers every backing field declared in this class except DtoGUID, and the
		' base IsDeleted flag is not captured either. CancelEdit therefore leaves both as they are
		' at the moment of cancelling.
		If Not m_Editing Then

			' Nullable values are structures and strings are immutable, so later setter calls
			' replace the live fields without altering anything saved here.
			m_OldItem_ID = m_Item_ID
			m_OldName_TX = m_Name_TX
			m_OldDesc_TX = m_Desc_TX
			m_OldStyle_TX = m_Style_TX
			m_OldSize_TX = m_Size_TX
			m_OldColor_ID = m_Color_ID
			m_OldMfg_ID = m_Mfg_ID
			m_OldRef_Item_CD = m_Ref_Item_CD
			m_OldImage_Url_TX = m_Image_Url_TX
			m_OldTax_YN = m_Tax_YN
			m_OldFract_YN = m_Fract_YN
			m_OldPrompt_For_Price_YN = m_Prompt_For_Price_YN
			m_OldPOS_Discountable_YN = m_POS_Discountable_YN
			m_OldVariable_Weight_YN = m_Variable_Weight_YN
			m_OldFood_Stamps_YN = m_Food_Stamps_YN
			m_OldRain_Check_YN = m_Rain_Check_YN
			m_OldCreat_BY = m_Creat_BY
			m_OldCreat_DT = m_Creat_DT
			m_OldMod_BY = m_Mod_BY
			m_OldMod_DT = m_Mod_DT
			m_OldActiv_YN = m_Activ_YN
			m_OldUPC_TX = m_UPC_TX
			m_OldAmnt_NR = m_Amnt_NR
			m_OldColor = m_Color
			m_OldItemType = m_ItemType
			m_OldCustom = m_Custom
			m_OldRef_Custom_ID = m_Ref_Custom_ID
			m_OldRef_Unit_CD = m_Ref_Unit_CD
			m_OldUnit_Name_TX = m_Unit_Name_TX
			m_OldDeposit_Item_ID = m_Deposit_Item_ID
			m_OldTax1_ID = m_Tax1_ID
			m_OldTax2_ID = m_Tax2_ID
			m_OldTax3_ID = m_Tax3_ID
			m_OldVendorPartNo = m_VendorPartNo
			m_OldVendor_ID = m_Vendor_ID
			m_OldMin_Qty_NR = m_Min_Qty_NR
			m_OldOrder_Qty_NR = m_Order_Qty_NR
			m_OldPart_ID = m_Part_ID
			m_OldOrder_YN = m_Order_YN
			m_OldOrder_Item_ID = m_Order_Item_ID
			m_OldCategory_ID = m_Category_ID
			m_OldSub_Category_ID = m_Sub_Category_ID
			m_OldDept_ID = m_Dept_ID
			m_OldMfg_Type_CD = m_Mfg_Type_CD
			m_OldNewCost = m_NewCost
			m_OldCost_NR = m_Cost_NR
			m_OldCost_Start_Time_DT = m_Cost_Start_Time_DT
			m_OldDiscontinued_YN = m_Discontinued_YN
			m_OldTransmitToScale_YN = m_TransmitToScale_YN
			m_OldCalculateQtyFromPrice_YN = m_CalculateQtyFromPrice_YN
			m_OldSendSpecialPrices_YN = m_SendSpecialPrices_YN
			m_OldPLU_TX = m_PLU_TX
			m_OldOverride_Desc_YN = m_Override_Desc_YN
			m_OldScale_Desc_TX = m_Scale_Desc_TX
			m_OldWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
			m_OldUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
			m_OldIngredients_TX = m_Ingredients_TX
			m_OldIngredients_ID = m_Ingredients_ID
			m_OldShelf_Life_TX = m_Shelf_Life_TX
			m_OldProduct_Life_TX = m_Product_Life_TX
			m_OldDept_Num_ID = m_Dept_Num_ID
			m_OldDefault_Vendor_YN = m_Default_Vendor_YN
		End If

		' Set after the snapshot so that repeated BeginEdit calls find it True and skip the copy.
		' It stays True until something clears it, as CancelEdit does at its end.
		m_Editing = True

	End Sub

	''' <summary>
	''' The restore writes backing fields directly, so no change notifications are raised. A new
	''' object that belongs to a parent list is removed from that list.
	''' </summary>
	Public Overrides Sub CancelEdit()

		' Without a prior BeginEdit nothing is restored, but the code after this block still runs.
		' A new row that belongs to a list is therefore removed, and the flag reset, even when no
		' edit was begun.
		If m_Editing Then

			' Fields are restored in the same order they were saved. A data field added to this
			' class needs a matching line here, in BeginEdit and among the m_Old declarations;
			' otherwise a cancel silently keeps that field's edited value.
			m_Item_ID = m_OldItem_ID
			m_Name_TX = m_OldName_TX
			m_Desc_TX = m_OldDesc_TX
			m_Style_TX = m_OldStyle_TX
			m_Size_TX = m_OldSize_TX
			m_Color_ID = m_OldColor_ID
			m_Mfg_ID = m_OldMfg_ID
			m_Ref_Item_CD = m_OldRef_Item_CD
			m_Image_Url_TX = m_OldImage_Url_TX
			m_Tax_YN = m_OldTax_YN
			m_Fract_YN = m_OldFract_YN
			m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
			m_POS_Discountable_YN = m_OldPOS_Discountable_YN
			m_Variable_Weight_YN = m_OldVariable_Weight_YN
			m_Food_Stamps_YN = m_OldFood_Stamps_YN
			m_Rain_Check_YN = m_OldRain_Check_YN
			m_Creat_BY = m_OldCreat_BY
			m_Creat_DT = m_OldCreat_DT
			m_Mod_BY = m_OldMod_BY
			m_Mod_DT = m_OldMod_DT
			m_Activ_YN = m_OldActiv_YN
			m_UPC_TX = m_OldUPC_TX
			m_Amnt_NR = m_OldAmnt_NR
			m_Color = m_OldColor
			m_ItemType = m_OldItemType
			m_Custom = m_OldCustom
			m_Ref_Custom_ID = m_OldRef_Custom_ID
			m_Ref_Unit_CD = m_OldRef_Unit_CD
			m_Unit_Name_TX = m_OldUnit_Name_TX
			m_Deposit_Item_ID = m_OldDeposit_Item_ID
			m_Tax1_ID = m_OldTax1_ID
			m_Tax2_ID = m_OldTax2_ID
			m_Tax3_ID = m_OldTax3_ID
			m_VendorPartNo = m_OldVendorPartNo
			m_Vendor_ID = m_OldVendor_ID
			m_Min_Qty_NR = m_OldMin_Qty_NR
			m_Order_Qty_NR = m_OldOrder_Qty_NR
			m_Part_ID = m_OldPart_ID
			m_Order_YN = m_OldOrder_YN
			m_Order_Item_ID = m_OldOrder_Item_ID
			m_Category_ID = m_OldCategory_ID
			m_Sub_Category_ID = m_OldSub_Category_ID
			m_Dept_ID = m_OldDept_ID
			m_Mfg_Type_CD = m_OldMfg_Type_CD
			m_NewCost = m_OldNewCost
			m_Cost_NR = m_OldCost_NR
			m_Cost_Start_Time_DT = m_OldCost_Start_Time_DT
			m_Discontinued_YN = m_OldDiscontinued_YN
			m_TransmitToScale_YN = m_OldTransmitToScale_YN
			m_CalculateQtyFromPrice_YN = m_OldCalculateQtyFromPrice_YN
			m_SendSpecialPrices_YN = m_OldSendSpecialPrices_YN
			m_PLU_TX = m_OldPLU_TX
			m_Override_Desc_YN = m_OldOverride_Desc_YN
			m_Scale_Desc_TX = m_OldScale_Desc_TX
			m_Wrapped_Tare_Wght_NR = m_OldWrapped_Tare_Wght_NR
			m_Unwrapped_Tare_Wght_NR = m_OldUnwrapped_Tare_Wght_NR
			m_Ingredients_TX = m_OldIngredients_TX
			m_Ingredients_ID = m_OldIngredients_ID
			m_Shelf_Life_TX = m_OldShelf_Life_TX
			m_Product_Life_TX = m_OldProduct_Life_TX
			m_Dept_Num_ID = m_OldDept_Num_ID
			m_Default_Vendor_YN = m_OldDefault_Vendor_YN
		End If

		' And, unlike AndAlso, evaluates both operands, which is harmless here because neither has
		' side effects. Removal depends only on the new-object flag and the list reference, not on
		' m_Editing.
		If m_NewObject And m_ParentList IsNot Nothing Then

			' The ParentList reference is not cleared after the removal, so the row still reports
			' the list it was taken out of, and a second CancelEdit calls Remove on that list
			' again.
			m_ParentList.Remove(Me)

		End If

		' Cleared last so that the next BeginEdit takes a fresh snapshot of the values as they
		' stand after this cancel.
		m_Editing = False

	End Sub

#End Region

#Region "Data Properties"


	''' <summary>
	''' The row's identity as carried in transfer objects. Its setter has no equality check and
	''' raises no change notification, and the field is left out of the edit snapshot.
	''' </summary>
	Private m_DtoGUID As Guid
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal value As Guid)
			m_DtoGUID = value
		End Set
	End Property


	''' <summary>
	''' This is not the key: PkId returns Part_ID, so several rows can share one Item_ID and differ
	''' only by Part_ID.
	''' </summary>
	Private m_Item_ID As System.Nullable(Of Decimal)
	Public Property Item_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Item_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Assigns and notifies only on a real change; Nothing and a value count as different.
			If Not Nullable.Equals(value, Me.m_Item_ID) Then
				Me.m_Item_ID = value
				' Every setter passes its property name as a string literal. Renaming a property
				' without updating its literal makes listeners receive a name that no longer
				' exists on the class.
				Me.NotifyPropertyChanged("Item_ID")
			End If
		End Set
	End Property


	Private m_Name_TX As String
	Public Property Name_TX() As String
		Get
			Return Me.m_Name_TX
		End Get
		Set(ByVal value As String)
			' VB string comparison counts Nothing and "" as equal, so neither replaces the other.
			If value <> Me.m_Name_TX Then
				Me.m_Name_TX = value
				Me.NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property


	Private m_Desc_TX As String
	Public Property Desc_TX() As String
		Get
			Return Me.m_Desc_TX
		End Get
		Set(ByVal value As String)
			' Besides treating Nothing and "" as equal, the `<>` comparison follows the project's
			' Option Compare setting. Under Option Compare Text, a change in letter case alone
			' would be treated as no change and dropped.
			If value <> Me.m_Desc_TX Then
				Me.m_Desc_TX = value
				Me.NotifyPropertyChanged("Desc_TX")
			End If
		End Set
	End Property


	Private m_Style_TX As String
	Public Property Style_TX() As String
		Get
			Return Me.m_Style_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Style_TX Then
				Me.m_Style_TX = value
				Me.NotifyPropertyChanged("Style_TX")
			End If
		End Set
	End Property


	Private m_Size_TX As String
	Public Property Size_TX() As String
		Get
			Return Me.m_Size_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Size_TX Then
				Me.m_Size_TX = value
				Me.NotifyPropertyChanged("Size_TX")
			End If
		End Set
	End Property


	Private m_Color_ID As System.Nullable(Of Decimal)
	Public Property Color_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Color_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Example: with Color_ID holding Nothing, assigning 0 makes Nullable.Equals return
			' False, so 0 is stored and Color_ID is notified. Assigning 0 again returns True and
			' nothing happens.
			If Not Nullable.Equals(value, Me.m_Color_ID) Then
				Me.m_Color_ID = value
				Me.NotifyPropertyChanged("Color_ID")
			End If
		End Set
	End Property


	Private m_Mfg_ID As System.Nullable(Of Decimal)
	Public Property Mfg_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Mfg_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Mfg_ID) Then
				Me.m_Mfg_ID = value
				Me.NotifyPropertyChanged("Mfg_ID")
			End If
		End Set
	End Property


	Private m_Ref_Item_CD As String
	Public Property Ref_Item_CD() As String
		Get
			Return Me.m_Ref_Item_CD
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Ref_Item_CD Then
				Me.m_Ref_Item_CD = value
				Me.NotifyPropertyChanged("Ref_Item_CD")
			End If
		End Set
	End Property


	Private m_Image_Url_TX As String
	Public Property Image_Url_TX() As String
		Get
			Return Me.m_Image_Url_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Image_Url_TX Then
				Me.m_Image_Url_TX = value
				Me.NotifyPropertyChanged("Image_Url_TX")
			End If
		End Set
	End Property


	Private m_Tax_YN As String
	Public Property Tax_YN() As String
		Get
			Return Me.m_Tax_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Tax_YN Then
				Me.m_Tax_YN = value
				Me.NotifyPropertyChanged("Tax_YN")
			End If
		End Set
	End Property


	Private m_Fract_YN As String
	Public Property Fract_YN() As String
		Get
			Return Me.m_Fract_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Fract_YN Then
				Me.m_Fract_YN = value
				Me.NotifyPropertyChanged("Fract_YN")
			End If
		End Set
	End Property


	Private m_Prompt_For_Price_YN As String
	Public Property Prompt_For_Price_YN() As String
		Get
			Return Me.m_Prompt_For_Price_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Prompt_For_Price_YN Then
				Me.m_Prompt_For_Price_YN = value
				Me.NotifyPropertyChanged("Prompt_For_Price_YN")
			End If
		End Set
	End Property


	Private m_POS_Discountable_YN As String
	Public Property POS_Discountable_YN() As String
		Get
			Return Me.m_POS_Discountable_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_POS_Discountable_YN Then
				Me.m_POS_Discountable_YN = value
				Me.NotifyPropertyChanged("POS_Discountable_YN")
			End If
		End Set
	End Property


	Private m_Variable_Weight_YN As String
	Public Property Variable_Weight_YN() As String
		Get
			Return Me.m_Variable_Weight_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Variable_Weight_YN Then
				Me.m_Variable_Weight_YN = value
				Me.NotifyPropertyChanged("Variable_Weight_YN")
			End If
		End Set
	End Property


	Private m_Food_Stamps_YN As String
	Public Property Food_Stamps_YN() As String
		Get
			Return Me.m_Food_Stamps_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Food_Stamps_YN Then
				Me.m_Food_Stamps_YN = value
				Me.NotifyPropertyChanged("Food_Stamps_YN")
			End If
		End Set
	End Property


	Private m_Rain_Check_YN As String
	Public Property Rain_Check_YN() As String
		Get
			Return Me.m_Rain_Check_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Rain_Check_YN Then
				Me.m_Rain_Check_YN = value
				Me.NotifyPropertyChanged("Rain_Check_YN")
			End If
		End Set
	End Property


	Private m_Creat_BY As String
	Public Property Creat_BY() As String
		Get
			Return Me.m_Creat_BY
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Creat_BY Then
				Me.m_Creat_BY = value
				Me.NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property


	Private m_Creat_DT As System.Nullable(Of DateTime)
	Public Property Creat_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Creat_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			' Nullable.Equals on DateTime compares ticks only. Assigning the same instant with a
			' different DateTimeKind therefore counts as no change, and the stored value keeps its
			' original Kind.
			If Not Nullable.Equals(value, Me.m_Creat_DT) Then
				Me.m_Creat_DT = value
				Me.NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property


	Private m_Mod_BY As String
	Public Property Mod_BY() As String
		Get
			Return Me.m_Mod_BY
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Mod_BY Then
				Me.m_Mod_BY = value
				Me.NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property


	Private m_Mod_DT As System.Nullable(Of DateTime)
	Public Property Mod_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Mod_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If Not Nullable.Equals(value, Me.m_Mod_DT) Then
				Me.m_Mod_DT = value
				Me.NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property


	Private m_Activ_YN As String
	Public Property Activ_YN() As String
		Get
			Return Me.m_Activ_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Activ_YN Then
				Me.m_Activ_YN = value
				Me.NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property


	Private m_UPC_TX As String
	Public Property UPC_TX() As String
		Get
			Return Me.m_UPC_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_UPC_TX Then
				Me.m_UPC_TX = value
				Me.NotifyPropertyChanged("UPC_TX")
			End If
		End Set
	End Property


	Private m_Amnt_NR As System.Nullable(Of Decimal)
	Public Property Amnt_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Amnt_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' No range or sign check is made. Any decimal, including zero and negatives, is stored
			' as given, and Nothing is a distinct value from zero.
			If Not Nullable.Equals(value, Me.m_Amnt_NR) Then
				Me.m_Amnt_NR = value
				Me.NotifyPropertyChanged("Amnt_NR")
			End If
		End Set
	End Property


	Private m_Color As String
	Public Property Color() As String
		Get
			Return Me.m_Color
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Color Then
				Me.m_Color = value
				Me.NotifyPropertyChanged("Color")
			End If
		End Set
	End Property


	Private m_ItemType As String
	Public Property ItemType() As String
		Get
			Return Me.m_ItemType
		End Get
		Set(ByVal value As String)
			If value <> Me.m_ItemType Then
				Me.m_ItemType = value
				Me.NotifyPropertyChanged("ItemType")
			End If
		End Set
	End Property


	Private m_Custom As String
	Public Property Custom() As String
		Get
			Return Me.m_Custom
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Custom Then
				Me.m_Custom = value
				Me.NotifyPropertyChanged("Custom")
			End If
		End Set
	End Property


	Private m_Ref_Custom_ID As System.Nullable(Of Decimal)
	Public Property Ref_Custom_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Ref_Custom_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Ref_Custom_ID) Then
				Me.m_Ref_Custom_ID = value
				Me.NotifyPropertyChanged("Ref_Custom_ID")
			End If
		End Set
	End Property


	Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
	Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Ref_Unit_CD
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Ref_Unit_CD) Then
				Me.m_Ref_Unit_CD = value
				Me.NotifyPropertyChanged("Ref_Unit_CD")
			End If
		End Set
	End Property


	Private m_Unit_Name_TX As String
	Public Property Unit_Name_TX() As String
		Get
			Return Me.m_Unit_Name_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Unit_Name_TX Then
				Me.m_Unit_Name_TX = value
				Me.NotifyPropertyChanged("Unit_Name_TX")
			End If
		End Set
	End Property


	Private m_Deposit_Item_ID As System.Nullable(Of Decimal)
	Public Property Deposit_Item_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Deposit_Item_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Deposit_Item_ID) Then
				Me.m_Deposit_Item_ID = value
				Me.NotifyPropertyChanged("Deposit_Item_ID")
			End If
		End Set
	End Property


	Private m_Tax1_ID As System.Nullable(Of Decimal)
	Public Property Tax1_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Tax1_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Tax1_ID) Then
				Me.m_Tax1_ID = value
				Me.NotifyPropertyChanged("Tax1_ID")
			End If
		End Set
	End Property


	Private m_Tax2_ID As System.Nullable(Of Decimal)
	Public Property Tax2_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Tax2_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Tax2_ID) Then
				Me.m_Tax2_ID = value
				Me.NotifyPropertyChanged("Tax2_ID")
			End If
		End Set
	End Property


	Private m_Tax3_ID As System.Nullable(Of Decimal)
	Public Property Tax3_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Tax3_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Tax3_ID) Then
				Me.m_Tax3_ID = value
				Me.NotifyPropertyChanged("Tax3_ID")
			End If
		End Set
	End Property


	Private m_VendorPartNo As String
	Public Property VendorPartNo() As String
		Get
			Return Me.m_VendorPartNo
		End Get
		Set(ByVal value As String)
			' Nothing and "" compare equal here, so a part number cleared to either form keeps
			' whatever empty form the field already held.
			If value <> Me.m_VendorPartNo Then
				Me.m_VendorPartNo = value
				Me.NotifyPropertyChanged("VendorPartNo")
			End If
		End Set
	End Property


	Private m_Vendor_ID As System.Nullable(Of Decimal)
	Public Property Vendor_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Vendor_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Vendor_ID) Then
				Me.m_Vendor_ID = value
				Me.NotifyPropertyChanged("Vendor_ID")
			End If
		End Set
	End Property


	Private m_Min_Qty_NR As System.Nullable(Of Decimal)
	Public Property Min_Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Min_Qty_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Min_Qty_NR) Then
				Me.m_Min_Qty_NR = value
				Me.NotifyPropertyChanged("Min_Qty_NR")
			End If
		End Set
	End Property


	Private m_Order_Qty_NR As System.Nullable(Of Decimal)
	Public Property Order_Qty_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Order_Qty_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Order_Qty_NR) Then
				Me.m_Order_Qty_NR = value
				Me.NotifyPropertyChanged("Order_Qty_NR")
			End If
		End Set
	End Property


	Private m_Part_ID As System.Nullable(Of Decimal)
	Public Property Part_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Part_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' PkId reads this property, so changing it also changes the row's key. Only Part_ID is
			' notified, though; no separate notification is raised for PkId.
			If Not Nullable.Equals(value, Me.m_Part_ID) Then
				Me.m_Part_ID = value
				Me.NotifyPropertyChanged("Part_ID")
			End If
		End Set
	End Property


	Private m_Order_YN As String
	Public Property Order_YN() As String
		Get
			Return Me.m_Order_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Order_YN Then
				Me.m_Order_YN = value
				Me.NotifyPropertyChanged("Order_YN")
			End If
		End Set
	End Property


	Private m_Order_Item_ID As System.Nullable(Of Decimal)
	Public Property Order_Item_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Order_Item_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Order_Item_ID) Then
				Me.m_Order_Item_ID = value
				Me.NotifyPropertyChanged("Order_Item_ID")
			End If
		End Set
	End Property


	Private m_Category_ID As System.Nullable(Of Decimal)
	Public Property Category_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Category_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Category_ID) Then
				Me.m_Category_ID = value
				Me.NotifyPropertyChanged("Category_ID")
			End If
		End Set
	End Property


	Private m_Sub_Category_ID As System.Nullable(Of Decimal)
	Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Sub_Category_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Sub_Category_ID) Then
				Me.m_Sub_Category_ID = value
				Me.NotifyPropertyChanged("Sub_Category_ID")
			End If
		End Set
	End Property


	Private m_Dept_ID As System.Nullable(Of Decimal)
	Public Property Dept_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Dept_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Dept_ID) Then
				Me.m_Dept_ID = value
				Me.NotifyPropertyChanged("Dept_ID")
			End If
		End Set
	End Property


	Private m_Mfg_Type_CD As System.Nullable(Of Decimal)
	Public Property Mfg_Type_CD() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Mfg_Type_CD
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Mfg_Type_CD) Then
				Me.m_Mfg_Type_CD = value
				Me.NotifyPropertyChanged("Mfg_Type_CD")
			End If
		End Set
	End Property


	Private m_NewCost As System.Nullable(Of Decimal)
	Public Property NewCost() As System.Nullable(Of Decimal)
		Get
			Return Me.m_NewCost
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' NewCost and Cost_NR are independent fields. Nothing in this class derives one from
			' the other or keeps them in step, and each raises only its own notification.
			If Not Nullable.Equals(value, Me.m_NewCost) Then
				Me.m_NewCost = value
				Me.NotifyPropertyChanged("NewCost")
			End If
		End Set
	End Property


	Private m_Cost_NR As System.Nullable(Of Decimal)
	Public Property Cost_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Cost_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Decimal equality ignores scale. If Cost_NR holds 1.5 and 1.50 is assigned,
			' Nullable.Equals returns True, so neither the stored scale nor any notification
			' changes.
			If Not Nullable.Equals(value, Me.m_Cost_NR) Then
				Me.m_Cost_NR = value
				Me.NotifyPropertyChanged("Cost_NR")
			End If
		End Set
	End Property


	Private m_Cost_Start_Time_DT As System.Nullable(Of DateTime)
	Public Property Cost_Start_Time_DT() As System.Nullable(Of DateTime)
		Get
			Return Me.m_Cost_Start_Time_DT
		End Get
		Set(ByVal value As System.Nullable(Of DateTime))
			If Not Nullable.Equals(value, Me.m_Cost_Start_Time_DT) Then
				Me.m_Cost_Start_Time_DT = value
				Me.NotifyPropertyChanged("Cost_Start_Time_DT")
			End If
		End Set
	End Property


	Private m_Discontinued_YN As String
	Public Property Discontinued_YN() As String
		Get
			Return Me.m_Discontinued_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Discontinued_YN Then
				Me.m_Discontinued_YN = value
				Me.NotifyPropertyChanged("Discontinued_YN")
			End If
		End Set
	End Property


	Private m_TransmitToScale_YN As String
	Public Property TransmitToScale_YN() As String
		Get
			Return Me.m_TransmitToScale_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_TransmitToScale_YN Then
				Me.m_TransmitToScale_YN = value
				Me.NotifyPropertyChanged("TransmitToScale_YN")
			End If
		End Set
	End Property


	Private m_CalculateQtyFromPrice_YN As String
	Public Property CalculateQtyFromPrice_YN() As String
		Get
			Return Me.m_CalculateQtyFromPrice_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_CalculateQtyFromPrice_YN Then
				Me.m_CalculateQtyFromPrice_YN = value
				Me.NotifyPropertyChanged("CalculateQtyFromPrice_YN")
			End If
		End Set
	End Property


	Private m_SendSpecialPrices_YN As String
	Public Property SendSpecialPrices_YN() As String
		Get
			Return Me.m_SendSpecialPrices_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_SendSpecialPrices_YN Then
				Me.m_SendSpecialPrices_YN = value
				Me.NotifyPropertyChanged("SendSpecialPrices_YN")
			End If
		End Set
	End Property


	Private m_PLU_TX As String
	Public Property PLU_TX() As String
		Get
			Return Me.m_PLU_TX
		End Get
		Set(ByVal value As String)
			' The comparison is on text, so leading zeros matter. Replacing "00123" with "123"
			' counts as a change, is stored, and notifies PLU_TX.
			If value <> Me.m_PLU_TX Then
				Me.m_PLU_TX = value
				Me.NotifyPropertyChanged("PLU_TX")
			End If
		End Set
	End Property


	Private m_Override_Desc_YN As String
	Public Property Override_Desc_YN() As String
		Get
			Return Me.m_Override_Desc_YN
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Override_Desc_YN Then
				Me.m_Override_Desc_YN = value
				Me.NotifyPropertyChanged("Override_Desc_YN")
			End If
		End Set
	End Property


	Private m_Scale_Desc_TX As String
	Public Property Scale_Desc_TX() As String
		Get
			Return Me.m_Scale_Desc_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Scale_Desc_TX Then
				Me.m_Scale_Desc_TX = value
				Me.NotifyPropertyChanged("Scale_Desc_TX")
			End If
		End Set
	End Property


	Private m_Wrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
	Public Property Wrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Wrapped_Tare_Wght_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' Tare weights have no range check. Zero or negative values are stored and notified
			' like any other change.
			If Not Nullable.Equals(value, Me.m_Wrapped_Tare_Wght_NR) Then
				Me.m_Wrapped_Tare_Wght_NR = value
				Me.NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
			End If
		End Set
	End Property


	Private m_Unwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
	Public Property Unwrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Unwrapped_Tare_Wght_NR
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Unwrapped_Tare_Wght_NR) Then
				Me.m_Unwrapped_Tare_Wght_NR = value
				Me.NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
			End If
		End Set
	End Property


	Private m_Ingredients_TX As String
	Public Property Ingredients_TX() As String
		Get
			Return Me.m_Ingredients_TX
		End Get
		Set(ByVal value As String)
			' Ingredients_TX and Ingredients_ID are separate fields. Setting one neither updates
			' nor checks the other.
			If value <> Me.m_Ingredients_TX Then
				Me.m_Ingredients_TX = value
				Me.NotifyPropertyChanged("Ingredients_TX")
			End If
		End Set
	End Property


	Private m_Ingredients_ID As System.Nullable(Of Decimal)
	Public Property Ingredients_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Ingredients_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Ingredients_ID) Then
				Me.m_Ingredients_ID = value
				Me.NotifyPropertyChanged("Ingredients_ID")
			End If
		End Set
	End Property


	Private m_Shelf_Life_TX As String
	Public Property Shelf_Life_TX() As String
		Get
			Return Me.m_Shelf_Life_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Shelf_Life_TX Then
				Me.m_Shelf_Life_TX = value
				Me.NotifyPropertyChanged("Shelf_Life_TX")
			End If
		End Set
	End Property


	Private m_Product_Life_TX As String
	Public Property Product_Life_TX() As String
		Get
			Return Me.m_Product_Life_TX
		End Get
		Set(ByVal value As String)
			If value <> Me.m_Product_Life_TX Then
				Me.m_Product_Life_TX = value
				Me.NotifyPropertyChanged("Product_Life_TX")
			End If
		End Set
	End Property


	Private m_Dept_Num_ID As System.Nullable(Of Decimal)
	Public Property Dept_Num_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_Dept_Num_ID
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If Not Nullable.Equals(value, Me.m_Dept_Num_ID) Then
				Me.m_Dept_Num_ID = value
				Me.NotifyPropertyChanged("Dept_Num_ID")
			End If
		End Set
	End Property


	Private m_Default_Vendor_YN As String
	Public Property Default_Vendor_YN() As String
		Get
			Return Me.m_Default_Vendor_YN
		End Get
		Set(ByVal value As String)
			' The setter accepts any string. Nothing in this class limits the value to a fixed
			' set.
			If value <> Me.m_Default_Vendor_YN Then
				Me.m_Default_Vendor_YN = value
				Me.NotifyPropertyChanged("Default_Vendor_YN")
			End If
		End Set
	End Property


	''' <summary>
	''' The BeginEdit snapshot.
	''' </summary>
	Private m_OldItem_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' Between constructions and the first BeginEdit these fields keep their type defaults, which
	''' is Nothing for both the strings and the nullables. CancelEdit only reads them while
	''' m_Editing is True.
	''' </summary>
	Private m_OldName_TX As String
	Private m_OldDesc_TX As String
	Private m_OldStyle_TX As String
	Private m_OldSize_TX As String
	Private m_OldColor_ID As System.Nullable(Of Decimal)
	Private m_OldMfg_ID As System.Nullable(Of Decimal)
	Private m_OldRef_Item_CD As String
	Private m_OldImage_Url_TX As String
	Private m_OldTax_YN As String
	Private m_OldFract_YN As String
	Private m_OldPrompt_For_Price_YN As String
	Private m_OldPOS_Discountable_YN As String
	Private m_OldVariable_Weight_YN As String
	Private m_OldFood_Stamps_YN As String
	Private m_OldRain_Check_YN As String
	Private m_OldCreat_BY As String
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldActiv_YN As String
	Private m_OldUPC_TX As String
	Private m_OldAmnt_NR As System.Nullable(Of Decimal)
	Private m_OldColor As String
	Private m_OldItemType As String
	Private m_OldCustom As String
	Private m_OldRef_Custom_ID As System.Nullable(Of Decimal)
	Private m_OldRef_Unit_CD As System.Nullable(Of Decimal)
	Private m_OldUnit_Name_TX As String
	Private m_OldDeposit_Item_ID As System.Nullable(Of Decimal)
	Private m_OldTax1_ID As System.Nullable(Of Decimal)
	Private m_OldTax2_ID As System.Nullable(Of Decimal)
	Private m_OldTax3_ID As System.Nullable(Of Decimal)
	Private m_OldVendorPartNo As String
	Private m_OldVendor_ID As System.Nullable(Of Decimal)
	Private m_OldMin_Qty_NR As System.Nullable(Of Decimal)
	Private m_OldOrder_Qty_NR As System.Nullable(Of Decimal)
	Private m_OldPart_ID As System.Nullable(Of Decimal)
	Private m_OldOrder_YN As String
	Private m_OldOrder_Item_ID As System.Nullable(Of Decimal)
	Private m_OldCategory_ID As System.Nullable(Of Decimal)
	Private m_OldSub_Category_ID As System.Nullable(Of Decimal)
	Private m_OldDept_ID As System.Nullable(Of Decimal)
	Private m_OldMfg_Type_CD As System.Nullable(Of Decimal)
	Private m_OldNewCost As System.Nullable(Of Decimal)
	Private m_OldCost_NR As System.Nullable(Of Decimal)
	Private m_OldCost_Start_Time_DT As System.Nullable(Of DateTime)
	Private m_OldDiscontinued_YN As String
	Private m_OldTransmitToScale_YN As String
	Private m_OldCalculateQtyFromPrice_YN As String
	Private m_OldSendSpecialPrices_YN As String
	Private m_OldPLU_TX As String
	Private m_OldOverride_Desc_YN As String
	Private m_OldScale_Desc_TX As String
	Private m_OldWrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
	Private m_OldUnwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
	Private m_OldIngredients_TX As String
	Private m_OldIngredients_ID As System.Nullable(Of Decimal)
	Private m_OldShelf_Life_TX As String
	Private m_OldProduct_Life_TX As String
	Private m_OldDept_Num_ID As System.Nullable(Of Decimal)
	Private m_OldDefault_Vendor_YN As String


	''' <summary>
	''' When Part_ID has no value, boxing returns Nothing.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' Part_ID, not Item_ID, is the key. Two rows for the same item with different Part_ID
			' values are distinct, while a clone made by GetClone shares its source's key.
			Return Me.Part_ID
		End Get
	End Property

#End Region

#Region "Dto Methods"

	''' <summary>
	''' Callers that need to keep the loaded values as pending changes must use the two-argument
	''' form with False.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoVendorChange)
		' This overload always accepts the loaded values as the new baseline.
		LoadDataFromDto(dto, True)
	End Sub


	''' <summary>
	''' Values are loaded inside StartDataLoad/EndDataLoad, so no notification is raised; then
	''' AcceptChanges makes them the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoVendorChange, ByVal Accept As Boolean)

		' dto must not be Nothing: its DtoGUID is read right after this call.
		StartDataLoad()

		' Keeps a reference to the caller's instance until GetDto replaces it. Changes the caller
		' later makes to that instance are visible through m_Dto, but they are not copied into the
		' properties.
		m_Dto = dto

		Me.DtoGUID = dto.DtoGUID
		' IsDeleted comes from the dto but is not in the edit snapshot, so a later CancelEdit does
		' not undo it.
		Me.IsDeleted = dto.IsDeleted
		Me.Item_ID = dto.Item_ID
		' Values pass through the public setters, so their equality checks apply. Example: if
		' Name_TX already holds "" and the dto brings Nothing, the field keeps "" because the two
		' compare equal.
		Me.Name_TX = dto.Name_TX
		Me.Desc_TX = dto.Desc_TX
		Me.Style_TX = dto.Style_TX
		Me.Size_TX = dto.Size_TX
		Me.Color_ID = dto.Color_ID
		Me.Mfg_ID = dto.Mfg_ID
		Me.Ref_Item_CD = dto.Ref_Item_CD
		Me.Image_Url_TX = dto.Image_Url_TX
		Me.Tax_YN = dto.Tax_YN
		Me.Fract_YN = dto.Fract_YN
		Me.Prompt_For_Price_YN = dto.Prompt_For_Price_YN
		Me.POS_Discountable_YN = dto.POS_Discountable_YN
		Me.Variable_Weight_YN = dto.Variable_Weight_YN
		Me.Food_Stamps_YN = dto.Food_Stamps_YN
		Me.Rain_Check_YN = dto.Rain_Check_YN
		Me.Creat_BY = dto.Creat_BY
		Me.Creat_DT = dto.Creat_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Activ_YN = dto.Activ_YN
		Me.UPC_TX = dto.UPC_TX
		Me.Amnt_NR = dto.Amnt_NR
		Me.Color = dto.Color
		Me.ItemType = dto.ItemType
		Me.Custom = dto.Custom
		Me.Ref_Custom_ID = dto.Ref_Custom_ID
		Me.Ref_Unit_CD = dto.Ref_Unit_CD
		Me.Unit_Name_TX = dto.Unit_Name_TX
		Me.Deposit_Item_ID = dto.Deposit_Item_ID
		Me.Tax1_ID = dto.Tax1_ID
		Me.Tax2_ID = dto.Tax2_ID
		Me.Tax3_ID = dto.Tax3_ID
		Me.VendorPartNo = dto.VendorPartNo
		Me.Vendor_ID = dto.Vendor_ID
		Me.Min_Qty_NR = dto.Min_Qty_NR
		Me.Order_Qty_NR = dto.Order_Qty_NR
		' From here on, PkId reports the Part_ID the dto brought.
		Me.Part_ID = dto.Part_ID
		Me.Order_YN = dto.Order_YN
		Me.Order_Item_ID = dto.Order_Item_ID
		Me.Category_ID = dto.Category_ID
		Me.Sub_Category_ID = dto.Sub_Category_ID
		Me.Dept_ID = dto.Dept_ID
		Me.Mfg_Type_CD = dto.Mfg_Type_CD
		Me.NewCost = dto.NewCost
		Me.Cost_NR = dto.Cost_NR
		Me.Cost_Start_Time_DT = dto.Cost_Start_Time_DT
		Me.Discontinued_YN = dto.Discontinued_YN
		Me.TransmitToScale_YN = dto.TransmitToScale_YN
		Me.CalculateQtyFromPrice_YN = dto.CalculateQtyFromPrice_YN
		Me.SendSpecialPrices_YN = dto.SendSpecialPrices_YN
		Me.PLU_TX = dto.PLU_TX
		Me.Override_Desc_YN = dto.Override_Desc_YN
		Me.Scale_Desc_TX = dto.Scale_Desc_TX
		Me.Wrapped_Tare_Wght_NR = dto.Wrapped_Tare_Wght_NR
		Me.Unwrapped_Tare_Wght_NR = dto.Unwrapped_Tare_Wght_NR
		Me.Ingredients_TX = dto.Ingredients_TX
		Me.Ingredients_ID = dto.Ingredients_ID
		Me.Shelf_Life_TX = dto.Shelf_Life_TX
		Me.Product_Life_TX = dto.Product_Life_TX
		Me.Dept_Num_ID = dto.Dept_Num_ID
		Me.Default_Vendor_YN = dto.Default_Vendor_YN

		EndDataLoad()

		' With Accept False, AcceptChanges is skipped, and whatever change state the base class
		' tracks is left as the load made it.
		If Accept Then
			AcceptChanges()
		End If

		' Runs whether or not Accept is True, after EndDataLoad and after any AcceptChanges. Child
		' loading therefore happens outside the data-load bracket.
		LoadDataInChildDtos()

	End Sub


	Public Function GetDto() As PosCommon.dtoVendorChange

		' Builds a new instance on each call, so a dto returned earlier no longer follows this
		' object: later edits are not reflected in it. m_Dto now refers to the new one.
		m_Dto = New PosCommon.dtoVendorChange()

		m_Dto.DtoGUID = Me.DtoGUID
		' IsDeleted is copied independently of the flags below. An inserted row that was then
		' deleted therefore carries both IsInserted and IsDeleted.
		m_Dto.IsDeleted = Me.IsDeleted

		' An inserted record is sent with IsInserted and without the HasChanges flag.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else
			' When the row is neither inserted nor changed, both flags keep the values a fresh
			' dtoVendorChange gives them.
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If
		End If

		' Values are read through the public getters, which return the backing fields unchanged.
		' Nothing stays Nothing in the dto, and strings are passed as the same references.
		m_Dto.Item_ID = Me.Item_ID
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.Desc_TX = Me.Desc_TX
		m_Dto.Style_TX = Me.Style_TX
		m_Dto.Size_TX = Me.Size_TX
		m_Dto.Color_ID = Me.Color_ID
		m_Dto.Mfg_ID = Me.Mfg_ID
		m_Dto.Ref_Item_CD = Me.Ref_Item_CD
		m_Dto.Image_Url_TX = Me.Image_Url_TX
		m_Dto.Tax_YN = Me.Tax_YN
		m_Dto.Fract_YN = Me.Fract_YN
		m_Dto.Prompt_For_Price_YN = Me.Prompt_For_Price_YN
		m_Dto.POS_Discountable_YN = Me.POS_Discountable_YN
		m_Dto.Variable_Weight_YN = Me.Variable_Weight_YN
		m_Dto.Food_Stamps_YN = Me.Food_Stamps_YN
		m_Dto.Rain_Check_YN = Me.Rain_Check_YN
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.UPC_TX = Me.UPC_TX
		m_Dto.Amnt_NR = Me.Amnt_NR
		m_Dto.Color = Me.Color
		m_Dto.ItemType = Me.ItemType
		m_Dto.Custom = Me.Custom
		m_Dto.Ref_Custom_ID = Me.Ref_Custom_ID
		m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
		m_Dto.Unit_Name_TX = Me.Unit_Name_TX
		m_Dto.Deposit_Item_ID = Me.Deposit_Item_ID
		m_Dto.Tax1_ID = Me.Tax1_ID
		m_Dto.Tax2_ID = Me.Tax2_ID
		m_Dto.Tax3_ID = Me.Tax3_ID
		m_Dto.VendorPartNo = Me.VendorPartNo
		m_Dto.Vendor_ID = Me.Vendor_ID
		m_Dto.Min_Qty_NR = Me.Min_Qty_NR
		m_Dto.Order_Qty_NR = Me.Order_Qty_NR
		m_Dto.Part_ID = Me.Part_ID
		m_Dto.Order_YN = Me.Order_YN
		m_Dto.Order_Item_ID = Me.Order_Item_ID
		m_Dto.Category_ID = Me.Category_ID
		m_Dto.Sub_Category_ID = Me.Sub_Category_ID
		m_Dto.Dept_ID = Me.Dept_ID
		m_Dto.Mfg_Type_CD = Me.Mfg_Type_CD
		m_Dto.NewCost = Me.NewCost
		m_Dto.Cost_NR = Me.Cost_NR
		m_Dto.Cost_Start_Time_DT = Me.Cost_Start_Time_DT
		m_Dto.Discontinued_YN = Me.Discontinued_YN
		m_Dto.TransmitToScale_YN = Me.TransmitToScale_YN
		m_Dto.CalculateQtyFromPrice_YN = Me.CalculateQtyFromPrice_YN
		m_Dto.SendSpecialPrices_YN = Me.SendSpecialPrices_YN
		m_Dto.PLU_TX = Me.PLU_TX
		m_Dto.Override_Desc_YN = Me.Override_Desc_YN
		m_Dto.Scale_Desc_TX = Me.Scale_Desc_TX
		m_Dto.Wrapped_Tare_Wght_NR = Me.Wrapped_Tare_Wght_NR
		m_Dto.Unwrapped_Tare_Wght_NR = Me.Unwrapped_Tare_Wght_NR
		m_Dto.Ingredients_TX = Me.Ingredients_TX
		m_Dto.Ingredients_ID = Me.Ingredients_ID
		m_Dto.Shelf_Life_TX = Me.Shelf_Life_TX
		m_Dto.Product_Life_TX = Me.Product_Life_TX
		m_Dto.Dept_Num_ID = Me.Dept_Num_ID
		m_Dto.Default_Vendor_YN = Me.Default_Vendor_YN

		' Runs after every field of the new dto is filled in and before it is returned to the
		' caller.
		GetChildDtos()

		Return m_Dto

	End Function


	''' <summary>
	''' The clone gets its own DtoGUID. IsDeleted, ParentList and the edit snapshot are not
	''' copied.
	''' </summary>
	Public Function GetClone() As VendorChange

		' Only data properties are copied below, so the clone's state flags come from the
		' constructor's LoadNew call and not from this object.
		Dim Clone As VendorChange = New VendorChange()

		' A fresh GUID gives the clone, and any dto later built from it, a DtoGUID different from
		' the source's.
		Clone.DtoGUID = Guid.NewGuid()
		' Each value goes through the public setter with no StartDataLoad around it. Every value
		' that differs from the clone's default therefore calls NotifyPropertyChanged, as an
		' ordinary edit would.
		Clone.Item_ID = Me.Item_ID
		Clone.Name_TX = Me.Name_TX
		Clone.Desc_TX = Me.Desc_TX
		Clone.Style_TX = Me.Style_TX
		Clone.Size_TX = Me.Size_TX
		Clone.Color_ID = Me.Color_ID
		Clone.Mfg_ID = Me.Mfg_ID
		Clone.Ref_Item_CD = Me.Ref_Item_CD
		Clone.Image_Url_TX = Me.Image_Url_TX
		Clone.Tax_YN = Me.Tax_YN
		Clone.Fract_YN = Me.Fract_YN
		Clone.Prompt_For_Price_YN = Me.Prompt_For_Price_YN
		Clone.POS_Discountable_YN = Me.POS_Discountable_YN
		Clone.Variable_Weight_YN = Me.Variable_Weight_YN
		Clone.Food_Stamps_YN = Me.Food_Stamps_YN
		Clone.Rain_Check_YN = Me.Rain_Check_YN
		Clone.Creat_BY = Me.Creat_BY
		Clone.Creat_DT = Me.Creat_DT
		Clone.Mod_BY = Me.Mod_BY
		Clone.Mod_DT = Me.Mod_DT
		Clone.Activ_YN = Me.Activ_YN
		Clone.UPC_TX = Me.UPC_TX
		Clone.Amnt_NR = Me.Amnt_NR
		Clone.Color = Me.Color
		Clone.ItemType = Me.ItemType
		Clone.Custom = Me.Custom
		Clone.Ref_Custom_ID = Me.Ref_Custom_ID
		Clone.Ref_Unit_CD = Me.Ref_Unit_CD
		Clone.Unit_Name_TX = Me.Unit_Name_TX
		Clone.Deposit_Item_ID = Me.Deposit_Item_ID
		Clone.Tax1_ID = Me.Tax1_ID
		Clone.Tax2_ID = Me.Tax2_ID
		Clone.Tax3_ID = Me.Tax3_ID
		Clone.VendorPartNo = Me.VendorPartNo
		Clone.Vendor_ID = Me.Vendor_ID
		Clone.Min_Qty_NR = Me.Min_Qty_NR
		Clone.Order_Qty_NR = Me.Order_Qty_NR
		' Copying Part_ID gives the clone the same PkId as its source. Putting both into one list
		' yields two rows with one key unless Part_ID is changed on one of them.
		Clone.Part_ID = Me.Part_ID
		Clone.Order_YN = Me.Order_YN
		Clone.Order_Item_ID = Me.Order_Item_ID
		Clone.Category_ID = Me.Category_ID
		Clone.Sub_Category_ID = Me.Sub_Category_ID
		Clone.Dept_ID = Me.Dept_ID
		Clone.Mfg_Type_CD = Me.Mfg_Type_CD
		Clone.NewCost = Me.NewCost
		Clone.Cost_NR = Me.Cost_NR
		Clone.Cost_Start_Time_DT = Me.Cost_Start_Time_DT
		Clone.Discontinued_YN = Me.Discontinued_YN
		Clone.TransmitToScale_YN = Me.TransmitToScale_YN
		Clone.CalculateQtyFromPrice_YN = Me.CalculateQtyFromPrice_YN
		Clone.SendSpecialPrices_YN = Me.SendSpecialPrices_YN
		Clone.PLU_TX = Me.PLU_TX
		Clone.Override_Desc_YN = Me.Override_Desc_YN
		Clone.Scale_Desc_TX = Me.Scale_Desc_TX
		Clone.Wrapped_Tare_Wght_NR = Me.Wrapped_Tare_Wght_NR
		Clone.Unwrapped_Tare_Wght_NR = Me.Unwrapped_Tare_Wght_NR
		Clone.Ingredients_TX = Me.Ingredients_TX
		Clone.Ingredients_ID = Me.Ingredients_ID
		Clone.Shelf_Life_TX = Me.Shelf_Life_TX
		Clone.Product_Life_TX = Me.Product_Life_TX
		Clone.Dept_Num_ID = Me.Dept_Num_ID
		Clone.Default_Vendor_YN = Me.Default_Vendor_YN

		' The clone is returned with no ParentList and outside any edit. A CancelEdit on it
		' removes it from no list until ParentList is set.
		Return Clone

	End Function


#End Region

End Class
