Option Strict Off
Option Explicit On
Imports System.Text
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Namespace 公路计算程序
''' <summary>
''' Holds the trial-use check used by HighWay.UpDate and the device serial it stores.
''' </summary>
Public Class Search

    ''' <summary>
    '''  开始按钮事件
    ''' </summary>
    ''' <remarks></remarks>
    Public Event startevent()


    ' Imports the method as a DLL entry point.
    Declare Function KernelIoControl Lib "CoreDll.dll" (ByVal dwIoControlCode As Int32, ByVal lpInBuf As IntPtr, _
    ByVal nInBufSize As Int32, ByVal lpOutBuf() As Byte, _
    ByVal nOutBufSize As Int32, _
    ByRef lpBytesReturned As Int32) _
    As Boolean

    ' The IOCTL for retrieving device information.  See the OEM_IOCTL_HAL.h
    ' header provided with the Smart Device SDKs for more information.
    Shared METHOD_BUFFERED As Int32 = 0
    Shared FILE_ANY_ACCESS As Int32 = 0
    Shared FILE_DEVICE_HAL As Int32 = 257
    ''' <summary>
    ''' The terms do not share bits, so the Or works as a sum: 257*65536 + 21*4 = 16842752 + 84 =
    ''' 16842836.
    ''' </summary>
    Shared IOCTL_HAL_GET_DEVICEID As Int32 = _
    (FILE_DEVICE_HAL * 65536 Or FILE_ANY_ACCESS * 16384 Or 21 * 4 Or METHOD_BUFFERED)


    '===============================================================================
    '注册类
    '-------------------------------------------------------------------------------

    Private Const HIGHWAY_MAIN_KEY = "0001100101110011"
    Private Const HIGHWAY_KEY_NO = "101100101000"
    Private Const HIGHWAY_KEY_ALOW = "10101101"
    Private Const HIGHWAY_KEY_ALOW_NOTUSE = "10101101"      '注册
    Private Const HIGHWAY_KEY_ALOW_USE = "01010010"         '限制
    Private Const HIGHWAY_KEY_ALOW_TIME = "11111111"       '次数
    ''' <summary>
    ''' A new key starts the count at 1, and a check passes while the stored count is 50 or less.
    ''' That gives 50 passing checks, and the 51st fails.
    ''' </summary>
    Private Const HIGHWAY_KEY_TIME = 50                     '次数
    ' Defined in winerror.h
    Const ERROR_NOT_SUPPORTED As Int32 = 50
    Const ERROR_INSUFFICIENT_BUFFER As Int32 = 122

    ''' <summary>
    '''  获取机器的序列号
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ReturnPPCSerial() As String


        Dim iBytesReturned As Int32
        Dim iErr As Int32
        Dim iIdx As Int32
        Dim iNumRetries As Int32

        Dim bIoctlResult As Boolean
        Dim bPropertyRetrieved As Boolean


        ' The OUTBUF contains the OEM_DEVICE_ID structure plus 20 bytes.
        ' The methodology is to create a 20 (arbitrary) element array of bytes,
        ' and copy that to the end of a new OEM_DEVICE_ID structure
        ' to form the output buffer.  You will need to make sure that you
        ' use the correct values for the DeviceIdOffset and DeviceIdSize elements
        ' (you could modify this to obtain other elements of the structure).
        Dim baOutBuf(19) As Byte 'Array of bytes to build the outbut buffer
        ' The first four bytes of the buffer carry its size. They are written before the first
        ' call and again after every resize.
        bPropertyRetrieved = False


        Dim iOutputSize As Int32
        iOutputSize = baOutBuf.Length ' Initial guess at output size
        System.BitConverter.GetBytes(iOutputSize).CopyTo(baOutBuf, 0)

        ' In an infinite 'while' loop, we will call KernelIoControl with
        ' each pass adjusting the output size to whatever was returned
        ' for required output size if the original guess was incorrect.

        iNumRetries = 0

        ' The loop ends only when the call succeeds.
        While (Not (bPropertyRetrieved))
            bIoctlResult = KernelIoControl(IOCTL_HAL_GET_DEVICEID, IntPtr.Zero, 0, _
                baOutBuf, iOutputSize, iBytesReturned)

            If bIoctlResult Then
                ' Ioctl succeeded, OUTBUF should contain the OEM_DEVICE_ID struct
                bPropertyRetrieved = True
            Else
                iErr = Marshal.GetLastWin32Error()

                Select Case iErr
                    Case ERROR_NOT_SUPPORTED
                        ' The requested property is not supported

                    Case ERROR_INSUFFICIENT_BUFFER
                        ' OUTPUT buffer was not large enough.  The val in
                        ' OUTPUT buffer[0] should be the correct value.
                        ' We should only need to retry once
                        iOutputSize = System.BitConverter.ToInt32(baOutBuf, 0)
                        ' ReDim takes an upper bound, so the new array holds iOutputSize + 1
                        ' bytes.
                        ReDim baOutBuf(iOutputSize)
                        System.BitConverter.GetBytes(iOutputSize).CopyTo(baOutBuf, 0)
                End Select
            End If
        End While

        ' Successfully retrieved the DeviceId
        ' We now know enough about the OEM_DEVICE_ID struct and the
        ' specific presentation of the values for our application,
        ' to marshall out the offsets for the ID as well as the Prefix

        Dim dwPreOff As Int32
        Dim dwPreSize As Int32
        Dim dwSerOff As Int32
        Dim dwSerSize As Int32

        ' Grab the offsets and sizes of the Prefix and Serial elements
        ' from the returned output struct (OEM_DEVICE_ID)
        dwPreOff = BitConverter.ToInt32(baOutBuf, 4)
        ' Offsets 4 to 16 hold the prefix and serial offsets and sizes, which follow the size
        ' field at 0.
        dwPreSize = BitConverter.ToInt32(baOutBuf, 8)
        dwSerOff = BitConverter.ToInt32(baOutBuf, 12)
        dwSerSize = BitConverter.ToInt32(baOutBuf, 16)

        ' Retrieve the device id string into a Byte array and return it as String
        Dim sbRet As New StringBuilder()
        ' Step 2 takes every second byte in each range, and each byte is written as two hex
        ' digits.
        For iIdx = dwPreOff To dwPreOff + dwPreSize - 1 Step 2
            sbRet.Append(String.Format("{0:X2}", baOutBuf(iIdx)))
        Next
        For iIdx = dwSerOff To dwSerOff + dwSerSize - 1 Step 2
            sbRet.Append(String.Format("{0:X2}", baOutBuf(iIdx)))

        Next

        Return sbRet.ToString()
    End Function

    ''' <summary>
    ''' 检查是否注册过
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CheckCon() As Boolean
        Dim checkresult As Boolean = False
        Dim keystr As String
        ' The key is opened writable because the use counter is updated on each check.
        Dim objRegKey As RegistryKey = Registry.Users.OpenSubKey(HIGHWAY_MAIN_KEY, True)
        If (objRegKey Is Nothing) Then

            ' On first run the device serial is stored and the count starts at 1 under the limited
            ' flag value.
            keystr = ReturnPPCSerial()
            objRegKey = Registry.Users.CreateSubKey(HIGHWAY_MAIN_KEY)
            objRegKey.SetValue(HIGHWAY_KEY_NO, keystr)
            objRegKey.SetValue(HIGHWAY_KEY_ALOW, HIGHWAY_KEY_ALOW_NOTUSE)
            objRegKey.SetValue(HIGHWAY_KEY_ALOW_TIME, 1)
        End If
        ' Only the value HIGHWAY_KEY_ALOW_USE skips counting. Any other value, including the one
        ' written on first run, goes through the counter.
        If (objRegKey.GetValue(HIGHWAY_KEY_ALOW) = HIGHWAY_KEY_ALOW_USE) Then
            checkresult = True
        ElseIf (objRegKey.GetValue(HIGHWAY_KEY_ALOW_TIME) <= HIGHWAY_KEY_TIME) Then
            ' The counter is raised only on a passing trial check, so failed checks do not move
            ' it.
            objRegKey.SetValue(HIGHWAY_KEY_ALOW_TIME, objRegKey.GetValue(HIGHWAY_KEY_ALOW_TIME) + 1)
            checkresult = True
        Else
            MsgBox("你只能使用限制功能，请注册", MsgBoxStyle.Critical)
            ' After the message, startevent lets listeners react to the refused start.
            RaiseEvent startevent()
            checkresult = False
        End If
        Return checkresult
    End Function
End Class
End Namespace
