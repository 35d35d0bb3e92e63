' A user control for editing a device's calibration coefficients: seven groups (a to f and t) of
' five values, plus a calibration date. The values can be typed in, loaded from a CSV file,
' downloaded from the device, or set to zeros on manual-shot instruments. Every upload goes
' through sbtnGo_Click, which reads the editors back. It allocates a new block over the serial
' port, writes the coefficient bytes into it and sets its header flag. It then calls
' ErasePreviousCoefficientsBlocks so the new block is the only coefficients block left. All device
' traffic uses the one serial port given to the constructor.
Imports DevExpress.XtraEditors

Public Class dxucEditCoefficients

#Region "Module Variables"

	''' <summary>
	''' The serial port passed in by the caller and used for every device command here; this control
	''' never opens or closes it.
	''' </summary>
	Private ConnectedSerialPort As System.IO.Ports.SerialPort

#End Region

	Public Sub New(ByRef thisSerialPort As System.IO.Ports.SerialPort)
		' This call is required by the Windows Form Designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		ConnectedSerialPort = thisSerialPort

		' Manual-shot instruments cannot load a CSV and have no Go button; their upload runs
		' through sbtnUploadToS2SM_Click, which shows Go only long enough to click it.
		If My.Settings.IsManualShotInstrument Then
			sbtnUploadToS2SM.Visible = True
			sbtnLoadCSV.Enabled = False
			sbtnGo.Visible = False
		Else
			sbtnUploadToS2SM.Visible = False
			sbtnLoadCSV.Enabled = True
			sbtnGo.Visible = True
		End If

	End Sub


	Private Sub sbtnGo_Click(sender As System.Object, e As System.EventArgs) Handles sbtnGo.Click
		' Builds the record to upload only from what the editors currently show, however those
		' values got there.
		Dim nCoefficienteData As New modCoefficients.CalibrationCoeffients_Type
		With nCoefficienteData
			' sbtnDownloadExistingValues_Click treats a version below 1 as no valid data, so
			' writing 1 lets these blocks be read back.
			.CoefficientHeaderVersion = 1		' always

			.CalibrationDate = CDate(DateEditCalibrationDate.EditValue)
			' Whole days since 1 Jan 2006. For example, 2 Jan 2006 gives 1, and the CSV loader's
			' fallback date of 1 Jan 2006 gives 0.
			.CalibrationDateValue = DateDiff(DateInterval.Day, New DateTime(2006, 1, 1), .CalibrationDate)

			' Val reads the leading number and always uses a period as the decimal point. So
			' "1.5E-3" gives 0.0015, "1,5" gives 1 and non-numeric text gives 0, with no error
			' raised.
			.a0 = Val(tedit_a0.Text)
			.a1 = Val(tedit_a1.Text)
			.a2 = Val(tedit_a2.Text)
			.a3 = Val(tedit_a3.Text)
			.a4 = Val(tedit_a4.Text)

			.b0 = Val(tedit_b0.Text)
			.b1 = Val(tedit_b1.Text)
			.b2 = Val(tedit_b2.Text)
			.b3 = Val(tedit_b3.Text)
			.b4 = Val(tedit_b4.Text)

			.c0 = Val(tedit_c0.Text)
			.c1 = Val(tedit_c1.Text)
			.c2 = Val(tedit_c2.Text)
			.c3 = Val(tedit_c3.Text)
			.c4 = Val(tedit_c4.Text)

			.d0 = Val(tedit_d0.Text)
			.d1 = Val(tedit_d1.Text)
			.d2 = Val(tedit_d2.Text)
			.d3 = Val(tedit_d3.Text)
			.d4 = Val(tedit_d4.Text)

			.e0 = Val(tedit_e0.Text)
			.e1 = Val(tedit_e1.Text)
			.e2 = Val(tedit_e2.Text)
			.e3 = Val(tedit_e3.Text)
			.e4 = Val(tedit_e4.Text)

			.f0 = Val(tedit_f0.Text)
			.f1 = Val(tedit_f1.Text)
			.f2 = Val(tedit_f2.Text)
			.f3 = Val(tedit_f3.Text)
			.f4 = Val(tedit_f4.Text)

			.t0 = Val(tedit_t0.Text)
			.t1 = Val(tedit_t1.Text)
			.t2 = Val(tedit_t2.Text)
			.t3 = Val(tedit_t3.Text)
			.t4 = Val(tedit_t4.Text)
		End With

		Dim AllocateCommand As New modAlloc.AllocCommand_Type
		With AllocateCommand
			' Step one of the upload: ask the device for a free block tagged as calibration
			' coefficients.
			modAlloc.Init_AllocCommand(AllocateCommand, modPackets.FFSDataType_Type.CALIBRATION_COEFFICIENTS)
		End With

		Dim AllocateResponse As New modAlloc.AllocResponse_Type
		With AllocateResponse
			.SentPacket = modAlloc.ToBytes_AllocCommand(AllocateCommand, True)
		End With

		Dim GoodReceivedPacket As Boolean = False

		Dim aSentCheckSum As UInt16 = Nothing
		Dim aReceivedCheckSum As UInt16 = Nothing
		Dim aErrorMessage As String = ""
		' GetPacket sends SentPacket using the allocation-specific timing settings. It reports
		' success, an error text and both checksums through its ByRef arguments.
		AllocateResponse.ReceivedPacket = modPackets.GetPacket(ConnectedSerialPort, _
															My.Settings.TOMS_FFSAlloc, _
															CType(My.Settings.TA_FFSAlloc, UInt16), _
															My.Settings.PBMS_FFSAlloc, _
															My.Settings.PAMS_FFSAlloc, _
															GoodReceivedPacket, _
															aErrorMessage, _
															AllocateResponse.SentPacket, _
															aSentCheckSum, aReceivedCheckSum)

		If GoodReceivedPacket Then
			AllocateResponse = modAlloc.Parse_AllocCommand(AllocateResponse.SentPacket, AllocateResponse.ReceivedPacket, AllocateCommand.CRC, aSentCheckSum, aReceivedCheckSum)
			' A block value of -1 is the device's answer that no block was free; nothing has been
			' written yet, so the upload stops here.
			If AllocateResponse.Block.Value = -1 Then
				GoodReceivedPacket = False
				XtraMessageBox.Show("There was no room to allocate a new block!", "Block Allocation Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Exit Sub
			End If
		Else
			XtraMessageBox.Show(aErrorMessage, "Block Allocation Failed!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Exit Sub
		End If

		' The -1 case has already returned, so the allocated block number is converted to UInt16
		' here.
		Dim DestinationBlockID As UInt16 = CType(AllocateResponse.Block.Value, UInt16)
		'		1: Create coefficients block

		Dim aData As Byte() = modBinaryFunctions.MakeBytes_CalibrationCoefficients(nCoefficienteData)

		'		2: Call modWrite.WriteLongBlock(...)

		GoodReceivedPacket = modWrite.WriteLongBlock(DestinationBlockID, _
													 ConnectedSerialPort, _
													 4, _
													 aData, _
													 aData.Length, _
													 aErrorMessage, _
													 GoodReceivedPacket)

		'		3: If adequate then set header flags appropriately and, if successful, 
		'			erase the previous coefficients blocks
		If GoodReceivedPacket Then
			' The result of WriteLongBlock overwrites GoodReceivedPacket, so only the data write
			' decides whether the header flag is set.
			If Not modWrite.WriteBlockHeaderFlag(DestinationBlockID, _
												 ConnectedSerialPort, _
												 False, _
												 True) Then
				aErrorMessage = "Error occurred while modifying Destination Block Header flags!"
				XtraMessageBox.Show(aErrorMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Else
				' Old blocks are freed only after the new block is written and flagged. A failure
				' before this point leaves the previous coefficients on the device. The success
				' message appears only if freeing also succeeded; a freeing failure shows its own
				' message inside the function.
				If ErasePreviousCoefficientsBlocks(DestinationBlockID) Then
					Dim aMessage As String = ""

					' The format groups thousands, so for example block 1234 is shown as "1,234"
					' using the current culture's separator.
					aMessage += String.Format("Calibration coefficients stored in Block {0:###,##0}.", DestinationBlockID) & vbCrLf & vbCrLf

					XtraMessageBox.Show(aMessage, "Calibration Coefficients", MessageBoxButtons.OK, MessageBoxIcon.Information)
				End If
			End If
		Else
			XtraMessageBox.Show(aErrorMessage, "Calibration coefficients - Write Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
		End If

	End Sub

	''' <summary>
	''' Frees every calibration-coefficients block except NewBlockID. It returns True when there was
	''' nothing to free or every free was confirmed. On the first failure it shows a message and
	''' jumps to ExitPoint, so the function ends without a Return and yields False.
	''' </summary>
	Private Function ErasePreviousCoefficientsBlocks(NewBlockID As UInt16) As Boolean
		Dim GoodReceivedPacket As Boolean = True

		Dim aSentCheckSum, aReceivedCheckSum As UInt16
		aSentCheckSum = 0
		aReceivedCheckSum = 0

		Dim aErrorMessage As String = ""

		Dim myType As Object
		myType = modPackets.FFSDataType_Type.CALIBRATION_COEFFICIENTS

		' The list from the device may include the block just written, which the loop below skips
		' by comparing IDs.
		Dim Blocks() As modPackets.FFSHandle_Type = modFind.GetBlocks(myType, ConnectedSerialPort)

		If Not Blocks Is Nothing AndAlso Blocks.Length > 0 Then
			Dim FreeCommand As New modFree.FreeCommand_Type
			Dim FreeResponse As New modFree.FreeResponse_Type

			' Walks the list from its last entry to its first, sending one FREE command per block.
			For CurrentIndex As Short = Blocks.Length - 1 To 0 Step -1
				' Each FREE command gives the same block as both ends of its range, so exactly one
				' block is released per command.
				If Blocks(CurrentIndex).Value <> NewBlockID Then
					' Init and send FREE Command
					Call modFree.Init_FreeCommand(FreeCommand, CType(Blocks(CurrentIndex).Value, UInt16), _
														CType(Blocks(CurrentIndex).Value, UInt16))
					FreeResponse.SentPacket = modFree.ToBytes_FreeCommand(FreeCommand, True)

					' Uses the FREE-specific timing settings and reuses the shared checksum and
					' error variables, which are overwritten on each pass.
					FreeResponse.ReceivedPacket = modPackets.GetPacket(ConnectedSerialPort, My.Settings.TOMS_FFSFree, _
																 CType(My.Settings.TA_FFSFree, UInt16), _
																 My.Settings.PBMS_FFSFree, _
																 My.Settings.PAMS_FFSFree, _
																 GoodReceivedPacket, _
																 aErrorMessage, _
																 FreeResponse.SentPacket, aSentCheckSum, aReceivedCheckSum)

					If GoodReceivedPacket Then
						FreeResponse = modFree.Parse_FreeCommand(FreeResponse.SentPacket, FreeResponse.ReceivedPacket, _
																FreeCommand.CRC, aSentCheckSum, aReceivedCheckSum)

						' A free counts as done only when the response echoes the block being
						' freed both as LastBlock and as ReturnValue.
						If FreeResponse.LastBlock.Value = Blocks(CurrentIndex).Value And _
							FreeResponse.ReturnValue.Value = Blocks(CurrentIndex).Value Then

							Continue For
						Else
							XtraMessageBox.Show(String.Format("Unable to de-Allocate existing Calibration Coefficients Block {0:###,##0}!", _
																Blocks(CurrentIndex).Value), _
												"Calibration Coefficients Upload Failed!", _
												MessageBoxButtons.OK, MessageBoxIcon.Warning)
							GoTo ExitPoint
						End If
					Else
						XtraMessageBox.Show(String.Format("Unable to de-Allocate existing Calibration Coefficients Block {0:###,##0}!", _
																Blocks(CurrentIndex).Value), _
												"Calibration Coefficients Upload Failed!", _
												MessageBoxButtons.OK, MessageBoxIcon.Warning)
						GoTo ExitPoint
					End If
				End If
			Next CurrentIndex
		End If

		' Reached only when no free failed. If GetBlocks returned Nothing or an empty list, this
		' is still the initial True.
		Return GoodReceivedPacket

ExitPoint:

	End Function


	''' <summary>
	''' Fills the editors from a CSV file. Its first line holds the device name and Bluetooth
	''' address, its second the calibration date, and later lines "name,value" pairs. Nothing is
	''' sent to the device; Go must still be pressed.
	''' </summary>
	Private Sub sbtnLoadCSV_Click(sender As System.Object, e As System.EventArgs) Handles sbtnLoadCSV.Click
		Dim file = ShowOpenFileDialog("Calibration Coefficients File", "CSV Files (*.csv)|*.csv")
		If file <> "" Then
			If Not My.Computer.FileSystem.FileExists(file) Then
				XtraMessageBox.Show(Me.FindForm, "File does not exist!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
			ElseIf My.Computer.FileSystem.GetFileInfo(file).Length > 10240L Then
				XtraMessageBox.Show(Me.FindForm, "The file is too big!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
			Else
				Dim AllLines() As String = IO.File.ReadAllLines(file)
				' Files with fewer than 41 lines are rejected. From the third line on,
				' coefficients are matched by name, not position, so their order is free and
				' unknown names are ignored.
				If AllLines.Length < 41 Then
					XtraMessageBox.Show(Me.FindForm, "The file does not contain enough lines!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Else
					For I As UInt16 = 0 To AllLines.Length - 1
						Dim OneLine As String = AllLines(I)
						Dim LineFields() As String = OneLine.Split(","c)

						Select Case I
							Case 0
								' Device Name, Bluetooth Address
								If LineFields.Length >= 2 Then
									' The name and address labels are coloured lime or red against
									' the configured device, only as a warning; loading continues
									' either way.
									lcDeviceName.Text = String.Format("Device Name: {0}", LineFields(0).Trim.ToUpper)
									' Drops the first four characters and looks for the rest
									' inside the configured device name, ignoring case. For
									' example "S2S-1234" searches for "1234". OrElse keeps names
									' shorter than four characters from reaching Substring, which
									' would throw, and marks them red.
									If LineFields(0).Trim.Length < 4 OrElse InStr(My.Settings.DeviceNameS2S, LineFields(0).Trim.ToUpper.Substring(4), CompareMethod.Text) = 0 Then
										lcDeviceName.BackColor = Color.Red
									Else
										lcDeviceName.BackColor = Color.Lime
									End If

									lcBluetoothAddress.Text = String.Format("Bluetooth Address: {0}", LineFields(1).Trim.ToUpper)
									' The address must match the setting exactly after trimming
									' and upper-casing the file's value; the setting itself is
									' compared as stored.
									If LineFields(1).Trim.ToUpper <> My.Settings.BluetoothAddressS2S Then
										lcBluetoothAddress.BackColor = Color.Red
									Else
										lcBluetoothAddress.BackColor = Color.Lime
									End If

								End If
							' A date the runtime cannot parse falls back to 1 Jan 2006, which
							' sbtnGo_Click turns into a day value of 0.
							Case 1
								' Calibration Date

								If IsDate(LineFields(0)) Then
									DateEditCalibrationDate.EditValue = Convert.ToDateTime(LineFields(0))
								Else
									DateEditCalibrationDate.EditValue = New DateTime(2006, 1, 1)
								End If

							Case Else
								' all other values
								If LineFields.Length >= 2 Then
									' Names are trimmed and lower-cased before matching. Values
									' are copied untrimmed, which is harmless because Val skips
									' spaces when uploading.
									Select Case LineFields(0).Trim.ToLower
										Case "a0" : tedit_a0.Text = LineFields(1)
										Case "a1" : tedit_a1.Text = LineFields(1)
										Case "a2" : tedit_a2.Text = LineFields(1)
										Case "a3" : tedit_a3.Text = LineFields(1)
										Case "a4" : tedit_a4.Text = LineFields(1)

										Case "b0" : tedit_b0.Text = LineFields(1)
										Case "b1" : tedit_b1.Text = LineFields(1)
										Case "b2" : tedit_b2.Text = LineFields(1)
										Case "b3" : tedit_b3.Text = LineFields(1)
										Case "b4" : tedit_b4.Text = LineFields(1)

										Case "c0" : tedit_c0.Text = LineFields(1)
										Case "c1" : tedit_c1.Text = LineFields(1)
										Case "c2" : tedit_c2.Text = LineFields(1)
										Case "c3" : tedit_c3.Text = LineFields(1)
										Case "c4" : tedit_c4.Text = LineFields(1)

										Case "d0" : tedit_d0.Text = LineFields(1)
										Case "d1" : tedit_d1.Text = LineFields(1)
										Case "d2" : tedit_d2.Text = LineFields(1)
										Case "d3" : tedit_d3.Text = LineFields(1)
										Case "d4" : tedit_d4.Text = LineFields(1)

										Case "e0" : tedit_e0.Text = LineFields(1)
										Case "e1" : tedit_e1.Text = LineFields(1)
										Case "e2" : tedit_e2.Text = LineFields(1)
										Case "e3" : tedit_e3.Text = LineFields(1)
										Case "e4" : tedit_e4.Text = LineFields(1)

										Case "f0" : tedit_f0.Text = LineFields(1)
										Case "f1" : tedit_f1.Text = LineFields(1)
										Case "f2" : tedit_f2.Text = LineFields(1)
										Case "f3" : tedit_f3.Text = LineFields(1)
										Case "f4" : tedit_f4.Text = LineFields(1)

										Case "t0" : tedit_t0.Text = LineFields(1)
										Case "t1" : tedit_t1.Text = LineFields(1)
										Case "t2" : tedit_t2.Text = LineFields(1)
										Case "t3" : tedit_t3.Text = LineFields(1)
										Case "t4" : tedit_t4.Text = LineFields(1)
									End Select
								End If
						End Select
					Next
				End If
			End If
		End If

	End Sub

	''' <summary>
	''' Returns the chosen path, or "" when the dialog is cancelled; sbtnLoadCSV_Click treats "" as
	''' nothing to load.
	''' </summary>
	Private Function ShowOpenFileDialog(ByVal title As String, ByVal filter As String) As String
		Dim nIndex As Integer
		Dim ofd As New OpenFileDialog()

		nIndex = Me.Name.LastIndexOf(".") + 1

		ofd.Title = "Load " & title
		ofd.Filter = filter
		If ofd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
			Return ofd.FileName
		End If

		Return ""
	End Function

	''' <summary>
	''' Sets today's date, labels showing unit defaults, and all thirty-five coefficients to zero,
	''' then runs the normal Go upload. Go is made visible around PerformClick and hidden again
	''' afterwards, restoring the manual-shot layout.
	''' </summary>
	Private Sub sbtnUploadToS2SM_Click(sender As System.Object, e As System.EventArgs) Handles sbtnUploadToS2SM.Click
		DateEditCalibrationDate.EditValue = Today
		lcDeviceName.Text = "S2S-M"
		lcDeviceName.BackColor = Color.Transparent
		lcBluetoothAddress.Text = "(default coefficients for unit)"
		lcBluetoothAddress.BackColor = Color.Transparent

		tedit_a0.Text = "0"
		tedit_a1.Text = "0"
		tedit_a2.Text = "0"
		tedit_a3.Text = "0"
		tedit_a4.Text = "0"

		tedit_b0.Text = "0"
		tedit_b1.Text = "0"
		tedit_b2.Text = "0"
		tedit_b3.Text = "0"
		tedit_b4.Text = "0"

		tedit_c0.Text = "0"
		tedit_c1.Text = "0"
		tedit_c2.Text = "0"
		tedit_c3.Text = "0"
		tedit_c4.Text = "0"

		tedit_d0.Text = "0"
		tedit_d1.Text = "0"
		tedit_d2.Text = "0"
		tedit_d3.Text = "0"
		tedit_d4.Text = "0"

		tedit_e0.Text = "0"
		tedit_e1.Text = "0"
		tedit_e2.Text = "0"
		tedit_e3.Text = "0"
		tedit_e4.Text = "0"

		tedit_f0.Text = "0"
		tedit_f1.Text = "0"
		tedit_f2.Text = "0"
		tedit_f3.Text = "0"
		tedit_f4.Text = "0"

		tedit_t0.Text = "0"
		tedit_t1.Text = "0"
		tedit_t2.Text = "0"
		tedit_t3.Text = "0"
		tedit_t4.Text = "0"

		sbtnGo.Visible = True
		sbtnGo.PerformClick()
		sbtnGo.Visible = False
	End Sub

	''' <summary>
	''' Reads the stored coefficients from the device into the editors so they can be checked,
	''' edited or uploaded again.
	''' </summary>
	Private Sub sbtnDownloadExistingValues_Click(sender As System.Object, e As System.EventArgs) Handles sbtnDownloadExistingValues.Click

		Dim nBlockID As UInt16 = 0
		Dim nCoeff As modCoefficients.CalibrationCoeffients_Type = modCoefficients.GetCoefficients(ConnectedSerialPort, nBlockID)

		With nCoeff
			' A header version below 1 is taken to mean no valid coefficients block was read; the
			' editors keep their current values.
			If .CoefficientHeaderVersion < 1 Then
				Dim nMessage As String = "Unable to retrieve valid Calibration Coefficients data!"
				nMessage += vbCrLf & vbCrLf
				nMessage += "Please upload some data to the Calibration Coefficients Block and try again."
				XtraMessageBox.Show(nMessage, "Error Occurred!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Exit Sub
			Else
				' Invariant-culture text always uses a period as the decimal point, which Val in
				' sbtnGo_Click parses back exactly.
				tedit_a0.Text = .a0.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_a1.Text = .a1.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_a2.Text = .a2.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_a3.Text = .a3.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_a4.Text = .a4.ToString(System.Globalization.CultureInfo.InvariantCulture)

				tedit_b0.Text = .b0.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_b1.Text = .b1.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_b2.Text = .b2.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_b3.Text = .b3.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_b4.Text = .b4.ToString(System.Globalization.CultureInfo.InvariantCulture)

				tedit_c0.Text = .c0.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_c1.Text = .c1.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_c2.Text = .c2.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_c3.Text = .c3.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_c4.Text = .c4.ToString(System.Globalization.CultureInfo.InvariantCulture)

				tedit_d0.Text = .d0.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_d1.Text = .d1.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_d2.Text = .d2.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_d3.Text = .d3.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_d4.Text = .d4.ToString(System.Globalization.CultureInfo.InvariantCulture)

				tedit_e0.Text = .e0.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_e1.Text = .e1.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_e2.Text = .e2.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_e3.Text = .e3.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_e4.Text = .e4.ToString(System.Globalization.CultureInfo.InvariantCulture)

				tedit_f0.Text = .f0.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_f1.Text = .f1.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_f2.Text = .f2.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_f3.Text = .f3.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_f4.Text = .f4.ToString(System.Globalization.CultureInfo.InvariantCulture)

				tedit_t0.Text = .t0.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_t1.Text = .t1.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_t2.Text = .t2.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_t3.Text = .t3.ToString(System.Globalization.CultureInfo.InvariantCulture)
				tedit_t4.Text = .t4.ToString(System.Globalization.CultureInfo.InvariantCulture)

				DateEditCalibrationDate.EditValue = .CalibrationDate
				' The labels are reset to neutral text and colours because downloaded values are
				' not checked against a device name or address.
				lcDeviceName.Text = "(connected S2S device)"
				lcDeviceName.BackColor = Color.Transparent
				lcBluetoothAddress.Text = "(downloaded values)"
				lcBluetoothAddress.BackColor = Color.Transparent
			End If
		End With

	End Sub


End Class
