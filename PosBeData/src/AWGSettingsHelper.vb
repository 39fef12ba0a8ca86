Imports System.Security

Public Class AWGSettingsHelper
	'This class is now beging transitioned to the vendormfg table, but there is still old data in the v_AWGSetting table from before 7/7/2020
	Public Shared Function GetAWGPassword(ByVal Vendor_ID As Integer, dm As DataManager) As String
		Dim AWGPassword As String
		Dim DecryptionHelper As New DataSecurity

		With New V_VendorMfgCollection(dm)
			.Query.SetWhere_Activ_YN_Equals("Y")
			.Query.SetWhere_Vendor_ID_Equals(CStr(Vendor_ID))
			.LoadDataUsingQuery()
			If .Count > 0 Then
				If .Item(0).Import_Username_TX Is Nothing Then Throw New System.Exception("AWG import username not found!")
				If .Item(0).Import_Password_TX Is Nothing Then Throw New System.Exception("AWG import password not found!")
				Dim PasswordPtr As IntPtr = System.Runtime.InteropServices.Marshal.SecureStringToBSTR(DecryptionHelper.DecryptData(.Item(0).Import_Password_TX))
				Try
					AWGPassword = Runtime.InteropServices.Marshal.PtrToStringUni(PasswordPtr)
				Finally
					System.Runtime.InteropServices.Marshal.ZeroFreeBSTR(PasswordPtr)
				End Try
			Else
				AWGPassword = Nothing
			End If
		End With
		Return AWGPassword
	End Function
End Class
