' Builds the connection settings for a vendor catalog exchange service. The endpoint and software
' credentials come from application settings, while the customer username and encrypted password
' come from the first active vendor record found. The optional catalog header ID picks which
' record set is queried, and zero means a lookup by vendor ID instead. A found record missing
' either credential raises an exception, while no matching record returns Nothing.
Imports StoreLiveXChange

Public Class DVXChangeSettings
    ''' <summary>
    ''' Callers must check the result for Nothing before use. Only the first returned row is read,
    ''' even when several active rows match.
    ''' </summary>
    Public Shared Function GetDVXChangeSettings(Vendor_ID As Integer, dm As DataManager, _
                                                Optional VendorCatalogHeaderID As Integer = 0) As XChangeSettings
        Dim SetDVX As New XChangeSettings
        Dim ds As New DataSecurity
        SetDVX.EndpointAddressURL = dm.Settings.DutchValleyServiceURL

        ' Zero is the default, so callers that pass only a vendor ID take this branch. Any other
        ' value selects by catalog header alone, and Vendor_ID is ignored.
        If (VendorCatalogHeaderID = 0) Then
            Dim vmfgs As New V_VendorMfgCollection(dm)
            vmfgs.Query.SetWhere_Activ_YN_Equals("Y")
            vmfgs.Query.SetWhere_Vendor_ID_Equals(Vendor_ID)
            vmfgs.LoadDataUsingQuery()
            ' Each credential check is guarded by Count, so an empty result skips both throws and
            ' reaches the Return Nothing below.
            If vmfgs.Count > 0 AndAlso vmfgs(0).Import_Username_TX Is Nothing Then
                Throw New Exception("Dutch Valley import username not found!")
            End If
            If vmfgs.Count > 0 AndAlso vmfgs(0).Import_Password_TX Is Nothing Then
                Throw New Exception("Dutch Valley import password not found!")
            End If
            If vmfgs.Count > 0 Then
                SetDVX.SoftwareUsername = dm.Settings.NetUsername
                SetDVX.SoftwarePassword = dm.Settings.NetPassword
                SetDVX.CustomerUsername = vmfgs.Item(0).Import_Username_TX
                Dim Ptr As IntPtr
                ' The stored password is decrypted into a secure string, copied out to a BSTR and
                ' read back as a managed string. The BSTR is then zeroed before it is freed, so
                ' that unmanaged copy is overwritten.
                Ptr = Runtime.InteropServices.Marshal.SecureStringToBSTR(ds.DecryptData(vmfgs.Item(0).Import_Password_TX))
                SetDVX.CustomerPassword = Runtime.InteropServices.Marshal.PtrToStringUni(Ptr)
                Runtime.InteropServices.Marshal.ZeroFreeBSTR(Ptr)
                Return SetDVX
            Else
                Return Nothing
            End If
        Else
            Dim vchs As New V_VendorCatalogHeaderCollection(dm)
            vchs.Query.SetWhere_Activ_YN_Equals("Y")
            vchs.Query.SetWhere_Vendor_Catalog_Header_ID_Equals(VendorCatalogHeaderID)
            vchs.LoadDataUsingQuery()
            If vchs.Count > 0 AndAlso vchs(0).Import_Username_TX Is Nothing Then
                Throw New Exception("Dutch Valley import username not found!")
            End If
            If vchs.Count > 0 AndAlso vchs(0).Import_Password_TX Is Nothing Then
                Throw New Exception("Dutch Valley import password not found!")
            End If
            If vchs.Count > 0 Then
                SetDVX.SoftwareUsername = dm.Settings.NetUsername
                SetDVX.SoftwarePassword = dm.Settings.NetPassword
                SetDVX.CustomerUsername = vchs.Item(0).Import_Username_TX
                ' This is the same decrypt-and-copy sequence as the vendor branch. The returned
                ' settings hold the password as an ordinary managed string.
                Dim Ptr As IntPtr = Runtime.InteropServices.Marshal.SecureStringToBSTR(ds.DecryptData(vchs.Item(0).Import_Password_TX))
                SetDVX.CustomerPassword = Runtime.InteropServices.Marshal.PtrToStringUni(Ptr)
                Runtime.InteropServices.Marshal.ZeroFreeBSTR(Ptr)
                Return SetDVX
            Else
                Return Nothing
            End If
        End If

    End Function
End Class
