Module Module1
	Public colForms As New Collection
	Public NewMailItemCount As Short
	Public MailCounter As Short
	Public OKClickMailCount As Short
	Public CheckFrequency As String
	Public xMinutes As Short
	Public mTop As Boolean
	Public NotificationDialog As Boolean
	''' <summary>
	''' lpReturnedString must be pre-sized to nSize characters to receive the value.
	''' </summary>
	Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFilename As String) As Integer
	Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
	Public f1 As frmMain
	Public f2 As frmAlert
	''' <summary>
	''' strFormName must be a key already added to colForms; a missing key throws.
	''' </summary>
	Sub loadForm(ByRef strFormName As String)
		Dim obj As Form
		obj = colForms.Item(strFormName)
		obj.Show()
	End Sub
End Module
