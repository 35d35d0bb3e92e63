Option Explicit On

Imports System.IO

''' <summary>
''' General helpers used across the program: the program's folders under My Documents, layout
''' files, the return time of a shot, flag texts, a UI-friendly pause, the notes dialog, and the
''' acoustic-velocity depth of the gas column.
''' </summary>
Module modCommonFunctions

    ''' <summary>
    ''' Returns the path of a folder of the program, <My Documents>\<application title><strSubFolder>,
    ''' with a closing backslash, e.g. DoesFolderExist("\Layouts") gives
    ''' "...\Documents\GARLAVIO\Layouts\". A missing folder is made. On failure it returns "".
    ''' </summary>
    Friend Function DoesFolderExist(ByVal strSubFolder As String) As String
        Try
            Dim strFolder As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            If Not strFolder.EndsWith("\") Then strFolder &= "\"
            strFolder &= My.Application.Info.Title
            If strSubFolder.Length > 0 AndAlso Not strSubFolder.StartsWith("\") Then strFolder &= "\"
            strFolder &= strSubFolder
            If Not strFolder.EndsWith("\") Then strFolder &= "\"
            If Not Directory.Exists(strFolder) Then Directory.CreateDirectory(strFolder)
            Return strFolder
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' True when the grid-layout file strFileName exists in the Layouts folder. strFullPath is set
    ''' to its full path either way (to "" when the folder can't be had), so the caller can save
    ''' or restore the layout there.
    ''' </summary>
    Friend Function DoesLayoutFileExist(ByVal strFileName As String, ByRef strFullPath As String) As Boolean
        Dim strFolder As String = DoesFolderExist("\Layouts")
        If strFolder.Length = 0 Then
            strFullPath = ""
            Return False
        End If
        strFullPath = strFolder & strFileName
        Return File.Exists(strFullPath)
    End Function

    ''' <summary>
    ''' The return time, in seconds, from the start of data to the fluid kick, both sample
    ''' indexes, counted inclusively: (FluidKick - DataStart + 1) / SampleRate, with SampleRate in
    ''' samples per second (ShotHeader.SampleRate / 1000). Return-time smoothing turns a time back
    ''' into a kick as Int(ReturnTime * SampleRate) + DataStart - 1, the inverse of this. Callers
    ''' make sure FluidKick > DataStart.
    ''' </summary>
    Friend Function CalcReturnTime(ByVal DataStart As Integer, ByVal FluidKick As Integer, ByVal SampleRate As Double) As Double
        If SampleRate <= 0 Then Return 0
        Return (FluidKick - DataStart + 1) / SampleRate
    End Function

    ''' <summary>
    ''' Reads a flag text: "1", "True", "Yes", "T" and "Y" are True, in any case; anything else,
    ''' "0", "False", "No", "F" or an empty text, is False.
    ''' </summary>
    Friend Function ChangeToBoolean(ByVal strValue As String) As Boolean
        If strValue Is Nothing Then Return False
        Select Case strValue.Trim.ToUpperInvariant
            Case "1", "TRUE", "YES", "T", "Y"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Waits Milliseconds while the window stays alive: it sleeps in steps of at most 10 ms and
    ''' lets the form handle its messages in between.
    ''' </summary>
    Friend Sub WaitMilliSeconds(ByVal Milliseconds As Long)
        Dim sw As Stopwatch = Stopwatch.StartNew()
        Do While sw.ElapsedMilliseconds < Milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(CInt(Math.Max(1, Math.Min(10, Milliseconds - sw.ElapsedMilliseconds))))
        Loop
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows a message in the notes dialog over owner and returns how it was closed: OK for
    ''' "Ignore", Cancel for "Cancel". strPicName is one of the dialog's pictures (tip, info, edit,
    ''' notes_write, notes or error).
    ''' </summary>
    Friend Function ShowNotes(ByVal owner As Form, ByVal strFormTitle As String, ByVal strPicName As String, ByVal strMessage As String,
                              Optional ByVal boolShrinkToMinSize As Boolean = False, Optional ByVal boolExpandToMaxSize As Boolean = False) As DialogResult
        Dim f As New dxfrmShowNotes(strFormTitle, strPicName, strMessage, boolShrinkToMinSize, boolExpandToMaxSize)
        Dim result As DialogResult = f.ShowDialog(owner)
        f.Dispose()
        Return result
    End Function

#Region "Acoustic velocity"

    ' Gas constant, J/(mol K); molar mass of air, kg/mol; gravity, m/s²; 0 °C in K.
    Private Const cstGasConstant As Double = 8.314462618
    Private Const cstMolarMassAir As Double = 0.0289647
    Private Const cstGravity As Double = 9.80665
    Private Const cstZeroCelsius As Double = 273.15

    ''' <summary>
    ''' The depth, in metres, of the fluid level below the wellhead: the distance that sound
    ''' travels down the gas column in OneWayReturnTime seconds (half the shot's return time).
    ''' Units as on the calculation form: AtmosphericPressure kPa, WellheadTemperature °C (mean
    ''' annual surface temperature), WellheadPressure kPa gauge, TempGradientImperial °R/m (= 1.8 ×
    ''' the gradient in K/m), GasSpecificGravity (air = 1), CriticalPressure kPa absolute,
    ''' CriticalTemperature K.
    ''' The column is followed down in small time steps. At each depth the temperature is the
    ''' surface temperature plus the gradient times the depth, the pressure grows by the weight of
    ''' the gas above (dp/dz = p M g / (Z R T)), and the speed of sound is c = √(γ Z R T / M), with
    ''' Z from the Papay correlation at the pseudo-reduced pressure and temperature and γ the
    ''' ideal-gas heat capacity ratio of a hydrocarbon gas of molar mass M.
    ''' Returns -999 on bad input, or when the pseudo-reduced state leaves the range of the Z
    ''' correlation (1.05 ≤ Tpr ≤ 3, Ppr ≤ 15, 0.2 ≤ Z ≤ 1.2).
    ''' </summary>
    Friend Function MainCalcAVel(ByVal AtmosphericPressure As Double, ByVal WellheadTemperature As Double, ByVal WellheadPressure As Double,
                                 ByVal TempGradientImperial As Double, ByVal GasSpecificGravity As Double, ByVal CriticalPressure As Double,
                                 ByVal CriticalTemperature As Double, ByVal OneWayReturnTime As Double) As Single
        Const cstSteps As Integer = 2000
        Dim p As Double = (AtmosphericPressure + WellheadPressure) * 1000.0    ' Pa absolute
        Dim tSurface As Double = WellheadTemperature + cstZeroCelsius            ' K
        Dim gradient As Double = TempGradientImperial / 1.8                      ' K/m
        Dim pc As Double = CriticalPressure * 1000.0                             ' Pa
        Dim tc As Double = CriticalTemperature                                   ' K

        If OneWayReturnTime <= 0 OrElse GasSpecificGravity <= 0 OrElse p <= 0 OrElse tSurface <= 0 OrElse pc <= 0 OrElse tc <= 0 Then Return -999.0!
        If Double.IsNaN(OneWayReturnTime + GasSpecificGravity + p + tSurface + gradient + pc + tc) Then Return -999.0!

        Dim molarMass As Double = cstMolarMassAir * GasSpecificGravity
        Dim gamma As Double = HeatCapacityRatio(molarMass)
        Dim dt As Double = OneWayReturnTime / cstSteps
        Dim depth As Double = 0
        Dim c0, c1, z, t, pMid, zMid, tMid, dz As Double

        For i As Integer = 1 To cstSteps
            ' Midpoint step: the speed and density at the start give the middle of the step, and
            ' the middle's values give the whole step.
            t = tSurface + gradient * depth
            If t <= 0 Then Return -999.0!
            z = PapayZ(p / pc, t / tc)
            If z < 0 Then Return -999.0!
            c0 = Math.Sqrt(gamma * z * cstGasConstant * t / molarMass)
            dz = c0 * dt / 2
            pMid = p * (1 + molarMass * cstGravity * dz / (z * cstGasConstant * t))
            tMid = t + gradient * dz
            If tMid <= 0 Then Return -999.0!
            zMid = PapayZ(pMid / pc, tMid / tc)
            If zMid < 0 Then Return -999.0!
            c1 = Math.Sqrt(gamma * zMid * cstGasConstant * tMid / molarMass)
            dz = c1 * dt
            p = p * (1 + molarMass * cstGravity * dz / (zMid * cstGasConstant * tMid))
            depth += dz
        Next

        Return CSng(depth)
    End Function

    ''' <summary>
    ''' Z-factor by the Papay correlation, Z = 1 - 3.52 Ppr / 10^(0.9813 Tpr) + 0.274 Ppr² /
    ''' 10^(0.8157 Tpr); -1 outside 1.05 ≤ Tpr ≤ 3, 0 ≤ Ppr ≤ 15 or when Z falls outside 0.2 .. 1.2.
    ''' </summary>
    Private Function PapayZ(ByVal Ppr As Double, ByVal Tpr As Double) As Double
        If Tpr < 1.05 OrElse Tpr > 3.0 OrElse Ppr < 0 OrElse Ppr > 15.0 Then Return -1
        Dim z As Double = 1 - 3.52 * Ppr / Math.Pow(10, 0.9813 * Tpr) + 0.274 * Ppr * Ppr / Math.Pow(10, 0.8157 * Tpr)
        If z < 0.2 OrElse z > 1.2 Then Return -1
        Return z
    End Function

    ''' <summary>
    ''' Ideal-gas cp/cv of a hydrocarbon gas of molar mass M (kg/mol), near 300 K: the molar heat
    ''' capacity runs from methane's 35.7 J/(mol K) at 16.04 g/mol up by about 1.2 J/(mol K) per
    ''' g/mol (ethane 52.5 at 30.07), and is never taken below a diatomic gas's 29.1; γ = cp / (cp - R).
    ''' </summary>
    Private Function HeatCapacityRatio(ByVal M As Double) As Double
        Dim cp As Double = Math.Max(29.1, 35.7 + 1.2 * (M * 1000.0 - 16.04))
        Return cp / (cp - cstGasConstant)
    End Function

#End Region

End Module
