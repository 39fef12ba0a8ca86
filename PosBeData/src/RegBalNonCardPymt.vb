' Copies field values from a transfer object into this entity, builds a fresh transfer object from
' it, and makes a field copy of it. Loading assigns fields between StartDataLoad and EndDataLoad,
' optionally calls AcceptChanges, then loads child data. GetDto sets its state flags and fields
' before gathering child data. Both store the transfer object in m_Dto before the child step runs.
Option Explicit On
Option Strict On

Partial Public Class RegBalNonCardPymt

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBalNonCardPymt)
		' Defaults Accept to True, so a plain load always calls AcceptChanges.
		LoadDataFromDto(dto, True)
	End Sub

	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRegBalNonCardPymt, ByVal Accept As Boolean)
		Me.StartDataLoad()

        Me.m_Dto = dto

        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

		Me.Reg_Bal_Pymt_ID = dto.Reg_Bal_Pymt_ID
		Me.Reg_Bal_ID = dto.Reg_Bal_ID
		Me.Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD
		Me.Ref_Card_Co_CD = dto.Ref_Card_Co_CD
		Me.Pos_Amnt_NR = dto.Pos_Amnt_NR
		Me.Reg_Bal_Amnt_NR = dto.Reg_Bal_Amnt_NR
		Me.Creat_BY = dto.Creat_BY
		Me.Creat_DT = dto.Creat_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Reg_Bal_Batch_Settle_ID = dto.Reg_Bal_Batch_Settle_ID
		Me.Reg_Bal_Batch_Deposit_ID = dto.Reg_Bal_Batch_Deposit_ID
		Me.Name_TX = dto.Name_TX


        Me.EndDataLoad()

		' When Accept is False, AcceptChanges is skipped for this entity.
		If Accept Then
			AcceptChanges()
		End If

		LoadDataInChildDtos()
	End Sub

	Public Function GetDto() As PosCommon.dtoRegBalNonCardPymt
		' Each call replaces the transfer object kept from the last load or export.
		Me.m_Dto = New  PosCommon.dtoRegBalNonCardPymt

        Me.m_Dto.DtoGUID = Me.DtoGUID
		Me.m_Dto.IsDeleted = Me.IsDeleted

		' An inserted entity sets only IsInserted, so the transfer object never carries both
		' flags.
		If Me.IsInserted Then
			Me.m_Dto.IsInserted = True
		ElseIf Me.HasChanges Then
			Me.m_Dto.HasChanges = True
		End If

		Me.m_Dto.Reg_Bal_Pymt_ID = Me.Reg_Bal_Pymt_ID
		Me.m_Dto.Reg_Bal_ID = Me.Reg_Bal_ID
		Me.m_Dto.Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD
		Me.m_Dto.Ref_Card_Co_CD = Me.Ref_Card_Co_CD
		Me.m_Dto.Pos_Amnt_NR = Me.Pos_Amnt_NR
		Me.m_Dto.Reg_Bal_Amnt_NR = Me.Reg_Bal_Amnt_NR
		Me.m_Dto.Creat_BY = Me.Creat_BY
		Me.m_Dto.Creat_DT = Me.Creat_DT
		Me.m_Dto.Mod_BY = Me.Mod_BY
		Me.m_Dto.Mod_DT = Me.Mod_DT
		Me.m_Dto.Reg_Bal_Batch_Settle_ID = Me.Reg_Bal_Batch_Settle_ID
		Me.m_Dto.Reg_Bal_Batch_Deposit_ID = Me.Reg_Bal_Batch_Deposit_ID
		Me.m_Dto.Name_TX = Me.Name_TX


		GetChildDtos()

		Return Me.m_Dto		
	End Function

	Public Function GetClone () As RegBalNonCardPymt
		Dim dto As RegBalNonCardPymt =  New RegBalNonCardPymt()

		' The copy gets a new DtoGUID; IsDeleted and the change flags are not copied.
		dto.DtoGUID  = System.Guid.NewGuid()

		dto.Reg_Bal_Pymt_ID = Me.Reg_Bal_Pymt_ID
		dto.Reg_Bal_ID = Me.Reg_Bal_ID
		dto.Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD
		dto.Ref_Card_Co_CD = Me.Ref_Card_Co_CD
		dto.Pos_Amnt_NR = Me.Pos_Amnt_NR
		dto.Reg_Bal_Amnt_NR = Me.Reg_Bal_Amnt_NR
		dto.Creat_BY = Me.Creat_BY
		dto.Creat_DT = Me.Creat_DT
		dto.Mod_BY = Me.Mod_BY
		dto.Mod_DT = Me.Mod_DT
		dto.Reg_Bal_Batch_Settle_ID = Me.Reg_Bal_Batch_Settle_ID
		dto.Reg_Bal_Batch_Deposit_ID = Me.Reg_Bal_Batch_Deposit_ID
		dto.Name_TX = Me.Name_TX


		Return dto
	End Function

End Class
