' Wraps the native license library declared below (KeyLib32.dll and TrgLib32.dll). It opens an
' encrypted license file and checks whether this computer is listed in it, then decides between
' demo and full status. It also applies unlock codes and reads feature modes and paired-device
' entries. The constructor only stores the file name, password and seed; CheckLicenseFile or
' GetLicenseFileInfo must then open the primary file into lfhandle, which the license-reading
' getters and the single-file list methods use afterwards. The last check's outcome lives in the
' shared fields AuthorizedCopy, DemoCopy, DemoExpires and compno, so the order of calls decides
' what Authenticated, Demonstration and the unlock path see.
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors

Public Class TestS2S_CopyAuthentication
''' <summary>
''' Computer-number types are powers of two so they can be combined, but every pp_compno call in
''' this class passes COMPNO_HDSERIAL (2). That keeps the number shown to the user and the number
''' checked in the file the same kind.
''' </summary>
Private Const COMPNO_BIOS As Integer = 1
Private Const COMPNO_HDSERIAL As Integer = 2
Private Const COMPNO_HDLOCK As Integer = 4
Private Const COMPNO_HDTYPE As Integer = 8
Private Const COMPNO_NETNAME As Integer = 16
Private Const COMPNO_MACADDR As Integer = 32
'----------------------------------------------------------------
' Constants for computer number functions under Windows 32bit
'----------------------------------------------------------------
Private Const ACTION_MANUAL As Integer = 0
''' <summary>
''' Every pp_copycheck call here passes ACTION_MANUAL; explicit pp_copyadd calls, which put a
''' computer number into the file, appear only in AuthorizeSingleLicenseFile.
''' </summary>
Private Const ACTION_AUTOADD As Integer = 1

'----------------------------------------------------------------
' Constants for Flags in pp_copyadd function
'----------------------------------------------------------------
Private Const COPYADD_ADDDUPE As Integer = 1
''' <summary>
''' AuthorizeSingleLicenseFile passes COPYADD_ERASEALL for action code 1. It passes COPYADD_ADDDUPE
''' for codes 2 and 4 to 11 when pp_copycheck does not already accept the computer.
''' </summary>
Private Const COPYADD_ERASEALL As Integer = 2

'----------------------------------------------------------------
' Constants for License Files
'----------------------------------------------------------------

Private Const LF_FILE As Integer = 1
''' <summary>
''' Every pp_lfopen call in this class passes LF_FILE, so the license is always read from a disk
''' file rather than one of the other listed stores.
''' </summary>
Private Const LF_REGISTRY As Integer = 2
Private Const LF_CBOX_VERSA As Integer = 3
Private Const LF_CBOX_560 As Integer = 4

'----------------------------------------------------------------
' Constants for License File Creation
'----------------------------------------------------------------

Private Const LF_CREATE_NORMAL As Integer = 0
Private Const LF_CREATE_RDONLY As Integer = 1
Private Const LF_CREATE_HIDDEN As Integer = 2
Private Const LF_CREATE_SYSTEM As Integer = 4
''' <summary>
''' LF_CREATE_MISSING is the flag given to every pp_lfopen here; AuthorizeLicenseFiles relies on it
''' to create the primary file when it is absent.
''' </summary>
Private Const LF_CREATE_MISSING As Integer = 8

'----------------------------------------------------------------
' Constant for Flags in pp_lfcreate function - Win32 Only
'----------------------------------------------------------------
Private Const LFCREATE_OVERWRITE As Integer = 1

'----------------------------------------------------------------
' Constants for semaphore types
'----------------------------------------------------------------
Private Const SEM_FILE As Integer = 0
Private Const SEM_TCPIP As Integer = 1

'----------------------------------------------------------------
' Constants for Return Codes
'----------------------------------------------------------------
Private Const PP_FAILURE As Integer = 0
''' <summary>
''' Failure and false share 0, success and true share 1, so a Select Case on PP_SUCCESS also catches
''' a library true and vice versa; the error constants below start at 2.
''' </summary>
Private Const PP_FALSE As Integer = 0
Private Const PP_SUCCESS As Integer = 1
Private Const PP_TRUE As Integer = 1

'----------------------------------------------------------------
' Constants for Error Codes
'----------------------------------------------------------------
Private Const ERR_INVALID_ATTRIBUTES As Integer = 2
Private Const ERR_CANNOT_CHANGE_ATTRIBS As Integer = 3
Private Const ERR_HFILE_ERROR As Integer = 4
Private Const ERR_CANNOT_WRITE_FILE As Integer = 5
Private Const ERR_CANNOT_CLOSE_FILE As Integer = 6
Private Const ERR_CANNOT_OPEN_FILE As Integer = 7
Private Const ERR_CANNOT_READ_FILE As Integer = 8
Private Const ERR_CANNOT_CREATE_FILE As Integer = 9
Private Const ERR_CANNOT_DELETE_FILE As Integer = 10
Private Const ERR_FILE_WAS_CREATED As Integer = 11
Private Const ERR_INVALID_PASSWORD As Integer = 12
Private Const ERR_WRONG_PASSWORD As Integer = 13
Private Const ERR_INCORRECT_ProgPars As Integer = 14
Private Const ERR_FILE_MISSING As Integer = 15
Private Const ERR_MEMORY_ALLOCATION As Integer = 16
Private Const ERR_MEMORY_FREE As Integer = 17
Private Const ERR_MEMORY_LOCK As Integer = 18
Private Const ERR_SLOT_NUM_INVALID As Integer = 19
Private Const ERR_SLOT_EMPTY As Integer = 20
Private Const ERR_SLOTS_FULL As Integer = 21
''' <summary>
''' Code 22 is treated as success by AuthorizeSingleLicenseFile: a computer that already holds a
''' slot still counts as unlocked.
''' </summary>
Private Const ERR_SLOT_ALREADY_ASSIGNED As Integer = 22
Private Const ERR_NET_LIC_FULL As Integer = 23
Private Const ERR_COMPNO_NOT_FOUND As Integer = 24
Private Const ERR_VAR_NO_INVALID As Integer = 25
Private Const ERR_SOFT_EXPIRATION As Integer = 26
Private Const ERR_EXPTYPE_INVALID As Integer = 27
Private Const ERR_EXP_DATE_EMPTY As Integer = 28
Private Const ERR_STRING_TOO_LONG As Integer = 29
Private Const ERR_CURRENT_DATE_OLDER As Integer = 30
Private Const ERR_CANNOT_LOCK_FILE As Integer = 31
Private Const ERR_WRONG_LF_VERSION As Integer = 32
Private Const ERR_CORRUPT_LICENSE_FILE As Integer = 33
Private Const ERR_SEM_FILE_LOCKED As Integer = 34
Private Const ERR_CORRUPT_CONTROL_FILE As Integer = 35
Private Const ERR_WRONG_CF_SERIAL_NUM As Integer = 36
Private Const ERR_LF_LOCKED As Integer = 37
Private Const ERR_LF_CHECKSUM_INVALID As Integer = 38
Private Const ERR_NOT_APPLICABLE As Integer = 39
Private Const ERR_NOT_IMPLEMENTED_YET As Integer = 40
Private Const ERR_FILE_EXISTS As Integer = 41
Private Const ERR_REGISTRY_OPEN As Integer = 42
Private Const ERR_REGISTRY_QUERY As Integer = 43
Private Const ERR_REGISTRY_CLOSE As Integer = 44
Private Const ERR_REGISTRY_READ As Integer = 45
Private Const ERR_REGISTRY_SET As Integer = 46
Private Const ERR_CBOX_NOT_PRESENT As Integer = 47
Private Const ERR_CBOX_WRONG_TYPE As Integer = 48
Private Const ERR_CBOX_READ_RAM1_ERROR As Integer = 49
Private Const ERR_CBOX_READ_RAM2_ERROR As Integer = 50
Private Const ERR_CBOX_WRITE_RAM1_ERROR As Integer = 51
Private Const ERR_CBOX_WRITE_RAM2_ERROR As Integer = 52
Private Const ERR_CBOX_ID1_ERROR As Integer = 53
Private Const ERR_CBOX_ID2_ERROR As Integer = 54
Private Const ERR_CBOX_ID3_ERROR As Integer = 55

'----------------------------------------------------------------
' Constants for special file attribute flags
'----------------------------------------------------------------
Private Const PP_NORMAL As Integer = 0
Private Const PP_RDONLY As Integer = 1
Private Const PP_HIDDEN As Integer = 2
Private Const PP_SYSTEM As Integer = 4

'----------------------------------------------------------------
' Constants for expiration types
'----------------------------------------------------------------
Private Const EXP_NONE As String = "N"
Private Const EXP_EXE_LIMIT As String = "E"
Private Const EXP_SHAREWARE_VER As String = "S"
Private Const EXP_PAYMENT_LIMIT As String = "P"
''' <summary>
''' Only the first character of the expire-type variable is compared, and only against this letter.
''' Any other letter, a blank included, counts as a full license in TestPPP and GetLicenseFileInfo.
''' Unlocking writes EXP_NONE; demo grants write EXP_DEMO_VERSION.
''' </summary>
Private Const EXP_DEMO_VERSION As String = "D"

