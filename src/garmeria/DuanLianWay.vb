' Keeps DuanLian records in a 1-based Collection and converts between station values and
' continuous mileage by walking them in stored order, adding each passed record's DuanLianZhi to a
' running offset. Both conversions stop at the first record that the value does not lie beyond, so
' the results depend on records being stored in ascending station order.
Namespace garmeria
Public Class DuanLianWay
    Public Event DuoZhuanghao() '有断链多桩号

    Dim Mcol As New Collection
    ''' <summary>
    ''' An ID within the count inserts after position ID and then removes that position, so with
    ''' three items and ID 2 the new record replaces the old second one.
    ''' </summary>
    Public Function Add(ByRef newDuanLian As DuanLian) As DuanLian
        If Mcol.Count = 0 Or newDuanLian.ID > Mcol.Count Then
            Mcol.Add(newDuanLian)
        Else
            Mcol.Add(newDuanLian, , , newDuanLian.ID)
            Mcol.Remove(newDuanLian.ID)
        End If
        Return newDuanLian
    End Function
    Public Sub Clear()
        Mcol.Clear()
    End Sub
    Public Function Count() As Long
        Return Mcol.Count
    End Function
    Public Sub Delete(ByVal Index As Integer)
        Mcol.Remove(Index)
    End Sub
    Default Public ReadOnly Property Item(ByVal Index As Object) As DuanLian
        Get
            Return Mcol(Index)
        End Get
    End Property

    ''' <summary>
    ''' Example with one record, LaiZhuangHao 1050 and QuZhuangHao 1000: 1200 passes it and gives
    ''' 1250. 1020 lies in both ranges, so OK (MsgBox result 1) gives 1020 and Cancel gives 1050 +
    ''' 1020 - 1000 = 1070.
    ''' </summary>
    Public Function ZhuangHaoToLiCheng(ByVal ZhuangHao As Double, ByVal UserName As String) As Double
        '本功能的用于集中处理；断链连接处，多桩号的计算。
        Dim i As Long
        Dim XiuZheng, mLiCheng As Double
        XiuZheng = 0
        If Count() = 0 Then Return (ZhuangHao)
        For Each aTuan As DuanLian In Mcol
            Dim newDuanLian As DuanLian
            newDuanLian = aTuan
            mLiCheng = newDuanLian.DuanLianZhi

            If mLiCheng >= 0 Then
                If ZhuangHao >= newDuanLian.QuZhuangHao And ZhuangHao <= newDuanLian.LaiZhuangHao Then
                    i = MsgBox(UserName & "，桩号" & ZhuangHao & "有两个，请指定使用" & vbCrLf & "来桩号：确定" & vbCrLf & "去桩号：取消", vbOKCancel)
                    If i = 1 Then
                        Return (ZhuangHao + XiuZheng)
                    Else
                        Return (newDuanLian.LaiZhuangHao + ZhuangHao - newDuanLian.QuZhuangHao + XiuZheng)
                    End If
                ElseIf ZhuangHao <= newDuanLian.QuZhuangHao Then
                    Return (ZhuangHao + XiuZheng)
                End If
            End If
            If mLiCheng < 0 Then
                ' Inside a gap, every station maps to the mileage of LaiZhuangHao.
                If ZhuangHao >= newDuanLian.LaiZhuangHao And ZhuangHao <= newDuanLian.QuZhuangHao Then
                    Return (newDuanLian.LaiZhuangHao + XiuZheng)
                ElseIf ZhuangHao <= newDuanLian.LaiZhuangHao Then
                    Return (ZhuangHao + XiuZheng)
                End If
            End If
            XiuZheng += newDuanLian.DuanLianZhi
        Next
        Return (ZhuangHao + XiuZheng)
    End Function

    ''' <summary>
    ''' Overwrites each visited record's LiCheng. With the record above, 1250 passes it and returns
    ''' 1250 - 1050 + 1000 = 1200.
    ''' </summary>
    Public Function LiChengToZhuangHao(ByVal LiCheng As Double) As Double
        If Count() = 0 Then Return (LiCheng)
        Dim XiuZheng As Double
        Dim quzhNum, laizhngNum As Double
        XiuZheng = 0
        Dim newDuanLian As DuanLian
        newDuanLian = Me.Item(1)
        quzhNum = newDuanLian.QuZhuangHao : laizhngNum = newDuanLian.LaiZhuangHao
        For Each newDuanLian In Mcol
            newDuanLian.LiCheng = newDuanLian.LaiZhuangHao + XiuZheng
            If LiCheng >= laizhngNum And LiCheng <= newDuanLian.LiCheng Then Return (LiCheng - newDuanLian.LiCheng + newDuanLian.LaiZhuangHao)
            If LiCheng <= newDuanLian.LiCheng Then Return (LiCheng - newDuanLian.LiCheng + newDuanLian.LaiZhuangHao - XiuZheng)
            quzhNum = newDuanLian.QuZhuangHao : laizhngNum = newDuanLian.LiCheng
            XiuZheng += newDuanLian.DuanLianZhi
        Next
        Return (LiCheng - laizhngNum + quzhNum)
    End Function
End Class
End Namespace
