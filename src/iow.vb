''' <summary>
''' Globals shared by the tray program and its windows, and the calls into the IO-Warrior library
''' iowkit (iowkit.dll on Windows, libiowkit.so elsewhere).
''' </summary>
Module iow

    Public Const IOW24 As Integer = &H1501

    ' Column 0 = code to send, 1 = function text, 2 = IR key "A / B", 3 = hardware key or knob.
    Public IR_Code(3, 511) As String

    Public FN_Start As String = ""
    ''' <summary>
    ''' Flags kept as CheckState; mc1.ini stores them as "start_OK: 1" and the tests read them back
    ''' as Checked.
    ''' </summary>
    Public start_OK As CheckState
    Public stopp_OK As CheckState
    Public beep_on As CheckState
    Public log_off As CheckState
    ''' <summary>
    ''' Tests show it read from "WHF:" in mc1.ini, held to 1 to 5 and shown in a NumericUpDown,
    ''' whose Value is Decimal too.
    ''' </summary>
    Public whf As Decimal

    Public dateipfad, ini_datei, log_datei, ir_ini_datei As String

    Public ExterneAnwendung As New Process

    Public iowHandles(15) As Integer
    Public numIows As Integer
    Public data(7) As Byte
    Public data_IR(7) As Byte
    Public Res As Integer
    Public IOW24_Serial As String = ""
    Public IOW24_Version As String = ""

    Public taste_ram(10) As Integer
    Public Butt_regler As Boolean
    Public dklick As Integer
    Public tim As Long

    Public RC5_Klartext(255) As String
    Public IR_Zähler As Integer
    Public ir_zeile As Integer

    Public Declare Function IowKitOpenDevice Lib "iowkit" () As Integer
    Public Declare Sub IowKitCloseDevice Lib "iowkit" (ByVal iowHandle As Integer)
    Public Declare Function IowKitGetNumDevs Lib "iowkit" () As Integer
    Public Declare Function IowKitGetDeviceHandle Lib "iowkit" (ByVal numDevice As Integer) As Integer
    Public Declare Function IowKitGetSerialNumber Lib "iowkit" (ByVal iowHandle As Integer, ByRef serialNumber As Byte) As Integer
    Public Declare Function IowKitGetRevision Lib "iowkit" (ByVal iowHandle As Integer) As Integer
    Public Declare Function IowKitGetProductId Lib "iowkit" (ByVal iowHandle As Integer) As Integer
    ''' <summary>
    ''' ByRef As Byte hands the library the address of the element passed, so callers pass the first
    ''' element of a buffer such as data(0) and a length no larger than the array.
    ''' </summary>
    Public Declare Function IowKitWrite Lib "iowkit" (ByVal iowHandle As Integer, ByVal numPipe As Integer, ByRef buffer As Byte, ByVal length As Integer) As Integer
    Public Declare Function IowKitReadNonBlocking Lib "iowkit" (ByVal iowHandle As Integer, ByVal numPipe As Integer, ByRef buffer As Byte, ByVal length As Integer) As Integer

End Module