'----------------------------------------------------------------
' Variable Numbers for character strings (Codes III)
'----------------------------------------------------------------
Private Const VAR_COMPANY As Integer = 1
Private Const VAR_NAME As Integer = 2
Private Const VAR_ADDRESS1 As Integer = 3
Private Const VAR_ADDRESS2 As Integer = 4
Private Const VAR_ADDRESS3 As Integer = 5
Private Const VAR_PHONE1 As Integer = 6
Private Const VAR_PHONE2 As Integer = 7
Private Const VAR_SERIAL_TEXT As Integer = 8
Private Const VAR_EXPIRE_TYPE As Integer = 9
Private Const VAR_UDEF_CHAR_1 As Integer = 10
Private Const VAR_UDEF_CHAR_2 As Integer = 11
Private Const VAR_UDEF_CHAR_3 As Integer = 12
Private Const VAR_UDEF_CHAR_4 As Integer = 13
Private Const VAR_UDEF_CHAR_5 As Integer = 14
Private Const VAR_UDEF_CHAR_6 As Integer = 15
Private Const VAR_UDEF_CHAR_7 As Integer = 16
Private Const VAR_UDEF_CHAR_8 As Integer = 17
Private Const VAR_UDEF_CHAR_9 As Integer = 18
Private Const VAR_UDEF_CHAR_10 As Integer = 19

'----------------------------------------------------------------
' Variable Numbers for numeric values (Codes III)
'----------------------------------------------------------------
Private Const VAR_SERIAL_NUM As Integer = 1
Private Const VAR_EXP_COUNT As Integer = 2
Private Const VAR_EXP_LIMIT As Integer = 3
Private Const VAR_LAN_COUNT As Integer = 4
Private Const VAR_LAN_LIMIT As Integer = 5
Private Const VAR_INSTALL_COUNT As Integer = 6
Private Const VAR_INSTALL_LIMIT As Integer = 7
''' <summary>
''' Read by GetAuthorizedComputersFromSingleFile as the number of computer slots to fetch.
''' </summary>
Private Const VAR_AUTHORIZED_COMPS As Integer = 8
''' <summary>
''' Numeric variables 9 and 10 hold the SmartShot and Wizard authorization mode numbers.
''' </summary>
Private Const VAR_UDEF_NUM_1 As Integer = 9
Private Const VAR_UDEF_NUM_2 As Integer = 10
Private Const VAR_UDEF_NUM_3 As Integer = 11
Private Const VAR_UDEF_NUM_4 As Integer = 12
Private Const VAR_UDEF_NUM_5 As Integer = 13
Private Const VAR_LF_CHECKSUM As Integer = 14
'----------------------------------------------------------------
' Variable Numbers for date values (Codes III)
'----------------------------------------------------------------
Private Const VAR_EXP_DATE_SOFT As Integer = 1
Private Const VAR_EXP_DATE_HARD As Integer = 2
Private Const VAR_LAST_DATE As Integer = 3
Private Const VAR_LAST_TIME As Integer = 4
''' <summary>
''' Date variables 5 and 6 hold the SmartShot and Wizard expiration dates; the demo expiry uses
''' VAR_EXP_DATE_HARD (2).
''' </summary>
Private Const VAR_UDEF_DATE_1 As Integer = 5
Private Const VAR_UDEF_DATE_2 As Integer = 6
Private Const VAR_UDEF_DATE_3 As Integer = 7
Private Const VAR_UDEF_DATE_4 As Integer = 8
Private Const VAR_UDEF_DATE_5 As Integer = 9
Private Const VAR_PRODUCT As Integer = 11
Private Const VAR_DISTRIBUTOR As Integer = 12

''' <summary>
''' Base of the device-entry variable numbers: the device list methods add a counter from 0 to 9,
''' reading character variables 10 to 19.
''' </summary>
Private Const VAR_USER_DEF_1 As Integer = 10        ' User Defined Data 1
Private Const VAR_USER_DEF_2 As Integer = 9         ' User Defined Data 2
Private Const VAR_USER_DEF_3 As Integer = 10        ' User Defined Data 3
Private Const VAR_USER_DEF_4 As Integer = 5         ' User Defined Data 4

'Structure PP_Prog_Params   
Private Const PPP_VALIDATION_CODE_1 As Integer = 2121577185
''' <summary>
''' Each code and result are used as a pair by CheckLibraryValidity: the code goes to pp_libtest and
''' the answer must equal the matching result.
''' </summary>
Private Const PPP_VALIDATION_RESULT_1 As Integer = 10044686

Private Const PPP_VALIDATION_CODE_2 As Integer = 1463218849
Private Const PPP_VALIDATION_RESULT_2 As Integer = 8921423

Private Const PPP_VALIDATION_CODE_3 As Integer = 2134817461
Private Const PPP_VALIDATION_RESULT_3 As Integer = 12969907

''' <summary>
''' Set only by the constructor. The file name is appended to a folder path or matched as a name
''' prefix, and the password goes to every pp_lfopen.
''' </summary>
Private PPP_LICENSE_FILE As String
Private PPP_PASSWORD As String
''' <summary>
''' Passed to pp_tcode together with the random number and computer ID when an unlock code is
''' decoded.
''' </summary>
Private PPP_SEED_NUMBER As Integer
''' <summary>
''' Last computer number read by ComputerNumber, TestPPP or GetLicenseFileInfo.
''' AuthorizeSingleLicenseFile adds or deletes this value, so one of those must run before an unlock
''' code is applied.
''' </summary>
Private compno As Integer = 0
''' <summary>
''' Stays open after CheckLicenseFile, AuthorizeLicenseFiles or GetLicenseFileInfo opens it; it is 0
''' until then.
''' </summary>
Private lfhandle As Integer = 0        ' Handle For Opened License File (Primary License File)
Private semhandle As Integer = 0
''' <summary>
''' Result of the last check or unlock, exposed through Authenticated; it starts False.
''' </summary>
Private AuthorizedCopy As Boolean
Private DemoCopy As Boolean               ' We Have An Expire Type = D
Private DemoExpires As String             ' Shows Expiration Date For Demo Expiration

''' <summary>
''' Pre-padded buffers that pp_getvarchar writes into in place; their length sets the room available
''' for the returned text, and the same buffer is reused on each read.
''' </summary>
Private LicensedUserName As String = "                                         "       ' 41 Spaces
Private LicensedCompanyName As String = "                                         "    ' 41 Spaces
Private ReturnValue As Integer

''' <summary>
''' Scratch fields for the SmartShot and Wizard checks. The getters below overwrite them on each
''' read, so they only hold values from the latest call.
''' </summary>
Private SmartShotFeatureModeNumber As Integer
Private SmartShotFeatureMode As AuthorizationModeEnum
Private SmartShotFeatureDate_Day As Integer
Private SmartShotFeatureDate_Month As Integer
Private SmartShotFeatureDate_Year As Integer
Private SmartShotFeatureDate As Date

Private WizardFeatureModeNumber As Integer
Private WizardFeatureMode As AuthorizationModeEnum
Private WizardFeatureDate_Day As Integer
Private WizardFeatureDate_Month As Integer
Private WizardFeatureDate_Year As Integer
Private WizardFeatureDate As Date

''' <summary>
''' Device name and address of the entry being parsed. DeviceAlreadyExistsInList reads them from
''' here because Array.FindIndex hands its predicate only the array element.
''' </summary>
Private strDeviceName As String = ""
Private strBluetoothAddress As String = ""


''' <summary>
''' Native entry points of the license library. String arguments serve as character buffers, and the
''' ByRef Integer arguments receive outputs such as date parts, handles and counts.
''' </summary>
Private Declare Sub pp_adddays Lib "KeyLib32.dll" ( _
ByRef month As Integer, _
ByRef day As Integer, _
ByRef year As Integer, _
ByVal days As Integer)

Private Declare Function pp_bitclear Lib "KeyLib32.dll" ( _
ByVal bit_field As Integer, _
ByVal bit_number As Integer) As Integer

Private Declare Function pp_bitset Lib "KeyLib32.dll" ( _
ByVal bit_field As Integer, _
ByVal bit_number As Integer) As Integer

Private Declare Function pp_bittest Lib "KeyLib32.dll" ( _
ByVal bit_field As Integer, _
ByVal bit_number As Integer) As Integer

Private Declare Sub pp_cedate Lib "TrgLib32.dll" ( _
ByVal cenum As Integer, _
ByRef month As Integer, _
ByRef day As Integer, _
ByRef year As Integer)

Private Declare Function pp_checksum Lib "KeyLib32.dll" ( _
ByVal FileName As String, _
ByRef checksum As Integer) As Integer

