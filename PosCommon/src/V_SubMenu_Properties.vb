Imports GalriVik

<Assembly: CLSCompliant(True)> 
Partial Public Class V_SubMenu
    Inherits BaseProperyChange

#Region " Data Dictionary of the fields in V_SubMenu "

#Region " Property routine for field: SubMenu_ID, defined as: DECIMAL"

    ''' <summary>
    ''' IsKey is False for every field of this view, so no column is marked as a key.
    ''' </summary>
    Private Const m_SubMenu_ID_Desc As String = "Sub Menu Name ID"
    ''' <summary>
    ''' The property accessors in this class never read the Desc constants or the IsKey flags. They
    ''' work only on the backing field, so editing a description or flag does not change how any
    ''' property gets or sets its value.
    ''' </summary>
    Private m_SubMenu_ID_IsKey As Boolean = False
    ''' <summary>
    ''' Decimal backing fields start at 0, so assigning 0 to a new object takes the early return and
    ''' raises no PropertyChanged.
    ''' </summary>
    Private m_SubMenu_ID As Decimal

    ''' <summary>
    ''' An unset ID reads 0, which the query helper's Equals filters treat as no selection.
    ''' </summary>
    Public Property SubMenu_ID() As Decimal
        Get
            Return m_SubMenu_ID
        End Get
        Set(ByVal Value As Decimal)
            ' Returning early on an equal value means PropertyChanged fires only on a real change.
            If value = m_SubMenu_ID Then
                Return
            End If
            ' The field is written before OnPropertyChanged runs, so a handler that reads
            ' SubMenu_ID back sees the new value, not the old one.
            m_SubMenu_ID = value
            ' The property name is passed as literal text. If the property is renamed and this
            ' string is not, the notification will carry a name that matches no property.
            OnPropertyChanged("SubMenu_ID")
        End Set
    End Property

#End Region

#Region " Property routine for field: Store_ID, defined as: DECIMAL"

    Private Const m_Store_ID_Desc As String = "Store ID "
    Private m_Store_ID_IsKey As Boolean = False
    Private m_Store_ID As Decimal

    ''' <summary>
    ''' Store_ID uses the same order as SubMenu_ID: compare, return on equal, store, then notify
    ''' under the matching name.
    ''' </summary>
    Public Property Store_ID() As Decimal
        Get
            Return m_Store_ID
        End Get
        Set(ByVal Value As Decimal)
            ' value and Value name the same parameter, because VB identifiers ignore case.
            If value = m_Store_ID Then
                Return
            End If
            m_Store_ID = value
            ' Keep this string identical to Store_ID. The literal text is the only link between
            ' this notification and the property.
            OnPropertyChanged("Store_ID")
        End Set
    End Property

#End Region

#Region " Property routine for field: Menu_ID, defined as: DECIMAL"

    Private Const m_Menu_ID_Desc As String = "Menu Name ID "
    Private m_Menu_ID_IsKey As Boolean = False
    Private m_Menu_ID As Decimal

    Public Property Menu_ID() As Decimal
        Get
            Return m_Menu_ID
        End Get
        Set(ByVal Value As Decimal)
            ' Example: with Menu_ID at 3, setting 3 returns here with no event. Setting 4 stores 4
            ' and raises one event named Menu_ID.
            If value = m_Menu_ID Then
                Return
            End If
            m_Menu_ID = value
            OnPropertyChanged("Menu_ID")
        End Set
    End Property

#End Region

#Region " Property routine for field: MenuItem_ID, defined as: DECIMAL"

    Private Const m_MenuItem_ID_Desc As String = "MenuItem ID"
    Private m_MenuItem_ID_IsKey As Boolean = False
    ''' <summary>
    ''' MenuItem_ID and Item_ID are separate fields with separate notifications. Setting one never
    ''' changes or announces the other.
    ''' </summary>
    Private m_MenuItem_ID As Decimal

    Public Property MenuItem_ID() As Decimal
        Get
            Return m_MenuItem_ID
        End Get
        Set(ByVal Value As Decimal)
            If value = m_MenuItem_ID Then
                Return
            End If
            m_MenuItem_ID = value
            OnPropertyChanged("MenuItem_ID")
        End Set
    End Property

#End Region

#Region " Property routine for field: Item_ID, defined as: DECIMAL"

    Private Const m_Item_ID_Desc As String = "Item ID"
    Private m_Item_ID_IsKey As Boolean = False
    Private m_Item_ID As Decimal

    ''' <summary>
    ''' Item_ID also starts at 0 and raises nothing until it is set to a different number.
    ''' </summary>
    Public Property Item_ID() As Decimal
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Decimal)
            If value = m_Item_ID Then
                Return
            End If
            m_Item_ID = value
            OnPropertyChanged("Item_ID")
        End Set
    End Property

