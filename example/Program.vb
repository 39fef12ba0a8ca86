''' <summary>
''' mono Example.exe [address]
''' Starts PosBeData against a PosBeService at the address (default http://127.0.0.1:8731/PosBeService):
''' a DataManager loads its settings and lists, a department is found or added by name, categories
''' are added to it and saved, and what the service holds is read back and printed.
''' </summary>
Public Module Program

    Public Const DefaultAddress As String = "http://127.0.0.1:8731/PosBeService"
    Private ReadOnly m_CategoryNames As String() = {"Fruit", "Vegetables", "Herbs"}

    Public Function Main(ByVal args As String()) As Integer
        Dim address As String = If(args.Length > 0, args(0), DefaultAddress)
        Dim ua As New PosCommon.UserAuth With {.UserId = 1, .UserName = "example", .IPAddress = "127.0.0.1"}
        Using dm As New DataManager(ua, False, address)
            ' The signed-in user, as a login sets it: BoLov's lists are filtered by this user's rights.
            dm.UserInfo = New UserInfo With {.UserId = ua.UserId, .UserName = ua.UserName}
            dm.LoadNewObjects()
            Console.WriteLine("DataManager started against " & address & ": " & dm.Taxes.GetTaxes().Count & " active taxes, session refresh every " & dm.Settings.SessionRefreshInterval & " min")

            ' Find or add the department, then add the categories it does not hold yet.
            Dim depts As New DeptCollection(dm)
            Dim dept As Dept = depts.FindOrAddDeptByName("Produce")
            depts.LoadDataWithDetails(dept.Dept_ID.Value)
            dept = depts(0)
            For Each name As String In m_CategoryNames
                If Not dept.Categories.Any(Function(c) c.Name_TX = name) Then
                    dept.Categories.NewCategory().Name_TX = name
                End If
            Next
            depts.Update()

            ' Read back what the service holds: the department by a query, then with its categories.
            Dim found As New DeptCollection(dm)
            found.Query.SetWhere_Name_TX_Equals("Produce")
            found.Query.SetWhere_Activ_YN_Equals("Y")
            found.LoadDataUsingQuery()
            For Each d As Dept In found
                Dim details As New DeptCollection(dm)
                details.LoadDataWithDetails(d.Dept_ID.Value)
                Console.WriteLine("Department " & details(0).Dept_ID & ": " & details(0).Name_TX)
                For Each c As Category In details(0).Categories
                    Console.WriteLine("  Category " & c.Category_ID & ": " & c.Name_TX)
                Next
            Next
            Return If(found.Count = 1, 0, 1)
        End Using
    End Function

End Module
