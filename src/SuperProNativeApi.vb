' Declares the managed entry points for the native sx32w.dll library through platform invoke, so
' the rest of the program can call its exported RNBOspro functions. Each declaration has an empty
' body. The runtime binds it to the export named in EntryPoint, and ExactSpelling stops it from
' trying suffixed names. All but two imports take a caller-owned byte array as their first
' argument, passed as a pointer to its first element. Whatever the library writes into that array
' is therefore visible to the caller, and passing the same array again hands it back. Results come
' back as 16-bit status values, with further outputs written through ByRef parameters or
' caller-supplied byte buffers.
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.CompilerServices

''' <summary>
''' Friend scope keeps these raw imports visible only inside this assembly. SetLastError on each one
''' lets the caller read the Win32 error left by the native call with Marshal.GetLastWin32Error
''' right after it returns.
''' </summary>
Friend Class SuperProNativeApi
	''' <summary>
	''' apiPacketSize reaches the library as a pointer to a 32-bit value it can both read and
	''' overwrite. The packet array must already be allocated by the caller, since the library
	''' receives only its address and no length.
	''' </summary>
	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproFormatPacket", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproFormatPacket(ByVal packet() As Byte, ByRef apiPacketSize As Integer) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproInitialize", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproInitialize(ByVal packet() As Byte) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproGetFullStatus", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproGetFullStatus(ByVal packet() As Byte) As System.Int16
	End Function

	''' <summary>
	''' The four version parts come back through separate ByRef Byte parameters, each marshaled as a
	''' pointer to a single byte. Callers read them after the call, not from the Int16 return value.
	''' </summary>
	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproGetVersion", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproGetVersion(ByVal packet() As Byte, ByRef majVersion As Byte, ByRef minVersion As Byte, ByRef revision As Byte, ByRef osDrvrType As Byte) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproGetKeyType", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproGetKeyType(ByVal packet() As Byte, ByRef keyFamily As Integer, ByRef keyFormFactor As Integer, ByRef memorySize As Integer) As System.Int16
	End Function


	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproFindFirstUnit", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproFindFirstUnit(ByVal packet() As Byte, ByVal developerID As Integer) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproFindNextUnit", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproFindNextUnit(ByVal packet() As Byte) As System.Int16
	End Function

	''' <summary>
	''' Read takes the address as a 32-bit Integer and writes the result into data through a
	''' pointer. Write, Overwrite and Activate take the address as a 16-bit Short, so an address
	''' passed to them must fit in -32768 to 32767.
	''' </summary>
	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproRead", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproRead(ByVal packet() As Byte, ByVal address As Integer, ByRef data As Integer) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproExtendedRead", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproExtendedRead(ByVal packet() As Byte, ByVal address As Integer, ByRef data As Integer, ByRef accessCode As Byte) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproWrite", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproWrite(ByVal packet() As Byte, ByVal writePassword As Integer, ByVal address As Short, ByVal data As Integer, ByVal accessCode As Byte) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproOverwrite", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproOverwrite(ByVal packet() As Byte, ByVal writePassword As Integer, ByVal OverwritePassword1 As Integer, ByVal OverwritePassword2 As Integer, ByVal address As Short, ByVal datum As Integer, ByVal accessCode As Byte) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproDecrement", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproDecrement(ByVal packet() As Byte, ByVal writePassword As Integer, ByVal address As Integer) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproActivate", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproActivate(ByVal packet() As Byte, ByVal writePassword As Integer, ByVal applicationPassword1 As Integer, ByVal applicationPassword2 As Integer, ByVal address As Short) As System.Int16
	End Function

	''' <summary>
	''' queryString and response are passed as raw byte pointers with no size other than the Short
	''' length, so the caller sizes the response array. response32 is a VB Long, which is 64 bits,
	''' so it reaches the library as a pointer to an eight-byte value.
	''' </summary>
	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproQuery", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproQuery(ByVal packet() As Byte, ByVal address As Short, ByVal queryString() As Byte, ByVal response() As Byte, ByRef response32 As Long, ByVal length As Short) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproGetHardLimit", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproGetHardLimit(ByVal packet() As Byte, ByRef hardlimit As Integer) As System.Int16
	End Function

	''' <summary>
	''' Unlike SetContactServer, this import writes the server name into a caller-allocated byte
	''' array whose capacity is passed in bufferSize. Turning those bytes into text is left to the
	''' caller.
	''' </summary>
	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproGetContactServer", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproGetContactServer(ByVal packet() As Byte, ByVal serverName() As Byte, ByVal bufferSize As Integer) As System.Int16
	End Function

	''' <summary>
	''' VBByRefStr copies the VB String into an ANSI buffer for the call and copies any changes the
	''' library makes back into serverName afterwards.
	''' </summary>
	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproSetContactServer", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproSetContactServer(ByVal packet() As Byte, <MarshalAs(UnmanagedType.VBByRefStr)> ByRef serverName As String) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproGetSubLicense", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproGetSubLicense(ByVal packet() As Byte, ByVal cellAddress As Short) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproSetProtocol", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproSetProtocol(ByVal packet() As Byte, ByVal protocolFlag As Short) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproSetHeartBeat", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproSetHeartBeat(ByVal packet() As Byte, ByVal heartbeat As Integer) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproReleaseLicense", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproReleaseLicense(ByVal packet() As Byte, ByVal cellAddress As Short, ByRef numOfLic As Integer) As System.Int16
	End Function

	''' <summary>
	''' This is one of the two imports that take no packet. serverBuffer receives the results, and
	''' numOfServers is a ByRef Short, passed as a pointer to a 16-bit count.
	''' </summary>
	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproEnumServer", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproEnumServer(ByVal enumflag As Integer, ByVal developerID As Integer, ByVal serverBuffer() As Byte, ByRef numOfServers As Short) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproSetSharedLicense", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproSetSharedLicense(ByVal packet() As Byte, ByVal shareMainLic As Short, ByVal shareSubLic As Short) As System.Int16
	End Function

	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproGetKeyInfo", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproGetKeyInfo(ByVal packet() As Byte, ByVal developerID As Integer, ByVal keyIndex As Short, ByVal keyBuffer() As Byte) As System.Int16
	End Function

	''' <summary>
	''' Cleanup takes no arguments and is the only import whose return is not Int16. Its native
	''' 32-bit return value is read as the VariantType enum, whose underlying type is Integer.
	''' </summary>
	<DllImport("sx32w.dll", CharSet:=CharSet.Ansi, EntryPoint:="RNBOsproCleanup", ExactSpelling:=True, setLastError:=True)> _
	Public Shared Function RNBOsproCleanup() As VariantType
	End Function

End Class
