' Serial link to a total station: the model chosen in TotalName decides the port timeouts and line
' ending set when RecivePoint opens the port, which request text SendOrderToStation writes, and
' how TotalStationPort_DataReceived parses each incoming line. A parsed point is stored in the
' private point exposed by MeasCoordinate, and GetedCoor is raised only after its coordinates are
' filled, so handlers should read MeasCoordinate from that event. RecivePoint must run before data
' can arrive; under Mono a pool worker polls the port and calls the same handler.
' CloseTotalStation closes the port, which also ends that worker's loop.
Imports System.IO.Ports
Imports System.IO

Namespace 公路计算程序
Public Class TotalStationPort
    Inherits SerialPort

#Region "变量定义"
    Dim RecivedArgData As SerialData = SerialData.Chars
    Private EventObject As SerialPort
    ''' <summary>
    ''' Refilled by Split on each parse, so its declared ten slots do not cap the field count.
    ''' </summary>
    Private CurrentLineStr(9) As String

    ''' <summary>
    ''' Holds the line being parsed; the cases reset it to empty once a line is handled.
    ''' </summary>
    Private message As String

    Private VarPoint As CoordinatePoint
    Private VarTSName As TotalStation
    Private VarFileName As String
    Private Sw As StreamWriter

    Private NumOfTongXun As Integer
#End Region

    ''' <summary>
    ''' Raised from the receive handler, which runs on the port's event thread or a Mono pool worker
    ''' rather than the UI thread, so handlers that update forms must marshal to the UI thread.
    ''' </summary>
    Event GetedCoor()

    ''' <summary>
    ''' Total station model
    ''' </summary>
    Public Property TotalName(Optional ByVal TotalStionName As TotalStation = TotalStation.TOTALSTATION_Leica _
    ) As TotalStation
        Get
            Return VarTSName
        End Get
        Set(ByVal Value As TotalStation)
            VarTSName = Value
        End Set
    End Property

    Public Property FileName() As String
        Get
            Return VarFileName
        End Get
        Set(ByVal Value As String)
            VarFileName = Value
        End Set
    End Property

    ''' <summary>
    ''' Measured Coledinate Point
    ''' </summary>
    Public ReadOnly Property MeasCoordinate() As CoordinatePoint
        Get
            Return VarPoint
        End Get
    End Property

