' Keeps DuanLian records in a 1-based Collection and converts between ZhuangHao and LiCheng values
' by walking them in stored order, so results depend on that order. Each conversion carries a
' running offset, the sum of DuanLianZhi of the records already passed, and returns at the first
' record the value reaches. ZhuangHaoToLiCheng can stop to ask the user through a message box, and
' LiChengToZhuangHao writes each visited record's LiCheng.
Namespace 公路计算程序
Public Class DuanLianWay
    Public Event DuoZhuanghao()
    Private Mcol As New Collection
    '添加一个新的段落，如果newDuanLian.id已经存在，则替换原来的段落
    Public Function Add(ByRef newDuanLian As DuanLian) As DuanLian
        '如果段落结合中ID已经存在，则新的段落将替换原来的段落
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
            Return Mcol.Item(Index)
        End Get
    End Property
    Public Function ZhuangHaoToLiCheng(ByVal ZhuangHao As Double, ByVal UserName As String) As Double
        Dim result As Long
        ' With no records the value passes through unchanged.
        If Count() = 0 Then
            Return ZhuangHao
        End If
        Dim DuanLian As DuanLian
        Dim mydel As Double
        Dim curdel As Double
        For Each DuanLian In Mcol
            With DuanLian
                curdel = .DuanLianZhi
                If curdel >= 0 Then
                    ' A non-negative difference makes values in [Qu, Lai] occur twice, so the user
                    ' chooses. OK keeps the value before the record; Cancel maps it past the
                    ' record. For example, Lai 1200 and Qu 1150 turn 1180 into 1230.
                    If ZhuangHao >= .QuZhuangHao And ZhuangHao <= .LaiZhuangHao Then
                        result = MsgBox(UserName & "，桩号" & ZhuangHao & "有两个，请指定使用" & vbCrLf & "来桩号：确定" & vbCrLf & "去桩号：取消", MsgBoxStyle.OkCancel)
                        If result = MsgBoxResult.Ok Then
                            Return ZhuangHao + mydel
                        Else
                            Return .LaiZhuangHao + ZhuangHao - .QuZhuangHao + mydel
                        End If
                    ElseIf ZhuangHao <= .QuZhuangHao Then
                        Return ZhuangHao + mydel
                    End If
                End If

                If curdel < 0 Then
                    ' With a negative difference, values between Lai and Qu snap to Lai plus the
                    ' offset.
                    If ZhuangHao >= .LaiZhuangHao And ZhuangHao <= .QuZhuangHao Then
                        Return .LaiZhuangHao + mydel
                    ElseIf ZhuangHao <= .LaiZhuangHao Then
                        Return ZhuangHao + mydel
                    End If
                End If
                mydel = mydel + .DuanLianZhi

            End With
        Next
        Return ZhuangHao + mydel
    End Function

    Public Function LiChengToZhuangHao(ByVal LiCheng As Double) As Double
        Dim DuanLian As DuanLian
        Dim mydel As Double
        Dim tmpqu, tmplai As Double
        If Count() = 0 Then
            Return LiCheng
        End If
        mydel = 0
        tmpqu = Item(1).QuZhuangHao
        tmplai = Item(1).LaiZhuangHao
        For Each DuanLian In Mcol
            With DuanLian
                ' Stores this record's LiCheng as a side effect. The checked range starts at the
                ' previous record's LiCheng.
                .LiCheng = .LaiZhuangHao + mydel
                If LiCheng >= tmplai And LiCheng <= .LiCheng Then
                    Return LiCheng - .LiCheng + .LaiZhuangHao
                ElseIf LiCheng <= .LiCheng Then
                    Return LiCheng - .LiCheng + .LaiZhuangHao - mydel
                End If
                tmpqu = .QuZhuangHao
                tmplai = .LiCheng
                mydel = mydel + .DuanLianZhi

            End With
        Next
        ' Past the last record. For example, one record 1200/1150 stores LiCheng 1200, so 1350
        ' gives 1350 - 1200 + 1150 = 1300, the inverse of ZhuangHaoToLiCheng's 1300 to 1350.
        Return LiCheng - tmplai + tmpqu
    End Function


End Class
End Namespace