#End Region

#Region " Property routine for field: Name_TX, defined as: String(100)"

    Private Const m_Name_TX_Desc As String = "Menu item name"
    Private m_Name_TX_IsKey As Boolean = False
    Private m_Name_TX As String
    ''' <summary>
    ''' Matches the String(100) column. The setter stores longer text unchanged, so callers must
    ''' check Name_TX_MaxLength themselves.
    ''' </summary>
    Private Const m_Name_TX_MaxLength As Integer = 100

    ''' <summary>
    ''' Returns the constant 100. Callers can check or trim text against it before assigning
    ''' Name_TX.
    ''' </summary>
    Public ReadOnly Property Name_TX_MaxLength() As Integer
        Get
            Return m_Name_TX_MaxLength
        End Get
    End Property

    ''' <summary>
    ''' Name_TX starts as Nothing, so reading it before any assignment returns Nothing rather than
    ''' an empty string. Check for Nothing before calling string members on it.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' VB string "=" treats Nothing and "" as equal, so switching between them raises no
            ' event and the old value is kept.
            If value = m_Name_TX Then
                Return
            End If
            ' Any length is stored here. A 150-character name is kept whole, even though the
            ' column holds 100.
            m_Name_TX = value
            OnPropertyChanged("Name_TX")
        End Set
    End Property

#End Region

#Region " Property routine for field: ImageUrl_TX, defined as: String(1020)"

    Private Const m_ImageUrl_TX_Desc As String = "Menu Item ID"
    Private m_ImageUrl_TX_IsKey As Boolean = False
    Private m_ImageUrl_TX As String
    ''' <summary>
    ''' Matches the String(1020) column. The setter does not enforce it.
    ''' </summary>
    Private Const m_ImageUrl_TX_MaxLength As Integer = 1020

    ''' <summary>
    ''' Returns 1020 so callers can check ImageUrl_TX length before assigning.
    ''' </summary>
    Public ReadOnly Property ImageUrl_TX_MaxLength() As Integer
        Get
            Return m_ImageUrl_TX_MaxLength
        End Get
    End Property

    Public Property ImageUrl_TX() As String
        Get
            Return m_ImageUrl_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" compare equal here, so that switch is ignored.
            If value = m_ImageUrl_TX Then
                Return
            End If
            ' A 2000-character value is stored in full. Nothing in this class trims it to 1020.
            m_ImageUrl_TX = value
            OnPropertyChanged("ImageUrl_TX")
        End Set
    End Property

#End Region

#Region " Property routine for field: Color_TX, defined as: String(30)"

    Private Const m_Color_TX_Desc As String = "hGrid Column"
    Private m_Color_TX_IsKey As Boolean = False
    Private m_Color_TX As String
    ''' <summary>
    ''' 30 characters is the Color_TX column limit. Like the other text limits, it is only reported
    ''' through its MaxLength property.
    ''' </summary>
    Private Const m_Color_TX_MaxLength As Integer = 30

    Public ReadOnly Property Color_TX_MaxLength() As Integer
        Get
            Return m_Color_TX_MaxLength
        End Get
    End Property

    Public Property Color_TX() As String
        Get
            Return m_Color_TX
        End Get
        Set(ByVal Value As String)
            ' The = test follows the project's Option Compare setting. Under the default Binary
            ' mode, "Red" replacing "red" counts as a change and raises an event.
            If value = m_Color_TX Then
                Return
            End If
            m_Color_TX = value
            OnPropertyChanged("Color_TX")
        End Set
    End Property

#End Region

#Region " Property routine for field: Creat_DT, defined as: DATETIME"

    Private Const m_Creat_DT_Desc As String = "Date Row Inserted into Table. GMT date returned by GetGMTDate()."
    Private m_Creat_DT_IsKey As Boolean = False
    ''' <summary>
    ''' Reads DateTime.MinValue until set. Setting MinValue on a fresh object raises no event.
    ''' </summary>
    Private m_Creat_DT As DateTime

    ''' <summary>
    ''' Creat_DT and Mod_DT are independent fields. Setting one never touches the other, and nothing
    ''' here keeps Mod_DT at or after Creat_DT.
    ''' </summary>
    Public Property Creat_DT() As DateTime
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As DateTime)
            ' Only a different DateTime raises PropertyChanged.
            If value = m_Creat_DT Then
                ' This return is also reached when only Kind differs. DateTime equality compares
                ' ticks and ignores Kind, so a UTC value replacing a Local value with the same
                ' ticks keeps the old value and its Kind.
                Return
            End If
            m_Creat_DT = value
            OnPropertyChanged("Creat_DT")
        End Set
    End Property

