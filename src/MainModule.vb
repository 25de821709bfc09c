' Holds the program's shared state and runs its startup sequence. Module-level fields carry
' settings, readings and a single instance of each form, so other code reads and writes them
' directly instead of passing values around. Main checks for a second instance and for disk space,
' then loads defaults through SetDefaultParameters and tries to open the main serial port. It
' rotates the two sets of text logs on drive C, then pulls settings from the device through
' GetParametersCaller, which sends each query through GetParameters. Values saved in C:\IXDEZA.DAT
' are applied next and can override device values; after that an optional second port is set up
' and checked, and the main form's message loop starts.
Option Strict Off
Option Explicit On

Imports System.Threading
Imports System.Text.ASCIIEncoding
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.IO
Imports Microsoft.Win32

Module MainModule
    '   INITIAL CODING DATE: 3/1/99
    '

    Private Declare Function GetDiskFreeSpace Lib "kernel32" Alias "GetDiskFreeSpaceA" (ByVal lpRootPathName As String, ByRef lpSectorsPerCluster As Integer, ByRef lpBytesPerSector As Integer, ByRef lpNumberOfFreeClusters As Integer, ByRef lpTtoalNumberOfClusters As Integer) As Integer

    ''' <summary>
    ''' GetDiskFreeSpace writes its outputs into these fields ByRef, and retValue keeps the call's
    ''' return value.
    ''' </summary>
    Public Sectors, Bytes, freeClusters, totalClusters, retValue As Integer
    ''' <summary>
    ''' Size and free space of drive C in megabytes, as Main computes them. Double is used so the
    ''' byte product does not overflow.
    ''' </summary>
    Public DiskSize, FreeSpace As Double

    ''' <summary>
    ''' oCP carries the parameter queries in GetParameters. mCP is opened on port 2 only when
    ''' Tension 2 is enabled and that port exists.
    ''' </summary>
    Public oCP As New Rs232, mCP As New Rs232   'Declare new instance "oCP" of class Rs232
    ''' <summary>
    ''' Each form is created once, when the module is first used, and kept here. The same instance
    ''' is reused every time it is shown, so Main can set controls on forms before any of them is
    ''' displayed.
    ''' </summary>
    Public GetInput As New InputDataForm, SetLineSize As New LineSizeForm, CalibrateTension As New CalTensionForm, CalibrateTension2 As New CalTensionForm2, SetMMD As New MMDForm
    Public SetupMenu As New SetupButtonsForm, SetAlarms As New AlarmButtons, MainMenu As New MenuForm, CommMenu As New CommForm
    Public SetUnits As New unitsform, SetTensionScale As New ScaleForm, SetTensionScale2 As New ScaleForm2, TensionSettings As New TensionButtonForm, AutoCorrSettings As New DepthCorrForm
    Public Respond As New ResponseForm, Summary As New SummaryForm, MarkTable As New MarkTableForm, AlarmVolume As New VolumeForm, Alarm2Volume As New Volume2Form, EncoderStatus As New EncoderStatusForm
    Public Tension2Status As New Tension2StatusForm, Tension1Status As New Tension1StatusForm, CCLTable As New CCLTableForm, StretchParams As New StretchParamsForm
    ''' <summary>
    ''' Before the connect attempt, Main sets these to port 1, 38400 baud, 8 data bits, no parity
    ''' and one stop bit. SelParity and intStop hold text and number forms of the same parity and
    ''' stop-bit choices.
    ''' </summary>
    Public intCommPort, intBaud, intData As Integer, bytStop As Rs232.DataStopBit, bytParity As Rs232.DataParity, intStop As Integer, SelParity As String
    Public UNITS As String, MUnits As String, LastMUnits As String, DEPTH As String, LastDepth As String, TENSION As String, TENSION2 As String, LastTension As String, LastTension2 As String, SPEED As String, LastSpeed As String, ToolDirection As String, MMD As String
    Public DiffTenZero As Double, RealDepth As String
    ''' <summary>
    ''' DepthUnits is "F" or "M" and TensionUnits is "P" or "K". GetParametersCaller converts
    ''' several distance and tension values according to these codes, so the codes must be set
    ''' before those values are read. FileHandle and MMKFileHandle are file numbers from FreeFile,
    ''' and Main leaves both open in append mode.
    ''' </summary>
    Public FileHandle As Integer, MMKFileHandle As Integer, DATFileHandle As Integer, Mark As Single, DstringRead As String, MarkCCLstringRead As String, MarkDepth As String, CCLDepth As String, MarkSpacing As String, CCLSpacing As String, SurfaceAlarm As String, MaxDepthAlarm As String, TensionAlarm As String, TensionSD As String, DeltaTensionAlarm As String, DeltaTensionSD As String, SheaveFactor As String, WheelSize As String, EncoderPPR As String, SimSpeed As String, CCLOffset As Double, DisableMark As String, EnableMark As String, DepthUnits As String, TensionUnits As String, ToolWeight As String, MudWeight As String
    Public Encoder1Raw As String, Encoder2Raw As String, Offset As String, ActualStretch As String, CalculatedStretch As String, MarkCorrection As String, Shim As String, CCLDelay As String, Tension1Mode As String, Fullscale As String, Fullscale2 As String, HDRevLevel As String, ARevLevel As String, VoltsFullscale As String, Sensitivity2 As String
    Public DiffTension As Boolean, CorrToMarks As Boolean, CorrToTension As Boolean, CorrToWheel As Boolean, PipeCorrToTension As Boolean, UpdateData As Boolean, EncoderDir As Boolean, Encoder1Enabled As Boolean, Encoder2Enabled As Boolean, MMD_CCLnot As Boolean, DepthAlarmArmed As Boolean, MaxDepthAlarmArmed As Boolean, SurfaceShutdownArmed As Boolean, TimeDrive As Boolean, WriteBuffer() As Byte
    Public LineOther As Boolean, GroovedWheel As Boolean, StrongMarks As Boolean, SimulatorOn As Boolean, GainValue As Integer, AlarmMinorGainValue As Integer, AlarmMajorGainValue As Integer, MarkTableArray() As String, MarkTableIndex As Integer, CorrectedOut As Boolean, SurfaceShutdown As Boolean, SendSurfaceShutdown As Boolean, ProgramStart As Boolean, MinorMarkCounter As Double, MajorMarkCounter As Double, LastMinorMarks As Double
    Public impos As Double, gone As Double, runner As Double

    Public DepthMenu As New DepthForm, RawEncoder As New RawEncoderForm
    Public AboutMenu As New AboutForm, HelpMenu As New HelpForm
    Public ACMUlite As New ThinForm
    Public OScope As New Form1          'Developement Mode
    Public DoubleMarkEnable As New DblMarkEnableForm, MarkReset As New MarkResetForm, RelaySetting As New RelaySettingForm
    Public DriveSpace As New DriveSpaceForm

    Public MarkStatus As String = " ", LastMarkStatus As String = " ", CommandStatus As String = " "     'IXDEZA=0, MMK=1
    ''' <summary>
    ''' LogFileName and MMKLogFileName start out naming the fifth rotation slot. Main compares them
    ''' against that slot to detect a full rotation, then replaces them with the file it actually
    ''' opens.
    ''' </summary>
    Public SpeedCalculated As String = "", SpeedCounter As Double = 0, SpeedInterval As Double = 0, NumberOfMarks As Double = 0, LastNumberOfMarks As Double = 0, SimSpeedIncrement As Double = 2.5, LogFileName As String = "C:\ACMULOG5.TXT", DATFileName As String = "C:\IXDEZA.DAT", LogCounter As Double = 1, TestCounter As Double = 0, MMKLogFileName As String = "C:\MMKLOG5.TXT"
    ''' <summary>
    ''' Four entries, indexes 0 to 3. Main tests index 1 before opening port 2, so a False there
    ''' means no second tension channel even when the data file enables one.
    ''' </summary>
    Public mComs(3) As Boolean   'Store 1=True (Port Exists) or 0=False (Does Not Exists) here
    Public Response As Boolean = False, Com2PortOpen As Boolean = False, Tension2Enabled As Boolean = False, Tension1Enabled As Boolean = False, LampMinorBigIsOn As Boolean = False, CloseRelayOnMajorMarks As Boolean = True
    ''' <summary>
    ''' DCTriggerLevel starts at 800, which equals the default gain slider value 5 × 10 × 16.
    ''' SetDefaultParameters and Main use the same formula.
    ''' </summary>
    Public SliderValue As String = "", AlarmMinorSliderValue As String = "", AlarmMajorSliderValue As String = "", InTimer1Tick As Boolean = False, InTimer2Tick As Boolean = False, InAxSlider1 As Boolean = False, InTimer3Tick As Boolean = False, FirstTime As Boolean = True, RunScopeInTimer1 As Boolean = False, AskForDString As Boolean = True, ThresholdChanged As Boolean = False, Tension2AlarmArmed As Boolean = True, Tension2AlarmIsOn As Boolean = False, DCTriggerLevel As Integer = 800, MajorMarkEnable As Boolean = True, TestLamps As Boolean = False

    ''' <summary>
    ''' Entry point, marked STAThread as Windows Forms requires.
    ''' </summary>
    <STAThread()> _
    Sub Main()
        '   Program entry point
        Dim EmptySpace As String = " ", Result As String, FullName As String
        Dim enc As New System.Text.ASCIIEncoding()

        Dim retFD, DecAdjustment, FSNum As Integer

        ' These locals shadow the module-level fields with the same names. Assignments to them
        ' inside Main therefore leave the module-level DstringRead, MarkCCLstringRead and
        ' WriteBuffer untouched.
        Dim WriteVar As String, DstringRead As String, MarkCCLstringRead As String
        Dim WriteBuffer() As Byte

        ' The buffer holds two bytes: a space followed by a carriage return.
        WriteBuffer = enc.GetBytes(EmptySpace & Chr(13))
        '*****  WriteBuffer(0) is reserved for the address of the 24 bit microcontroller MCU

        If AppIsAlreadyRunning() Then
            ' The instance check runs before anything else, so a second copy never reaches the
            ' serial port or the log files. End stops the process at once, without starting the
            ' message loop.
            MessageBox.Show("Another Instance Of This Program Is Already Running!")
            End
        End If

        'Check Free Space On Drive

        Dim DriveName As String
        ' The free-space check only warns: the program keeps running below the limit, and a zero
        ' return from the call skips the check entirely.
        DriveName = "C:\"
        retValue = GetDiskFreeSpace(DriveName, Sectors, Bytes, freeClusters, totalClusters)

        If retValue > 0 Then

            ' Each factor is an Integer. Converting the first one to Double makes the whole
            ' product Double, so large drives cannot overflow it. Example: 8 sectors × 512 bytes ×
            ' 25,600 free clusters = 104,857,600 bytes.
            DiskSize = CDbl(Sectors) * Bytes * totalClusters
            FreeSpace = CDbl(Sectors) * Bytes * freeClusters

            ' Dividing by 1024 twice gives megabytes. 104,857,600 bytes becomes exactly 100, which
            ' is not below 100, so no warning appears.
            DiskSize = DiskSize / 1024 / 1024
            FreeSpace = FreeSpace / 1024 / 1024

            If (FreeSpace < 100) Then
                MessageBox.Show("Free Space On Drive C: Is < 100 MegaBytes! - Delete Old Log Files Soon!", "Hoistman Display Warning!", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If

        ProgramStart = True   'Decode "Cx" Parameters From Firmware EEprom Values! 

        CommMenu.Visible = False
        HDRevLevel = "1.10"
        AboutMenu.HDRevTextBox.Text = HDRevLevel
        ARevLevel = "1.00"
        AboutMenu.ARevTextBox.Text = ARevLevel

        ' The port settings are assigned before the form's load and connect handlers are called
        ' below.
        intCommPort = 1
        intBaud = 38400
        bytParity = Rs232.DataParity.Parity_None
        SelParity = "None"
        intData = 8
        bytStop = Rs232.DataStopBit.StopBit_1
        intStop = 1
        ' TimeDrive starts True and nothing in Main sets it False. A failed connect below
        ' therefore leaves it True, which is the mode the Catch message announces.
        TimeDrive = True         'Assume NO COM1 Port At Startup
        ' Defaults go in before any device or file read, so anything those reads fail to supply
        ' keeps these values.
        Call SetDefaultParameters()

        '   Attempt to OPEN CommPort

        CommMenu.CommForm_Load(Nothing, Nothing)
        ' The form's event handlers are called directly, with Nothing as sender and arguments. Any
        ' exception from the connect attempt is caught, and startup continues without the port.
        Try
            CommMenu.CommConnect_Click(Nothing, Nothing)
        Catch
            MessageBox.Show("Unable To Open Comm Port! Will Start In TimeDrive Mode")
        End Try

        ' Dir returns just the file name when the file exists and an empty string when it does
        ' not. "C:\" & Result therefore equals the full path exactly when the file is there.
        ' ACMULOG5 existing means every rotation slot is in use.
        Result = Dir("C:\ACMULOG5.TXT")       'Search for any IxdezaLog files
        FullName = "C:\" & Result
        ' Full rotation: each file moves down one slot by copying over the next lower name (1→0,
        ' 2→1, 3→2, 4→3, 5→4), and the old slot 0 content is lost. A missing slot gets a file with
        ' just a start line under its own name instead. Example: with only ACMULOG5 present, slots
        ' 1 to 3 become start-line-only files and slot 4 receives the old slot 5.
        If FullName = LogFileName Then 'Log file exists
            Result = Dir("C:\ACMULOG1.TXT")       'Search for any IxdezaLog files
            FullName = "C:\" & Result
            If FullName = "C:\ACMULOG1.TXT" Then 'Log file exists
                Try
                    FileCopy("C:\ACMULOG1.TXT", "C:\ACMULOG0.TXT")
                Catch
                    MsgBox("Error COPYing IXDEZA Log File")
                End Try
            Else
                Try
                    ' FreeFile returns an unused file number. Finally closes that number whether
                    ' or not the write succeeded.
                    FileHandle = FreeFile()
                    FileOpen(FileHandle, "C:\ACMULOG1.TXT", OpenMode.Output)
                    PrintLine(FileHandle, "IXDEZA Log Begins On: " & DateString & " At: " & TimeString & vbCrLf)
                Catch
                    MsgBox("Error Creating IXDEZA Log File")
                Finally
                    FileClose(FileHandle)
                End Try
            End If

            Result = Dir("C:\ACMULOG2.TXT")       'Search for any IxdezaLog files
            FullName = "C:\" & Result
            If FullName = "C:\ACMULOG2.TXT" Then 'Log file exists
                Try
                    FileCopy("C:\ACMULOG2.TXT", "C:\ACMULOG1.TXT")
                Catch
                    MsgBox("Error COPYing IXDEZA Log File")
                End Try
            Else
                Try
                    FileHandle = FreeFile()      'Get unused file number
                    FileOpen(FileHandle, "C:\ACMULOG2.TXT", OpenMode.Output)
                    PrintLine(FileHandle, "IXDEZA Log Begins On: " & DateString & " At: " & TimeString & vbCrLf)
                Catch
                    MsgBox("Error Creating IXDEZA Log File")
                Finally
                    FileClose(FileHandle)
                End Try
            End If

            Result = Dir("C:\ACMULOG3.TXT")       'Search for any IxdezaLog files
            FullName = "C:\" & Result
            If FullName = "C:\ACMULOG3.TXT" Then 'Log file exists
                Try
                    FileCopy("C:\ACMULOG3.TXT", "C:\ACMULOG2.TXT")
                Catch
                    MsgBox("Error COPYing IXDEZA Log File")
                End Try
            Else
                Try
                    FileHandle = FreeFile()      'Get unused file number
                    FileOpen(FileHandle, "C:\ACMULOG3.TXT", OpenMode.Output)
                    PrintLine(FileHandle, "IXDEZA Log Begins On: " & DateString & " At: " & TimeString & vbCrLf)
                Catch
                    MsgBox("Error Creating IXDEZA Log File")
                Finally
                    FileClose(FileHandle)
                End Try
            End If

            Result = Dir("C:\ACMULOG4.TXT")       'Search for any IxdezaLog files
            FullName = "C:\" & Result
            If FullName = "C:\ACMULOG4.TXT" Then 'Log file exists
                Try
                    FileCopy("C:\ACMULOG4.TXT", "C:\ACMULOG3.TXT")
                Catch
                    MsgBox("Error COPYing IXDEZA Log File")
                End Try
            Else
                Try
                    FileHandle = FreeFile()      'Get unused file number
                    FileOpen(FileHandle, "C:\ACMULOG4.TXT", OpenMode.Output)
                    PrintLine(FileHandle, "IXDEZA Log Begins On: " & DateString & " At: " & TimeString & vbCrLf)
                Catch
                    MsgBox("Error Creating IXDEZA Log File")
                Finally
                    FileClose(FileHandle)
                End Try
            End If
            ' This is the last step of the shift. ACMULOG5 stays in place and LogFileName still
            ' names it, so the header write below truncates it for this run.
            Try
                FileCopy("C:\ACMULOG5.TXT", "C:\ACMULOG4.TXT")
            Catch
                MsgBox("Error COPYing IXDEZA Log File")
            End Try
        Else
            ' Rotation not full: the new log goes in the slot after the highest existing one,
            ' checked from 4 down to 0. Example: with ACMULOG0 and ACMULOG1 present, slots 4, 3
            ' and 2 are not found and slot 1 is, so ACMULOG2 is chosen. Gaps below the highest
            ' slot are ignored, so with only ACMULOG3 present the choice is ACMULOG4. With no
            ' files at all it is ACMULOG0.
            Result = Dir("C:\ACMULOG4.TXT")       'Search for any IxdezaLog files
            FullName = "C:\" & Result
            If FullName = "C:\ACMULOG4.TXT" Then 'Log file exists
                LogFileName = "C:\ACMULOG5.TXT"
            Else
                Result = Dir("C:\ACMULOG3.TXT")       'Search for any IxdezaLog files
                FullName = "C:\" & Result
                If FullName = "C:\ACMULOG3.TXT" Then 'Log file exists
                    LogFileName = "C:\ACMULOG4.TXT"
                Else
                    Result = Dir("C:\ACMULOG2.TXT")       'Search for any IxdezaLog files
                    FullName = "C:\" & Result
                    If FullName = "C:\ACMULOG2.TXT" Then 'Log file exists
                        LogFileName = "C:\ACMULOG3.TXT"
                    Else
                        Result = Dir("C:\ACMULOG1.TXT")       'Search for any IxdezaLog files
                        FullName = "C:\" & Result
                        If FullName = "C:\ACMULOG1.TXT" Then 'Log file exists
                            LogFileName = "C:\ACMULOG2.TXT"
                        Else
                            Result = Dir("C:\ACMULOG0.TXT")       'Search for any IxdezaLog files
                            FullName = "C:\" & Result
                            If FullName = "C:\ACMULOG0.TXT" Then 'Log file exists
                                LogFileName = "C:\ACMULOG1.TXT"
                            Else
                                LogFileName = "C:\ACMULOG0.TXT"
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Try
            FileHandle = FreeFile()              'Get unused file number
            ' Output mode creates the file or empties an existing one, so the chosen slot always
            ' starts with a fresh header for this run.
            FileOpen(FileHandle, LogFileName, OpenMode.Output)
            PrintLine(FileHandle, " ")
            PrintLine(FileHandle, "Company Name _________________________________________________________________" & vbCrLf)
            PrintLine(FileHandle, " ")
            PrintLine(FileHandle, "Truck # ______________________________ Date _____________________" & vbCrLf)
            PrintLine(FileHandle, " ")
            PrintLine(FileHandle, "Location _________________________________________________________________" & vbCrLf)
            PrintLine(FileHandle, " ")
            PrintLine(FileHandle, "IXDEZA Log Begins On: " & DateString & " At: " & TimeString & vbCrLf)
            PrintLine(FileHandle, " ")
            PrintLine(FileHandle, "  TIME    SPEED  MARKDEPTH  TENSION1  TENSION2  ENCODERDEPTH")    'End of this day's "new" log entries header
            PrintLine(FileHandle, " ")
        Catch
            MsgBox("Error Creating IXDEZA Log File")
        Finally
            ' Finally closes the file and reopens it in append mode, so FileHandle stays open for
            ' the rest of the run even when the header write failed. An exception from this reopen
            ' is not caught here.
            FileClose(FileHandle)
            FileOpen(FileHandle, LogFileName, OpenMode.Append)
        End Try

        '**************************************************************************

        Result = Dir("C:\MMKLOG5.TXT")       'Search for any MMKLog files
        ' The MMK logs use the same rotation over MMKLOG0 to MMKLOG5 with MMKFileHandle. Their
        ' header is only the start line, with none of the blank form fields.
        FullName = "C:\" & Result
        ' As with the main log, MMKLOG5 being present means a full shift down by one slot, with
        ' start-line-only files created for any missing slots.
        If FullName = MMKLogFileName Then 'Log file exists
            Result = Dir("C:\MMKLOG1.TXT")       'Search for any MMKLog files
            FullName = "C:\" & Result
            If FullName = "C:\MMKLOG1.TXT" Then 'Log file exists
                Try
                    FileCopy("C:\MMKLOG1.TXT", "C:\MMKLOG0.TXT")
                Catch
                    MsgBox("Error COPYing MMK Log File")
                End Try
            Else
                Try
                    MMKFileHandle = FreeFile()
                    FileOpen(MMKFileHandle, "C:\MMKLOG1.TXT", OpenMode.Output)
                    PrintLine(MMKFileHandle, "MMK Log Begins On: " & DateString & " At: " & TimeString & vbCrLf)
                Catch
                    MsgBox("Error Creating MMK Log File")
                Finally
                    FileClose(MMKFileHandle)
                End Try
            End If

            Result = Dir("C:\MMKLOG2.TXT")       'Search for any MMKLog files
            FullName = "C:\" & Result
            If FullName = "C:\MMKLOG2.TXT" Then 'Log file exists
                Try
                    FileCopy("C:\MMKLOG2.TXT", "C:\MMKLOG1.TXT")
                Catch
                    MsgBox("Error COPYing MMK Log File")
                End Try
            Else
                Try
                    MMKFileHandle = FreeFile()      'Get unused file number
                    FileOpen(MMKFileHandle, "C:\MMKLOG2.TXT", OpenMode.Output)
                    PrintLine(MMKFileHandle, "MMK Log Begins On: " & DateString & " At: " & TimeString & vbCrLf)
                Catch
                    MsgBox("Error Creating MMK Log File")
                Finally
                    FileClose(MMKFileHandle)
                End Try
            End If

            Result = Dir("C:\MMKLOG3.TXT")       'Search for any MMKLog files
            FullName = "C:\" & Result
            If FullName = "C:\MMKLOG3.TXT" Then 'Log file exists
                Try
                    FileCopy("C:\MMKLOG3.TXT", "C:\MMKLOG2.TXT")
                Catch
                    MsgBox("Error COPYing MMK Log File")
                End Try
            Else
                Try
                    MMKFileHandle = FreeFile()      'Get unused file number
                    FileOpen(MMKFileHandle, "C:\MMKLOG3.TXT", OpenMode.Output)
                    PrintLine(MMKFileHandle, "MMK Log Begins On: " & DateString & " At: " & TimeString & vbCrLf)
                Catch
                    MsgBox("Error Creating MMK Log File")
                Finally
                    FileClose(MMKFileHandle)
                End Try
            End If

            Result = Dir("C:\MMKLOG4.TXT")       'Search for any MMKLog files
            FullName = "C:\" & Result
            If FullName = "C:\MMKLOG4.TXT" Then 'Log file exists
                Try
                    FileCopy("C:\MMKLOG4.TXT", "C:\MMKLOG3.TXT")
                Catch
                    MsgBox("Error COPYing MMK Log File")
                End Try
            Else
                Try
                    MMKFileHandle = FreeFile()      'Get unused file number
                    FileOpen(MMKFileHandle, "C:\MMKLOG4.TXT", OpenMode.Output)
                    PrintLine(MMKFileHandle, "MMK Log Begins On: " & DateString & " At: " & TimeString & vbCrLf)
                Catch
                    MsgBox("Error Creating MMK Log File")
                Finally
                    FileClose(MMKFileHandle)
                End Try
            End If
            Try
                FileCopy("C:\MMKLOG5.TXT", "C:\MMKLOG4.TXT")
            Catch
                MsgBox("Error COPYing MMK Log File")
            End Try
        Else
            ' Not full: the slot after the highest existing MMK log, checked from 4 down to 0, or
            ' MMKLOG0 when none exists.
            Result = Dir("C:\MMKLOG4.TXT")       'Search for any MMKLog files
            FullName = "C:\" & Result
            If FullName = "C:\MMKLOG4.TXT" Then 'Log file exists
                MMKLogFileName = "C:\MMKLOG5.TXT"
            Else
                Result = Dir("C:\MMKLOG3.TXT")       'Search for any MMKLog files
                FullName = "C:\" & Result
                If FullName = "C:\MMKLOG3.TXT" Then 'Log file exists
                    MMKLogFileName = "C:\MMKLOG4.TXT"
                Else
                    Result = Dir("C:\MMKLOG2.TXT")       'Search for any MMKLog files
                    FullName = "C:\" & Result
                    If FullName = "C:\MMKLOG2.TXT" Then 'Log file exists
                        MMKLogFileName = "C:\MMKLOG3.TXT"
                    Else
                        Result = Dir("C:\MMKLOG1.TXT")       'Search for any MMKLog files
                        FullName = "C:\" & Result
                        If FullName = "C:\MMKLOG1.TXT" Then 'Log file exists
                            MMKLogFileName = "C:\MMKLOG2.TXT"
                        Else
                            Result = Dir("C:\MMKLOG0.TXT")       'Search for any MMKLog files
                            FullName = "C:\" & Result
                            If FullName = "C:\MMKLOG0.TXT" Then 'Log file exists
                                MMKLogFileName = "C:\MMKLOG1.TXT"
                            Else
                                MMKLogFileName = "C:\MMKLOG0.TXT"
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Try
            MMKFileHandle = FreeFile()      'Get unused file number
            FileOpen(MMKFileHandle, MMKLogFileName, OpenMode.Output)
            PrintLine(MMKFileHandle, "MMK Log Begins On: " & DateString & " At: " & TimeString & vbCrLf)
        Catch
            MsgBox("Error Creating MMK Log File")
        Finally
            FileClose(MMKFileHandle)
            ' MMKFileHandle is left open in append mode for the rest of the run, even if writing
            ' the start line failed.
            FileOpen(MMKFileHandle, MMKLogFileName, OpenMode.Append)
        End Try

        '****************************************************************************

        'Read setup parameters from the firmware

        GetParametersCaller()

        'IXDEZA.DAT FILE Setup parameters - 
        'Tension 1 Scale, Tension 2 Scale, Alarm Minor SS, Alarm Major SS, Gain Slider, Trigger Threshold
        'Tension 2 Enabled, Tension 2 Fullscale, Tension 2 Sensitivity

        Result = Dir("C:\IXDEZA.DAT")       'Search for IXDEZA.DAT file
        ' Device parameters have already been read at this point. TensionUnits from the device
        ' therefore picks the slider ranges below, and values from this file override slider
        ' ranges the device reply set.
        FullName = "C:\" & Result
        If FullName = DATFileName Then 'DAT file exists
            ' Fields are read in a fixed order with Input, which takes comma- or line-delimited
            ' fields. Any failure jumps to the Catch, such as reaching the end of the file early
            ' or text that CDbl or CInt cannot convert. Settings applied up to that point stay,
            ' and the rest are skipped.
            Try
                DATFileHandle = FreeFile()      'Get unused file number
                FileOpen(DATFileHandle, DATFileName, OpenMode.Input)
                ' Tension 1 scale: "2000", "5000" and "10000" select those bar scales, and any
                ' other text selects 20000. In pounds the slider Max equals the scale. In
                ' kilograms it is roughly half: "5000" gives Max 2500 with TicEnd left at 5000,
                ' and the default gives Max 10000.
                Input(DATFileHandle, Result)                                 'Tension 1 Scale
                If Result = "2000" Then                                      'Set Bar Scale 0 - 2000 lbs
                    SetTensionScale.BarScale0_2000.Checked = True
                    If TensionUnits = "P" Then
                        OScope.AxSlider.TicMaxNumber = 2
                        OScope.AxSlider.TicLineNum = 10
                        OScope.AxSlider.Max = 2000
                        OScope.AxSlider.TicEnd = 2000
                    Else
                        OScope.AxSlider.TicMaxNumber = 1
                        OScope.AxSlider.TicLineNum = 10
                        OScope.AxSlider.Max = 1000
                        OScope.AxSlider.TicEnd = 1000
                    End If
                ElseIf Result = "5000" Then                                  'Set Bar Scale 0 - 5000 lbs
                    SetTensionScale.BarScale0_5000.Checked = True
                    If TensionUnits = "P" Then
                        OScope.AxSlider.TicMaxNumber = 5
                        OScope.AxSlider.TicLineNum = 10
                        OScope.AxSlider.Max = 5000
                        OScope.AxSlider.TicEnd = 5000
                    Else
                        OScope.AxSlider.TicMaxNumber = 5
                        OScope.AxSlider.TicLineNum = 20
                        OScope.AxSlider.Max = 2500
                        OScope.AxSlider.TicEnd = 5000
                    End If
                ElseIf Result = "10000" Then                                  'Set Bar Scale 0 - 10000 lbs
                    SetTensionScale.BarScale0_10000.Checked = True
                    If TensionUnits = "P" Then
                        OScope.AxSlider.TicMaxNumber = 10
                        OScope.AxSlider.TicLineNum = 20
                        OScope.AxSlider.Max = 10000
                        OScope.AxSlider.TicEnd = 10000
                    Else
                        OScope.AxSlider.TicMaxNumber = 10
                        OScope.AxSlider.TicLineNum = 20
                        OScope.AxSlider.Max = 5000
                        OScope.AxSlider.TicEnd = 10000
                    End If
                Else
                    SetTensionScale.BarScale0_20000.Checked = True            'Default Scale 0 - 20000 lbs
                    If TensionUnits = "P" Then
                        OScope.AxSlider.TicMaxNumber = 20
                        OScope.AxSlider.TicLineNum = 20
                        OScope.AxSlider.Max = 20000
                        OScope.AxSlider.TicEnd = 20000
                    Else
                        OScope.AxSlider.TicMaxNumber = 10
                        OScope.AxSlider.TicLineNum = 20
                        OScope.AxSlider.Max = 10000
                        OScope.AxSlider.TicEnd = 10000
                    End If
                End If
                ' Tension 2 uses the same mapping, applied to the second slider and its scale
                ' form.
                Input(DATFileHandle, Result)                                        'Tension 2 Scale
                If Result = "2000" Then                                             'Set Tension 2 Bar Scale 0 - 2000 lbs
                    SetTensionScale2.BarScale0_2000.Checked = True
                    If TensionUnits = "P" Then
                        OScope.AxSlider2.TicMaxNumber = 2
                        OScope.AxSlider2.TicLineNum = 10
                        OScope.AxSlider2.Max = 2000
                        OScope.AxSlider2.TicEnd = 2000
                    Else
                        OScope.AxSlider2.TicMaxNumber = 1
                        OScope.AxSlider2.TicLineNum = 10
                        OScope.AxSlider2.Max = 1000
                        OScope.AxSlider2.TicEnd = 1000
                    End If
                ElseIf Result = "5000" Then                                         'Set Tension 2 Bar Scale 0 - 5000 lbs
                    SetTensionScale2.BarScale0_5000.Checked = True
                    If TensionUnits = "P" Then
                        OScope.AxSlider2.TicMaxNumber = 5
                        OScope.AxSlider2.TicLineNum = 10
                        OScope.AxSlider2.Max = 5000
                        OScope.AxSlider2.TicEnd = 5000
                    Else
                        OScope.AxSlider2.TicMaxNumber = 5
                        OScope.AxSlider2.TicLineNum = 20
                        OScope.AxSlider2.Max = 2500
                        OScope.AxSlider2.TicEnd = 5000
                    End If
                ElseIf Result = "10000" Then                                        'Set Tension 2 Bar Scale 0 - 10000 lbs
                    SetTensionScale2.BarScale0_10000.Checked = True
                    If TensionUnits = "P" Then
                        OScope.AxSlider2.TicMaxNumber = 10
                        OScope.AxSlider2.TicLineNum = 20
                        OScope.AxSlider2.Max = 10000
                        OScope.AxSlider2.TicEnd = 10000
                    Else
                        OScope.AxSlider2.TicMaxNumber = 10
                        OScope.AxSlider2.TicLineNum = 20
                        OScope.AxSlider2.Max = 5000
                        OScope.AxSlider2.TicEnd = 10000
                    End If
                Else
                    SetTensionScale2.BarScale0_20000.Checked = True            'Default Tension 2 Scale 0 - 20000 lbs
                    If TensionUnits = "P" Then
                        OScope.AxSlider2.TicMaxNumber = 20
                        OScope.AxSlider2.TicLineNum = 20
                        OScope.AxSlider2.Max = 20000
                        OScope.AxSlider2.TicEnd = 20000
                    Else
                        OScope.AxSlider2.TicMaxNumber = 10
                        OScope.AxSlider2.TicLineNum = 20
                        OScope.AxSlider2.Max = 10000
                        OScope.AxSlider2.TicEnd = 10000
                    End If
                End If
                Input(DATFileHandle, Result)                                        'Alarm Minor SS
                ' Example: a slider value of 3.3 gives 3.3 × 12.7 = 41.91, which the implicit
                ' conversion to Integer rounds to 42. Str then Trim gives "42" without the leading
                ' space Str puts before non-negative numbers.
                AlarmVolume.AxSlider2.Value = CDbl(Result)
                AlarmMinorGainValue = AlarmVolume.AxSlider2.Value * 12.7        'Convert Slider Value to Number of Minor Steps
                AlarmMinorSliderValue = Str(AlarmMinorGainValue).Trim         'Make a String

                Input(DATFileHandle, Result)                                        'Alarm Major SS
                Alarm2Volume.AxSlider2.Value = CDbl(Result)
                AlarmMajorGainValue = Alarm2Volume.AxSlider2.Value * 12.7       'Convert Slider Value to Number of Minor Steps
                AlarmMajorSliderValue = Str(AlarmMajorGainValue).Trim          'Make a String

                Input(DATFileHandle, Result)                                        'GainSliderValue
                ' Example: a stored 5 gives GainValue 50 and DCTriggerLevel 800, the same as the
                ' defaults, and 4.2 gives 42 and 672. The trigger value goes to the scroll bar,
                ' the trigger display and the label together so they agree. A value outside the
                ' scroll bar's range makes the assignment throw into the Catch.
                OScope.AxSlider1.Value = CDbl(Result)
                GainValue = CInt(OScope.AxSlider1.Value * 10)   'Convert Slider Value to Number of Steps
                SliderValue = Str(GainValue).Trim               'Make a String

                DCTriggerLevel = GainValue * 16
                OScope.HScrollBar1.Value = DCTriggerLevel
                OScope.DisplayTrigger.NewTriggerValue = DCTriggerLevel
                OScope.Label2.Text = DCTriggerLevel

                ' This field is read only to move past it; its value is not used.
                Input(DATFileHandle, Result)                                        'TriggerThreshold

                ' Only "1" enables Tension 2 here, and any other number calls DisableTension2.
                ' Non-numeric text throws from CInt into the Catch.
                Input(DATFileHandle, Result)                                            'Tension 2 Enabled
                If CInt(Result) = 1 Then
                    Tension2Enabled = True                                              'Enable Tension 2
                    Tension2Status.Tension2TextBox.Text = "Enabled"
                    OScope.TensionLabel2.Text = "Tension 2 Enabled"
                    OScope.TensionLabel2.ForeColor = System.Drawing.Color.Black
                    OScope.AxSlider2.Visible = True
                    OScope.TensionBox2.Visible = True
                Else
                    Tension2Status.DisableTension2()
                End If
                ' CInt then Str and Trim normalise the text, for example "6500.4" becomes "6500".
                ' CInt rounds halves to the even number.
                Input(DATFileHandle, Result)                                            'Tension 2 Fullscale
                Fullscale2 = Result
                FSNum = CInt(Fullscale2)
                Fullscale2 = Str(FSNum).Trim
                ' The sensitivity stays as trimmed text. It is scaled by 1000 only when it is sent
                ' to the port.
                Input(DATFileHandle, Result)                                            'Tension 2 Sensitivity
                Sensitivity2 = Result.Trim
            Catch
                MsgBox("Error Opening IXDEZA Data File")
            Finally
                FileClose(DATFileHandle)
            End Try
        End If
        ' Port 2 is opened only when the data file enabled Tension 2 and mComs(1) reports the port
        ' present. Either failure calls DisableTension2 and leaves Com2PortOpen False, so the
        ' setup block below is skipped.
        If Tension2Enabled Then
            If mComs(1) Then                                        'Does the second comport physically exist?
                Try
                    ' Opens port 2 at 38400 baud, 8 data bits, no parity and one stop bit. The
                    ' last argument, 1024, is passed as it stands.
                    mCP.Open(2, 38400, 8, Rs232.DataParity.Parity_None, Rs232.DataStopBit.StopBit_1, 1024)
                    Com2PortOpen = True
                Catch
                    MessageBox.Show("Error Opening Comm Port 2")
                    Tension2Status.DisableTension2()
                End Try
            Else
                MessageBox.Show("COM2 Port NON-EXISTENT - NO Tension 2 Information!")
                Tension2Status.DisableTension2()
            End If
        End If

        If Com2PortOpen = True Then
            ' The fullscale is sent as five zero-padded digits followed by "f". For example, 6500
            ' becomes "06500f" and 20000 stays "20000f". Values of 100000 or more go out unpadded
            ' with more digits.
            FSNum = CInt(Fullscale2)
            Fullscale2 = Str(FSNum).Trim               'Convert fullscale to string
            If FSNum < 10 Then
                WriteVar = "0000" & Fullscale2
            ElseIf FSNum < 100 Then
                WriteVar = "000" & Fullscale2
            ElseIf FSNum < 1000 Then
                WriteVar = "00" & Fullscale2
            ElseIf FSNum < 10000 Then
                WriteVar = "0" & Fullscale2
            Else
                WriteVar = Fullscale2
            End If
            mCP.ClearBothBuffers()
            mCP.WriteStringToPort(WriteVar + "f")                'Write SET fullscale to board with a <LF>

            'Wait for Response
            Try
                ' This empty loop drains the reply one byte at a time until Read returns -1. An
                ' exception from Read also ends the loop and is ignored.
                Do
                Loop While mCP.Read(1) <> -1                 'Read until <LF> acknowledge
            Catch Ex As Exception
            End Try

            mCP.ClearBothBuffers()
            mCP.WriteStringToPort("F")                   'Write "F" to Input Held
            ' "F" asks for the stored fullscale, and five characters are expected back. The
            ' comparison uses Val, so "06500" matches "6500". A reply of any other length skips
            ' the check silently, and a mismatch only warns; nothing is resent.
            retFD = mCP.Read(5)                          'Get back version of form "\nXXXXO"
            If retFD = 5 Then                            'Yes - process "good" data
                DstringRead = mCP.InputStreamString         'Fetch data out of port
                mCP.ClearBothBuffers()
                WriteVar = Mid(DstringRead, 1, 5)        'Extract Fullscale data

                If Val(WriteVar) <> Val(Fullscale2) Then
                    MessageBox.Show("Tension 2 Fullscale does NOT match - Re-enter value!")
                End If
            End If

            ' The sensitivity goes out in thousandths, so "2" becomes 2000. Str puts a leading
            ' space before non-negative numbers, so the text written is " 2000s".
            DecAdjustment = Val(Sensitivity2) * 1000
            mCP.ClearBothBuffers()
            mCP.WriteStringToPort(Str(DecAdjustment) + "s")            'Write SET Sensitivity to board - Really only last four bytes

            'Wait for Response

            Try
                Do
                Loop While mCP.Read(1) <> -1     'Read until <LF> acknowledge
            Catch Ex As Exception
            End Try

            mCP.ClearBothBuffers()
            mCP.WriteStringToPort("S")                           'Write "S" to Input Held
            ' The four characters read back, divided by 1000, must equal the stored sensitivity:
            ' "2000" gives 2, which matches "2". As with the fullscale, a short reply skips the
            ' check and a mismatch only warns.
            retFD = mCP.Read(4)                                  'Get back version of form "\nXXXX^M"
            If retFD = 4 Then                                    'Yes - process "good" data
                DstringRead = mCP.InputStreamString                 'Fetch data out of port
                mCP.ClearBothBuffers()
                MarkCCLstringRead = Mid(DstringRead, 1, 4)                'Extract Sensitivity data

                If (Val(MarkCCLstringRead) / 1000 <> Val(Sensitivity2)) Then
                    MessageBox.Show("Tension 2 Sensitivity does NOT match - Re-enter value!")
                End If
            End If             'End of checking Sensitivity value

        End If     'End of Com2PortOpen = True

        ' The handler is called directly, with Nothing as sender and arguments, as the last setup
        ' step before the interface starts.
        CommMenu.TimeDriveButton_Click(Nothing, Nothing)

        ' Runs the message loop with OScope as the main form. Main returns, and the program ends,
        ' when that form closes.
        Application.Run(OScope)
    End Sub

    ''' <summary>
    ''' Reads each setup value from the device through GetParameters, but only when CommMenu reports
    ''' the port open; otherwise every value keeps its default. Each value gets up to MaxCounter
    ''' (10) tries and moves on after the first reply that is not "-1". The order matters: CF sets
    ''' Encoder1Enabled before CN picks the depth labels, CN sets DepthUnits before CI, CK, CB and
    ''' CV convert feet to meters, and CO sets TensionUnits before CC converts pounds to kilograms.
    ''' </summary>
    Sub GetParametersCaller()

        'Read setup parameters from the firmware

        Dim ParamVariable As String = "", PgmCounter As Integer = 0, MaxCounter As Integer = 10

        If CommMenu.CommPortOpen = True Then

            ' Replies are stored as text exactly as received. Nothing checks their length or range
            ' first.
            Do
                ParamVariable = GetParameters("CA", 4)      'Variable // Wheel
                If ParamVariable <> "-1" Then SheaveFactor = ParamVariable
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ' Any reply other than "1", including a failed "-1", marks encoder 1 disabled on
                ' that try. Ten failures therefore leave it disabled.
                ParamVariable = GetParameters("CF", 1)      'Encoder 1 Enabled
                If ParamVariable = "1" Then
                    Encoder1Enabled = True
                    EncoderStatus.Encoder1TextBox.Text = "Enabled"
                Else
                    Encoder1Enabled = False
                    EncoderStatus.Encoder1TextBox.Text = "Disabled"
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ' A "-1" reply changes nothing, so if all tries fail DisableMark keeps the "100Ft"
                ' set in SetDefaultParameters.
                ParamVariable = GetParameters("CJ", 1)      'Disable Mark distance
                ' Codes 0 to 4 map to fixed distances, and any other reply that is not "-1"
                ' selects "50Ft".
                If ParamVariable = "0" Then
                    DisableMark = "100Ft"
                    SetMMD.OffMarkBox.Text = DisableMark
                ElseIf ParamVariable = "1" Then
                    DisableMark = "50Mt"
                    SetMMD.OffMarkBox.Text = DisableMark
                ElseIf ParamVariable = "2" Then
                    DisableMark = "20Mt"
                    SetMMD.OffMarkBox.Text = DisableMark
                ElseIf ParamVariable = "3" Then
                    DisableMark = "10Mt"
                    SetMMD.OffMarkBox.Text = DisableMark
                ElseIf ParamVariable = "4" Then
                    DisableMark = "25Mt"
                    SetMMD.OffMarkBox.Text = DisableMark
                ElseIf ParamVariable <> "-1" Then
                    DisableMark = "50Ft"
                    SetMMD.OffMarkBox.Text = DisableMark
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ' Any reply other than "1" selects meters. A "-1" reply changes nothing, so if all
                ' ten tries fail the feet default stays.
                ParamVariable = GetParameters("CN", 1)      'Current Length Unit
                If ParamVariable = "1" Then
                    DepthUnits = "F"
                    ' The depth label depends on Encoder1Enabled, which is why CF is read before
                    ' CN.
                    If Encoder1Enabled Then
                        OScope.DepthLabel.Text = "ENCODER DEPTH (feet)"
                    Else
                        OScope.DepthLabel.Text = "MARK DEPTH (feet)"
                    End If
                    OScope.LineSpeedLabel.Text = "SPEED  (fpm)"
                    SetUnits.FeetButton.Checked = True       'Change the highlight on Setup Units menu
                ElseIf ParamVariable <> "-1" Then
                    DepthUnits = "M"
                    If Encoder1Enabled Then
                        OScope.DepthLabel.Text = "ENCODER DEPTH (meters)"
                    Else
                        OScope.DepthLabel.Text = "MARK DEPTH (meters)"
                    End If
                    OScope.LineSpeedLabel.Text = "SPEED  (mpm)"
                    SetUnits.MetersButton1.Checked = True    'Change the highlight on Setup Units menu
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do  'Get and Convert the size of the wheels to decimal for display.
                ParamVariable = GetParameters("CI", 6)     'Wheel Size
                If ParamVariable <> "-1" Then
                    If DepthUnits = "M" Then
                        ' Feet to meters: 2 ft gives 0.6096. It is formatted as ".6096" because
                        ' the pattern has no digit before the point, which matches the meter
                        ' default in SetDefaultParameters.
                        WheelSize = Format(Val(ParamVariable) * 0.3048, ".0000")
                    Else
                        WheelSize = ParamVariable
                    End If
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do  'Get and Convert the Enabled Depth distance to feet and meters
                ParamVariable = GetParameters("CK", 3)     'Max Mark Spacing Enabled
                If ParamVariable <> "-1" Then
                    If DepthUnits = "M" Then
                        ' Example: 5 ft gives 1.524, which is stored as "1.52".
                        EnableMark = Format(Val(ParamVariable) * 0.3048, ".00")
                    Else
                        EnableMark = ParamVariable
                    End If
                    SetMMD.OnMarkBox.Text = EnableMark
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ParamVariable = GetParameters("CL", 4)      'EncoderPPR
                If ParamVariable <> "-1" Then
                    EncoderPPR = ParamVariable
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ParamVariable = GetParameters("CM", 1)      'Encoder Dir
                If ParamVariable <> "-1" Then
                    ' A reply of 0 sets EncoderDir True and any other number sets it False. Val of
                    ' non-numeric text is 0, so such text also gives True.
                    If Val(ParamVariable) = 0 Then
                        EncoderDir = True
                    Else
                        EncoderDir = False
                    End If
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do  'Get and Convert the Surface Alarm distance to feet and meters
                ParamVariable = GetParameters("CB", 3)      'Surface Alarm
                If ParamVariable <> "-1" Then
                    If DepthUnits = "M" Then
                        ' Math.Round rounds halves to even, and Str adds a leading space. For
                        ' example, 100 ft gives 30.48, which rounds to 30 and is stored as " 30".
                        SurfaceAlarm = Str(Math.Round(Val(ParamVariable) * 0.3048))
                    Else
                        SurfaceAlarm = ParamVariable
                    End If
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ParamVariable = GetParameters("CO", 1)      'Tension Units
                ' Only "0" switches to kilograms and resets both tension sliders to a 10000 range;
                ' any other reply leaves pounds. The data file read in Main can later override
                ' these slider ranges.
                If ParamVariable = "0" Then
                    TensionUnits = "K"
                    OScope.TensionUnitsLabel.Text = "TENSION BAR (X1000 Kgs)"
                    SetUnits.KGButton.Checked = True        'Change the highlight on Setup Units menu
                    OScope.AxSlider.TicMaxNumber = 10
                    OScope.AxSlider.TicLineNum = 20
                    OScope.AxSlider.Max = 10000
                    OScope.AxSlider.TicEnd = 10000

                    OScope.AxSlider2.TicMaxNumber = 10
                    OScope.AxSlider2.TicLineNum = 20
                    OScope.AxSlider2.Max = 10000
                    OScope.AxSlider2.TicEnd = 10000
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do  'Get and Convert the TensionAlarm distance to Kgs and Lbs
                ParamVariable = GetParameters("CC", 5)      'Tension Alarm
                If ParamVariable <> "-1" Then
                    If TensionUnits = "K" Then
                        ' 2400 lb × 0.4535924 = 1088.62, which rounds to 1089 and is stored as "
                        ' 1089" with Str's leading space.
                        TensionAlarm = Str(Math.Round(Val(ParamVariable) * 0.4535924))
                    Else
                        TensionAlarm = ParamVariable
                    End If
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do  'Get and Convert the Max depth to feet and meters
                ParamVariable = GetParameters("CV", 5)      'Max Depth Alarm
                If ParamVariable <> "-1" Then
                    If DepthUnits = "M" Then
                        ' 30000 ft gives exactly 9144, which is stored as " 9144".
                        MaxDepthAlarm = Str(Math.Round(Val(ParamVariable) * 0.3048))
                    Else
                        MaxDepthAlarm = ParamVariable
                    End If
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ParamVariable = GetParameters("CY", 1)      'Tension 1 Mode
                ' Only "1" and "2" change the mode. Any other reply still ends the loop, and the
                ' defaults are kept.
                If ParamVariable = "1" Then         ' Differential Mode
                    Tension1Mode = "1"
                    Tension1Status.DiffRadioButton.Checked = True       'Flip the text to the correct status
                    TensionSettings.VoltsFullscaleButton.Enabled = True
                ElseIf ParamVariable = "2" Then                             'MA Mode
                    Tension1Mode = "2"
                    Tension1Status.MARadioButton.Checked = True       'Flip the text to the correct status
                    TensionSettings.VoltsFullscaleButton.Enabled = False
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ParamVariable = GetParameters("C$", 7)      'Shim
                If ParamVariable <> "-1" Then
                    Shim = ParamVariable
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ParamVariable = GetParameters("C#", 1)      'Marks Type 1 Strong, 0 Weak
                ' Only "1" selects strong marks. A "0" reply ends the loop and leaves the
                ' weak-marks default.
                If ParamVariable = "1" Then
                    StrongMarks = True
                    SetMMD.StrongMarksRadioButton.Checked = True        'Set the radio button on the menu page
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ParamVariable = GetParameters("C~", 5)      'Read ARev level in firmware
                ' Replaces the revision text that Main put in the About box.
                If ParamVariable <> "-1" Then
                    ARevLevel = ParamVariable
                    AboutMenu.ARevTextBox.Text = ARevLevel
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ParamVariable = GetParameters("C?", 1)      'Tension 1 Enabled
                ' Only "1" enables tension 1; other replies leave it disabled as the defaults set
                ' it.
                If ParamVariable = "1" Then
                    Tension1Enabled = True
                    Tension1Status.Tension1TextBox.Text = "Enabled"
                    OScope.TensionLabel.Text = "Tension 1 Enabled"
                    OScope.TensionLabel.ForeColor = System.Drawing.Color.Black
                    OScope.AxSlider.Visible = True
                    OScope.TensionBox.Visible = True
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ParamVariable = GetParameters("C!", 7)      'Tension 1 Fullscale
                If ParamVariable <> "-1" Then
                    Fullscale = ParamVariable
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ParamVariable = GetParameters("C@", 1)      'Major Mark Enable
                ' A "-1" reply changes nothing, so ten failed tries leave major marks enabled as
                ' SetDefaultParameters set them.
                If ParamVariable = "1" Then
                    MajorMarkEnable = True
                    DoubleMarkEnable.MajorMarkEnableTextBox.Text = "Enabled"
                    OScope.MajorMarkDisabledLabel.Visible = False
                ElseIf ParamVariable <> "-1" Then
                    MajorMarkEnable = False
                    DoubleMarkEnable.MajorMarkEnableTextBox.Text = "Disabled"
                    OScope.MajorMarkDisabledLabel.Visible = True
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ParamVariable = GetParameters("C=", 7)      'VoltsFullscale
                If ParamVariable <> "-1" Then
                    VoltsFullscale = ParamVariable
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            PgmCounter = 0
            Do
                ParamVariable = GetParameters("C+", 1)      'CloseRelayOnMajorMarks
                ' A "-1" reply changes nothing, so ten failed tries leave the relay closing on
                ' major marks only as SetDefaultParameters set it.
                If ParamVariable = "1" Then
                    CloseRelayOnMajorMarks = True
                    RelaySetting.CloseRelayOnTextBox.Text = "Major Marks Only"
                ElseIf ParamVariable <> "-1" Then
                    CloseRelayOnMajorMarks = False
                    RelaySetting.CloseRelayOnTextBox.Text = "All Marks"
                End If
                PgmCounter = PgmCounter + 1
            Loop Until (PgmCounter = MaxCounter) Or (ParamVariable <> "-1")

            ' Clears anything left from the last reply, so later traffic on oCP starts with empty
            ' buffers.
            oCP.ClearBothBuffers()  'Flush any unwanted bytes in the input buffer

        End If
    End Sub

    ''' <summary>
    ''' Sends one query and returns the reply as text, or "-1" when nothing came back. It first
    ''' spins through 400,000 iterations of an empty counter loop, a delay whose length depends on
    ''' the machine. It then clears both buffers so an old reply cannot be taken for this one.
    ''' Read's return count is ignored and whatever InputStreamString holds is returned, so a reply
    ''' shorter than BytesToRead still counts. A device that actually sends "-1" cannot be told
    ''' apart from no reply.
    ''' </summary>
    Function GetParameters(ByVal Command As String, ByVal BytesToRead As Integer) As String
        Dim Timer As Long, WorkVar As String, DataString As String, StartString As String
        Dim WriteBuf() As Byte
        WorkVar = ""
        StartString = ""
        DataString = ""
        Timer = 1
        Do
            Timer = Timer + 1
        Loop Until Timer > 400000
        oCP.ClearBothBuffers()
        Dim enc As New System.Text.ASCIIEncoding()
        ' The command goes out in ASCII followed by a carriage return; for example, "CA" is sent
        ' as the three bytes C, A and CR.
        WriteBuf = enc.GetBytes(Command & Chr(13))
        Try
            oCP.WriteToPort(WriteBuf)
        Catch ex As System.Exception
            ' A failed write only shows a message; the read below still runs.
            MessageBox.Show("Unable To Send Cx Command To Comm Port!")
        End Try
        ' Read errors are swallowed and leave WorkVar empty, which turns into the "-1" result.
        Try
            oCP.Read(BytesToRead)
            WorkVar = oCP.InputStreamString
        Catch ex As System.Exception
        End Try
        If WorkVar <> "" Then Return WorkVar        'Check for zero length string - lost comm
        Return "-1"
    End Function

    ''' <summary>
    ''' Puts every setting, counter and related control back to its built-in value. Main calls it
    ''' before opening the port and before reading the device or the data file, so any value those
    ''' steps fail to supply keeps what is set here.
    ''' </summary>
    Sub SetDefaultParameters()

        MinorMarkCounter = 0
        MajorMarkCounter = 0
        LastMinorMarks = 0
        DEPTH = "0"
        LastDepth = "0"
        SPEED = "0"
        LastSpeed = "0"
        TENSION = "0"
        TENSION2 = "0"
        LastTension = "0"
        LastTension2 = "0"
        MMD = ""
        SimSpeed = "0"
        CCLDepth = "0"
        MarkSpacing = ""
        CCLSpacing = ""
        CCLDelay = "0.0"
        MMD_CCLnot = True
        OScope.MinorMarkTextBox.Text = ""
        OScope.MajorMarkTextBox.Text = ""
        OScope.DoubleMarkButton.Visible = False
        MajorMarkEnable = True                    'Major Marks Are Enabled
        DoubleMarkEnable.MajorMarkEnableTextBox.Text = "Enabled"
        OScope.MajorMarkDisabledLabel.Visible = False
        CloseRelayOnMajorMarks = True   'Relay Closes On Major Marks Only
        RelaySetting.CloseRelayOnTextBox.Text = "Major Marks Only"
        DiffTenZero = 0
        DiffTension = True
        ' Units are fixed to feet and pounds here, so the If blocks below take their feet and
        ' pound branches. The other branches hold the same values converted, for example 100 ft to
        ' 30.5 m and 2400 lb to 1089 kg.
        DepthUnits = "F"
        MUnits = "F"
        LastMUnits = MUnits
        TensionUnits = "P"
        OScope.DepthLabel.Text = "MARK DEPTH (feet)"
        OScope.LineSpeedLabel.Text = "SPEED  (fpm)"
        OScope.TensionUnitsLabel.Text = "TENSION BAR (X1000 Lbs)"
        SetTensionScale.BarScale0_20000.Checked = True   'Initialize unit to be wired for 20000 lb fullscale
        SetTensionScale2.BarScale0_10000.Checked = True   'Initialize unit to be wired for 10000 lb fullscale
        SetLineSize.Button7_16.Checked = True
        LineOther = False
        DepthAlarmArmed = False   'Depth minor alarm is DISENABLED
        MaxDepthAlarmArmed = True  'Depth major alarm is ENABLED
        SurfaceShutdownArmed = False  'Surface shutdown is DISENABLED
        SimulatorOn = False

        VoltsFullscale = "4"           '4 volts
        Sensitivity2 = "2"             '0.002 CPV

        If DepthUnits = "F" Then
            CCLOffset = 0
            EnableMark = "5"
            SurfaceAlarm = "100"
            MaxDepthAlarm = "30000"
            MudWeight = "8.3"
            WheelSize = "2.0000"

        Else
            CCLOffset = 0
            EnableMark = "1.5"
            SurfaceAlarm = "30.5"
            MaxDepthAlarm = "9144"
            MudWeight = "994.56"
            WheelSize = ".6096"
        End If
        If TensionUnits = "P" Then
            TensionAlarm = "2400"
            TensionSD = "19999"
            DeltaTensionAlarm = "500"
            DeltaTensionSD = "5000"
            ToolWeight = "1000"
            Fullscale = "20000"
            Fullscale2 = "6500"
        Else
            TensionAlarm = "1089"
            TensionSD = "9071"
            DeltaTensionAlarm = "227"
            DeltaTensionSD = "2268"
            ToolWeight = "454"
            Fullscale = "9071.84"
            Fullscale2 = "2948.00"
        End If
        SetMMD.OnMarkBox.Text = EnableMark

        DisableMark = "100Ft"
        OScope.LampGroupBox.Visible = False   'Disable lamps on main screen
        OScope.LampGroupBox2.Visible = False
        OScope.LampGroupBox3.Visible = False
        SetMMD.OffMarkBox.Text = DisableMark
        MarkDepth = ""
        Mark = 1
        LampMinorBigIsOn = False
        CorrToMarks = False                      'Auto-correct is DISENABLED
        AutoCorrSettings.MMDCorrText.Text = "Disabled"
        CorrToTension = False                       'Auto-correct is DISENABLED
        AutoCorrSettings.StrCorrText.Text = "Disabled"
        CorrToWheel = False
        PipeCorrToTension = False                  'Auto-correct is DISENABLED
        AutoCorrSettings.PipeStrCorrText.Text = "Disabled"
        Encoder1Enabled = False
        EncoderStatus.Encoder1TextBox.Text = "Disabled"
        Encoder2Enabled = False
        CorrectedOut = True                   'Brings TUCMCorrected input to HH
        SurfaceShutdown = False
        SendSurfaceShutdown = False                  'Used to set the state of S/S when on/off pressed
        GroovedWheel = False                  'Wheel is NOT grooved
        SetLineSize.GroovedWheelTextBox.Text = "NO"
        Com2PortOpen = False                 ' The second serial port is not open or not present
        ' Com2PortOpen is cleared and Tension 2 is reset together, so port 2 starts closed until
        ' Main opens it.
        Tension2Status.DisableTension2()        'Initialize Tension2Enabled to No
        Tension1Enabled = False               'Initialize Tension1Enabled to No
        Tension1Status.Tension1TextBox.Text = "Disabled"
        OScope.TensionLabel.Text = "Tension 1 Disabled"
        OScope.TensionLabel.ForeColor = System.Drawing.Color.Red
        OScope.AxSlider.Visible = False
        OScope.TensionBox.Visible = False
        SheaveFactor = "1.00"
        EncoderPPR = "1200"
        EncoderDir = True
        Shim = "0.00"
        StrongMarks = False        'Weak Mark Polarity
        SetMMD.WeakMarksRadioButton.Checked = True
        Tension1Mode = "1"
        Tension1Status.DiffRadioButton.Checked = True
        TensionSettings.VoltsFullscaleButton.Enabled = True

        ' Both tension sliders start with a 20000 range. The CO reply and the data file read in
        ' Main can change this later.
        OScope.AxSlider.TicMaxNumber = 20
        OScope.AxSlider.TicLineNum = 20
        OScope.AxSlider.Max = 20000
        OScope.AxSlider.TicEnd = 20000

        OScope.AxSlider2.TicMaxNumber = 20
        OScope.AxSlider2.TicLineNum = 20
        OScope.AxSlider2.Max = 20000
        OScope.AxSlider2.TicEnd = 20000

        ' A slider value of 5 gives GainValue 50 and DCTriggerLevel 800, matching the field's
        ' initial value.
        OScope.AxSlider1.Value = 5          'Set the slider's starting value
        OScope.AxSlider1.Value = 5          'Set the slider's starting value

        GainValue = CInt(OScope.AxSlider1.Value * 10)    'Convert Slider Value to Number of Steps
        DCTriggerLevel = GainValue * 16                 'Calculate starting DC trigger level value
        SliderValue = Str(GainValue).Trim                'Make a String

        ' 3.3 × 12.7 = 41.91, which becomes 42 on assignment to Integer and is stored as "42". The
        ' major alarm below uses the same numbers.
        AlarmVolume.AxSlider2.Value = 3.3               'Initial setting
        AlarmMinorGainValue = AlarmVolume.AxSlider2.Value * 12.7       'Convert Slider Value to Number of Minor Steps
        AlarmMinorSliderValue = Str(AlarmMinorGainValue).Trim         'Make a String

        Alarm2Volume.AxSlider2.Value = 3.3              'Initial setting
        AlarmMajorGainValue = Alarm2Volume.AxSlider2.Value * 12.7       'Convert Slider Value to Number of Minor Steps
        AlarmMajorSliderValue = Str(AlarmMajorGainValue).Trim         'Make a String

        ' The mark table is cut back to a single empty entry at index 0, and MarkTableIndex is
        ' left at 1 so the next entry goes into slot 1.
        MarkTableIndex = 0    'Clear the auto-correct DIM String Array of all MMD's
        ReDim MarkTableArray(MarkTableIndex)    'Reset the array length
        MarkTableArray(MarkTableIndex) = ""
        MarkTableIndex = MarkTableIndex + 1

    End Sub

    ''' <summary>
    ''' Counts running processes that share the name of this executable's main module, without its
    ''' extension. The current process is one of them, so a count above one means another copy is
    ''' running. Any exception returns False so startup continues. When the count is one, the
    ''' function ends without a Return and yields the default False.
    ''' </summary>
    Function AppIsAlreadyRunning() As Boolean
        Try
            Dim fullProcessName, processName As String
            fullProcessName = Process.GetCurrentProcess.MainModule.ModuleName
            processName = Path.GetFileNameWithoutExtension(fullProcessName)
            If Process.GetProcessesByName(processName).Length > 1 Then
                Return True
            End If
        Catch ex As System.Exception
            Return False
        End Try
    End Function
End Module       'End of MainModule
