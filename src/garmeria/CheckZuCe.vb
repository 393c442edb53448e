Option Explicit On

Namespace garmeria
Friend Class CheckZuCe

    Private Declare Function GetSystemDirectory Lib "kernel32" Alias _
              "GetSystemDirectoryA" (ByVal lpBuffer As String, _
              ByVal nSize As Long) As Long

    ''' <summary>
    ''' Serves both as the subkey name under CurrentUser that mirrors the stored file and as the
    ''' initial value of ZuCeMa set in the constructor.
    ''' </summary>
    Private Const HIGHWAY_MAIN_KEY As String = "0001100101110011"
    Private Const HIGHWAY_KEY_NO As String = "101100101000"
    Private Const HIGHWAY_KEY_ALOW As String = "10101101"

    Private Const HIGHWAY_KEY_ALOW_NOTUSE As String = "10101101"
    Private Const HIGHWAY_KEY_ALOW_USE As String = "01010010"
    Private Const HIGHWAY_KEY_ALOW_TIME As String = "11111111"
    Private Const HIGHWAY_KEY_USE_MODE As String = "11101001"

    ''' <summary>
    ''' CheckMe lets a call pass while SiYongCiSu is at most this value and then adds one, so
    ''' starting from 1 the counters 1 through 50 pass and 51 is the first that fails.
    ''' </summary>
    Private Const HIGHWAY_KEY_TIME As Integer = 50
    ''' <summary>
    ''' GetSerialName uses the disk model when ZuCeFangSi equals USE_HARD_DISK_REG; any other value,
    ''' including USE_USB_DISK_REG, makes it look for a USB drive first.
    ''' </summary>
    Private Const USE_HARD_DISK_REG As String = "UHDR"
    Private Const USE_USB_DISK_REG As String = "UUDR"


    Private marFileName As String
    ''' <summary>
    ''' Counter persisted by SaveMe; CompareXuLieAndZuCeMa also sets it to 51 after a successful
    ''' match.
    ''' </summary>
    Private marSiYongcisu As Integer
    Private marXuLieHao As String
    Private marZuCeMa As String
    Private marzucefangsi As String

    ''' <summary>
    ''' GetSerialName raises this when USB mode finds no USB drive or the WMI query throws, and uses
    ''' the disk model in its place.
    ''' </summary>
    Public Event NoUsbDiskOnSystem()


    ''' <summary>
    ''' Builds a 16-character string from a drive identity: ZuCeFangSi chooses the source, then each
    ''' character is kept, zeroed or mapped to a hex digit. CompareXuLieAndZuCeMa derives its
    ''' expected code from this result, so changing either the source or the mapping changes which
    ''' codes are accepted.
    ''' </summary>
    Friend Function GetSerialName() As String
        Dim stemp As String = ""
        If Me.ZuCeFangSi = USE_HARD_DISK_REG Then
            stemp = IDEName()
        Else

            Try
                Dim search As New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive")

                Dim find As Boolean = False
                ' Only the first drive whose InterfaceType is USB is used, and the appended suffix
                ' keeps the string non-empty even when the parsed serial is empty.
                For Each queryObj As System.Management.ManagementObject In search.Get()
                    Dim strID As String = queryObj("InterfaceType").ToString
                    If strID = "USB" Then
                        stemp = parseSerialFromDeviceID(queryObj("PNPDeviceID").ToString) + "AAA_BBB_CCC"
                        find = True
                        Exit For
                    End If
                Next

                If Not find Then
                    stemp = IDEName()
                    RaiseEvent NoUsbDiskOnSystem()

                End If
            Catch ex As Exception
                stemp = IDEName()
                RaiseEvent NoUsbDiskOnSystem()
            End Try

        End If


        ' Doubling repeats the identity until it is longer than 32 characters, so positions 1
        ' through 16 below always exist. A 10-character model becomes 20 and then 40 characters.
        ' The loop ends because both sources yield at least the fallback literal.
        While stemp.Length <= 32
            stemp = stemp + stemp
        End While
        Dim sjiami As String = ""
        Dim i As Integer
        Dim j As Integer
        ' Reads zero-based positions 1 through 16, so the first character never contributes
        ' directly. Codes of 70 and above become j-70 as a hex digit, or "0" past 15: code 72
        ' gives "2", 81 gives "B" and 90 gives "0". A space becomes "0", and anything else, such
        ' as a digit, is copied unchanged.
        For i = 1 To 16
            j = AscW(stemp.Substring(i, 1))

            Select Case j
                Case Is >= 70
                    Select Case j - 70
                        Case Is < 10
                            sjiami = sjiami & CStr(j - 70)
                        Case 10
                            sjiami = sjiami & "A"
                        Case 11
                            sjiami = sjiami & "B"
                        Case 12
                            sjiami = sjiami & "C"
                        Case 13
                            sjiami = sjiami & "D"
                        Case 14
                            sjiami = sjiami & "E"
                        Case 15
                            sjiami = sjiami & "F"
                        Case Is > 15
                            sjiami = sjiami & "0"
                    End Select
                Case Is = 32
                    sjiami = sjiami & "0"
                Case Else
                    sjiami = sjiami & stemp.Substring(i, 1)

            End Select
        Next
        GetSerialName = sjiami
    End Function

    ''' <summary>
    ''' Calls the API twice. The first call, with size 0, returns the needed length including the
    ''' terminating null. The second fills a buffer of that length minus one spaces with the path.
    ''' </summary>
    Private Function Get_System_Directory()
        Dim strBuffer As String
        Dim lngLength As Long, strDirectory As String

        strBuffer = ""


        lngLength = GetSystemDirectory(strBuffer, 0)    'Get the Length

        strBuffer = Space(CInt(Math.Max(lngLength - 1, 0)))

        lngLength = GetSystemDirectory(strBuffer, lngLength)

        strDirectory = strBuffer
        Return strDirectory
    End Function


    ''' <summary>
    ''' Rejects anything not 16 characters long before touching the drive. Otherwise it derives the
    ''' expected code from GetSerialName. On a match it sets SiYongCiSu to 51, stores the code and
    ''' calls SaveMe, so every success rewrites both the file and the registry.
    ''' </summary>
    Friend Function CompareXuLieAndZuCeMa(ByVal strZuCeMa As String) As Boolean
        If strZuCeMa.Length <> 16 Then
            Return False
        End If
        Dim strXuLieHao As String = GetSerialName()
        Dim haoshu As Long, ghaoshu As String, ilai As Integer
        Dim ZuCeMahao As String = ""
        Dim zhuanhuan As String = ""
        Dim myzifu As String = ""

        ' Doubling the 16-character serial keeps the 4-character windows that start at positions 1
        ' through 16 inside the string.
        strXuLieHao = strXuLieHao + strXuLieHao

        For i2 As Long = 1 To 16
            ghaoshu = strXuLieHao.Substring(CInt(i2), 4)
            For i As Long = 1 To 4
                Try
                    myzifu = ghaoshu.Substring(CInt(i), 1)
                    ilai = CInt(myzifu)
                Catch ex As Exception
                    Select Case myzifu
                        Case "A"
                            ilai = 10
                        Case "B"
                            ilai = 11
                        Case "C"
                            ilai = 12
                        Case "D"
                            ilai = 13
                        Case "E"
                            ilai = 14
                        Case "F"
                            ilai = 15
                        Case Else
                            ilai = 16
                    End Select
                End Try
                ' haoshu is not reset between windows, so each output digit depends on the running
                ' total of every window read so far.
                haoshu = haoshu + ilai
            Next
            ' The running total is folded to 0..15 and emitted as one hex digit; for example, a
            ' total of 27 becomes 11 and appends "B".
            haoshu = haoshu Mod 16
            Select Case haoshu
                Case Is < 10
                    ZuCeMahao = ZuCeMahao & CStr(haoshu)
                Case 10
                    ZuCeMahao = ZuCeMahao & "A"
                Case 11
                    ZuCeMahao = ZuCeMahao & "B"
                Case 12
                    ZuCeMahao = ZuCeMahao & "C"
                Case 13
                    ZuCeMahao = ZuCeMahao & "D"
                Case 14
                    ZuCeMahao = ZuCeMahao & "E"
                Case 15
                    ZuCeMahao = ZuCeMahao & "F"

            End Select
        Next
        If ZuCeMahao <> strZuCeMa Then
            Return False
        End If
        SiYongCiSu = 51
        ZuCeMa = strZuCeMa

        SaveMe()
        Return True
    End Function
    ''' <summary>
    ''' Takes the text after the last backslash and before the first ampersand, so "A\B\XYZ&amp;1"
    ''' gives "XYZ"; an ID with neither separator is returned whole.
    ''' </summary>
    Private Function parseSerialFromDeviceID(ByVal deviceId As String) As String
        Dim id As String = deviceId
        Dim parts As String() = id.Split(New Char() {"\"c})
        Dim index As Integer = parts.Length - 1
        Dim st As String = parts(index)
        Dim serial As String = st.Split(New Char() {"&"c})(0)
        Return serial
    End Function
    ''' <summary>
    ''' Returns the Model of the first disk drive that WMI enumerates, falling back to the literal
    ''' when there are no drives or the model is empty.
    ''' </summary>
    Private Function IDEName() As String
        Dim OEName = "AAA_BBB_CCC"
        For Each OE In CType(GetObject("winmgmts:{impersonationLevel=impersonate}").InstancesOf("Win32_DiskDrive"), System.Collections.IEnumerable)
            OEName = CStr(OE.Model)
            If Len(OEName) = 0 Then
                OEName = "AAA_BBB_CCC"
                Exit For
            End If
            Exit For
        Next
        Return OEName
    End Function

    Friend Sub New()
        ' CheckMe and SaveMe both depend on FileName, so it must be set here before either of them
        ' runs.
        Me.FileName = CStr(Get_System_Directory() & "\khlyc.dll")
        Me.ZuCeMa = HIGHWAY_MAIN_KEY

    End Sub
    Friend Sub SaveMe()
        ' The lines are written as counter, mode, code, which must match the order in which
        ' CheckMe reads them back.
        Dim mySw As New System.IO.StreamWriter(Me.FileName)
        Using (mySw)
            mySw.WriteLine(Me.SiYongCiSu)
            mySw.WriteLine(Me.ZuCeFangSi)
            mySw.WriteLine(Me.ZuCeMa)
            mySw.Close()
        End Using

        ' Mirrors the same three values into the registry; CheckMe compares the file against this
        ' copy.
        Dim cInitKey As Microsoft.Win32.RegistryKey
        cInitKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HIGHWAY_MAIN_KEY, True) ':注意Users就不说了，写成CurrentUser了
        If cInitKey Is Nothing Then
            cInitKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(HIGHWAY_MAIN_KEY)
        End If
        cInitKey.SetValue(HIGHWAY_KEY_ALOW_TIME, Me.SiYongCiSu)
        cInitKey.SetValue(HIGHWAY_KEY_USE_MODE, Me.ZuCeFangSi, Microsoft.Win32.RegistryValueKind.String)
        cInitKey.SetValue(HIGHWAY_KEY_ALOW, Me.ZuCeMa)
    End Sub

    ''' <summary>
    ''' Loads the file, recreating it with counter 1 and hard-disk mode if it is missing or
    ''' unreadable, then compares it with the registry copy. If they disagree, the counter is reset
    ''' to 50 and saved, and True is returned. Otherwise True is returned if the code matches the
    ''' drive, or if the counter is at most 50, in which case it is incremented and saved. Anything
    ''' else returns False: a counter of 50 becomes 51 and passes, and the next call fails.
    ''' </summary>
    Friend Function CheckMe() As Boolean
        If My.Computer.FileSystem.FileExists(Me.FileName) Then
            Using mysr As New System.IO.StreamReader(Me.FileName)
                Try
                    Me.SiYongCiSu = CType(mysr.ReadLine, Integer)
                    Me.ZuCeFangSi = CType(mysr.ReadLine, String)
                    Me.ZuCeMa = CType(mysr.ReadLine, String)
                    mysr.Close()
                Catch ex As Exception
                    mysr.Close()
                    Me.SiYongCiSu = 1
                    Me.ZuCeFangSi = USE_HARD_DISK_REG
                    Using myts As New System.IO.StreamWriter(Me.FileName)
                        myts.WriteLine(Me.SiYongCiSu)
                        myts.WriteLine(Me.ZuCeFangSi)
                        myts.WriteLine(Me.ZuCeMa)
                        myts.Close()
                    End Using

                End Try

            End Using
        Else

            Me.SiYongCiSu = 1
            Me.ZuCeFangSi = USE_HARD_DISK_REG

            Using myts As New System.IO.StreamWriter(Me.FileName)
                myts.WriteLine(Me.SiYongCiSu)
                myts.WriteLine(Me.ZuCeFangSi)
                myts.WriteLine(Me.ZuCeMa)
                myts.Close()
            End Using
        End If


        Dim cInitKey As Microsoft.Win32.RegistryKey

        ' The key is opened read-only. Writes here happen only on a freshly created key; later
        ' updates go through SaveMe, which opens it writable.
        cInitKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(HIGHWAY_MAIN_KEY) ':注意Users就不说了，写成CurrentUser了
        If cInitKey Is Nothing Then
            cInitKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(HIGHWAY_MAIN_KEY)
            cInitKey.SetValue(HIGHWAY_KEY_ALOW_TIME, Me.SiYongCiSu)
            cInitKey.SetValue(HIGHWAY_KEY_USE_MODE, USE_HARD_DISK_REG)
            cInitKey.SetValue(HIGHWAY_KEY_ALOW, Me.ZuCeMa)
        End If

        Dim regzcis As Integer = CType(cInitKey.GetValue(HIGHWAY_KEY_ALOW_TIME), Integer)
        Dim regzuce As String = CType(cInitKey.GetValue(HIGHWAY_KEY_ALOW), String)
        Dim regzuFS As String = CType(cInitKey.GetValue(HIGHWAY_KEY_USE_MODE), String)
        ' Any difference between file and registry resets the counter to HIGHWAY_KEY_TIME rather
        ' than 1. After this call returns True, only one more call passes unless the code matches.
        If Me.SiYongCiSu <> regzcis Or Me.ZuCeMa <> regzuce _
        Or Me.ZuCeFangSi <> regzuFS Then
            Me.SiYongCiSu = HIGHWAY_KEY_TIME
            Me.ZuCeFangSi = USE_HARD_DISK_REG
            Me.SaveMe()
            Return True
        Else


            ' A match also saves counter 51 through CompareXuLieAndZuCeMa, so if the drive
            ' identity later changes, the next check fails at once.
            If CompareXuLieAndZuCeMa(Me.ZuCeMa) = True Then
                Return True
            Else
                If Me.SiYongCiSu <= HIGHWAY_KEY_TIME Then
                    Me.SiYongCiSu = Me.SiYongCiSu + 1
                    SaveMe()
                    Return True
                Else
                    Return False
                End If
            End If
        End If

    End Function

    Friend Property FileName() As String
        Get
            Return marFileName
        End Get
        Set(ByVal value As String)
            marFileName = value
        End Set
    End Property

    ''' <summary>
    ''' Holds USE_HARD_DISK_REG or another mode string read from the file; GetSerialName branches on
    ''' it.
    ''' </summary>
    Friend Property ZuCeFangSi() As String
        Get
            Return marzucefangsi
        End Get
        Set(ByVal value As String)
            marzucefangsi = value
        End Set
    End Property

    Friend Property XuLieHao() As String
        Get
            Return marXuLieHao
        End Get
        Set(ByVal value As String)
            marXuLieHao = value
        End Set
    End Property

    Friend Property SiYongCiSu() As Integer
        Get
            Return marSiYongcisu
        End Get
        Set(ByVal value As Integer)
            marSiYongcisu = value
        End Set
    End Property

    Friend Property ZuCeMa() As String
        Get
            Return marZuCeMa
        End Get
        Set(ByVal value As String)
            marZuCeMa = value
        End Set
    End Property
End Class
End Namespace