#End Region

#Region " Property routine for field: Creat_BY, defined as: String(50)"

    Private Const m_Creat_BY_Desc As String = "User Who Inserted row. String passed by caller, usually Login_ID or app or class name."
    Private m_Creat_BY_IsKey As Boolean = False
    Private m_Creat_BY As String
    ''' <summary>
    ''' Creat_BY and Mod_BY both allow 50 characters, but they use separate constants. Changing one
    ''' limit leaves the other as it is.
    ''' </summary>
    Private Const m_Creat_BY_MaxLength As Integer = 50

    Public ReadOnly Property Creat_BY_MaxLength() As Integer
        Get
            Return m_Creat_BY_MaxLength
        End Get
    End Property

    ''' <summary>
    ''' Creat_BY starts as Nothing and accepts any string, including one longer than
    ''' Creat_BY_MaxLength.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If value = m_Creat_BY Then
                Return
            End If
            m_Creat_BY = value
            OnPropertyChanged("Creat_BY")
        End Set
    End Property

#End Region

#Region " Property routine for field: Mod_DT, defined as: DATETIME"

    Private Const m_Mod_DT_Desc As String = "Date Row information last modified. GMT date returned by GetGMTDate()."
    Private m_Mod_DT_IsKey As Boolean = False
    ''' <summary>
    ''' Reads DateTime.MinValue until set.
    ''' </summary>
    Private m_Mod_DT As DateTime

    Public Property Mod_DT() As DateTime
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As DateTime)
            ' A value equal to the current one, including DateTime.MinValue on a new object,
            ' leaves the field alone and raises nothing.
            If value = m_Mod_DT Then
                Return
            End If
            m_Mod_DT = value
            OnPropertyChanged("Mod_DT")
        End Set
    End Property

#End Region

#Region " Property routine for field: Mod_BY, defined as: String(50)"

    Private Const m_Mod_BY_Desc As String = "User Who Modified row information. String passed by caller, usually Login_ID or app or class name."
    Private m_Mod_BY_IsKey As Boolean = False
    ''' <summary>
    ''' Mod_BY is stored independently of Creat_BY. Setting one never copies into or announces the
    ''' other.
    ''' </summary>
    Private m_Mod_BY As String
    Private Const m_Mod_BY_MaxLength As Integer = 50

    Public ReadOnly Property Mod_BY_MaxLength() As Integer
        Get
            Return m_Mod_BY_MaxLength
        End Get
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Like the other string setters, this compares with VB string =, so assigning the same
            ' text again raises no event.
            If value = m_Mod_BY Then
                Return
            End If
            m_Mod_BY = value
            OnPropertyChanged("Mod_BY")
        End Set
    End Property

#End Region

