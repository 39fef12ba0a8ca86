' Keeps a bindable list of LocalPrice rows read and written through daoLocalPrice, with the filter
' and order taken from a query helper the list owns. Load methods clear the items and let the DAO
' refill them from Query.DataQuery. Loading by id and the plain Update also walk each row so it
' loads or saves its children by Price_ID, while ForceUpdate writes only the rows themselves.
Imports GalriVik
Public Class LocalPriceCollection
    Inherits BindingListView(Of LocalPrice)
    Private m_QueryHelper As New LocalPriceQueryHelper
    Private m_OrderByField As String = ""
    Public Sub New(ByVal iConn As IDBConn)
        DBConn = iConn
    End Sub


    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sends grid add-new through NewLocalPrice so new rows get defaults, parent and connections.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewLocalPrice()
    End Function

    Public Function NewLocalPrice() As LocalPrice
        Return NewLocalPrice(True)
    End Function

    ''' <summary>
    ''' Sets the parent and both connections before LoadDefaults runs, then appends the row; False
    ''' skips only the defaults.
    ''' </summary>
    Public Function NewLocalPrice(ByVal LoadDefaults As Boolean) As LocalPrice
        Dim o As LocalPrice
        o = New LocalPrice()
        o.ParentList = Me
        o.SetDBConn(Me.DBConn)
        o.LocalSetDBConn(Me.LocalDBConn)
        If LoadDefaults Then
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As LocalPriceQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

    Public Overloads Sub LoadData()
        Dim dao As New daoLocalPrice(Me.DBConn)

        ' Drops any criteria and order left on Query so the DAO reads without a filter or sort.
        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.DataQuery.OrderBy = ""
        Me.ClearItems()
        dao.LoadLocalPrices(Me)
    End Sub

    ''' <summary>
    ''' Criteria set earlier on Query remain, and the order becomes OrderbyField, which is blank
    ''' unless set.
    ''' </summary>
    Public Overloads Sub LoadDataUsingQuery()
        Dim dao As New daoLocalPrice(Me.DBConn)

        Me.ClearItems()
        Me.Query.DataQuery.OrderBy = Me.OrderbyField
        dao.LoadLocalPrices(Me)
    End Sub
    ''' <summary>
    ''' Replaces all criteria with Price_ID = Id, then has each loaded row fill its own children.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Dim dao As New daoLocalPrice(Me.DBConn)

        Me.Query.DataQuery.Criteria.Clear()
        Me.Query.SetWhere_Price_ID_Equals(Id)
        Me.ClearItems()
        dao.LoadLocalPrices(Me)
        For Each o As LocalPrice In Me
            o.LoadDataInChildCollections(o.Price_ID)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dao As New daoLocalPrice(Me.DBConn)

        dao.Update(Me)
        For Each o As LocalPrice In Me
            o.UpdateChildCollections(o.Price_ID)
        Next
    End Sub
    ''' <summary>
    ''' Unlike Update, this writes no child collections.
    ''' </summary>
    Public Overrides Sub ForceUpdate()
        Dim dao As New daoLocalPrice(Me.DBConn)

        dao.ForceUpdateOrInsert(Me)
    End Sub

    ''' <summary>
    ''' The copy shares DBConn only, holds each row's GetClone, and starts with a fresh query and a
    ''' blank order.
    ''' </summary>
    Public Function GetClone() As LocalPriceCollection
        Dim col As New LocalPriceCollection(Me.DBConn)

        For Each o As LocalPrice In Me
            col.Add(o.GetClone())
        Next
        Return col
    End Function
End Class
