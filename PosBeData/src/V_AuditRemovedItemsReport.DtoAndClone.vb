' Copies the nineteen report fields, plus DtoGUID and IsDeleted, between this object and a
' dtoV_AuditRemovedItemsReport in both directions, and makes a fresh copy of the object.
' LoadDataFromDto runs its assignments between StartDataLoad and EndDataLoad, can accept the
' loaded values as the originals, and then calls LoadDataInChildDtos. GetDto builds a new transfer
' object and finishes with GetChildDtos. Both leave the transfer object they used in m_Dto.
Imports PosCommon
Imports GalriVik

Partial Public Class V_AuditRemovedItemsReport

#Region "Data Transfer Object Operations"
    ''' <summary>
    ''' Passes True for Accept, so the loaded values also become the values the Original properties
    ''' return.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_AuditRemovedItemsReport)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' With Accept False the accepted snapshot keeps whatever it held before the load, so the
    ''' loaded values differ from the Original properties.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_AuditRemovedItemsReport, ByVal Accept As Boolean)
        StartDataLoad()
        ' Keeps a reference to the caller's object; the next GetDto replaces it with a new
        ' instance.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Item_ID = dto.Item_ID
        Me.Sale_ID = dto.Sale_ID
        Me.Sku_TX = dto.Sku_TX
        Me.Reg_Num_NR = dto.Reg_Num_NR
        Me.POS_Sale_NR = dto.POS_Sale_NR
        Me.Name_TX = dto.Name_TX
        Me.Desc_TX = dto.Desc_TX
        Me.Unit_Price_NR = dto.Unit_Price_NR
        Me.Trans_DT = dto.Trans_DT
        Me.User_ID = dto.User_ID
        Me.Users_UserID = dto.Users_UserID
        Me.username = dto.username
        Me.Cust_ID = dto.Cust_ID
        Me.Customer_Name_TX = dto.Customer_Name_TX
        Me.Qty_Sold_NR = dto.Qty_Sold_NR
        Me.AuditType = dto.AuditType
        Me.Category_Name_TX = dto.Category_Name_TX
        Me.Dept_Name_TX = dto.Dept_Name_TX
        Me.Trans_Complete_DT = dto.Trans_Complete_DT
        EndDataLoad()
        ' AcceptChanges runs only after EndDataLoad, so the snapshot it takes already holds every
        ' loaded field.
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub
    Public Function GetDto() As dtoV_AuditRemovedItemsReport
        m_Dto = New dtoV_AuditRemovedItemsReport
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes precedence: an inserted object that was also edited reports only
        ' IsInserted, and HasChanges is left unset.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Sale_ID = Me.Sale_ID
        m_Dto.Sku_TX = Me.Sku_TX
        m_Dto.Reg_Num_NR = Me.Reg_Num_NR
        m_Dto.POS_Sale_NR = Me.POS_Sale_NR
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Desc_TX = Me.Desc_TX
        m_Dto.Unit_Price_NR = Me.Unit_Price_NR
        m_Dto.Trans_DT = Me.Trans_DT
        m_Dto.User_ID = Me.User_ID
        m_Dto.Users_UserID = Me.Users_UserID
        m_Dto.username = Me.username
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.Customer_Name_TX = Me.Customer_Name_TX
        m_Dto.Qty_Sold_NR = Me.Qty_Sold_NR
        m_Dto.AuditType = Me.AuditType
        m_Dto.Category_Name_TX = Me.Category_Name_TX
        m_Dto.Dept_Name_TX = Me.Dept_Name_TX
        m_Dto.Trans_Complete_DT = Me.Trans_Complete_DT
        'NOTE: in the following call we are not passing the m_dto object into the GetChildDtos routine.
        'This is because we know the current BaseBiz object is not used/needed by any BaseBiz Children (Lists/Collections)
        'Therefore, in this Dto GET operation we are not seeding the BaseBiz Children DTO objects with the linked row DTO Object.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The clone gets its own DtoGUID and starts from the empty constructor, so IsDeleted, the
    ''' insert or change state and the parent list are not carried over. Each value goes through its
    ''' setter, which raises a change notification wherever the value differs from the clone's
    ''' starting value.
    ''' </summary>
    Public Function GetClone() As V_AuditRemovedItemsReport
        Dim NewBizObj As New V_AuditRemovedItemsReport
        NewBizObj.DtoGUID = Guid.NewGuid()
        NewBizObj.Item_ID = Item_ID
        NewBizObj.Sale_ID = Sale_ID
        NewBizObj.Sku_TX = Sku_TX
        NewBizObj.Reg_Num_NR = Reg_Num_NR
        NewBizObj.POS_Sale_NR = POS_Sale_NR
        NewBizObj.Name_TX = Name_TX
        NewBizObj.Desc_TX = Desc_TX
        NewBizObj.Unit_Price_NR = Unit_Price_NR
        NewBizObj.Trans_DT = Trans_DT
        NewBizObj.User_ID = User_ID
        NewBizObj.Users_UserID = Users_UserID
        NewBizObj.username = username
        NewBizObj.Cust_ID = Cust_ID
        NewBizObj.Customer_Name_TX = Customer_Name_TX
        NewBizObj.Qty_Sold_NR = Qty_Sold_NR
        NewBizObj.AuditType = AuditType
        NewBizObj.Category_Name_TX = Category_Name_TX
        NewBizObj.Dept_Name_TX = Dept_Name_TX
        NewBizObj.Trans_Complete_DT = Trans_Complete_DT
        Return NewBizObj
    End Function
#End Region
End Class