#Region "函数与过程"
    Public Sub WriteDataToFile()
        If Me.FileName = "" Then Exit Sub
        Using Sw As New StreamWriter(Me.FileName)
        End Using
    End Sub

    ''' <summary>
    ''' 通讯函数，用于接收坐标数据
    ''' </summary>
    Public Sub RecivePoint()
        EventObject = Me
        ' Leica, SuiJia and BinDe get 500 ms read and write timeouts; every model except Nikon
        ' gets vbNewLine as the ReadLine terminator, and Nikon keeps whatever settings the port
        ' already had.
        Select Case Me.TotalName
            Case TotalStation.TOTALSTATION_Leica '徕卡全站仪通讯
                Me.ReadTimeout = 500
                Me.WriteTimeout = 500
                Me.NewLine = vbNewLine
            Case TotalStation.TOTALSTATION_SuiJia '速佳全站仪通讯
                Me.ReadTimeout = 500
                Me.WriteTimeout = 500
                Me.NewLine = vbNewLine
            Case TotalStation.TOTALSTATION_Topcon
                Me.NewLine = vbNewLine
            Case TotalStation.TOTALSTATION_Nikon
            Case TotalStation.TOTALSTATION_South
                Me.NewLine = vbNewLine
            Case TotalStation.TOTALSTATION_BinDe
                Me.ReadTimeout = 500
                Me.WriteTimeout = 500
                Me.NewLine = vbNewLine
        End Select

        ' Captured before Open so only the call that actually opens the port queues a poller;
        ' calling again on an open port starts no second worker.
        Dim Opening As Boolean = Not Me.IsOpen
        If Not (Me.IsOpen) Then Me.Open()
        ' Mono never raises DataReceived: there a worker runs the handler whenever data arrives.
        If Opening AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then Threading.ThreadPool.QueueUserWorkItem(AddressOf PollPort)
    End Sub

    ''' <summary>
    ''' Runs on a pool thread until the port is closed; any exception, such as one thrown when the
    ''' port closes mid-read, silently ends the loop. It passes Nothing for the event arguments,
    ''' which the handler never reads.
    ''' </summary>
    Private Sub PollPort(ByVal State As Object)
        Try
            While Me.IsOpen
                ' Sleeps 50 ms between empty checks so the loop does not spin.
                If Me.BytesToRead > 0 Then TotalStationPort_DataReceived(Me, Nothing) Else Threading.Thread.Sleep(50)
            End While
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Takes the port settings chosen in ComSet, then opens the port as RecivePoint() does.
    ''' </summary>
    Public Sub RecivePoint(ByVal Att As PortAtt)
        ' Settings are copied before the parameterless RecivePoint opens the port.
        Me.PortName = Att.PortName
        Me.BaudRate = Att.BaudRate
        Me.DataBits = Att.DataBits
        Me.StopBits = Att.StopBits
        Me.Parity = Att.Parity
        Me.Handshake = Att.Handshake
        Me.TotalName = Att.TotalName
        RecivePoint()
    End Sub

    Public Sub CloseTotalStation()
        ' Any failure while closing is swallowed, so callers get no error.
        Try
            If Me.IsOpen Then Me.Close()
            Me.Sw.Close()
        Catch ex As Exception
        End Try
    End Sub

    Public Sub SendOrderToStation()
        Try
            ' Leica and Nikon send nothing; for the rest the written text asks the instrument for
            ' data, and the reply comes back through DataReceived. Only a write timeout is caught.
            Select Case Me.TotalName
                Case TotalStation.TOTALSTATION_Leica

                Case TotalStation.TOTALSTATION_SuiJia
                    Me.Write("Ed" & vbCrLf)
                Case TotalStation.TOTALSTATION_Topcon
                    Me.Write("Z64088" & Chr(3) + vbCrLf)
                Case TotalStation.TOTALSTATION_Nikon
                Case TotalStation.TOTALSTATION_South
                    Me.Write("C067" & Chr(3) + vbCrLf)
                Case TotalStation.TOTALSTATION_BinDe
                    Me.Write("d" & vbCrLf)
            End Select

        Catch ex As TimeoutException
        End Try
    End Sub

    ''' <summary>
    ''' 定义事件方法，用于接收坐标数据
    ''' </summary>
    ''' <param name="EventObject">Event Object</param>
    ''' <param name="RecivedArgData">Recived Arguments</param>
    Private Sub TotalStationPort_DataReceived(ByVal EventObject As Object, _
    ByVal RecivedArgData As System.IO.Ports.SerialDataReceivedEventArgs) _
    Handles Me.DataReceived
        Try


            ' Only a read timeout is swallowed by the outer Try; other exceptions outside the
            ' inner Try blocks leave the handler.
            Select Case Me.TotalName
                Case TotalStation.TOTALSTATION_Leica  '徕卡全站仪通讯
                    Me.message = Me.ReadLine()

                    ' The question mark line is written after every Leica read, whether or not the
                    ' line is parsed.
                    Me.WriteLine("?")

                    ' Lines of 20 characters or fewer are read and ignored. Fields are split on
                    ' single spaces: field 0 gives the ID from its last ten characters, and fields
                    ' 4, 5 and 6 give Y, x and H, each from its last 17 characters divided by
                    ' 1000, so a field ending in +0000000000123456 yields 123.456. Any parse error
                    ' drops the point without raising GetedCoor.
                    If message.Length > 20 Then
                        CurrentLineStr = Split(message, " ", -1)

                        Try
                            Me.VarPoint.ID = Microsoft.VisualBasic.Right(CurrentLineStr(0), 10)
                            Me.VarPoint.Y = CDbl(Microsoft.VisualBasic.Right(CurrentLineStr(4), 17)) / 1000
                            Me.VarPoint.x = CDbl(Microsoft.VisualBasic.Right(CurrentLineStr(5), 17)) / 1000
                            Me.VarPoint.H = CDbl(Microsoft.VisualBasic.Right(CurrentLineStr(6), 17)) / 1000
                        Catch ex As Exception
                            message = ""
                            Exit Sub
                        End Try

                        message = ""
                        RaiseEvent GetedCoor()
                        Exit Sub
                    End If
                Case TotalStation.TOTALSTATION_SuiJia
                    message = Me.ReadLine()
                    Dim i As Integer
                    ' Scans for the first "Ed"; the text kept starts at its "d", so field 0
                    ' carries that letter, and comma fields 4, 5 and 6 become x, Y and H unscaled.
                    ' A line without "Ed" is ignored; a bad field shows a message box instead of
                    ' raising GetedCoor.
                    For i = 1 To Microsoft.VisualBasic.Len(message)
                        If Mid(message, i, 2) = "Ed" Then
                            message = Mid(message, i + 1, Microsoft.VisualBasic.Len(message) - i)
                            CurrentLineStr = Split(message, ",", -1)

                            Try
                                Me.VarPoint.x = CDbl(CurrentLineStr(4))
                                Me.VarPoint.Y = CDbl(CurrentLineStr(5))
                                Me.VarPoint.H = CDbl(CurrentLineStr(6))
                                message = ""
                                RaiseEvent GetedCoor()

                                Exit Sub
                            Catch ex As Exception
                                MsgBox("坐标有错，请重新测量")
                                message = ""
                                Exit Sub
                            End Try
                        End If

                    Next
                Case TotalStation.TOTALSTATION_Topcon
                    message = Me.ReadLine()
                    ' Topcon lines are never parsed into coordinates: the same reply text is
                    ' written back either way, and any other line is just shown in a message box.
                    If message = Chr(6) + "006" + Chr(3) + vbNewLine _
                    Or message = Chr(6) + "006" + Chr(3) Then
                        Me.Write(Chr(6) + "006" + Chr(3))
                        message = ""
                        Exit Sub
                    Else
                        Me.Write(Chr(6) + "006" + Chr(3))
                        MsgBox(message)
                    End If
                Case TotalStation.TOTALSTATION_Nikon
                Case TotalStation.TOTALSTATION_South

                    message = Me.ReadLine()

                    ' A line equal to the reply text is echoed and ignored; any other line is
                    ' echoed and then parsed.
                    If message = Chr(6) + "006" + Chr(3) + vbNewLine _
                    Or message = Chr(6) + "006" + Chr(3) Then
                        Me.Write(Chr(6) + "006" + Chr(3))
                        message = ""
                        Exit Sub
                    Else
                        Me.Write(Chr(6) + "006" + Chr(3))

                        Dim i As Integer
                        Dim miScale As Integer
                        Dim X_Coor As String
                        Dim Y_Coor As String
                        Dim Z_Coor As String
                        ' The first "U" sets a divisor of 1000 and the first "/" one of 10000;
                        ' text is kept from that marker on, less its last character, and i becomes
                        ' 1 so j starts just after the marker. If neither marker appears, the loop
                        ' ends with i past the end, Mid returns empty strings and CDbl fails, so
                        ' the point is dropped.
                        For i = 1 To Microsoft.VisualBasic.Len(message)
                            If Mid(message, i, 1) = "U" Or Mid(message, i, 1) = "/" Then
                                If Mid(message, i, 1) = "U" Then
                                    miScale = 1000
                                Else : miScale = 10000
                                End If
                                message = Mid(message, i, Microsoft.VisualBasic.Len(message) - i)
                                i = 1
                                Exit For
                            End If
                        Next
                        X_Coor = ""
                        Y_Coor = ""
                        Z_Coor = ""

                        Dim j As Integer
                        j = i + 1

                        ' Each coordinate takes its first character unconditionally, which picks
                        ' up a leading sign, then continues while the next character is a digit;
                        ' trimmed text U+12345-6789+100 gives +12345, -6789 and +100, which
                        ' divided by 1000 are 12.345, -6.789 and 0.1.
                        Do
                            X_Coor = X_Coor + Mid(message, j, 1)
                            j = j + 1
                        Loop While IsNumeric(Mid(message, j, 1))
                        Do
                            Y_Coor = Y_Coor + Mid(message, j, 1)
                            j = j + 1
                        Loop While IsNumeric(Mid(message, j, 1))
                        Do
                            Z_Coor = Z_Coor + Mid(message, j, 1)
                            j = j + 1
                        Loop While IsNumeric(Mid(message, j, 1))

                        Try

                            Me.VarPoint.x = CDbl(X_Coor) / miScale
                            Me.VarPoint.Y = CDbl(Y_Coor) / miScale
                            Me.VarPoint.H = CDbl(Z_Coor) / miScale
                            message = ""
                            ' After a good parse the same text SendOrderToStation writes for
                            ' Topcon is sent, without the line ending, before GetedCoor is raised.
                            Me.Write("Z64088" & Chr(3))
                            RaiseEvent GetedCoor()
                            Exit Sub
                        Catch ex As Exception
                            message = ""
                            Exit Sub
                        End Try
                    End If
                Case TotalStation.TOTALSTATION_BinDe
                    Dim X_Coor As String
                    Dim Y_Coor As String
                    Dim Z_Coor As String
                    X_Coor = ""
                    Y_Coor = ""
                    Z_Coor = ""
                    Me.message = ""
                    message = Me.ReadLine()

                    Dim i As Integer
                    ' Parsing starts at the first "X"; j = 5 skips that letter and the three
                    ' characters after it, X collects up to the next "Y", j + 4 skips the Y label
                    ' the same way, Y collects up to "Z", and Z takes the rest. With
                    ' four-character labels, X = 12.5Y = 3.25Z = 1.0 yields 12.5, 3.25 and 1.0,
                    ' unscaled.
                    For i = 1 To Microsoft.VisualBasic.Len(message)
                        If Mid(message, i, 1) = "X" Then
                            message = Mid(message, i, Microsoft.VisualBasic.Len(message))
                            Dim j As Integer
                            j = 1 + 4
                            Do
                                X_Coor = X_Coor + Mid(message, j, 1)
                                j = j + 1
                            Loop While (Mid(message, j, 1) <> "Y") AndAlso (j <= Microsoft.VisualBasic.Len(message))
                            j = j + 4
                            Do
                                Y_Coor = Y_Coor + Mid(message, j, 1)
                                j = j + 1
                            Loop While (Mid(message, j, 1) <> "Z") AndAlso (j <= Microsoft.VisualBasic.Len(message))
                            j = j + 4
                            Do
                                Z_Coor = Z_Coor + Mid(message, j, 1)
                                j = j + 1

                            Loop While (j <= Microsoft.VisualBasic.Len(message))
                            Try
                                Me.VarPoint.x = CDbl(X_Coor)
                                Me.VarPoint.Y = CDbl(Y_Coor)
                                Me.VarPoint.H = CDbl(Z_Coor)
                                message = ""
                                RaiseEvent GetedCoor()
                                Exit Sub
                            Catch ex As Exception
                                ' A bad number shows a message box and leaves the point unchanged,
                                ' with no GetedCoor.
                                MsgBox("坐标有错，请重新测量")
                                Exit Sub
                            End Try
                        End If

                    Next
            End Select
        Catch ex As TimeoutException
        End Try
    End Sub
#End Region
End Class
End Namespace
