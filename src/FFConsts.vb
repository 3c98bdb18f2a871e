''' <summary>
''' Groups compile-time constants used elsewhere: application title, data file paths, per-nutrient
''' calorie factors, version and limits.
''' </summary>
Public Class FFConsts
	'***********************
	'**** The essentials ***
	'***********************

	'*** GENERELLA ****
	Public Const apptitle As String = "Formfixaren"
	Public Const homepage As String = "https://support.example/"
	''' <summary>
	''' Relative to the current working directory, not necessarily the executable's folder.
	''' </summary>
	Public Const settingsfile As String = ".\" & "data.dat"
	Public Const dbsrc As String = ".\" & "db.mdb"

	'***** KALORITALET ****
	Public Const carb_kcal As Double = 4.1
	Public Const prot_kcal As Double = 4.1
	Public Const fat_kcal As Double = 9.3


	Public Const versionNbr As String = "1.25"
	Public Const demoswitch As Boolean = False
	Public Const historylimit As Integer = 999
End Class