#Region " Property routine for field: Activ_YN, defined as: CHAR(1)"

    Private Const m_Activ_YN_Desc As String = "Active (Yes/No) flag"
    Private m_Activ_YN_IsKey As Boolean = False
    Private m_Activ_YN As String
    ''' <summary>
    ''' CHAR(1): one character at most. The setter stores longer text unchanged.
    ''' </summary>
    Private Const m_Activ_YN_MaxLength As Integer = 1

    Public ReadOnly Property Activ_YN_MaxLength() As Integer
        Get
            Return m_Activ_YN_MaxLength
        End Get
    End Property

    ''' <summary>
    ''' Any string is accepted here. Nothing in this class limits the flag to a Y or N value.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" compare equal, so clearing a Nothing flag to "" raises no event.
            If value = m_Activ_YN Then
                Return
            End If
            ' The new flag is stored before the notification, so handlers read the updated value.
            m_Activ_YN = value
            OnPropertyChanged("Activ_YN")
        End Set
    End Property

#End Region

#Region " Property routine for field: SKU_TX, defined as: String(500)"

    Private Const m_SKU_TX_Desc As String = "SKU"
    Private m_SKU_TX_IsKey As Boolean = False
    Private m_SKU_TX As String
    ''' <summary>
    ''' 500 characters for SKU_TX, reported only through SKU_TX_MaxLength.
    ''' </summary>
    Private Const m_SKU_TX_MaxLength As Integer = 500

    Public ReadOnly Property SKU_TX_MaxLength() As Integer
        Get
            Return m_SKU_TX_MaxLength
        End Get
    End Property

    ''' <summary>
    ''' SKU_TX starts as Nothing until it is assigned.
    ''' </summary>
    Public Property SKU_TX() As String
        Get
            Return m_SKU_TX
        End Get
        Set(ByVal Value As String)
            If value = m_SKU_TX Then
                Return
            End If
            m_SKU_TX = value
            OnPropertyChanged("SKU_TX")
        End Set
    End Property

#End Region

#Region " Property routine for field: Control_Name_TX, defined as: String(60)"

    Private Const m_Control_Name_TX_Desc As String = "Control Name Text"
    Private m_Control_Name_TX_IsKey As Boolean = False
    Private m_Control_Name_TX As String
    ''' <summary>
    ''' 60 characters for Control_Name_TX. The setter does not check it.
    ''' </summary>
    Private Const m_Control_Name_TX_MaxLength As Integer = 60

    Public ReadOnly Property Control_Name_TX_MaxLength() As Integer
        Get
            Return m_Control_Name_TX_MaxLength
        End Get
    End Property

    Public Property Control_Name_TX() As String
        Get
            Return m_Control_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Assigning the same control name twice raises PropertyChanged only the first time,
            ' and only if that first assignment differs from the starting Nothing.
            If value = m_Control_Name_TX Then
                Return
            End If
            m_Control_Name_TX = value
            OnPropertyChanged("Control_Name_TX")
        End Set
    End Property

#End Region

#Region " Property routine for field: Sub_Menu_Header_ID, defined as: DECIMAL"

    Private Const m_Sub_Menu_Header_ID_Desc As String = "Sub Menu Header ID"
    Private m_Sub_Menu_Header_ID_IsKey As Boolean = False
    Private m_Sub_Menu_Header_ID As Decimal

    ''' <summary>
    ''' Sub_Menu_Header_ID uses the same compare, store and notify order as the other Decimal
    ''' properties.
    ''' </summary>
    Public Property Sub_Menu_Header_ID() As Decimal
        Get
            Return m_Sub_Menu_Header_ID
        End Get
        Set(ByVal Value As Decimal)
            ' Decimal equality ignores scale, so 1.0 replacing 1 raises no event.
            If value = m_Sub_Menu_Header_ID Then
                Return
            End If
            ' The notification name below keeps the underscores of Sub_Menu_Header_ID exactly. Any
            ' mismatch breaks the link between the event and this property.
            m_Sub_Menu_Header_ID = value
            OnPropertyChanged("Sub_Menu_Header_ID")
        End Set
    End Property

#End Region

#End Region

End Class