Private Declare Function pp_chkvarchar Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal var_no As Integer) As Integer

Private Declare Function pp_chkvardate Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal var_no As Integer) As Integer

Private Declare Function pp_chkvarnum Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal var_no As Integer) As Integer

Private Declare Function pp_cenum Lib "KeyLib32.dll" () As Integer

Private Declare Function pp_compno Lib "KeyLib32.dll" ( _
ByVal cnotype As Integer, _
ByVal FileName As String, _
ByVal hard_drive As String) As Integer

Private Declare Function pp_convertv3 Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal v3_cf As String, _
ByVal v3_cpf As String, _
ByVal v3_sn As Integer) As Integer

Private Declare Function pp_copyadd Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal Flags As Integer, _
ByVal comp_num As Integer) As Integer

Private Declare Function pp_copycheck Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal action As Integer, _
ByVal comp_num As Integer) As Integer

Private Declare Function pp_copydelete Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal comp_num As Integer) As Integer

Private Declare Function pp_copyget Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal slot As Integer, _
ByRef comp_num As Integer) As Integer

Private Declare Function pp_countdec Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal var_no As Integer) As Integer

Private Declare Function pp_countinc Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal var_no As Integer) As Integer

Private Declare Function pp_ctcodes Lib "TrgLib32.dll" ( _
ByVal code As Integer, _
ByVal cenum As Integer, _
ByVal computer As Integer, _
ByVal seed As Integer) As Integer

Private Declare Sub pp_decrypt Lib "KeyLib32.dll" ( _
ByVal instr As String, _
ByVal pwstr As String, _
ByVal ret As String)

Private Declare Sub pp_encrypt Lib "KeyLib32.dll" ( _
ByVal instr As String, _
ByVal pwstr As String, _
ByVal ret As String)

Private Declare Sub pp_errorstr Lib "KeyLib32.dll" ( _
ByVal number As Integer, _
ByVal buffer As String)

Private Declare Function pp_expired Lib "KeyLib32.dll" ( _
ByVal handle As Integer) As Integer

Private Declare Function pp_filedelete Lib "KeyLib32.dll" ( _
ByVal FileName As String) As Integer

Private Declare Function pp_getcode Lib "KeyLib32.dll" ( _
ByVal hwnd As Integer, _
ByVal str_title As String, _
ByVal str_cenum As String, _
ByVal str_comp As String, _
ByVal str_code As String) As Integer

Private Declare Sub pp_getdate Lib "KeyLib32.dll" ( _
ByRef month As Integer, _
ByRef day As Integer, _
ByRef year As Integer, _
ByRef dayofweek As Integer)

Private Declare Sub pp_gettime Lib "KeyLib32.dll" ( _
ByRef hours As Integer, _
ByRef minutes As Integer, _
ByRef seconds As Integer, _
ByRef hseconds As Integer)

Private Declare Function pp_getvarchar Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal var_no As Integer, _
ByVal buffer As String) As Integer

Private Declare Function pp_getvardate Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal var_no As Integer, _
ByRef month_hours As Integer, _
ByRef day_minutes As Integer, _
ByRef year_seconds As Integer) As Integer

Private Declare Function pp_getvarnum Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal var_no As Integer, _
ByRef Value As Integer) As Integer

Private Declare Sub pp_lastday Lib "KeyLib32.dll" ( _
ByVal month As Integer, _
ByRef day As Integer, _
ByVal year As Integer)

Private Declare Function pp_lanactive Lib "KeyLib32.dll" ( _
ByVal handle As Integer) As Integer

Private Declare Function pp_lancheck Lib "KeyLib32.dll" ( _
ByVal handle As Integer) As Integer

Private Declare Function pp_libtest Lib "KeyLib32.dll" ( _
ByVal testnum As Integer) As Integer

Private Declare Function pp_lfclose Lib "KeyLib32.dll" ( _
ByVal handle As Integer) As Integer

Private Declare Function pp_lfcopy Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal FileName As String, _
ByVal lftype As Integer) As Integer

Private Declare Function pp_lfcreate Lib "KeyLib32.dll" ( _
ByVal file As String, _
ByVal Flags As Integer, _
ByVal lftype As Integer, _
ByVal password As String, _
ByVal attrib As Integer) As Integer

Private Declare Function pp_lflock Lib "KeyLib32.dll" ( _
ByVal mem_handle As Integer) As Integer

''' <summary>
''' Opens a license file with the password and writes the new handle into the ByRef argument; each
''' open in this class tests for PP_SUCCESS before using that handle.
''' </summary>
Private Declare Function pp_lfopen Lib "KeyLib32.dll" ( _
ByVal FileName As String, _
ByVal lfflags As Integer, _
ByVal lftype As Integer, _
ByVal password As String, _
ByRef handle As Integer) As Integer

Private Declare Function pp_lfunlock Lib "KeyLib32.dll" ( _
ByVal mem_handle As Integer) As Integer

Private Declare Function pp_hdserial Lib "KeyLib32.dll" ( _
ByVal drive As String) As Integer

Private Declare Function pp_ndecrypt Lib "KeyLib32.dll" ( _
ByVal number As Integer, _
ByVal seed As Integer) As Integer

Private Declare Function pp_nencrypt Lib "KeyLib32.dll" ( _
ByVal number As Integer, _
ByVal seed As Integer) As Integer

Private Declare Sub pp_npdate Lib "KeyLib32.dll" ( _
ByRef month As Integer, _
ByRef day As Integer, _
ByRef year As Integer, _
ByVal dop As Integer)

Private Declare Function pp_password Lib "KeyLib32.dll" ( _
ByVal buffer As String) As Integer

Private Declare Function pp_redir Lib "KeyLib32.dll" ( _
ByVal drive As String) As Integer

Private Declare Function pp_semclose Lib "KeyLib32.dll" ( _
ByVal handle As Integer) As Integer

Private Declare Function pp_semcount Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal semtype As Integer, _
ByVal prefix_server As String, _
ByVal name As String, _
ByRef number As Integer) As Integer

Private Declare Function pp_semopen Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal semtype As Integer, _
ByVal prefix_server As String, _
ByVal name As String, _
ByRef sem_handle As Integer) As Integer

Private Declare Function pp_setvarchar Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal var_no As Integer, _
ByVal buffer As String) As Integer

Private Declare Function pp_setvardate Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal var_no As Integer, _
ByVal month_hours As Integer, _
ByVal day_minutes As Integer, _
ByVal year_seconds As Integer) As Integer

Private Declare Function pp_setvarnum Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal var_no As Integer, _
ByVal Value As Integer) As Integer

''' <summary>
''' Decodes an unlock code against the random number, computer number and seed;
''' AuthorizeSingleLicenseFile treats its result as an action code.
''' </summary>
Private Declare Function pp_tcode Lib "KeyLib32.dll" ( _
ByVal number As Integer, _
ByVal cenum As Integer, _
ByVal computer As Integer, _
ByVal seed As Integer) As Integer

Private Declare Function pp_timercheck Lib "KeyLib32.dll" ( _
ByVal timestamp As Integer, _
ByVal minutes As Integer) As Integer

Private Declare Function pp_timerstart Lib "KeyLib32.dll" () As Integer

Private Declare Function pp_transfer Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal FileName As String, _
ByVal password As String, _
ByVal comp_num As Integer) As Integer

Private Declare Function pp_upddate Lib "KeyLib32.dll" ( _
ByVal handle As Integer, _
ByVal flag As Integer) As Integer

Private Declare Function pp_valdate Lib "KeyLib32.dll" ( _
ByVal handle As Integer) As Integer

''' <summary>
''' Only stores the three values; no file is touched until CheckLicenseFile, AuthorizeLicenseFiles
''' or GetLicenseFileInfo runs.
''' </summary>
Public Sub New(ByVal Filename As String, ByVal Password As String, ByVal SeedNumber As Integer)
	PPP_LICENSE_FILE = Filename
	PPP_PASSWORD = Password
	PPP_SEED_NUMBER = SeedNumber
End Sub

''' <summary>
''' Reads the expire type from the open primary file on each access. A failed read counts as demo,
''' so the feature checks that depend on it take the restricted path.
''' </summary>
Public ReadOnly Property IsDemoCopy() As Boolean
	Get
		' Six-character buffer; only its first letter is compared.
		Dim strLicenseType As String = "      "
		ReturnValue = pp_getvarchar(lfhandle, VAR_EXPIRE_TYPE, strLicenseType)
		If ReturnValue = PP_TRUE Then
			If Microsoft.VisualBasic.Left(strLicenseType, 1) = EXP_DEMO_VERSION Then
				Return True
			Else
				Return False
			End If
		Else
			Return True
		End If
	End Get
End Property

