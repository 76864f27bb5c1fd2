Option Explicit On 

Imports System

''' <summary>
''' Reads Environment.OSVersion and turns its platform and version numbers into a readable Windows
''' name, branching first on platform, then on the minor version for the 95 family or on the major
''' and minor versions for NT.
''' </summary>
Module modMain


	''*****************************************************************************
	''Description         : Determines Operating system, including Service Pack
	''Parameters          : None.
	''Return Type         : String.
	''*****************************************************************************
	Public Function OS_Version() As String

		Dim sOSVersion As String

		With Environment.OSVersion
			Select Case .Platform

				Case PlatformID.Win32Windows

					' Only minor versions 0, 10 and 90 are recognised; any other value leaves the
					' name unassigned.
					Select Case .Version.Minor

						Case 0
							sOSVersion = "Windows 95"

						Case 10
							' Second Edition is build 2222 of version 4.10.
							If .Version.Build = 2222 Then
								sOSVersion = "Windows 98 Second Edition"
							Else
								sOSVersion = "Windows 98"
							End If

						Case 90
							sOSVersion = "Windows Me"

					End Select


				Case PlatformID.Win32NT

					Select Case .Version.Major

						Case 3
							sOSVersion = "Windows NT 3.51"

						Case 4
							sOSVersion = "Windows NT 4.0"

						Case 5
							Select Case .Version.Minor

								Case 0
									sOSVersion = "Windows 2000"

								Case 1
									sOSVersion = "Windows XP"

								Case 2
									sOSVersion = "Windows Server 2003"

								Case Else
									sOSVersion = "Unknown Windows Version"

							End Select

						Case Is >= 6
							' 6.0 is Windows Vista; later versions get the fallback name.
							If .Version.Major = 6 And .Version.Minor = 0 Then
								sOSVersion = "Windows Vista"
							Else
								sOSVersion = "Unknown Windows Version"
							End If

					End Select

			End Select

		End With

		' Returns Nothing when no branch assigned a name, for example on a platform other than
		' Win32Windows or Win32NT.
		Return sOSVersion

	End Function


End Module
