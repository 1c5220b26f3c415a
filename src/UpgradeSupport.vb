Option Strict Off
Option Explicit On

Module UpgradeSupport
	''' <summary>
	''' One shared Outlook instance, started when this module is first used.
	''' </summary>
	Friend OutlookApplication_definst As _
		 Outlook.Application = New Outlook.ApplicationClass
End Module