''' <summary>
''' Reads the hard expiry date. A read failure, a year before 2006, or a month outside 1 to 12 or
''' day outside 1 to 31 yields 1 January 2006. Days past the end of a short month pass the test and
''' DateSerial rolls them forward: 2024, 2, 31 becomes 2 March 2024.
''' </summary>
Public ReadOnly Property DemoExpiryDate() As Date
	Get
		Dim intDay, intMonth, intYear As Integer
		ReturnValue = pp_getvardate(lfhandle, VAR_EXP_DATE_HARD, intMonth, intDay, intYear)
		If ReturnValue = PP_TRUE Then
			If intYear >= 2006 And intMonth >= 1 And intMonth <= 12 And intDay >= 1 And intDay <= 31 Then
				Return DateSerial(intYear, intMonth, intDay)
			Else
				Return Convert.ToDateTime("January 01, 2006")
			End If
		Else
			Return Convert.ToDateTime("January 01, 2006")
		End If
	End Get
End Property

''' <summary>
''' Wizard access implies SmartShot access and is checked first. Otherwise the stored mode number is
''' mapped onto AuthorizationModeEnum, with undefined numbers treated as UninitializedOrDisabled.
''' The mode then decides: permanently on, on while the main license is full or an unexpired demo,
''' off, or, for any other defined mode, on until the end of the stored date.
''' </summary>
Public ReadOnly Property IsSmartShotFeatureEnabled() As Boolean
	Get
		If (IsWizardFeatureEnabled = True) Then Return True
		SmartShotFeatureModeNumber = SmartShotFeatureAuthorizationMode
		If [Enum].IsDefined(GetType(AuthorizationModeEnum), SmartShotFeatureModeNumber) Then
			SmartShotFeatureMode = [Enum].Parse(GetType(AuthorizationModeEnum), SmartShotFeatureModeNumber.ToString, True)
		Else
			SmartShotFeatureMode = AuthorizationModeEnum.UninitializedOrDisabled
		End If
		' The date is fetched for every mode, but only the Case Else branch uses it.
		SmartShotFeatureDate = SmartShotFeatureExpirationDate
		Select Case SmartShotFeatureMode
			Case AuthorizationModeEnum.PermanentlyEnabled
				Return True

			' Tied to the main license: a full license enables it, and a demo enables it only
			' while pp_expired returns 0.
			Case AuthorizationModeEnum.EnabledWithMainApp
				If (IsDemoCopy = False) Then Return True
				ReturnValue = pp_expired(lfhandle)
				If ReturnValue = PP_FALSE Then Return True
				Return False

			Case AuthorizationModeEnum.PermanentlyDisabled
				Return False

			Case AuthorizationModeEnum.UninitializedOrDisabled
				Return False

			Case Else
				' 86399 seconds is 23:59:59, so the feature lasts through its whole expiration
				' day. A date of 10 May 2024 stays valid until 10 May 2024 23:59:59 and is off
				' from midnight. An unreadable date falls back to 1 January 2006, which has
				' already passed.
				If (DateAdd(DateInterval.Second, 86399, SmartShotFeatureDate) < Now) Then Return False
				Return True
		End Select
	End Get
End Property

''' <summary>
''' Returns the mode number stored in numeric variable 9, or 0 when it cannot be read. The ByRef
''' output lands directly in SmartShotFeatureModeNumber, and 0 goes through the same IsDefined check
''' as any other number.
''' </summary>
Public ReadOnly Property SmartShotFeatureAuthorizationMode() As Integer
	Get
		ReturnValue = pp_getvarnum(lfhandle, VAR_UDEF_NUM_1, SmartShotFeatureModeNumber)
		If ReturnValue = PP_TRUE Then
			Return SmartShotFeatureModeNumber
		Else
			Return 0
		End If
	End Get
End Property

''' <summary>
''' Same validation and 2006 fallback as DemoExpiryDate, applied to date variable 5; the parts are
''' written into the shared SmartShotFeatureDate fields.
''' </summary>
Public ReadOnly Property SmartShotFeatureExpirationDate() As Date
	Get
		ReturnValue = pp_getvardate(lfhandle, VAR_UDEF_DATE_1, SmartShotFeatureDate_Month, SmartShotFeatureDate_Day, SmartShotFeatureDate_Year)
		If ReturnValue = PP_TRUE Then
			If SmartShotFeatureDate_Year >= 2006 And SmartShotFeatureDate_Month >= 1 And SmartShotFeatureDate_Month <= 12 And SmartShotFeatureDate_Day >= 1 And SmartShotFeatureDate_Day <= 31 Then
				Return DateSerial(SmartShotFeatureDate_Year, SmartShotFeatureDate_Month, SmartShotFeatureDate_Day)
			Else
				Return Convert.ToDateTime("January 01, 2006")
			End If
		Else
			Return Convert.ToDateTime("January 01, 2006")
		End If
	End Get
End Property

''' <summary>
''' Same decision as IsSmartShotFeatureEnabled, driven by numeric variable 10 and date variable 6,
''' and with no dependency on another feature.
''' </summary>
Public ReadOnly Property IsWizardFeatureEnabled() As Boolean
	Get
		WizardFeatureModeNumber = WizardFeatureAuthorizationMode
		If [Enum].IsDefined(GetType(AuthorizationModeEnum), WizardFeatureModeNumber) Then
			WizardFeatureMode = [Enum].Parse(GetType(AuthorizationModeEnum), WizardFeatureModeNumber.ToString, True)
		Else
			WizardFeatureMode = AuthorizationModeEnum.UninitializedOrDisabled
		End If
		WizardFeatureDate = WizardFeatureExpirationDate
		Select Case WizardFeatureMode
			Case AuthorizationModeEnum.PermanentlyEnabled
				Return True

			Case AuthorizationModeEnum.EnabledWithMainApp
				If (IsDemoCopy = False) Then Return True
				ReturnValue = pp_expired(lfhandle)
				If ReturnValue = PP_FALSE Then Return True
				Return False

			Case AuthorizationModeEnum.PermanentlyDisabled
				Return False

			Case AuthorizationModeEnum.UninitializedOrDisabled
				Return False

			Case Else
				If (DateAdd(DateInterval.Second, 86399, WizardFeatureDate) < Now) Then Return False
				Return True
		End Select
	End Get
End Property

''' <summary>
''' Mode number from numeric variable 10, or 0 when the read fails.
''' </summary>
Public ReadOnly Property WizardFeatureAuthorizationMode() As Integer
	Get
		ReturnValue = pp_getvarnum(lfhandle, VAR_UDEF_NUM_2, WizardFeatureModeNumber)
		If ReturnValue = PP_TRUE Then
			Return WizardFeatureModeNumber
		Else
			Return 0
		End If
	End Get
End Property

''' <summary>
''' Same validation and 2006 fallback as DemoExpiryDate, applied to date variable 6.
''' </summary>
Public ReadOnly Property WizardFeatureExpirationDate() As Date
	Get
		ReturnValue = pp_getvardate(lfhandle, VAR_UDEF_DATE_2, WizardFeatureDate_Month, WizardFeatureDate_Day, WizardFeatureDate_Year)
		If ReturnValue = PP_TRUE Then
			If WizardFeatureDate_Year >= 2006 And WizardFeatureDate_Month >= 1 And WizardFeatureDate_Month <= 12 And WizardFeatureDate_Day >= 1 And WizardFeatureDate_Day <= 31 Then
				Return DateSerial(WizardFeatureDate_Year, WizardFeatureDate_Month, WizardFeatureDate_Day)
			Else
				Return Convert.ToDateTime("January 01, 2006")
			End If
		Else
			Return Convert.ToDateTime("January 01, 2006")
		End If
	End Get
End Property

Public ReadOnly Property FileName() As String
	Get
		Return PPP_LICENSE_FILE
	End Get
End Property

Public ReadOnly Property Password() As String
	Get
		Return PPP_PASSWORD
	End Get
End Property

Public ReadOnly Property SeedNumber() As Integer
	Get
		Return PPP_SEED_NUMBER
	End Get
End Property

''' <summary>
''' Asks the library for the hard-disk-serial computer number and caches it in compno for
''' AuthorizeSingleLicenseFile. If the call throws, for example when the DLL cannot be loaded, the
''' exception is swallowed and the previous compno is returned; that value is 0 before any read.
''' </summary>
Public ReadOnly Property ComputerNumber() As Integer
	Get
		Dim disk As String
		Dim cnotype As String

		Try
			cnotype = ""
			disk = ""

			compno = pp_compno(COMPNO_HDSERIAL, cnotype, disk)
		Catch e As Exception
		End Try

		Return (compno)
	End Get
End Property

''' <summary>
''' Each read calls pp_cenum again. The value shown to the user is the one that must later reach
''' AuthorizeLicenseFiles, because pp_tcode decodes the unlock code against it.
''' </summary>
Public ReadOnly Property RandomNumber() As Integer
	Get
		Return (pp_cenum())
	End Get
End Property

Public ReadOnly Property Authenticated() As Boolean
	Get
		Return (AuthorizedCopy)
	End Get
End Property

''' <summary>
''' Reads VAR_NAME into the shared 41-character buffer and returns that buffer without trimming on
''' success; it returns an empty string on failure.
''' </summary>
Public ReadOnly Property LicensedUser() As String
	Get
		ReturnValue = pp_getvarchar(lfhandle, VAR_NAME, LicensedUserName)
		If ReturnValue = PP_TRUE Then
			Return LicensedUserName
		Else
			Return ""
		End If
	End Get
End Property

''' <summary>
''' Same as LicensedUser, reading VAR_COMPANY into its own buffer.
''' </summary>
Public ReadOnly Property LicensedCompany() As String
	Get
		ReturnValue = pp_getvarchar(lfhandle, VAR_COMPANY, LicensedCompanyName)
		If ReturnValue = PP_TRUE Then
			Return LicensedCompanyName
		Else
			Return ""
		End If
	End Get
