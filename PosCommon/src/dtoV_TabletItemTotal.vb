''' <summary>
''' Holds per-item figures keyed by Item_ID: the last ordered quantity, a PO date, a sales history
''' number and a history-days setting, plus Activ_YN and Mod_DT. It only stores values; nothing here
''' computes the figures or ties them together, and unlike the other classes in this set it has no
''' OriginalMod_DT.
''' </summary>
<Serializable()> Public Class dtoV_TabletItemTotal

        ''' <summary>
        ''' DtoGUID and the three flags are plain storage; no code here assigns them.
        ''' </summary>
        Private m_DtoGUID As System.Guid
        Private m_IsInserted As Boolean
        Private m_HasChanges As Boolean
        Private m_IsDeleted As Boolean
        Private m_Item_ID As System.Nullable(Of System.Decimal)
        Private m_Activ_YN As System.String
        ''' <summary>
        ''' Last_Ordered_Qty_NR is nullable, so Nothing (no value) is distinct from 0D; code that
        ''' displays or sums it must choose how to treat Nothing.
        ''' </summary>
        Private m_Last_Ordered_Qty_NR As System.Nullable(Of System.Decimal)
        Private m_Mod_DT As System.Nullable(Of System.DateTime)
        ''' <summary>
        ''' PO_DT and Mod_DT are independent; no ordering between them is enforced.
        ''' </summary>
        Private m_PO_DT As System.Nullable(Of System.DateTime)
        ''' <summary>
        ''' VB nullable arithmetic is lifted, so if Sales_History_NR is Nothing, Sales_History_NR /
        ''' 7 yields Nothing rather than 0.
        ''' </summary>
        Private m_Sales_History_NR As System.Nullable(Of System.Decimal)
        ''' <summary>
        ''' This field is a String despite its name, so callers must parse it; for example,
        ''' Decimal.TryParse("30", x) gives 30, while Nothing or non-numeric text makes TryParse
        ''' return False.
        ''' </summary>
        Private m_Histrory_Days_Setting_NR As System.String

#Region "Public Properties"

    Public Property DtoGUID As Guid
            Get
                Return m_DtoGUID
            End Get
            Set(value As Guid)
                m_DtoGUID = value
            End Set
        End Property

        Public Property IsInserted As Boolean
            Get
                Return m_IsInserted
            End Get
            Set(value As Boolean)
                m_IsInserted = value
            End Set
        End Property

        Public Property HasChanges As Boolean
            Get
                Return m_HasChanges
            End Get
            Set(value As Boolean)
                m_HasChanges = value
            End Set
        End Property

        Public Property IsDeleted As Boolean
            Get
                Return m_IsDeleted
            End Get
            Set(value As Boolean)
                m_IsDeleted = value
            End Set
        End Property

        Public Property Item_ID As System.Nullable(Of System.Decimal)
            Get
                Return m_Item_ID
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Item_ID = Value
            End Set
        End Property


        Public Property Activ_YN As System.String
            Get
                Return m_Activ_YN
            End Get
            Set(ByVal Value As System.String)
                m_Activ_YN = Value
            End Set
        End Property

        Public Property Last_Ordered_Qty_NR As System.Nullable(Of System.Decimal)
            Get
                Return m_Last_Ordered_Qty_NR
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Last_Ordered_Qty_NR = Value
            End Set
        End Property


        Public Property Mod_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_Mod_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_Mod_DT = Value
            End Set
        End Property


        Public Property PO_DT As System.Nullable(Of System.DateTime)
            Get
                Return m_PO_DT
            End Get
            Set(ByVal Value As System.Nullable(Of System.DateTime))
                m_PO_DT = Value
            End Set
        End Property


        Public Property Sales_History_NR As System.Nullable(Of System.Decimal)
            Get
                Return m_Sales_History_NR
            End Get
            Set(ByVal Value As System.Nullable(Of System.Decimal))
                m_Sales_History_NR = Value
            End Set
        End Property


        Public Property Histrory_Days_Setting_NR As System.String
            Get
                Return m_Histrory_Days_Setting_NR
            End Get
            Set(ByVal Value As System.String)
                m_Histrory_Days_Setting_NR = Value
            End Set
        End Property


#End Region

    End Class
