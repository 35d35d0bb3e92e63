''' <summary>
''' Defines the analysis record stored with each shot, its fixed-size binary block, and the
''' structure that carries a whole shot file. MakeBytes_AnalysisInfo always writes the version 4
''' layout of 284 bytes. ParseAnalysisInfo reads a block of any version and fills the fields that
''' version lacks with the same values Initialize sets. The writer and the parser must keep the same
''' field order and widths, and the block-length values must agree with them. Adding a field
''' therefore means changing the structure, both routines, a block length and the file version
''' together.
''' </summary>
Module modAnalysisInfo
	'*** this structure has been modified to support VERSION 3 of the file format!
	Friend Structure AnalysisInfo_Type

		' *** WARNING ***
		' whenever a change is made to the format of this structure
		' you must also update the file version and cstAnalysisInfoBlockLength_vx value

		Dim DataStart As Int32 ' value 0-4095
		Dim FluidKick As Int32 ' value 0-500
		Dim ReturnTime As Double ' seconds
		Dim StartTenCollarSpacing As Int32 ' value 0-500
		Dim EndTenCollarSpacing As Int32 ' value 0-500
		Dim FixedCalliperCount As Double
		Dim RollingCalliperCount As Double
		Dim AcousticVelocityCount As Double
		Dim ManuallyEnteredCount As Double
		Dim ManuallyEnteredPressure As Double

		' following data added as part of File Format VERSION 2
		Dim IncludeShot As Boolean
		Dim PeakBasedCount As Double
		Dim AutoDetectedDepthCount As Double
		Dim AutoDetectedDepthSpacingCoverage As Double
		Dim AutoDetectedDepthAverageHits As Double
		Dim AutoDetectedDepthSpreadUniformity As Double
		Dim AutoDetectedDepthConfidenceLevel As String '64 character maximum
		Dim EventLocation As Int32
		Dim EventName As String '25 character maximum
		Dim EventDepth As Double
		Dim EventJointCount As Double
		Dim EventBasedJointCount As Double

		' following data added as part of File Format VERSION 3
		Dim FilterName As String '30 character maximum

		' following data added as part of File Format VERSION 4
		Dim TubingPressure As Double
		Dim StrokeLength As Double
		Dim PumpingSpeed As Double
		Dim PumpSpeed As Double


		' following are not saved... these are so the profile recorded info is not lost when changing tabs on startup screen
		Dim ShotSchedulingEnabled As Boolean
		Dim ManualShotInstrument As Boolean
		Dim SmartShotInstrument As Boolean

		''' <summary>
		''' Every field is set here, including the unsaved ones, so a new record has explicit
		''' defaults: zeros, empty strings, IncludeShot True and a fixed FilterName.
		''' ParseAnalysisInfo repeats the IncludeShot and FilterName defaults for older files, so
		''' both places must be changed together.
		''' </summary>
		Sub Initialize()
			DataStart = 0
			FluidKick = 0
			ReturnTime = 0.0#
			StartTenCollarSpacing = 0
			EndTenCollarSpacing = 0
			FixedCalliperCount = 0.0#
			RollingCalliperCount = 0.0#
			AcousticVelocityCount = 0.0#
			ManuallyEnteredCount = 0.0#
			ManuallyEnteredPressure = 0.0#
			IncludeShot = True
			PeakBasedCount = 0.0#
			AutoDetectedDepthCount = 0.0#
			AutoDetectedDepthSpacingCoverage = 0.0#
			AutoDetectedDepthAverageHits = 0.0#
			AutoDetectedDepthSpreadUniformity = 0.0#
			AutoDetectedDepthConfidenceLevel = ""
			EventLocation = 0
			EventName = ""
			EventDepth = 0.0#
			EventJointCount = 0.0#
			EventBasedJointCount = 0.0#
			FilterName = "BP201PTS 13-21"
			TubingPressure = 0.0#
			StrokeLength = 0.0#
			PumpingSpeed = 0.0#
			PumpSpeed = 0.0#

			ShotSchedulingEnabled = False
			ManualShotInstrument = False
			SmartShotInstrument = False

		End Sub

	End Structure
	''' <summary>
	''' These are the byte widths of the three text fields in the block. Text is space-padded to
	''' these widths when written and trimmed when read.
	''' </summary>
	Friend Const cstEventNameLength As UInt16 = 25
	Friend Const cstConfidenceLevelLength As UInt16 = 64
	Friend Const cstFilterNameLength As UInt16 = 30
	Friend cstAnalysisInfoBlockLength_v2 As UInt16 = 4 * 5 + 8 * 14 + 1 + cstEventNameLength + cstConfidenceLevelLength ' = (5*4) + (14*8) + 1 + 25 + 64 = 222
	''' <summary>
	''' Adds the 30-byte filter name: 222 + 30 = 252.
	''' </summary>
	Friend cstAnalysisInfoBlockLength_v3 As UInt16 = cstAnalysisInfoBlockLength_v2 + cstFilterNameLength
	''' <summary>
	''' Adds four 8-byte doubles: 252 + 32 = 284, the size MakeBytes_AnalysisInfo always produces.
	''' </summary>
	Friend cstAnalysisInfoBlockLength_v4 As UInt16 = cstAnalysisInfoBlockLength_v3 + 4 * 8
	''' <summary>
	''' Packs the record at hard-coded offsets using BitConverter's machine byte order. Each number
	''' takes its natural width (Int32 4, Double 8, Boolean 1), so IncludeShot sits alone at offset
	''' 64 and PeakBasedCount starts at 65. The unsaved scheduling and instrument flags are not
	''' written.
	''' </summary>
	Friend Function MakeBytes_AnalysisInfo(ByVal AnalysisInfo As AnalysisInfo_Type) As Byte()

		Dim arrBuffer() As Byte

		Dim uintBufferSize As UInt32 = cstAnalysisInfoBlockLength_v4

		' ReDim takes the upper bound, so size - 1 gives exactly 284 elements, at offsets 0 to
		' 283.
		ReDim arrBuffer(uintBufferSize - 1)
		System.BitConverter.GetBytes(AnalysisInfo.DataStart).CopyTo(arrBuffer, 0)
		System.BitConverter.GetBytes(AnalysisInfo.FluidKick).CopyTo(arrBuffer, 4)
		System.BitConverter.GetBytes(AnalysisInfo.ReturnTime).CopyTo(arrBuffer, 8)
		System.BitConverter.GetBytes(AnalysisInfo.StartTenCollarSpacing).CopyTo(arrBuffer, 16)
		System.BitConverter.GetBytes(AnalysisInfo.EndTenCollarSpacing).CopyTo(arrBuffer, 20)
		System.BitConverter.GetBytes(AnalysisInfo.FixedCalliperCount).CopyTo(arrBuffer, 24)
		System.BitConverter.GetBytes(AnalysisInfo.RollingCalliperCount).CopyTo(arrBuffer, 32)
		System.BitConverter.GetBytes(AnalysisInfo.AcousticVelocityCount).CopyTo(arrBuffer, 40)
		System.BitConverter.GetBytes(AnalysisInfo.ManuallyEnteredCount).CopyTo(arrBuffer, 48)
		System.BitConverter.GetBytes(AnalysisInfo.ManuallyEnteredPressure).CopyTo(arrBuffer, 56)
		' this is the beginning of File Format VERSION 2 -------------
		System.BitConverter.GetBytes(AnalysisInfo.IncludeShot).CopyTo(arrBuffer, 64)
		System.BitConverter.GetBytes(AnalysisInfo.PeakBasedCount).CopyTo(arrBuffer, 65)
		System.BitConverter.GetBytes(AnalysisInfo.EventLocation).CopyTo(arrBuffer, 73)
		If IsNothing(AnalysisInfo.EventName) = False Then
			' PadRight fills with spaces up to 25 characters, so "PUMP" gets 21 trailing spaces,
			' and longer text is left as is. A Nothing name writes 25 spaces, which the parser
			' trims back to an empty string.
			System.Text.Encoding.UTF8.GetBytes(AnalysisInfo.EventName.PadRight(cstEventNameLength, " ")).CopyTo(arrBuffer, 77)
		Else
			System.Text.Encoding.UTF8.GetBytes(" ".PadRight(cstEventNameLength, " ")).CopyTo(arrBuffer, 77)
		End If
		' Later offsets are written as 77 plus the widths before them. EventDepth lands at 102,
		' the next doubles follow every 8 bytes up to 150, and the confidence text starts at 158.
		System.BitConverter.GetBytes(AnalysisInfo.EventDepth).CopyTo(arrBuffer, 77 + cstEventNameLength)
		System.BitConverter.GetBytes(AnalysisInfo.EventJointCount).CopyTo(arrBuffer, 77 + cstEventNameLength + 8)
		System.BitConverter.GetBytes(AnalysisInfo.EventBasedJointCount).CopyTo(arrBuffer, 77 + cstEventNameLength + 16)
		System.BitConverter.GetBytes(AnalysisInfo.AutoDetectedDepthCount).CopyTo(arrBuffer, 77 + cstEventNameLength + 24)
		System.BitConverter.GetBytes(AnalysisInfo.AutoDetectedDepthSpacingCoverage).CopyTo(arrBuffer, 77 + cstEventNameLength + 32)
		System.BitConverter.GetBytes(AnalysisInfo.AutoDetectedDepthAverageHits).CopyTo(arrBuffer, 77 + cstEventNameLength + 40)
		System.BitConverter.GetBytes(AnalysisInfo.AutoDetectedDepthSpreadUniformity).CopyTo(arrBuffer, 77 + cstEventNameLength + 48)
		If IsNothing(AnalysisInfo.AutoDetectedDepthConfidenceLevel) = False Then
            System.Text.Encoding.UTF8.GetBytes(AnalysisInfo.AutoDetectedDepthConfidenceLevel.PadRight(cstConfidenceLevelLength, " ")).CopyTo(arrBuffer, 77 + cstEventNameLength + 56)
		Else
			System.Text.Encoding.UTF8.GetBytes(" ".PadRight(cstConfidenceLevelLength, " ")).CopyTo(arrBuffer, 77 + cstEventNameLength + 56)
		End If

		' this is the beginning of File Format VERSION 3 -------------
        If IsNothing(AnalysisInfo.FilterName) = False Then
            ' The filter name starts at 222, exactly where the version 2 block ends.
            System.Text.Encoding.UTF8.GetBytes(AnalysisInfo.FilterName.PadRight(cstFilterNameLength, " ")).CopyTo(arrBuffer, 77 + cstEventNameLength + 56 + cstConfidenceLevelLength)
        Else
            System.Text.Encoding.UTF8.GetBytes(" ".PadRight(cstFilterNameLength, " ")).CopyTo(arrBuffer, 77 + cstEventNameLength + 56 + cstConfidenceLevelLength)
        End If

		' this is the beginning of File Format VERSION 4 -------------
		System.BitConverter.GetBytes(AnalysisInfo.TubingPressure).CopyTo(arrBuffer, 77 + cstEventNameLength + 56 + cstConfidenceLevelLength + cstFilterNameLength)
		' With TubingPressure at 252, StrokeLength lands at 260, PumpingSpeed at 268 and PumpSpeed
		' at 276, ending at byte 283, the last byte of the buffer.
		System.BitConverter.GetBytes(AnalysisInfo.StrokeLength).CopyTo(arrBuffer, 77 + cstEventNameLength + 56 + cstConfidenceLevelLength + cstFilterNameLength + 8)
		System.BitConverter.GetBytes(AnalysisInfo.PumpingSpeed).CopyTo(arrBuffer, 77 + cstEventNameLength + 56 + cstConfidenceLevelLength + cstFilterNameLength + 16)
		System.BitConverter.GetBytes(AnalysisInfo.PumpSpeed).CopyTo(arrBuffer, 77 + cstEventNameLength + 56 + cstConfidenceLevelLength + cstFilterNameLength + 24)

		Return arrBuffer

	End Function
	''' <summary>
	''' Returns a fresh record with Initialize's defaults. Because it is a structure, each call
	''' gives an independent value.
	''' </summary>
	Friend Function InitializeAnalysisInfo() As AnalysisInfo_Type
		Dim AnalysisInfo_o As AnalysisInfo_Type
		AnalysisInfo_o = New AnalysisInfo_Type
		AnalysisInfo_o.Initialize()
		Return AnalysisInfo_o
	End Function
	''' <summary>
	''' Reads the fields in MakeBytes_AnalysisInfo's order from the start of the block, with idxByte
	''' passed to every reader as the only position, so order and widths here must match the writer
	''' field for field. The first ten fields are read for every version without a length check, so
	''' the block must hold at least 64 bytes.
	''' </summary>
	Friend Function ParseAnalysisInfo(ByVal AnalysisInfoBytes() As Byte, ByVal ShotFileSaveVersion As UInt16) As AnalysisInfo_Type

		'Parses a byte array to return the analysis data from the Neutron file

		Dim AnalysisInfo_o As AnalysisInfo_Type
		Dim idxByte As UInt16
		AnalysisInfo_o = New AnalysisInfo_Type
		AnalysisInfo_o.Initialize()

		idxByte = 0
		AnalysisInfo_o.DataStart = ReadBinaryInt32(AnalysisInfoBytes, idxByte)
		AnalysisInfo_o.FluidKick = ReadBinaryInt32(AnalysisInfoBytes, idxByte)
		AnalysisInfo_o.ReturnTime = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
		AnalysisInfo_o.StartTenCollarSpacing = ReadBinaryInt32(AnalysisInfoBytes, idxByte)
		AnalysisInfo_o.EndTenCollarSpacing = ReadBinaryInt32(AnalysisInfoBytes, idxByte)
		AnalysisInfo_o.FixedCalliperCount = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
		AnalysisInfo_o.RollingCalliperCount = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
		AnalysisInfo_o.AcousticVelocityCount = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
		AnalysisInfo_o.ManuallyEnteredCount = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
		AnalysisInfo_o.ManuallyEnteredPressure = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
		' A section is read only if the saved version reaches it and the block is long enough. For
		' example, a block marked version 4 but only 252 bytes long has its filter name read,
		' while its four pump values stay at 0.
		If ShotFileSaveVersion >= 2 And AnalysisInfoBytes.Length >= cstAnalysisInfoBlockLength_v2 Then
			AnalysisInfo_o.IncludeShot = ReadBinaryBoolean(AnalysisInfoBytes, idxByte)
			AnalysisInfo_o.PeakBasedCount = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
			AnalysisInfo_o.EventLocation = ReadBinaryInt32(AnalysisInfoBytes, idxByte)
			AnalysisInfo_o.EventName = ReadBinaryFixedLengthString(AnalysisInfoBytes, idxByte, cstEventNameLength).Trim
			AnalysisInfo_o.EventDepth = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
			AnalysisInfo_o.EventJointCount = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
			AnalysisInfo_o.EventBasedJointCount = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
			AnalysisInfo_o.AutoDetectedDepthCount = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
			AnalysisInfo_o.AutoDetectedDepthSpacingCoverage = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
			AnalysisInfo_o.AutoDetectedDepthAverageHits = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
			AnalysisInfo_o.AutoDetectedDepthSpreadUniformity = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
            AnalysisInfo_o.AutoDetectedDepthConfidenceLevel = ReadBinaryFixedLengthString(AnalysisInfoBytes, idxByte, cstConfidenceLevelLength).Trim
		Else
			' Files saved before version 2 count as included shots, matching Initialize.
			AnalysisInfo_o.IncludeShot = True
			AnalysisInfo_o.PeakBasedCount = 0.0#
			AnalysisInfo_o.EventLocation = 0
			AnalysisInfo_o.EventName = ""
			AnalysisInfo_o.EventDepth = 0.0#
			AnalysisInfo_o.EventJointCount = 0.0#
			AnalysisInfo_o.EventBasedJointCount = 0.0#
			AnalysisInfo_o.AutoDetectedDepthCount = 0.0#
			AnalysisInfo_o.AutoDetectedDepthSpacingCoverage = 0.0#
			AnalysisInfo_o.AutoDetectedDepthAverageHits = 0.0#
			AnalysisInfo_o.AutoDetectedDepthSpreadUniformity = 0.0#
			AnalysisInfo_o.AutoDetectedDepthConfidenceLevel = ""
		End If

		' Passing this test, or the version 4 test, implies the version 2 test also passed, since
		' both the version and the length are larger. So idxByte is already at 222 or 252 when
		' these reads begin.
		If ShotFileSaveVersion >= 3 And AnalysisInfoBytes.Length >= cstAnalysisInfoBlockLength_v3 Then
			' this part of the file was added for VERSION 3
			AnalysisInfo_o.FilterName = ReadBinaryFixedLengthString(AnalysisInfoBytes, idxByte, cstFilterNameLength).Trim
		Else
			' This is the same default filter name Initialize sets.
			AnalysisInfo_o.FilterName = "BP201PTS 13-21"
		End If

		If ShotFileSaveVersion >= 4 And AnalysisInfoBytes.Length >= cstAnalysisInfoBlockLength_v4 Then
			' this part of the file was added for VERSION 4
			AnalysisInfo_o.TubingPressure = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
			AnalysisInfo_o.StrokeLength = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
			AnalysisInfo_o.PumpingSpeed = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
			AnalysisInfo_o.PumpSpeed = ReadBinaryDouble(AnalysisInfoBytes, idxByte)
		Else
			AnalysisInfo_o.TubingPressure = 0.0#
			AnalysisInfo_o.StrokeLength = 0.0#
			AnalysisInfo_o.PumpingSpeed = 0.0#
			AnalysisInfo_o.PumpSpeed = 0.0#
		End If

		' the data above is always filled out, irregardless of the shot file version...
		' most fields have a value of zero or an empty string
		' however, in the future, if the version number increases, if there is data available for the new fields, it will be added
		' here. This allows for the programs forward compatibility with future versions.

		Return AnalysisInfo_o
	End Function

	'this structure defines the data structure holding information about a verifier shot
	Friend Structure ShotFileInfo_type
		''' <summary>
		''' AdjustDatesTimes_SingleRow sets this to the folder path joined with the grid's FILE NAME
		''' and writes the rebuilt file back to it.
		''' </summary>
		Dim FileName As String
		Dim Created As Date
		Dim LastModified As Date
		Dim LastAccessed As Date
		Dim FileLength As Integer
		Dim FileSaveVersion As UInt16

		Dim Pressure As Double
		Dim Temperature As Double

		''' <summary>
		''' Each section is kept both as raw bytes and as parsed values. AdjustDatesTimes_SingleRow
		''' rebuilds a file from the parsed parts, the raw JustShotDataBytes, the DataSamples and
		''' the CalliperPoints. Changes must therefore go into those members to reach the disk.
		''' </summary>
		Dim DeviceInfoBytes() As Byte
		Dim DeviceInfo As DevicePersonalization_Type

		Dim CoefficientsBytes() As Byte
		Dim Coefficients As CalibrationCoeffients_Type

		Dim ShotHeaderBytes() As Byte
		Dim ShotHeader As ShotHeader_Type

		Dim JustShotDataBytes() As Byte
		Dim DataSamples() As Integer

		Dim AnalysisInfoBytes() As Byte
		''' <summary>
		''' AdjustDatesTimes_SingleRow sets IncludeShot here before rebuilding the file.
		''' </summary>
		Dim AnalysisInfo As AnalysisInfo_Type

		Dim CalliperPointsBytes() As Byte
		Dim CalliperPoints() As Integer

	End Structure
End Module
