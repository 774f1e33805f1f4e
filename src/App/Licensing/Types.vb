Imports System.Runtime.InteropServices

Namespace App.Licensing

''' <summary>
''' The states that the activation value in the registry can hold.
''' </summary>
Friend Enum BuildInfo
    A
    Initial
    Reset
End Enum

Friend Enum LicenseMode
    a
    NewInstall
End Enum

''' <summary>
''' The SMART command that DriveProbe sends (the input block of SMART_SEND_DRIVE_COMMAND and
''' SMART_RCV_DRIVE_DATA): the buffer size, the eight IDE registers and the drive number.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=1, Size:=33)>
Friend Structure DriveCommand
    Friend propertyID As Integer
    Friend queryType As Byte
    Friend mfgHrs As Byte
    Friend index As Byte
    Friend dBuffer As Byte
    Friend hStart As Byte
    Friend lBuffer As Byte
    Friend revision As Byte
    Friend reserved As Byte
    Friend dStart As Byte
End Structure

''' <summary>
''' The identify block as DriveProbe reads it, from byte 19 of the output buffer: the serial
''' number (productID) and the model (product).
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=1, CharSet:=CharSet.Ansi)>
Friend Structure DriveIdentity
    <MarshalAs(UnmanagedType.ByValArray, SizeConst:=17)> Private lead As Byte()
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=20)> Friend productID As String
    <MarshalAs(UnmanagedType.ByValArray, SizeConst:=14)> Private gap As Byte()
    <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=40)> Friend product As String
End Structure

''' <summary>
''' The answer of SMART_GET_VERSION; busType is the IDE device map.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=1, Size:=24)>
Friend Structure DriveStatusBuffer
    Friend version As Byte
    Friend revision As Byte
    Friend reserved As Byte
    Friend busType As Byte
    Friend capabilities As Integer
End Structure

''' <summary>
''' The answer of SMART_SEND_DRIVE_COMMAND: the buffer size and the driver status.
''' </summary>
<StructLayout(LayoutKind.Sequential, Pack:=1, Size:=17)>
Friend Structure SmartStatusBuffer
    Friend bufferSize As Integer
End Structure

End Namespace