End Property

Public ReadOnly Property Demonstration() As Boolean
	Get
		Return (DemoCopy)
	End Get
End Property

''' <summary>
''' Display text "License Expires:  yyyy-MMM-dd" from the last check or demo grant. It is empty
''' after a full-license check and Nothing before any check.
''' </summary>
Public ReadOnly Property DemoExpirationDate() As String
	Get
		Return DemoExpires
	End Get
End Property

''' <summary>
''' Picks one of three challenge pairs at random and asks the library to answer it; Int(3 * Rnd() +
''' 1) gives 1, 2 or 3 because Rnd returns at least 0 and less than 1. The function value starts
''' False and becomes True only on a matching answer. A runtime error, such as the DLL failing to
''' load, jumps to ReturnFalse.
''' </summary>
Private Function CheckLibraryValidity() As Boolean
	'
	' The validation codes and results used below must be copied EXACTLY
	' from the License Key Library File Configuration information.
	'
	On Error GoTo ReturnFalse
	Dim intResult As Integer
	Dim intTestNumber As Short

	Randomize()
	intTestNumber = CShort(Int(3 * Rnd() + 1))
	Select Case intTestNumber
		Case 1
			intResult = pp_libtest(PPP_VALIDATION_CODE_1)
			If intResult = PPP_VALIDATION_RESULT_1 Then CheckLibraryValidity = True
		Case 2
			intResult = pp_libtest(PPP_VALIDATION_CODE_2)
			If intResult = PPP_VALIDATION_RESULT_2 Then CheckLibraryValidity = True
		Case 3
			intResult = pp_libtest(PPP_VALIDATION_CODE_3)
			If intResult = PPP_VALIDATION_RESULT_3 Then CheckLibraryValidity = True
	End Select
	Exit Function

ReturnFalse:
	Return False
End Function

''' <summary>
''' Asks the library through pp_upddate to record the current date and time in the primary file.
''' With boolShowMessages set, a failed update shows its error number, and the success box further
''' depends on Flag.
''' </summary>
Private Sub UpdateDateTimeFields(ByVal Flag As Short, ByVal boolShowMessages As Boolean)
	Dim upd_res As Integer
	upd_res = pp_upddate(lfhandle, 1)
	If boolShowMessages Then
		If upd_res <> PP_SUCCESS Then
			XtraMessageBox.Show("Update date failed - Error #" + Str(upd_res), "Unlock Application", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		Else
			If Flag = True Then
				XtraMessageBox.Show("Update successful", "Success!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
			End If
		End If
	End If
End Sub

''' <summary>
''' Startup check. It returns False only when the library fails validation or the file exists but
''' will not open. A missing file returns True with AuthorizedCopy False, so callers read
''' Authenticated for the license state. strFolderName is joined to the file name by plain
''' concatenation, so it must end with its separator.
''' </summary>
Friend Function CheckLicenseFile(ByVal strFolderName As String) As Boolean
	Dim result As Integer
	If (CheckLibraryValidity() = False) Then
		XtraMessageBox.Show("Invalid License Key Library...Please Contact your software vendor!", "Unlock Application", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		AuthorizedCopy = False
		Return False
	Else
		If Not My.Computer.FileSystem.FileExists(strFolderName & PPP_LICENSE_FILE) Then
			AuthorizedCopy = False
			Return True
		Else
			result = pp_lfopen((strFolderName & PPP_LICENSE_FILE), LF_CREATE_MISSING, LF_FILE, PPP_PASSWORD, lfhandle)
			If result <> PP_SUCCESS Then
				XtraMessageBox.Show("Application Violation - Error #" + Str(result), "Check Software License File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				AuthorizedCopy = False
				Return False
			Else
				' The primary handle stays open after this so the license-reading getters can use
				' it.
				AuthorizedCopy = TestPPP(True, lfhandle)
				Return True
			End If
		End If
	End If
End Function

''' <summary>
''' Checks one open license file against this computer and shows boxes only when boolShowMessages is
''' set. A listed computer with a non-demo expire type passes at once. A demo passes only if
''' pp_expired returns 0 and pp_valdate accepts the stored date and time. Each call also overwrites
''' compno, DemoCopy and DemoExpires, whichever file it is given.
''' </summary>
Private Function TestPPP(ByVal boolShowMessages As Boolean, ByVal handleLicenseFile As Integer) As Boolean
	Dim ret_code As Integer    ' Return Code
	Dim str_msg As String
	Dim str_heading As String
	Dim dtFormat As String
	Dim lngDays As Long
	Dim day, month, year As Integer
	Dim str_type As String

	' Refreshes compno, the value AuthorizeSingleLicenseFile later adds or deletes.
	compno = pp_compno(COMPNO_HDSERIAL, "", "")  ' Get Computer Number
	ret_code = pp_copycheck(handleLicenseFile, ACTION_MANUAL, compno) ' Get License Information
	Select Case ret_code
		Case PP_SUCCESS
			str_type = "      "
			ret_code = pp_getvarchar(handleLicenseFile, VAR_EXPIRE_TYPE, str_type)
			If Microsoft.VisualBasic.Left(str_type, 1) = EXP_DEMO_VERSION Then
				DemoCopy = True

				ret_code = pp_getvardate(handleLicenseFile, VAR_EXP_DATE_HARD, month, day, year)

				' BUILD THE EXPRIATION DATE STRING
				dtFormat = Format(DateAdd(DateInterval.Year, year - 2000, Convert.ToDateTime("01-Jan-2000")), "yyyy-MMM-dd")
				' The date is rebuilt from 01-Jan-2000 by adding years, then month minus 1, then
				' day minus 1, reformatting as yyyy-MMM-dd after each step. Year 2025, month 3,
				' day 14 gives 2025-Jan-01, then 2025-Mar-01, then 2025-Mar-14.
				dtFormat = Format(DateAdd(DateInterval.Month, month - 1, Convert.ToDateTime(dtFormat)), "yyyy-MMM-dd")
				dtFormat = Format(DateAdd(DateInterval.Day, day - 1, Convert.ToDateTime(dtFormat)), "yyyy-MMM-dd")
				' This text is also returned by DemoExpirationDate and shown in the near-expiry
				' warning.
				DemoExpires = "License Expires:  " & dtFormat

				' LOOK TO SEE IF WE HAVE EXPIRED FOR REALZ !!!
				ret_code = pp_expired(handleLicenseFile)
				' Handled as 0 for time remaining, 1 for expired, and any other value as an error
				' number.
				Select Case ret_code
					Case PP_FALSE
						' A 0 from pp_valdate is reported as a clock turned back and fails the
						' check even though time remains.
						If (pp_valdate(handleLicenseFile) = PP_FALSE) Then
							If (boolShowMessages = True) Then
								XtraMessageBox.Show("Your clock has been turned back.  Please correct and re-run application", "Unlock Application", MessageBoxButtons.OK, MessageBoxIcon.Warning)
							End If
							Return False
						End If

						' Make sure we have not expired and let the user know
						If (boolShowMessages = True) Then
							' Whole days from now to the expiry string. An expiry of 2025-Mar-14
							' read on 20 Feb 2025 gives 22, inside the 30-day window, so the
							' heading reads "Software License - 22 day(s) left!".
							lngDays = DateDiff("d", Now, dtFormat, Microsoft.VisualBasic.FirstDayOfWeek.Sunday, Microsoft.VisualBasic.FirstWeekOfYear.Jan1)
							If (lngDays <= 30) Then
								str_heading = "Software License - " & Format(lngDays, "0") & " day(s) left!"
								str_msg = "The software license for " & My.Application.Info.Title & " is due to expire soon."
								str_msg &= Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf
								str_msg &= DemoExpires & Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf
								str_msg &= "Please contact your software vendor "
								str_msg &= "if you wish to renew the software license."
								XtraMessageBox.Show(str_msg, str_heading, MessageBoxButtons.OK, MessageBoxIcon.Information)
							End If
						End If
						' Runs only on the passing demo path; full licenses return before any date
						' update.
						UpdateDateTimeFields(0, boolShowMessages)
						Return True

					Case PP_TRUE
						If (boolShowMessages = True) Then
							str_msg = "The licensing period for " & My.Application.Info.Title
							str_msg &= " has expired.  You will not be able to use this copy of "
							str_msg &= "the product any longer." & Microsoft.VisualBasic.vbCrLf & Microsoft.VisualBasic.vbCrLf
							str_msg &= "Please contact your software vendor "
							str_msg &= "for further assistance."
							XtraMessageBox.Show(str_msg, "Unlock Application", MessageBoxButtons.OK, MessageBoxIcon.Warning)
						End If
						Return False

					Case Else
						If (boolShowMessages = True) Then
							XtraMessageBox.Show("Initialization failed - Error #" + Str(ret_code), "Unlock Application", MessageBoxButtons.OK, MessageBoxIcon.Warning)
						End If
						Return False
				End Select
			Else
				' Full license: the expiry text is cleared and neither the expiry nor the clock is
				' checked.
				DemoCopy = False
				DemoExpires = ""
				Return True
			End If

		Case PP_FALSE               ' This case should never happen!!!
			Return False

		' Any error code from pp_copycheck fails the check; its number is shown only when messages
		' are on.
		Case Else
			If (boolShowMessages = True) Then
				XtraMessageBox.Show("Initialization failed - Error #" + Str(ret_code), "Unlock Application", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			End If
			Return False
	End Select
End Function

''' <summary>
''' Applies one unlock code to every file in strLicenseFilePath whose name starts with the primary
''' file name. The primary file is created if missing; if it already exists, lfhandle must already
''' be open from CheckLicenseFile or GetLicenseFileInfo. With a primary named app.lic, app.lic.bak
''' also matches the pattern but does not end with app.lic, so it is handled as a secondary file.
''' </summary>
Friend Sub AuthorizeLicenseFiles(ByVal ComputerID As String, ByVal RandomNumber As Integer, ByVal AuthorizationCode As Integer, ByVal UserName As String, ByVal CompanyName As String, ByVal strLicenseFilePath As String)
	Dim ret_code As Integer = 0                    ' Return Code
	Dim ret_str As String
	Dim intLicenseFileHandle As Integer = 0
	Dim strFoundFile As String = ""
	Dim uintFileTotal As UInt16 = 0

	' MAKE SURE THE MAIN license FILES EXISTS
	If My.Computer.FileSystem.FileExists(strLicenseFilePath & PPP_LICENSE_FILE) = False Then
		' THE FILE DOES NOT EXIST, SO CREATE IT
		ret_code = pp_lfopen(strLicenseFilePath & PPP_LICENSE_FILE, LF_CREATE_MISSING, LF_FILE, PPP_PASSWORD, lfhandle)
		' Without the primary file nothing is authorized, so the whole operation stops here.
		If ret_code <> PP_SUCCESS Then
			XtraMessageBox.Show("Unlock failed - unable to create main license file.  Error #" + Str(ret_code), "Unlock Application", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If
		' Each license file is encrypted with the same Customer Code (password) and Vendor Code (serial number)
		' This makes it simple to keep track of 1 user to many license files.  The user only needs to ask the Vendor
		' for the Customer Code (password) once which the user can keep secure
	End If

	' GET THE TOTAL NUMBER OF LICENSE FILES
	uintFileTotal = My.Computer.FileSystem.GetFiles(strLicenseFilePath, FileIO.SearchOption.SearchTopLevelOnly, PPP_LICENSE_FILE & "*").Count

	' AUTHORIZE THE MAIN LICENSE FILE AND ALL OTHER LICENSE FILES
	For Each strFoundFile In My.Computer.FileSystem.GetFiles(strLicenseFilePath, FileIO.SearchOption.SearchTopLevelOnly, PPP_LICENSE_FILE & "*")
		ret_str = strFoundFile
		' The primary is recognised by its name ending with PPP_LICENSE_FILE. It keeps using
		' lfhandle and stays open, and only it produces messages and changes the state fields.
		If Microsoft.VisualBasic.Right(strFoundFile, PPP_LICENSE_FILE.Length) = PPP_LICENSE_FILE Then
			' THIS IS THE MAIN LICENSE FILE
			intLicenseFileHandle = lfhandle
			AuthorizeSingleLicenseFile(ComputerID, RandomNumber, AuthorizationCode, UserName, CompanyName, intLicenseFileHandle)
		Else
			' THIS IS SOME OTHER LICENSE FILE
			ret_code = pp_lfopen(ret_str, LF_CREATE_MISSING, LF_FILE, PPP_PASSWORD, intLicenseFileHandle)
			' A secondary file that fails to open is skipped without any message; a secondary that
			' opens is updated and then closed.
			If ret_code = PP_SUCCESS Then
				AuthorizeSingleLicenseFile(ComputerID, RandomNumber, AuthorizationCode, UserName, CompanyName, intLicenseFileHandle)
			End If
			ret_code = pp_lfclose(intLicenseFileHandle)
		End If
	Next
End Sub

''' <summary>
''' pp_tcode turns the entered code into an action number. 1 adds compno with COPYADD_ERASEALL. 2
''' adds it only if pp_copycheck does not accept the computer, and 3 deletes it. 4 to 11 turn the
''' file into a timed demo. Any other result is reported as an invalid code. Messages and the state
''' fields change only when handleLicenseFile equals lfhandle, so secondary files are updated
''' silently.
''' </summary>
Private Sub AuthorizeSingleLicenseFile(ByVal ComputerID As String, ByVal RandomNumber As Integer, ByVal AuthorizationCode As Integer, ByVal UserName As String, ByVal CompanyName As String, ByVal handleLicenseFile As Integer)
	Dim ret_code As Integer                        ' Return Code
	Dim trial_days As Short
	Dim str_exp As String
	Dim day, month, year, hundredth_secs As Integer
	Dim returnResult As Integer

	ret_code = pp_tcode(AuthorizationCode, RandomNumber, ComputerID, PPP_SEED_NUMBER)
	Select Case ret_code
		Case 1, 2                                                  ' (1) ADDS COMPUTER NUM, (2) VALIDATES COMPUTER NUM
			If ret_code = 1 Then
				ret_code = pp_copyadd(handleLicenseFile, COPYADD_ERASEALL, compno)  ' ADD COMP NUM
			ElseIf (pp_copycheck(handleLicenseFile, ACTION_MANUAL, ComputerID) <> PP_TRUE) Then
				ret_code = pp_copyadd(handleLicenseFile, COPYADD_ADDDUPE, compno)  ' MUST ADD COMP NUM
			End If

			' A slot already assigned counts as success. On success the name and company are
			' stored, the expire type becomes EXP_NONE and the hard expiry date is cleared to
			' 0/0/0; TestPPP then treats the file as a full license.
			If (ret_code = PP_SUCCESS) Or (ret_code = ERR_SLOT_ALREADY_ASSIGNED) Then
				If handleLicenseFile = lfhandle Then
					XtraMessageBox.Show("Application unlocked!", "Success!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
					DemoCopy = False                      ' UnLocked Application
					DemoExpires = ""
					AuthorizedCopy = True
				End If
				' The literals 2 and 1 are the VAR_NAME and VAR_COMPANY variable numbers.
				ret_code = pp_setvarchar(handleLicenseFile, 2, UserName)
				ret_code = pp_setvarchar(handleLicenseFile, 1, CompanyName)
				ret_code = pp_setvarchar(handleLicenseFile, VAR_EXPIRE_TYPE, EXP_NONE)
				ret_code = pp_setvardate(handleLicenseFile, VAR_EXP_DATE_HARD, 0, 0, 0)
			ElseIf handleLicenseFile = lfhandle Then
				XtraMessageBox.Show("Unlock failed - Error #" + Str(ret_code), "Unlock Application", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			End If

		Case 3                                                      ' (3) ERASES COMPUTER NUM
			' Deletes compno, the number from the last check; AuthorizedCopy goes False only for
			' the primary file.
			ret_code = pp_copydelete(handleLicenseFile, compno)
			If ret_code <> PP_SUCCESS Then
				If handleLicenseFile = lfhandle Then
					XtraMessageBox.Show("Locking failed - Error #" + Str(ret_code), "Application Licensing Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				End If
			ElseIf handleLicenseFile = lfhandle Then
				XtraMessageBox.Show("Application locking complete", "Success!", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
				DemoCopy = False
				DemoExpires = ""
				AuthorizedCopy = False
			End If

		Case 4, 5, 6, 7, 8, 9, 10, 11                              ' SET THE DEMO EXPIRATION
			returnResult = pp_setvarchar(handleLicenseFile, 2, UserName)
			returnResult = pp_setvarchar(handleLicenseFile, 1, CompanyName)
			' Action code to trial length: 4 is 7 days, 5 is 15, 6 is 30, 7 is 60, 8 is 90, 9 is
			' 180, 10 is 365. Code 11 falls to Case Else and gets 1 day.
			Select Case ret_code
				Case 4
					trial_days = 7
				Case 5
					trial_days = 15
				Case 6
					trial_days = 30
				Case 7
					trial_days = 60
				Case 8
					trial_days = 90
				Case 9
					trial_days = 180
				Case 10
					trial_days = 365
				Case Else
					trial_days = 1
			End Select
			' The expiry is today's date from pp_getdate with trial_days added by pp_adddays;
			' action 6 on 20 Dec 2024 stores a date 30 days later.
			pp_getdate(month, day, year, hundredth_secs)
			pp_adddays(month, day, year, trial_days)
			ret_code = pp_setvarchar(handleLicenseFile, VAR_EXPIRE_TYPE, EXP_DEMO_VERSION)
			ret_code = pp_setvardate(handleLicenseFile, VAR_EXP_DATE_HARD, month, day, year)

			' When the computer is already accepted, no slot is added and the success test below
			' sees the result of pp_setvardate.
			If (pp_copycheck(handleLicenseFile, ACTION_MANUAL, ComputerID) <> PP_TRUE) Then
				ret_code = pp_copyadd(handleLicenseFile, COPYADD_ADDDUPE, ComputerID)  ' MUST ADD COMP NUM
			End If

			If (ret_code = PP_SUCCESS) Or (ret_code = ERR_SLOT_ALREADY_ASSIGNED) Then
				If handleLicenseFile = lfhandle Then
					XtraMessageBox.Show("Success!  License validity set to" + Str(trial_days) + " days from today", "Unlock Application", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
					DemoCopy = True
					' Built the same way as in TestPPP so DemoExpirationDate shows the new date at
					' once.
					str_exp = Format(DateAdd(DateInterval.Year, year - 2000, Convert.ToDateTime("01-Jan-2000")), "yyyy-MMM-dd")
					str_exp = Format(DateAdd(DateInterval.Month, month - 1, Convert.ToDateTime(str_exp)), "yyyy-MMM-dd")
					str_exp = Format(DateAdd(DateInterval.Day, day - 1, Convert.ToDateTime(str_exp)), "yyyy-MMM-dd")
					DemoExpires = "License Expires:  " & str_exp
					AuthorizedCopy = True
				End If
			Else
				If handleLicenseFile = lfhandle Then
					XtraMessageBox.Show("Authorization failed - Error #" + Str(ret_code), "Unlock Application", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				End If
			End If
			' After all this, we need to re-check the Date/Time Variables.
			Call UpdateDateTimeFields(0, True)

		Case Else
			If handleLicenseFile = lfhandle Then
				XtraMessageBox.Show("Invalid Code Entered!", "Unlock Application", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			End If
	End Select
End Sub

''' <summary>
''' Predicate for Array.FindIndex. It matches an element equal, ignoring case, to the
''' strDeviceName|strBluetoothAddress pair currently held in the fields; empty strings never match.
''' </summary>
Private Function DeviceAlreadyExistsInList(ByVal s As String) As Boolean
	If s.Length > 0 Then
		If s.ToUpper = (strDeviceName & "|" & strBluetoothAddress).ToUpper Then
			Return True
		End If
	End If
	Return False
End Function

''' <summary>
''' Collects paired devices from every license file in the folder whose name starts with the primary
''' name. Each file is opened and passed through TestPPP without messages, and only files that pass
''' contribute entries. The result is a sorted array of distinct name|address strings, empty if
''' nothing qualifies.
''' </summary>
Friend Function GetAuthorizedDeviceList(ByVal strLicenseFilePath As String) As String()
	Dim str_Temp As String = ""
	Dim int_Handle As Integer = 0
	Dim ret_code As Integer = 1
	Dim str_FileName(-1) As String     ' ALL THE File NAMES IN THE FOLDER
	Dim str_VarData As String = ""
	Dim str_DeviceAddress As String = ""
	Dim strFoundFile As String

	Dim uintFoundFileCount As UInt16
	Dim uintFoundFileCounter As UInt16
	Dim uintVariableCounter As UInt16

	Dim int_DeviceAlreadyExistAtIndex As Integer
	uintFoundFileCount = My.Computer.FileSystem.GetFiles(strLicenseFilePath, FileIO.SearchOption.SearchTopLevelOnly, PPP_LICENSE_FILE & "*").Count    ' GET THE NUMBER OF LICENSE FILES
	uintFoundFileCounter = 0

	For Each strFoundFile In My.Computer.FileSystem.GetFiles(strLicenseFilePath, FileIO.SearchOption.SearchTopLevelOnly, PPP_LICENSE_FILE & "*")
		str_Temp = strFoundFile
		ret_code = pp_lfopen(str_Temp, LF_CREATE_MISSING, LF_FILE, PPP_PASSWORD, int_Handle)
		If ret_code = PP_SUCCESS Then
			' TestPPP also overwrites compno, DemoCopy and DemoExpires for each file examined.
			If TestPPP(False, int_Handle) Then
				For uintVariableCounter = 0 To 9
					' Padded buffer; it must stay at least 50 characters long for the two
					' 25-character slices below.
					str_VarData = "                                                       "
					ret_code = pp_getvarchar(int_Handle, VAR_USER_DEF_1 + uintVariableCounter, str_VarData)
					' First entry: 13 characters of device name followed by 12 of address. For
					' example S2S1234567890 with 0123456789AB becomes S2S-1234567890|0123456789AB.
					str_DeviceAddress = str_VarData.Substring(0, 25)
					If str_DeviceAddress.Trim.Length > 0 Then
						strDeviceName = str_DeviceAddress.Substring(0, 13).Trim
						strBluetoothAddress = str_DeviceAddress.Substring(13, 12).Trim
						' Both parts must still fill their fields exactly after trimming; any
						' other non-blank entry ends the scan of this file's variables.
						If (strBluetoothAddress.Length = 12) And (strDeviceName.Length = 13) Then
							' Names starting with S2S get a hyphen after the prefix, so the
							' 13-character name becomes 14.
							If strDeviceName.Substring(0, 3) = "S2S" Then strDeviceName = "S2S-" & strDeviceName.Substring(3, 10)
							' The predicate compares against the fields just set, so a pair
							' already collected from another variable or file, in any letter case,
							' is not added again.
							int_DeviceAlreadyExistAtIndex = Array.FindIndex(str_FileName, 0, AddressOf DeviceAlreadyExistsInList)
							If int_DeviceAlreadyExistAtIndex < 0 Then
								uintFoundFileCounter += 1
								' The array grows by one slot per new entry, and the new entry
								' goes into its last slot.
								ReDim Preserve str_FileName(uintFoundFileCounter - 1)
								str_FileName(uintFoundFileCounter - 1) = strDeviceName & "|" & strBluetoothAddress
							End If
						Else
							Exit For
						End If
					End If
					' Second entry in the same variable, parsed the same way.
					str_DeviceAddress = str_VarData.Substring(25, 25)
					If str_DeviceAddress.Trim.Length > 0 Then
						strDeviceName = str_DeviceAddress.Substring(0, 13).Trim
						strBluetoothAddress = str_DeviceAddress.Substring(13, 12).Trim
						If (strBluetoothAddress.Length = 12) And (strDeviceName.Length = 13) Then
							If strDeviceName.Substring(0, 3) = "S2S" Then strDeviceName = "S2S-" & strDeviceName.Substring(3, 10)
							int_DeviceAlreadyExistAtIndex = Array.FindIndex(str_FileName, 0, AddressOf DeviceAlreadyExistsInList)
							If int_DeviceAlreadyExistAtIndex < 0 Then
								uintFoundFileCounter += 1
								ReDim Preserve str_FileName(uintFoundFileCounter - 1)
								str_FileName(uintFoundFileCounter - 1) = strDeviceName & "|" & strBluetoothAddress
							End If
						Else
							Exit For
						End If
					End If
				Next
			End If
		End If
		' Each file's handle is closed before the next file is opened; only lfhandle stays open.
		ret_code = pp_lfclose(int_Handle)
	Next

	' Each entry starts with the device name, so the list comes out ordered by name.
	Array.Sort(str_FileName)
	Return str_FileName
End Function

''' <summary>
''' Same decision as TestPPP, but it returns text instead of showing boxes and records no date. It
''' opens strFileName, a full path, into lfhandle, so the getters and single-file list methods read
''' this file afterwards. An empty result means nothing to report, but the PP_FALSE branch also
''' returns empty with AuthorizedCopy False, so callers read Authenticated for the outcome.
''' </summary>
Friend Function GetLicenseFileInfo(ByVal strFileName As String) As String
	' JUST GET LICENSE FILE INFO - DO NOT AUTHORIZE
	Dim ReturnCode As Integer
	Dim day, month, year As Integer
	Dim str_mesg As String = ""
	Dim str_exp As String
	Dim str_type As String

	' A missing file is reported as text and not created here, unlike in AuthorizeLicenseFiles.
	If Not My.Computer.FileSystem.FileExists(strFileName) Then
		AuthorizedCopy = False
		str_mesg = "File not found!"
		Return str_mesg
	End If

	If (CheckLibraryValidity() = False) Then
		AuthorizedCopy = False
		str_mesg = "Invalid License Key Library...Please Contact your software vendor!"
		Return str_mesg
	End If

	' Exceptions from the call itself, such as the library failing to load, become a message
	' instead of propagating.
	Try
		ReturnCode = pp_lfopen(strFileName, LF_CREATE_MISSING, LF_FILE, PPP_PASSWORD, lfhandle)
	Catch ex As Exception
		AuthorizedCopy = False
		str_mesg = "Unable to open license file - " & ex.Message
		Return str_mesg
	End Try

	If ReturnCode <> PP_SUCCESS Then
		AuthorizedCopy = False
		str_mesg = "Application Violation - Error #" & Convert.ToString(ReturnCode)
		Return str_mesg
	End If

	str_exp = ""

	compno = pp_compno(COMPNO_HDSERIAL, "", "")  ' Get Computer Number

	ReturnCode = pp_copycheck(lfhandle, ACTION_MANUAL, compno) ' Get License Information
	Select Case ReturnCode
		Case PP_SUCCESS
			str_type = "      "
			ReturnCode = pp_getvarchar(lfhandle, VAR_EXPIRE_TYPE, str_type)
			If Microsoft.VisualBasic.Left(str_type, 1) = EXP_DEMO_VERSION Then
				DemoCopy = True
				'  BUILD THE EXPRIATION DATE STRING
				ReturnCode = pp_getvardate(lfhandle, VAR_EXP_DATE_HARD, month, day, year)
				' Same offset build from 01-Jan-2000 as in TestPPP.
				str_exp = Format(DateAdd(DateInterval.Year, year - 2000, Convert.ToDateTime("01-Jan-2000")), "yyyy-MMM-dd")
				str_exp = Format(DateAdd(DateInterval.Month, month - 1, Convert.ToDateTime(str_exp)), "yyyy-MMM-dd")
				str_exp = Format(DateAdd(DateInterval.Day, day - 1, Convert.ToDateTime(str_exp)), "yyyy-MMM-dd")
				DemoExpires = "License Expires:  " & str_exp
				'
				' LOOK TO SEE IF WE HAVE EXPIRED FOR REALZ !!!
				ReturnCode = pp_expired(lfhandle)
				Select Case ReturnCode
					Case PP_FALSE
						' A demo with time left still fails when pp_valdate rejects the stored
						' date and time.
						If (pp_valdate(lfhandle) = PP_FALSE) Then
							AuthorizedCopy = False
							str_mesg = "Your clock has been turned back.  Please correct."
							Return str_mesg
						End If
						' No near-expiry warning and no date update here; only the state fields
						' change.
						AuthorizedCopy = True
						Return str_mesg

					Case PP_TRUE
						str_mesg = "The licensing period for " & My.Application.Info.Title & " has expired.  You will not be able to use this copy of the product any longer." & vbCrLf & vbCrLf & "Please contact your software vendor for further assistance."
						AuthorizedCopy = False
						Return str_mesg

					Case Else
						AuthorizedCopy = False
						str_mesg = "Initialization failed - Error #" & Convert.ToString(ReturnCode)
						Return str_mesg
				End Select
			Else
				DemoCopy = False                      ' Unlocked Application
				DemoExpires = ""
				AuthorizedCopy = True
				Return str_mesg
			End If

		Case PP_FALSE               ' This case should never happen!!!
			AuthorizedCopy = False
			Return str_mesg

		Case Else
			str_mesg = "Initialization failed - Error #" & Convert.ToString(ReturnCode)
			AuthorizedCopy = False
			Return str_mesg
	End Select
End Function

''' <summary>
''' Reads device entries from the already opened primary file only, with no license check, and
''' returns the names alone, sorted. Entry layout and S2S renaming match GetAuthorizedDeviceList.
''' Under On Error Resume Next a failing statement is skipped and the loop carries on.
''' </summary>
Friend Function GetAuthorizedDeviceListFromSingleFile() As String()
	On Error Resume Next
	Dim str_Temp As String = ""
	Dim str_FileName() As String = {}     ' ALL THE File NAMES IN THE FOLDER
	Dim ret_code As Integer = 1
	Dim str_VarData As String = ""
	Dim str_DeviceAddress As String = ""
	Dim uintFoundFileCounter As UInt16
	Dim uintVariableCounter As UInt16
	Dim int_DeviceAlreadyExistAtIndex As Integer

	uintFoundFileCounter = 0

	For uintVariableCounter = 0 To 9
		str_VarData = "                                                       "
		ret_code = pp_getvarchar(lfhandle, VAR_USER_DEF_1 + uintVariableCounter, str_VarData)
		str_DeviceAddress = str_VarData.Substring(0, 25)
		If str_DeviceAddress.Trim.Length > 0 Then
			strDeviceName = str_DeviceAddress.Substring(0, 13).Trim
			strBluetoothAddress = str_DeviceAddress.Substring(13, 12).Trim
			If (strBluetoothAddress.Length = 12) And (strDeviceName.Length = 13) Then
				If strDeviceName.Substring(0, 3) = "S2S" Then strDeviceName = "S2S-" & strDeviceName.Substring(3, 10)
				int_DeviceAlreadyExistAtIndex = Array.FindIndex(str_FileName, 0, AddressOf DeviceAlreadyExistsInList)
				If int_DeviceAlreadyExistAtIndex < 0 Then
					uintFoundFileCounter += 1
					ReDim Preserve str_FileName(uintFoundFileCounter - 1)
					str_FileName(uintFoundFileCounter - 1) = strDeviceName
				End If
			Else
				' A blank space found. There are no more
				' valid device names. Dont need to search
				' any more. Break out.
				Exit For
			End If
		End If
		str_DeviceAddress = str_VarData.Substring(25, 25)
		If str_DeviceAddress.Trim.Length > 0 Then
			strDeviceName = str_DeviceAddress.Substring(0, 13).Trim
			strBluetoothAddress = str_DeviceAddress.Substring(13, 12).Trim
			If (strBluetoothAddress.Length = 12) And (strDeviceName.Length = 13) Then
				If strDeviceName.Substring(0, 3) = "S2S" Then strDeviceName = "S2S-" & strDeviceName.Substring(3, 10)
				int_DeviceAlreadyExistAtIndex = Array.FindIndex(str_FileName, 0, AddressOf DeviceAlreadyExistsInList)
				If int_DeviceAlreadyExistAtIndex < 0 Then
					uintFoundFileCounter += 1
					ReDim Preserve str_FileName(uintFoundFileCounter - 1)
					str_FileName(uintFoundFileCounter - 1) = strDeviceName
				End If
			Else
				' A blank space found. There are no more
				' valid device names. Dont need to search
				' any more. Break out.
				Exit For
			End If
		End If
	Next

	Array.Sort(str_FileName)
	Return str_FileName
End Function

''' <summary>
''' Lists the computer numbers held in the primary file's slots as strings. The slot count read from
''' VAR_AUTHORIZED_COMPS is clamped to 0 to 500: a stored 700 reads 500 slots. A stored -2, like a
''' failed read, returns an empty array.
''' </summary>
Friend Function GetAuthorizedComputersFromSingleFile() As String()
	On Error Resume Next
	Dim str_Temp As String = ""
	Dim str_FileName() As String = {}     ' ALL THE File NAMES IN THE FOLDER
	Dim ret_code As Integer = 1
	Dim str_VarData As String = ""
	Dim str_DeviceAddress As String = ""
	Dim uintFoundFileCounter As UInt16
	Dim intComputerCode As Integer = 0
	Dim ComputerNumber As Integer = 0

	ret_code = pp_getvarnum(lfhandle, VAR_AUTHORIZED_COMPS, intComputerCode)

	If ret_code <> PP_SUCCESS Then Return str_FileName
	intComputerCode = Math.Max(0, Math.Min(intComputerCode, 500))

	If intComputerCode = 0 Then Return str_FileName
	ReDim str_FileName(0 To intComputerCode - 1)

	For uintFoundFileCounter = 0 To intComputerCode - 1
		' Slots are numbered from 1 while the array starts at 0, so slot 1 goes to index 0. A slot
		' that fails to read leaves its element Nothing.
		ret_code = pp_copyget(lfhandle, uintFoundFileCounter + 1, ComputerNumber)
		If ret_code = PP_SUCCESS Then
			str_FileName(uintFoundFileCounter) = ComputerNumber.ToString
		End If
	Next
	' Sorting compares text, so "100" comes before "99", and Nothing elements sort to the front.
	Array.Sort(str_FileName)
	Return str_FileName
End Function

End Class
