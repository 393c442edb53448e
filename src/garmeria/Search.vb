Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Namespace garmeria
Public Class Search


    ''' <summary>
    ''' Windows CE kernel call from CoreDll.dll; ReturnPPCSerial uses it with the HAL device-ID
    ''' control code.
    ''' </summary>
    Public Declare Function KernelIoControl Lib "CoreDll.dll" ( _
         ByVal dwIoControlCode As Integer, _
         ByVal lpInBuf As IntPtr, _
         ByVal nInBufSize As Integer, _
         ByVal lpOutBuf() As Byte, _
         ByVal nOutBufSize As Integer, _
         ByRef lpBytesReturned As Integer) As Boolean

    Private Const HIGHWAY_MAIN_KEY As String = "0001100101110011"
    Private Const HIGHWAY_KEY_NO As String = "101100101000"
    Private Const HIGHWAY_KEY_ALOW As String = "10101101"

    Private Const HIGHWAY_KEY_ALOW_NOTUSE As String = "10101101"
    Private Const HIGHWAY_KEY_ALOW_USE As String = "01010010"
    Private Const HIGHWAY_KEY_ALOW_TIME As String = "11111111"
    Private Const HIGHWAY_KEY_TIME As Integer = 50

    ''' <summary>
    ''' Standard Win32 error codes checked after a failed KernelIoControl call.
    ''' </summary>
    Private Const ERROR_NOT_SUPPORTED As Integer = 50
    Private Const ERROR_INSUFFICIENT_BUFFER As Integer = 122

    Private Shared IOCTL_HAL_GET_DEVICEID As Integer
    Private Shared METHOD_BUFFERED As Integer = 0
    Private Shared FILE_ANY_ACCESS As Integer = 0
    Private Shared FILE_DEVICE_HAL As Integer = 257
    ''' <summary>
    ''' Packs the control code with the device type shifted left 16, access left 14, function 21
    ''' left 2, and the method. Here 257*65536 + 84 gives 16842836.
    ''' </summary>
    Shared Sub New()
        IOCTL_HAL_GET_DEVICEID = (FILE_DEVICE_HAL * 65536) Or (FILE_ANY_ACCESS * 16384) Or (21 * 4) Or METHOD_BUFFERED
    End Sub

    ''' <summary>
    ''' Asks the HAL for the device ID, growing the buffer when told it is too small. It then
    ''' hex-encodes every second byte of the preset and platform ID parts.
    ''' </summary>
    Private Function ReturnPPCSerial() As String
        Dim DeviceIDMarshalled(19) As Byte ' declare buffers
        Dim IsBufferSet As Boolean
        Dim BytesReturned As Integer
        Dim lpInBuf As IntPtr = IntPtr.Zero
        Dim nInBufSize As Integer = 0
        Dim nOutBufSize As Integer = DeviceIDMarshalled.Length
        Dim rethr As Boolean

        IsBufferSet = False

        ' The first four bytes carry the buffer size into the call; on ERROR_INSUFFICIENT_BUFFER
        ' they come back holding the size needed.
        BitConverter.GetBytes(nOutBufSize).CopyTo(DeviceIDMarshalled, 0)

        BytesReturned = 0

        Do While Not IsBufferSet

            rethr = KernelIoControl(IOCTL_HAL_GET_DEVICEID,
                   lpInBuf, nInBufSize,
                   DeviceIDMarshalled, nOutBufSize,
                   BytesReturned)

            If rethr Then

                IsBufferSet = True

            Else

                Dim lasterr As Integer = Marshal.GetLastWin32Error

                Select Case lasterr

                    Case ERROR_NOT_SUPPORTED

                        ' If the call left the header offsets zero, both loops below run no
                        ' iterations and an empty string is returned.
                        Exit Do

                    Case ERROR_INSUFFICIENT_BUFFER

                        nOutBufSize = BitConverter.ToInt32(DeviceIDMarshalled, 0)
                        ' ReDim with an upper bound of nOutBufSize gives one byte more than asked.
                        ' The size is written back into the first four bytes before the retry.
                        ReDim DeviceIDMarshalled(nOutBufSize)
                        BitConverter.GetBytes(nOutBufSize).CopyTo(DeviceIDMarshalled, 0)

                    Case Else

                End Select

            End If
        Loop

        ' After the size field, the header holds offset and size pairs for the preset ID and the
        ' platform ID, each a 32-bit integer.
        Dim dwPresetIDOffset As Integer = BitConverter.ToInt32(DeviceIDMarshalled, 4)
        Dim dwPresetIDSize As Integer = BitConverter.ToInt32(DeviceIDMarshalled, 8)
        Dim dwPlatformIDOffset As Integer = BitConverter.ToInt32(DeviceIDMarshalled, 12)
        Dim dwPlatformIDSize As Integer = BitConverter.ToInt32(DeviceIDMarshalled, 16)

        Dim result As New System.Text.StringBuilder

        ' Step 2 reads every second byte, and each is written as two uppercase hex digits, so byte
        ' 10 becomes "0A".
        For i As Integer = dwPresetIDOffset To dwPresetIDOffset + dwPresetIDSize - 1 Step 2

            result.Append(String.Format("{0:X2}", DeviceIDMarshalled(i)))

        Next

        For i As Integer = dwPlatformIDOffset To dwPlatformIDOffset + dwPlatformIDSize - 1 Step 2

            result.Append(String.Format("{0:X2}", DeviceIDMarshalled(i)))

        Next

        Return result.ToString()
    End Function

    Public Event startevent()


    ''' <summary>
    ''' On first run, creates the key under Registry.Users holding the device serial, a marker and a
    ''' count of 1. Returns True at once if the marker equals HIGHWAY_KEY_ALOW_USE. Otherwise it
    ''' returns True and adds one while the count is at most 50. Past that it shows a message,
    ''' raises startevent and returns False, so a count of 50 passes and becomes 51, and the next
    ''' call fails.
    ''' </summary>
    Public Function CheckCon() As Boolean
        Checkcon = False
        Dim XuLieHao As String
        Dim cInitKey As Microsoft.Win32.RegistryKey
        ' The key is opened writable because the count is updated in place below.
        cInitKey = Microsoft.Win32.Registry.Users.OpenSubKey(HIGHWAY_MAIN_KEY, True)
        If cInitKey Is Nothing Then
            XuLieHao = ReturnPPCSerial()
            cInitKey = Registry.Users.CreateSubKey(HIGHWAY_MAIN_KEY)
            cInitKey.SetValue(HIGHWAY_KEY_NO, XuLieHao)
            ' The marker is stored as HIGHWAY_KEY_ALOW's own value, the same string as
            ' HIGHWAY_KEY_ALOW_NOTUSE, so a fresh key never takes the early True branch.
            cInitKey.SetValue(HIGHWAY_KEY_ALOW, HIGHWAY_KEY_ALOW)
            cInitKey.SetValue(HIGHWAY_KEY_ALOW_TIME, 1)
        End If
        If cInitKey.GetValue(HIGHWAY_KEY_ALOW) = HIGHWAY_KEY_ALOW_USE Then
            Return True
        ElseIf cInitKey.GetValue(HIGHWAY_KEY_ALOW_TIME) <= HIGHWAY_KEY_TIME Then
            cInitKey.SetValue(HIGHWAY_KEY_ALOW_TIME, cInitKey.GetValue(HIGHWAY_KEY_ALOW_TIME) + 1)
            Return True
        Else
            MsgBox("你只能使用限制功能，请注册", MsgBoxStyle.Critical)
            RaiseEvent startevent()
            Return False
        End If
    End Function

End Class
End Namespace
