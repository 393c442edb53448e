' Keeps one road's design data and answers geometric queries on it. The plane line is held either
' as intersection points (PingJiaoDian) or as line elements (XianYuan), chosen by PinMianFangFa.
' Alongside it sit vertical points (SuJiaoDian), left and right ChaoGao sections, left and right
' BianPo sections, and DuanLian entries. UpDate fills the derived values: it turns ZhuangHao into
' Licheng through DuanLian, derives turning angles, and rebuilds each slope point's JuZhong and
' GaoCheng. Coordinate and mileage queries dispatch on PinMianFangFa and add the SuJiaoDian
' elevation plus a ChaoGao height difference; MoveToSlope measures a point against an interpolated
' BianPo section, and SaveWay writes everything as text.
Namespace garmeria
Public Class HighWay : Inherits WayJiSuanZuHe
    ''' <summary>
    ''' PingJiaoDian and XianYuan are alternative plane definitions. The query methods read only the
    ''' one PinMianFangFa selects, UpDate refreshes only PingJiaoDian, and SaveWay writes both.
    ''' </summary>
    Public WithEvents PingJiaoDian As New JiaoDianLineWay
    Public WithEvents XianYuan As New XianYuanLineWay
    Public WithEvents SuJiaoDian As New SuQuXianLineWay
    ''' <summary>
    ''' Left and right ChaoGao collections share one type. SouDongChaoGao uses YouChaoGao for
    ''' positive PianJu and ZuoChaoGao for negative PianJu, and only when that collection holds more
    ''' than two sections.
    ''' </summary>
    Public WithEvents ZuoChaoGao As New ChaoGaoLineWay
    Public WithEvents YouChaoGao As New ChaoGaoLineWay
    ''' <summary>
    ''' Left and right BianPo collections. MoveToSlope sends PianJu &gt;= 0 to YouBianPo, so a point
    ''' exactly on the centre line is measured against the right side.
    ''' </summary>
    Public WithEvents ZuoBianPo As New BianPoLineWay
    Public WithEvents YouBianPo As New BianPoLineWay
    ''' <summary>
    ''' Every ZhuangHao-to-Licheng conversion in UpDate and BianPoUpDate goes through DuanLian, and
    ''' SaveWay writes both a presence flag and its entries.
    ''' </summary>
    Public WithEvents DuanLian As New DuanLianWay
    Public Property Name() As String
        Get
            Return mvarName
        End Get
        Set(ByVal value As String)
            mvarName = value
        End Set
    End Property
    ''' <summary>
    ''' Reads the start value from whichever plane collection PinMianFangFa selects. With any other
    ''' PinMianFangFa value nothing is assigned and the property returns 0.
    ''' </summary>
    Public ReadOnly Property QiZhuangHao() As Double
        Get
            If PinMianFangFa = FangFa.JiaoDian Then
                QiZhuangHao = PingJiaoDian.QiShiZhuangHao
            End If
            If PinMianFangFa = FangFa.XianYuan Then
                QiZhuangHao = XianYuan.QiShiLiCheng
            End If
        End Get
    End Property
    ''' <summary>
    ''' Same dispatch as QiZhuangHao but for the end value, and also 0 when neither method is
    ''' selected.
    ''' </summary>
    Public ReadOnly Property ZhongZhuangHao() As Double
        Get
            If PinMianFangFa = FangFa.JiaoDian Then
                ZhongZhuangHao = PingJiaoDian.ZhongDianZhuangHao
            End If
            If PinMianFangFa = FangFa.XianYuan Then
                ZhongZhuangHao = XianYuan.ZhongDianLiCheng
            End If
        End Get
    End Property
    Private mvfangfa As FangFa
    ''' <summary>
    ''' HighWay's own notifications, raised with Chinese message text. NoJiaoDian covers several
    ''' failures: no intersection points, too few ChaoGao sections, no BianPo sections and an
    ''' unusable slope result. LichengOut is raised when GetGaoCha gets a Licheng outside the
    ''' ChaoGao range.
    ''' </summary>
    Public Event cantuse()
    Public Event NoJiaoDian(ByVal EventDescription As String)
    Public Event LichengOut(ByVal EventDescription As String)
    Public Property PinMianFangFa() As FangFa
        Get
            Return mvfangfa
        End Get
        Set(ByVal value As FangFa)
            mvfangfa = value
        End Set
    End Property
    Private mvQiZhuanHao, mvZongzhuanghao As Double    '局部变量，保存属性
    Private mvarName As String
    ''' <summary>
    ''' Empties all eight member collections and blanks Name. PinMianFangFa and the other settings
    ''' written by SaveWay keep their values.
    ''' </summary>
    Public Sub Clear()
        PingJiaoDian.Clear()
        XianYuan.Clear()
        SuJiaoDian.Clear()
        ZuoChaoGao.Clear()
        YouChaoGao.Clear()
        ZuoBianPo.Clear()
        YouBianPo.Clear()
        DuanLian.Clear()
        Name = ""
    End Sub
    ''' <summary>
    ''' Refreshes derived data from the entered data and always returns True, so callers learn of
    ''' problems only through the events raised along the way.
    ''' </summary>
    Public Function UpDate() As Boolean
        Dim JiSuan As New Search
        UpDate = True
        ' Order matters here. SujiaoDianUpdate runs before the two BianPoUpDate calls, whose first
        ' slope points take GetZhongXingGaoCheng from SuJiaoDian, so those lookups see items that
        ' already carry their SuJiaoDianLiCheng. XianYuan and DuanLian are not refreshed here.
        If UpDate = True Then PingJiaoDianUpdate() : SujiaoDianUpdate() : ZuoChaoGaoUpdate() : YouChaoGaoUpdate() : BianPoUpDate(Me.ZuoBianPo) : BianPoUpDate(Me.YouBianPo)
    End Function
    ''' <summary>
    ''' Gives each PingJiaoDian item its Licheng, and gives each inner item its ZhuanXianJiao.
    ''' ZhuanXianJiao is the signed change of direction at that point, computed from the bearings to
    ''' its two neighbours. Items are read with the 1-based Item and handed back through Add after
    ''' they are changed.
    ''' </summary>
    Private Sub PingJiaoDianUpdate()
        Dim I As Long
        Dim JiaoDian1, JiaoDian2 As PingJiaoDian
        Dim dist, dangAngle As Double
        Dim Point As New LiChengPoint
        Dim Result(1) As Double
        Dim JiaoDian0, JiaoDian3 As PingJiaoDian
        ' With no items, only the NoJiaoDian event is raised and nothing is changed.
        If Me.PingJiaoDian.Count = 0 Then
            RaiseEvent NoJiaoDian("当前平面线路中无交点，请输入后再计算")
        Else
            ' The first item has only one neighbour, so it gets a Licheng but no ZhuanXianJiao;
            ' the last item below is handled the same way. With a single item, both steps act on
            ' that same item.
            JiaoDian2 = Me.PingJiaoDian.Item(1)
            JiaoDian2.Licheng = DuanLian.ZhuangHaoToLiCheng(JiaoDian2.ZhuangHao, "平面线路交点中")
            Me.PingJiaoDian.Add(JiaoDian2)
            ' Interior items run from 2 to Count - 1, so each one has an item before it (I - 1)
            ' and after it (I + 1).
            For I = 2 To Me.PingJiaoDian.Count - 1
                JiaoDian1 = Me.PingJiaoDian.Item(I - 1)
                JiaoDian2 = Me.PingJiaoDian.Item(I)
                JiaoDian3 = Me.PingJiaoDian.Item(I + 1)
                ' Pol receives the coordinate difference from the previous item and writes into
                ' Result. Result(1) is then used as an angle in degrees, the incoming bearing, and
                ' is kept in dist.
                Pol(JiaoDian2.x - JiaoDian1.x, JiaoDian2.y - JiaoDian1.y, Result)
                dangAngle = Result(1)
                dist = Result(1)
                Pol(JiaoDian3.x - JiaoDian2.x, JiaoDian3.y - JiaoDian2.y, Result)
                dangAngle = Result(1) - 180
                ' The sine of the bearing change decides the sign. A positive sine keeps the
                ' change wrapped into 0..360; otherwise the reverse change is wrapped and negated.
                ' Example: incoming 350 and outgoing 10 give sin(20) > 0, so 10 - 350 + 360 = 20.
                ' Incoming 10 and outgoing 350 give sin(340) < 0, so 10 - 350 + 360 = 20, stored
                ' as -20.
                If Math.Sin((Result(1) - dist) * Math.PI / 180) > 0 Then
                    dist = Result(1) - dist
                    If dist < 0 Then dist = dist + 360
                Else
                    dist = dist - Result(1)
                    If dist < 0 Then dist = dist + 360
                    dist = -1 * dist
                End If
                JiaoDian2.ZhuanXianJiao = dist
                JiaoDian2.Licheng = DuanLian.ZhuangHaoToLiCheng(JiaoDian2.ZhuangHao, "平面线路交点中第" & CStr(I) & "个交点")
                Me.PingJiaoDian.Add(JiaoDian2)
            Next
            ' The last item, reached with Item(Count), gets mileage only, like the first.
            JiaoDian2 = Me.PingJiaoDian.Item(Me.PingJiaoDian.Count)
            JiaoDian2.Licheng = DuanLian.ZhuangHaoToLiCheng(JiaoDian2.ZhuangHao, "平面线路交点中")
            Me.PingJiaoDian.Add(JiaoDian2)
        End If
    End Sub
    ''' <summary>
    ''' Sets SuJiaoDianLiCheng on every vertical item from its ZhuangHao; an empty collection leaves
    ''' the loop unrun. The label text passed to ZhuangHaoToLiCheng carries the item's position.
    ''' </summary>
    Private Sub SujiaoDianUpdate()
        Dim quxian As New SuQuXian
        Dim I As Long
        For I = 1 To SuJiaoDian.Count
            quxian = SuJiaoDian.Item(I)
            quxian.SuJiaoDianLiCheng = DuanLian.ZhuangHaoToLiCheng(quxian.ZhuangHao, "竖交点中第" & CStr(I) & "个交点")
            SuJiaoDian.Add(quxian)
        Next
    End Sub
    ''' <summary>
    ''' Sets Licheng for every left ChaoGao section from its ZhuangHao. YouChaoGaoUpdate does the
    ''' same for the right side.
    ''' </summary>
    Private Sub ZuoChaoGaoUpdate()
        Dim ChaoGao As New ChaoGaoYuanSu
        Dim I As Long
        For I = 1 To ZuoChaoGao.Count
            ChaoGao = ZuoChaoGao.Item(I)
            ChaoGao.Licheng = DuanLian.ZhuangHaoToLiCheng(ChaoGao.ZhuangHao, "超高断面中第" & CStr(I) & "个断面")
            ZuoChaoGao.Add(ChaoGao)
        Next
    End Sub
    Private Sub YouChaoGaoUpdate()
        Dim chaogao As New ChaoGaoYuanSu
        Dim I As Long
        For I = 1 To YouChaoGao.Count
            chaogao = YouChaoGao.Item(I)
            chaogao.Licheng = DuanLian.ZhuangHaoToLiCheng(chaogao.ZhuangHao, "超高断面中第" & CStr(I) & "个断面")
            YouChaoGao.Add(chaogao)

        Next
    End Sub
    ''' <summary>
    ''' Rebuilds each section's derived JuZhong and GaoCheng from the entered PingJu and GaoCha in
    ''' three passes: Licheng from ZhuangHao, a reset of all derived values, then a rebuild
    ''' according to ShuRuGeShi. GetBianPo calls it before every interpolation, so it must give the
    ''' same result however often it runs.
    ''' </summary>
    Private Sub BianPoUpDate(ByVal BianPo As BianPoLineWay)
        Dim duanmian As BianPoDuanMian
        Dim I, J As Long
        For I = 1 To BianPo.Count
            duanmian = BianPo.Item(I)
            duanmian.Licheng = DuanLian.ZhuangHaoToLiCheng(duanmian.ZhuangHao, "边坡断面中第" & CStr(I) & "个断面")
            BianPo.Add(duanmian)
        Next
        ' The reset keeps repeated runs stable. For 相对高差总距离 and 相对高差相对中点, the first point adds
        ' PingJu to its current JuZhong, so without zeroing each call would push that point
        ' further out.
        For I = 1 To BianPo.Count
            duanmian = BianPo.Item(I)
            For J = 1 To duanmian.DuanMianDian.Count
                duanmian.DuanMianDian.Item(J).JuZhong = 0
                duanmian.DuanMianDian.Item(J).GaoCheng = 0
            Next
        Next
        ' Each point after the first builds on point J - 1, so points must be filled in index
        ' order.
        For I = 1 To BianPo.Count
            duanmian = BianPo.Item(I)
            For J = 1 To duanmian.DuanMianDian.Count
                If J = 1 Then
                    ' First point of a section, by ShuRuGeShi. 相对高差相对距离 and 相对高差相对中点 take GaoCha
                    ' relative to the centre line elevation at the section's Licheng; the other
                    ' two use GaoCha as the elevation itself. JuZhong ends up equal to PingJu in
                    ' every case because it starts from zero.
                    Select Case duanmian.ShuRuGeShi
                        Case DuanMianGeShi.相对高差相对距离
                            duanmian.DuanMianDian.Item(J).JuZhong = duanmian.DuanMianDian.Item(J).PingJu
                            duanmian.DuanMianDian.Item(J).GaoCheng = GetZhongXingGaoCheng(duanmian.Licheng) + duanmian.DuanMianDian.Item(J).GaoCha
                        Case DuanMianGeShi.相对高差总距离
                            duanmian.DuanMianDian.Item(J).JuZhong = duanmian.DuanMianDian.Item(J).JuZhong + duanmian.DuanMianDian.Item(J).PingJu
                            duanmian.DuanMianDian.Item(J).GaoCheng = duanmian.DuanMianDian.Item(J).GaoCha
                        Case DuanMianGeShi.相对高差相对中点
                            duanmian.DuanMianDian.Item(J).JuZhong = duanmian.DuanMianDian.Item(J).JuZhong + duanmian.DuanMianDian.Item(J).PingJu
                            duanmian.DuanMianDian.Item(J).GaoCheng = GetZhongXingGaoCheng(duanmian.Licheng) + duanmian.DuanMianDian.Item(J).GaoCha
                        Case DuanMianGeShi.高程有距离
                            duanmian.DuanMianDian.Item(J).JuZhong = duanmian.DuanMianDian.Item(J).PingJu
                            duanmian.DuanMianDian.Item(J).GaoCheng = duanmian.DuanMianDian.Item(J).GaoCha
                    End Select
                Else
                    ' Later points work as follows. 相对高差相对距离 keeps JuZhong = PingJu but chains
                    ' GaoCha onto the previous elevation. 相对高差总距离 chains PingJu but takes GaoCha
                    ' as the elevation. 相对高差相对中点 chains both, and 高程有距离 chains neither. Example
                    ' for 相对高差相对中点 with centre elevation 100 and points (3, -0.5), (2, 1): point 1
                    ' is JuZhong 3, GaoCheng 99.5; point 2 is JuZhong 5, GaoCheng 100.5.
                    Select Case duanmian.ShuRuGeShi
                        Case DuanMianGeShi.相对高差相对距离
                            duanmian.DuanMianDian.Item(J).JuZhong = duanmian.DuanMianDian.Item(J).PingJu
                            duanmian.DuanMianDian.Item(J).GaoCheng = duanmian.DuanMianDian.Item(J - 1).GaoCheng + duanmian.DuanMianDian.Item(J).GaoCha
                        Case DuanMianGeShi.相对高差总距离
                            duanmian.DuanMianDian.Item(J).JuZhong = duanmian.DuanMianDian.Item(J - 1).JuZhong + duanmian.DuanMianDian.Item(J).PingJu
                            duanmian.DuanMianDian.Item(J).GaoCheng = duanmian.DuanMianDian.Item(J).GaoCha
                        Case DuanMianGeShi.相对高差相对中点
                            duanmian.DuanMianDian.Item(J).JuZhong = duanmian.DuanMianDian.Item(J - 1).JuZhong + duanmian.DuanMianDian.Item(J).PingJu
                            duanmian.DuanMianDian.Item(J).GaoCheng = duanmian.DuanMianDian.Item(J - 1).GaoCheng + duanmian.DuanMianDian.Item(J).GaoCha
                        Case DuanMianGeShi.高程有距离
                            duanmian.DuanMianDian.Item(J).JuZhong = duanmian.DuanMianDian.Item(J).PingJu
                            duanmian.DuanMianDian.Item(J).GaoCheng = duanmian.DuanMianDian.Item(J).GaoCha
                    End Select
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Centre line elevation at a Licheng, taken straight from SuJiaoDian.GetGaoCheng. The slope
    ''' and distance calculations in this class all read it through here.
    ''' </summary>
    Public Function GetZhongXingGaoCheng(ByVal LiCheng As Double) As Double
        GetZhongXingGaoCheng = SuJiaoDian.GetGaoCheng(LiCheng)
    End Function
    ''' <summary>
    ''' Height difference from the centre line at lateral distance JuZhongXian on one side, taken
    ''' from that side's ChaoGao sections; the sign of JuZhongXian is dropped. Inside the width
    ''' jiakuan, the cross slope LiMianPoDu (a percentage) applies. Over the next LuJianKuan the
    ''' value falls by LuJianHenPo per unit of distance, and beyond that it stays constant.
    ''' </summary>
    Private Function GetGaoCha(ByVal LiCheng As Double, ByVal JuZhongXian As Double, ByVal chaogaoLine As ChaoGaoLineWay) As Double
        Dim LiMianPoDu, Lukuan, luHenpo, jiakuan, tanxing As Double
        Dim jianrennding As Integer
        Dim chaogao1, chaogao2 As ChaoGaoYuanSu
        ' With no sections, a notice is raised and 0 is returned, so the caller is left with the
        ' centre elevation alone.
        If chaogaoLine.Count < 1 Then
            RaiseEvent NoJiaoDian("当前超高断面数不够，将按全路面一个坡度计算")
            GetGaoCha = 0
        Else
            ' Outside the Licheng span of the sections, LichengOut is raised and 0 is returned.
            ' The span comes from the collection's QiShiLiCheng and ZhongDianLiCheng.
            If LiCheng < chaogaoLine.QiShiLiCheng Or LiCheng > chaogaoLine.ZhongDianLiCheng Then
                RaiseEvent LichengOut("里程超出范围")
                GetGaoCha = 0
            Else
                ' A single section gives one constant slope over the whole distance, with no
                ' separate width or outer part. SouDongChaoGao calls this function only when Count
                ' > 2.
                If chaogaoLine.Count = 1 Then
                    chaogao1 = chaogaoLine.Item(1)
                    GetGaoCha = Math.Abs(JuZhongXian) * chaogao1.LumianPoDu / 100
                    GetGaoCha = GetGaoCha
                Else
                    ' Sections must be sorted by increasing Licheng. The first interval with
                    ' chaogao1 <= LiCheng < chaogao2 is used; the last one also takes its end.
                    For jianrennding = 1 To chaogaoLine.Count - 1
                        chaogao1 = chaogaoLine.Item(jianrennding)
                        chaogao2 = chaogaoLine.Item(jianrennding + 1)
                        If (LiCheng >= chaogao1.Licheng And LiCheng < chaogao2.Licheng) Or (jianrennding = chaogaoLine.Count - 1 And LiCheng = chaogao2.Licheng) Then
                            ' Width transition: JiaKuanGuoDu XianXIng interpolates linearly, and
                            ' any other value uses 4t^3 - 3t^4, with t the fraction of the
                            ' interval. Example with widths 3.5 and 4.5 at Licheng 100 and 200,
                            ' and LiCheng 150: linear gives 4.0, and the polynomial gives 3.5 +
                            ' (0.5 - 0.1875) * 1 = 3.8125.
                            If chaogaoLine.JiaKuanGuoDu = JiaKuanFangsi.XianXIng Then
                                jiakuan = chaogao1.LuMianKuan + (chaogao2.LuMianKuan - chaogao1.LuMianKuan) / (chaogao2.Licheng - chaogao1.Licheng) * (LiCheng - chaogao1.Licheng)
                            Else
                                tanxing = chaogao2.LuMianKuan - chaogao1.LuMianKuan
                                Dim wenti, wentib As Double
                                wenti = LiCheng - chaogao1.Licheng
                                wentib = chaogao2.Licheng - chaogao1.Licheng
                                jiakuan = chaogao1.LuMianKuan + (4 * (wenti / wentib) ^ 3 - 3 * (wenti / wentib) ^ 4) * tanxing
                            End If
                            ' Slope transition: PaoWuXianChaoGao uses 3t^2 - 2t^3, which meets the
                            ' end slopes at t = 0 and t = 1; otherwise the slope is linear.
                            ' Example with slopes 2 and 6 over Licheng 100 to 200, at 125: t =
                            ' 0.25, so linear gives 3 and the curve gives 2 + 4 * 0.15625 = 2.625.
                            If chaogaoLine.GuoDuFangShi = ChaoGaoFangSi.PaoWuXianChaoGao Then
                                Dim L_L0 As Double
                                L_L0 = (LiCheng - chaogao1.Licheng) / (chaogao2.Licheng - chaogao1.Licheng)
                                LiMianPoDu = chaogao1.LumianPoDu + (chaogao2.LumianPoDu - chaogao1.LumianPoDu) * (3 * L_L0 * L_L0 - 2 * L_L0 * L_L0 * L_L0)
                            Else
                                LiMianPoDu = chaogao1.LumianPoDu + (chaogao2.LumianPoDu - chaogao1.LumianPoDu) / (chaogao2.Licheng - chaogao1.Licheng) * (LiCheng - chaogao1.Licheng)
                            End If
                            Exit For
                        End If
                    Next
                    ' The width and cross fall of the outer part come from LuJianKuan and
                    ' LuJianHenPo rather than from the sections. If no interval matched, jiakuan
                    ' and LiMianPoDu are still 0.
                    Lukuan = LuJianKuan
                    luHenpo = LuJianHenPo
                    ' The three ranges meet without a jump. At |d| = jiakuan both of the first two
                    ' formulas give jiakuan * LiMianPoDu / 100, and at jiakuan + Lukuan the second
                    ' equals the third. Example: jiakuan 4, slope 3 percent, Lukuan 1, luHenpo
                    ' 0.04 and d = -4.5 give 0.12 - 0.5 * 0.04 = 0.10.
                    If Math.Abs(JuZhongXian) >= 0 And Math.Abs(JuZhongXian) <= jiakuan Then
                        GetGaoCha = Math.Abs(JuZhongXian) * LiMianPoDu / 100
                    ElseIf Math.Abs(JuZhongXian) >= jiakuan And Math.Abs(JuZhongXian) <= jiakuan + Lukuan Then
                        GetGaoCha = Math.Abs(jiakuan) * LiMianPoDu / 100 - (Math.Abs(JuZhongXian) - jiakuan) * luHenpo
                    ElseIf Math.Abs(JuZhongXian) >= jiakuan + Lukuan Then
                        GetGaoCha = Math.Abs(jiakuan) * LiMianPoDu / 100 - Lukuan * luHenpo
                    End If
                    GetGaoCha = GetGaoCha
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Plane-only result: the input's Licheng and PianJu go to the selected plane collection with
    ''' the angle XieJiao, and H is not set. With neither method selected, the input point comes
    ''' back unchanged.
    ''' </summary>
    Public Function GetWayCoordinates(ByVal LiChengDian As LiChengPoint, ByVal XieJiao As Double, ByVal OnlyXY As Boolean) As LiChengPoint
        Select Case PinMianFangFa
            Case FangFa.JiaoDian
                LiChengDian = PingJiaoDian.GetCoordinates(LiChengDian.Licheng, LiChengDian.PianJu, XieJiao)
            Case FangFa.XianYuan
                LiChengDian = XianYuan.GetCoordinates(LiChengDian.Licheng, LiChengDian.PianJu, XieJiao)
        End Select
        GetWayCoordinates = LiChengDian
    End Function
    ''' <summary>
    ''' Works like the plane-only overload, then sets H to the SuJiaoDian elevation at the resulting
    ''' Licheng.
    ''' </summary>
    Public Function GetWayCoordinates(ByVal LiChengDian As LiChengPoint, ByVal XieJiao As Double) As LiChengPoint
        Select Case PinMianFangFa
            Case FangFa.JiaoDian
                LiChengDian = PingJiaoDian.GetCoordinates(LiChengDian.Licheng, LiChengDian.PianJu, XieJiao)
            Case FangFa.XianYuan
                LiChengDian = XianYuan.GetCoordinates(LiChengDian.Licheng, LiChengDian.PianJu, XieJiao)
        End Select
        LiChengDian.H = SuJiaoDian.GetGaoCheng(LiChengDian.Licheng)
        GetWayCoordinates = LiChengDian
    End Function
    ''' <summary>
    ''' Puts PianJu on the point first, because the two-argument overload reads it, and then adds
    ''' PianJuH. For XianYuan, PianJuH is always the ChaoGao height difference plus H. For JiaoDian
    ''' that path is taken only when CaoGaoJiSuanFangSi is SouDong; otherwise
    ''' PingJiaoDian.GetGaoCaFromZhongXian supplies the returned point.
    ''' </summary>
    Public Function GetWayCoordinates(ByVal LiChengDian As LiChengPoint, ByVal XieJiao As Double, ByVal PianJu As Double) As LiChengPoint
        LiChengDian.PianJu = PianJu
        LiChengDian = GetWayCoordinates(LiChengDian, XieJiao)
        Select Case PinMianFangFa
            Case FangFa.XianYuan
                LiChengDian.PianJuH = SouDongChaoGao(LiChengDian.Licheng, PianJu) + LiChengDian.H
            Case FangFa.JiaoDian
                If CaoGaoJiSuanFangSi = JiSuanFangSi.SouDong Then
                    LiChengDian.PianJuH = SouDongChaoGao(LiChengDian.Licheng, PianJu) + LiChengDian.H
                Else
                    LiChengDian = PingJiaoDian.GetGaoCaFromZhongXian(LiChengDian)
                End If
        End Select
        GetWayCoordinates = LiChengDian

    End Function
    ''' <summary>
    ''' Reverse query from plane coordinates to a LiChengPoint. JinShiLiCheng (0 by default) is
    ''' passed to the selected collection, and with neither method selected a new empty LiChengPoint
    ''' is returned.
    ''' </summary>
    Public Function GetWayLiCheng(ByVal JiShuanDianX As Double, ByVal JiShuanDianY As Double, Optional ByVal JinShiLiCheng As Double = 0) As LiChengPoint
        Dim Point As New LiChengPoint
        If PinMianFangFa = FangFa.JiaoDian Then Point = PingJiaoDian.GetLiCheng(JiShuanDianX, JiShuanDianY, JinShiLiCheng)
        If PinMianFangFa = FangFa.XianYuan Then Point = XianYuan.GetLiCheng(JiShuanDianX, JiShuanDianY, JinShiLiCheng)
        GetWayLiCheng = Point
    End Function
    ''' <summary>
    ''' Measures a point against the side slope. Its Licheng and signed PianJu come from
    ''' GetWayLiCheng, the sign chooses the side, and GetMoveDist fills MoveDist and BianPoNum.
    ''' Returns False when no slope section could be built.
    ''' </summary>
    Public Function MoveToSlope(ByVal SiceX As Double, ByVal SiCeY As Double, ByVal SiCeH As Double, ByRef MoveDist As ToDistance, ByRef BianPoNum As BianPoError) As Boolean
        Dim Point As New LiChengPoint
        Point = GetWayLiCheng(SiceX, SiCeY)
        If Point.PianJu >= 0 Then
            MoveToSlope = GetMoveDist(Point.Licheng, Point.PianJu, SiCeH, MoveDist, BianPoNum, YouBianPo)
        Else
            MoveToSlope = GetMoveDist(Point.Licheng, Point.PianJu, SiCeH, MoveDist, BianPoNum, ZuoBianPo)
        End If
        MoveToSlope = MoveToSlope
    End Function
    ''' <summary>
    ''' Builds in NeiChaBianPo the slope section at Licheng, using only sections of JisuanBianPo
    ''' whose WaOrTian matches how GaoCheng compares with the section's first point. The first point
    ''' comes from the first points of the sections around Licheng. Then the code classifies, finds
    ''' the matching sections around Licheng, and either copies the shape of the nearest match or
    ''' interpolates between two adjacent matches. Returns False with ErrorNum BIANPONOTDUANMIAN
    ''' when there are no sections or none match.
    ''' </summary>
    Private Function GetBianPo(ByVal Licheng As Double, ByVal GaoCheng As Double, ByRef NeiChaBianPo As BianPoDuanMian, ByRef ErrorNum As BianPoError, ByRef JisuanBianPo As BianPoLineWay) As Boolean
        Dim biaoyi As BianPoWaTian
        Dim biaoti As Double
        Dim DuanMianGaoCheng, BianPohei, Weizhi, caozuojuzhong, caozuo As Integer
        Dim Caaozuojuzhong As Long
        Dim DuanMian1, DuanMian2 As BianPoDuanMian
        Dim BianpoTemp, minDuanmian As Integer
        ' A first point with ID 1 is added before any check, so NeiChaBianPo holds it even when
        ' the function returns False.
        Dim duanmian As New DuanMiaoDian
        duanmian.ID = 1
        NeiChaBianPo.DuanMianDian.Add(duanmian)
        Dim Point As LiChengPoint
        If JisuanBianPo.Count = 0 Then
            ErrorNum = BianPoError.BIANPONOTDUANMIAN
            GetBianPo = False
            GetBianPo = GetBianPo
            Exit Function
        End If
        Dim biaochachang As Double
        Point = New LiChengPoint
        Point.Licheng = Licheng
        NeiChaBianPo.Licheng = Point.Licheng


        ' Refreshes the derived JuZhong and GaoCheng, so the first points used below reflect the
        ' current entries and SuJiaoDian.
        Call BianPoUpDate(JisuanBianPo)

        ' Default first point, which stays in use before the first section. It keeps the first
        ' section's height above the centre line and moves it to the target's centre elevation.
        ' Example: a first point at 51 where the centre is 50 gives biaochachang 1, so at a target
        ' where the centre is 48 the first point is 49.
        biaochachang = JisuanBianPo.Item(1).DuanMianDian.Item(1).GaoCheng - GetZhongXingGaoCheng(JisuanBianPo.Item(1).Licheng)
        NeiChaBianPo.DuanMianDian.Item(1).JuZhong = JisuanBianPo.Item(1).DuanMianDian.Item(1).JuZhong
        NeiChaBianPo.DuanMianDian.Item(1).GaoCheng = GetZhongXingGaoCheng(NeiChaBianPo.Licheng) + biaochachang
        For BianpoTemp = 1 To JisuanBianPo.Count - 1
            DuanMian1 = JisuanBianPo.Item(BianpoTemp)
            DuanMian2 = JisuanBianPo.Item(BianpoTemp + 1)
            ' Between two sections (past the first, up to and including the second), the first
            ' point's JuZhong and GaoCheng are interpolated linearly by Licheng, replacing the
            ' default. Example: JuZhong 5 at 100 and 7 at 120, target 105: 5 + 2 / 20 * 5 = 5.5.
            If (DuanMian1.Licheng < NeiChaBianPo.Licheng And NeiChaBianPo.Licheng <= DuanMian2.Licheng) Then
                NeiChaBianPo.DuanMianDian.Item(1).JuZhong = DuanMian1.DuanMianDian.Item(1).JuZhong + (DuanMian2.DuanMianDian.Item(1).JuZhong - DuanMian1.DuanMianDian.Item(1).JuZhong) / (DuanMian2.Licheng - DuanMian1.Licheng) * (NeiChaBianPo.Licheng - DuanMian1.Licheng)
                NeiChaBianPo.DuanMianDian.Item(1).GaoCheng = DuanMian1.DuanMianDian.Item(1).GaoCheng + (DuanMian2.DuanMianDian.Item(1).GaoCheng - DuanMian1.DuanMianDian.Item(1).GaoCheng) / (DuanMian2.Licheng - DuanMian1.Licheng) * (NeiChaBianPo.Licheng - DuanMian1.Licheng)

                Exit For
            End If
        Next
        ' At or past the last section, the first point again keeps a fixed height above the centre
        ' line, this time taken from the last section.
        If NeiChaBianPo.Licheng >= JisuanBianPo.Item(JisuanBianPo.Count).Licheng Then
            biaochachang = JisuanBianPo.Item(JisuanBianPo.Count).DuanMianDian.Item(1).GaoCheng - GetZhongXingGaoCheng(JisuanBianPo.Item(JisuanBianPo.Count).Licheng)
            NeiChaBianPo.DuanMianDian.Item(1).JuZhong = JisuanBianPo.Item(JisuanBianPo.Count).DuanMianDian.Item(1).JuZhong
            NeiChaBianPo.DuanMianDian.Item(1).GaoCheng = GetZhongXingGaoCheng(NeiChaBianPo.Licheng) + biaochachang
        End If
        ' GaoCheng above the first point selects WaFangBianPo, equal selects FengJieBianPo, and
        ' below selects TianFangBianPo. Only sections with that WaOrTian are used from here on.
        biaoti = NeiChaBianPo.DuanMianDian.Item(1).GaoCheng
        If GaoCheng > biaoti Then biaoyi = BianPoWaTian.WaFangBianPo
        If GaoCheng = biaoti Then biaoyi = BianPoWaTian.FengJieBianPo
        If GaoCheng < biaoti Then biaoyi = BianPoWaTian.TianFangBianPo
        Weizhi = 1
        MinDuanmian = JisuanBianPo.Count
        BianpoHei = 0 : DuanMianGaoCheng = 0
        ' DuanMianGaoCheng and BianpoHei are section indexes here: the first and the last section
        ' whose WaOrTian matches. Both stay 0 when nothing matches.
        For Weizhi = 1 To JisuanBianPo.Count
            If JisuanBianPo.Item(Weizhi).WaOrTian = biaoyi Then
                DuanMian1 = JisuanBianPo.Item(Weizhi) : DuanMianGaoCheng = Weizhi : Exit For
            End If
        Next
        For Weizhi = JisuanBianPo.Count To 1 Step -1
            If JisuanBianPo.Item(Weizhi).WaOrTian = biaoyi Then
                DuanMian2 = JisuanBianPo.Item(Weizhi) : BianpoHei = Weizhi : Exit For
            End If
        Next
        If BianpoHei = 0 And DuanMianGaoCheng = 0 Then
            ErrorNum = BianPoError.BIANPONOTDUANMIAN
            GetBianPo = False
            GetBianPo = GetBianPo
            Exit Function
        End If
        ' With more than one match, one pass narrows the pair. DuanMian1 moves forward to the
        ' latest match at or before Licheng. DuanMian2, scanned from the end with MinDuanmian,
        ' moves back to the earliest match at or after Licheng. If no match lies on one side, that
        ' index keeps its earlier value.
        If DuanMianGaoCheng < BianpoHei Then
            Weizhi = 1
            MinDuanmian = JisuanBianPo.Count
            DuanMian1 = JisuanBianPo.Item(Weizhi)
            DuanMian2 = JisuanBianPo.Item(MinDuanmian)
            For Weizhi = 1 To JisuanBianPo.Count
                If JisuanBianPo.Item(Weizhi).WaOrTian = biaoyi And NeiChaBianPo.Licheng >= JisuanBianPo.Item(Weizhi).Licheng And JisuanBianPo.Item(Weizhi).Licheng >= DuanMian1.Licheng Then
                    DuanMian1 = JisuanBianPo.Item(Weizhi) : DuanMianGaoCheng = Weizhi
                End If
                If JisuanBianPo.Item(MinDuanmian).WaOrTian = biaoyi And NeiChaBianPo.Licheng <= JisuanBianPo.Item(MinDuanmian).Licheng And JisuanBianPo.Item(MinDuanmian).Licheng <= DuanMian2.Licheng Then
                    DuanMian2 = JisuanBianPo.Item(MinDuanmian) : BianpoHei = MinDuanmian
                End If
                MinDuanmian = MinDuanmian - 1
            Next
        End If
        ' The pair is read again by index, so the indexes set by the scans decide which sections
        ' are used.
        NeiChaBianPo.Licheng = Licheng
        DuanMian1 = JisuanBianPo.Item(DuanMianGaoCheng)
        DuanMian2 = JisuanBianPo.Item(BianpoHei)
        ' When the matches are not adjacent, the nearer of the two is copied, with DuanMian1 kept
        ' on a tie. Its step from each point to the next is stacked onto the first point built
        ' above.
        If BianpoHei - DuanMianGaoCheng > 1 Then
            If Math.Abs(NeiChaBianPo.Licheng - DuanMian1.Licheng) > Math.Abs(NeiChaBianPo.Licheng - DuanMian2.Licheng) Then
                DuanMian1 = DuanMian2
            End If
            For caozuojuzhong = 2 To DuanMian1.DuanMianDian.Count
                duanmian = New DuanMiaoDian
                duanmian.ID = caozuojuzhong
                duanmian.JuZhong = NeiChaBianPo.DuanMianDian.Item(caozuojuzhong - 1).JuZhong + DuanMian1.DuanMianDian.Item(caozuojuzhong).JuZhong - DuanMian1.DuanMianDian.Item(caozuojuzhong - 1).JuZhong
                duanmian.GaoCheng = NeiChaBianPo.DuanMianDian.Item(caozuojuzhong - 1).GaoCheng + DuanMian1.DuanMianDian.Item(caozuojuzhong).GaoCheng - DuanMian1.DuanMianDian.Item(caozuojuzhong - 1).GaoCheng
                NeiChaBianPo.DuanMianDian.Add(duanmian)
            Next
            GetBianPo = True
            GetBianPo = GetBianPo
        ElseIf BianpoHei - DuanMianGaoCheng < 1 Then '内插点在一个路肩外
            ' With one match (equal indexes), or indexes in reverse order, the shape of DuanMian1
            ' is copied the same way.
            For caozuojuzhong = 2 To DuanMian1.DuanMianDian.Count
                duanmian = New DuanMiaoDian
                duanmian.ID = caozuojuzhong
                duanmian.JuZhong = NeiChaBianPo.DuanMianDian.Item(caozuojuzhong - 1).JuZhong + DuanMian1.DuanMianDian.Item(caozuojuzhong).JuZhong - DuanMian1.DuanMianDian.Item(caozuojuzhong - 1).JuZhong
                duanmian.GaoCheng = NeiChaBianPo.DuanMianDian.Item(caozuojuzhong - 1).GaoCheng + DuanMian1.DuanMianDian.Item(caozuojuzhong).GaoCheng - DuanMian1.DuanMianDian.Item(caozuojuzhong - 1).GaoCheng
                NeiChaBianPo.DuanMianDian.Add(duanmian)
            Next
            GetBianPo = True
            GetBianPo = GetBianPo
        ElseIf BianpoHei - DuanMianGaoCheng = 1 Then
            If DuanMian2.DuanMianDian.Count <= DuanMian1.DuanMianDian.Count Then Caaozuojuzhong = DuanMian2.DuanMianDian.Count Else Caaozuojuzhong = DuanMian1.DuanMianDian.Count
            For caozuo = 1 To Caaozuojuzhong
                duanmian = New DuanMiaoDian
                duanmian.ID = caozuo
                duanmian.JuZhong = DuanMian1.DuanMianDian.Item(caozuo).JuZhong + (DuanMian2.DuanMianDian.Item(caozuo).JuZhong - DuanMian1.DuanMianDian.Item(caozuo).JuZhong) / (DuanMian2.Licheng - DuanMian1.Licheng) * (NeiChaBianPo.Licheng - DuanMian1.Licheng)
                duanmian.GaoCheng = DuanMian1.DuanMianDian.Item(caozuo).GaoCheng + (DuanMian2.DuanMianDian.Item(caozuo).GaoCheng - DuanMian1.DuanMianDian.Item(caozuo).GaoCheng) / (DuanMian2.Licheng - DuanMian1.Licheng) * (NeiChaBianPo.Licheng - DuanMian1.Licheng)
                NeiChaBianPo.DuanMianDian.Add(duanmian)
                ' Points stop once the profile reaches the height of GaoCheng, measured from the
                ' first point's elevation, since GetMoveDist searches only up to that height.
                If Math.Abs(GaoCheng - NeiChaBianPo.DuanMianDian.Item(1).GaoCheng) <= Math.Abs(NeiChaBianPo.DuanMianDian.Item(caozuo).GaoCheng - NeiChaBianPo.DuanMianDian.Item(1).GaoCheng) Then
                    GetBianPo = True
                    GetBianPo = GetBianPo
                    Exit Function
                End If
            Next
            If Caaozuojuzhong < DuanMian2.DuanMianDian.Count Then
                For caozuo = Caaozuojuzhong + 1 To DuanMian2.DuanMianDian.Count
                    duanmian = New DuanMiaoDian
                    duanmian.ID = caozuo
                    duanmian.JuZhong = NeiChaBianPo.DuanMianDian.Item(caozuo - 1).JuZhong + DuanMian2.DuanMianDian.Item(caozuo).JuZhong - DuanMian2.DuanMianDian.Item(caozuo - 1).JuZhong
                    duanmian.GaoCheng = NeiChaBianPo.DuanMianDian.Item(caozuo - 1).GaoCheng + DuanMian2.DuanMianDian.Item(caozuo).GaoCheng - DuanMian2.DuanMianDian.Item(caozuo - 1).GaoCheng
                    NeiChaBianPo.DuanMianDian.Add(duanmian)
                Next
            End If
            If Caaozuojuzhong < DuanMian1.DuanMianDian.Count Then
                For caozuo = Caaozuojuzhong + 1 To DuanMian1.DuanMianDian.Count
                    duanmian = New DuanMiaoDian
                    duanmian.ID = caozuo
                    duanmian.JuZhong = NeiChaBianPo.DuanMianDian.Item(caozuo - 1).JuZhong + DuanMian1.DuanMianDian.Item(caozuo).JuZhong - DuanMian1.DuanMianDian.Item(caozuo - 1).JuZhong
                    duanmian.GaoCheng = NeiChaBianPo.DuanMianDian.Item(caozuo - 1).GaoCheng + DuanMian1.DuanMianDian.Item(caozuo).GaoCheng - DuanMian1.DuanMianDian.Item(caozuo - 1).GaoCheng
                    NeiChaBianPo.DuanMianDian.Add(duanmian)
                Next
            End If
            GetBianPo = True
            GetBianPo = GetBianPo
        End If
    End Function
    ''' <summary>
    ''' Overload that returns a new section at Licheng instead of filling one, and raises NoJiaoDian
    ''' when there are no sections. A single section, or a Licheng at or beyond an end section,
    ''' takes that end section's DuanMianDian and ShuRuGeShi as they stand. Between sections, the
    ''' points are worked out from the bracketing pair. GaoCheng only decides when to stop adding
    ''' points, and WaOrTian plays no part.
    ''' </summary>
    Private Function GetBianPo(ByVal Licheng As Double, ByVal GaoCheng As Double, ByRef JisuanBianPo As BianPoLineWay) As BianPoDuanMian
        Dim zhuxianhou As Double
        Dim DuanMian1 As BianPoDuanMian
        Dim DuanMian2 As BianPoDuanMian
        Dim jisuandian As Integer
        Dim Biaozhun As Integer
        Dim minDuanmian As Long, maxDuanmian As Integer
        GetBianPo = New BianPoDuanMian
        Dim Point As New LiChengPoint
        Point.Licheng = Licheng
        GetBianPo.Licheng = Point.Licheng
        Dim Wadian As DuanMiaoDian
        Call BianPoUpDate(JisuanBianPo)
        ' Checked after BianPoUpDate, whose loops do nothing on an empty collection. The returned
        ' section then has only its Licheng set.
        If JisuanBianPo.Count = 0 Then
            RaiseEvent NoJiaoDian("当前线路中无边坡断面")
            Exit Function
        End If
        If JisuanBianPo.Count = 1 Then
            DuanMian1 = JisuanBianPo.Item(1)
            GetBianPo.Licheng = Licheng
            GetBianPo.DuanMianDian = DuanMian1.DuanMianDian
            GetBianPo.ShuRuGeShi = JisuanBianPo.Item(1).ShuRuGeShi
            Exit Function
        End If
        DuanMian1 = JisuanBianPo.Item(1)
        If Point.Licheng <= DuanMian1.Licheng Then
            GetBianPo.Licheng = Licheng
            GetBianPo.DuanMianDian = DuanMian1.DuanMianDian
            GetBianPo.ShuRuGeShi = DuanMian1.ShuRuGeShi
            Exit Function
        End If
        DuanMian2 = JisuanBianPo.Item(JisuanBianPo.Count)
        If Point.Licheng >= DuanMian2.Licheng Then
            GetBianPo.Licheng = Licheng
            GetBianPo.DuanMianDian = DuanMian2.DuanMianDian
            GetBianPo.ShuRuGeShi = DuanMian2.ShuRuGeShi
            Exit Function
        End If
        ' Here DuanMian2 is the lower section of the pair and DuanMian1 the upper one. A Licheng
        ' equal to a section's Licheng matches the first pair that contains it.
        For Biaozhun = 1 To JisuanBianPo.Count - 1
            DuanMian2 = JisuanBianPo.Item(Biaozhun)
            DuanMian1 = JisuanBianPo.Item(Biaozhun + 1)
            If Point.Licheng >= DuanMian2.Licheng And Point.Licheng <= DuanMian1.Licheng Then
                If DuanMian1.DuanMianDian.Count <= DuanMian2.DuanMianDian.Count Then minDuanmian = DuanMian1.DuanMianDian.Count Else minDuanmian = DuanMian2.DuanMianDian.Count
                GetBianPo.Licheng = Licheng
                For jisuandian = 1 To minDuanmian
                    Wadian = New DuanMiaoDian
                    Wadian.ID = jisuandian
                    ' Each common point gets the difference between the two sections, scaled by
                    ' (Licheng - DuanMian2.Licheng) / (DuanMian1.Licheng - DuanMian2.Licheng).
                    Wadian.JuZhong = (DuanMian1.DuanMianDian.Item(jisuandian).JuZhong - DuanMian2.DuanMianDian.Item(jisuandian).JuZhong) / (DuanMian1.Licheng - DuanMian2.Licheng) * (GetBianPo.Licheng - DuanMian2.Licheng)
                    Wadian.GaoCheng = (DuanMian1.DuanMianDian.Item(jisuandian).GaoCheng - DuanMian2.DuanMianDian.Item(jisuandian).GaoCheng) / (DuanMian1.Licheng - DuanMian2.Licheng) * (GetBianPo.Licheng - DuanMian2.Licheng)
                    GetBianPo.DuanMianDian.Add(Wadian)
                    ' Same early stop as the other overload: the function returns once a point's
                    ' height from the first point covers that of GaoCheng.
                    If Math.Abs(GaoCheng - GetBianPo.DuanMianDian.Item(1).GaoCheng) <= Math.Abs(GetBianPo.DuanMianDian.Item(jisuandian).GaoCheng - GetBianPo.DuanMianDian.Item(1).GaoCheng) Then Exit Function
                Next
                ' Points beyond the shorter count are appended by adding each step between
                ' neighbouring points of DuanMian2 onto the point before.
                If minDuanmian < DuanMian1.DuanMianDian.Count Then
                    For jisuandian = minDuanmian + 1 To DuanMian1.DuanMianDian.Count
                        Wadian = New DuanMiaoDian
                        Wadian.ID = jisuandian
                        Wadian.JuZhong = GetBianPo.DuanMianDian.Item(jisuandian - 1).JuZhong + DuanMian2.DuanMianDian.Item(jisuandian).JuZhong - DuanMian2.DuanMianDian.Item(jisuandian - 1).JuZhong
                        Wadian.GaoCheng = GetBianPo.DuanMianDian.Item(jisuandian - 1).GaoCheng + DuanMian2.DuanMianDian.Item(jisuandian).GaoCheng - DuanMian2.DuanMianDian.Item(jisuandian - 1).GaoCheng
                        GetBianPo.DuanMianDian.Add(Wadian)
                    Next
                End If

                If minDuanmian < DuanMian2.DuanMianDian.Count Then
                    For jisuandian = minDuanmian + 1 To DuanMian2.DuanMianDian.Count
                        Wadian = New DuanMiaoDian
                        Wadian.ID = jisuandian
                        Wadian.JuZhong = GetBianPo.DuanMianDian.Item(jisuandian - 1).JuZhong + DuanMian2.DuanMianDian.Item(jisuandian).JuZhong - DuanMian2.DuanMianDian.Item(jisuandian - 1).JuZhong
                        Wadian.GaoCheng = GetBianPo.DuanMianDian.Item(jisuandian - 1).GaoCheng + DuanMian2.DuanMianDian.Item(jisuandian).GaoCheng - DuanMian2.DuanMianDian.Item(jisuandian - 1).GaoCheng
                        GetBianPo.DuanMianDian.Add(Wadian)
                    Next
                End If
                Exit Function
            End If
        Next
        Exit Function
    End Function
    ''' <summary>
    ''' Finds where the measured GaoCheng lies on the interpolated section and fills ToDist.
    ''' DaoBianPo is |JuZhong| minus the slope's JuZhong at that height. GaoXianJiGao is GaoCheng
    ''' minus the elevation of the point before the crossing, and DaoZhongXingGao is GaoCheng minus
    ''' the centre elevation. Returns False when GetBianPo does.
    ''' </summary>
    Private Function GetMoveDist(ByVal Licheng As Double, ByVal JuZhong As Double, ByVal GaoCheng As Double, ByRef ToDist As ToDistance, ByRef BianPoNum As BianPoError, ByRef JisuanBianPo As BianPoLineWay) As Boolean
        Dim xiaobiaochang, biaotixian As Double
        Dim jisuandian As Long
        Dim bianpodianmian As New BianPoDuanMian
        If GetBianPo(Licheng, GaoCheng, bianpodianmian, BianPoNum, JisuanBianPo) = False Then
            GetMoveDist = False
            GetMoveDist = GetMoveDist
            Exit Function
        End If
        Dim BianpoDian As Boolean = False
        With bianpodianmian
            For jisuandian = 1 To .DuanMianDian.Count
                ' Walks to the first point whose height from point 1 is at least the measured
                ' height from point 1, so the measured elevation lies between that point and the
                ' one before it.
                If Math.Abs(GaoCheng - .DuanMianDian.Item(1).GaoCheng) <= Math.Abs(.DuanMianDian.Item(jisuandian).GaoCheng - .DuanMianDian.Item(1).GaoCheng) Then
                    BianpoDian = True ' 边坡点
                    ' Strictly inside a segment, JuZhong is interpolated by height. Example:
                    ' points (JuZhong 5, GaoCheng 100) and (8, 98), with point 1 at 100 and a
                    ' measured GaoCheng of 99 at JuZhong 7. Since 1 < 2, biaotixian = 5 + 3 / 2 *
                    ' 1 = 6.5, DaoBianPo = 0.5 and GaoXianJiGao = -1.
                    If Math.Abs(GaoCheng - .DuanMianDian.Item(1).GaoCheng) < Math.Abs(.DuanMianDian.Item(jisuandian).GaoCheng - .DuanMianDian.Item(1).GaoCheng) Then
                        biaotixian = .DuanMianDian.Item(jisuandian - 1).JuZhong + (Math.Abs(.DuanMianDian.Item(jisuandian).JuZhong - .DuanMianDian.Item(jisuandian - 1).JuZhong)) / Math.Abs((.DuanMianDian.Item(jisuandian).GaoCheng - .DuanMianDian.Item(jisuandian - 1).GaoCheng)) * Math.Abs((GaoCheng - .DuanMianDian.Item(jisuandian - 1).GaoCheng))
                    Else
                        biaotixian = .DuanMianDian.Item(jisuandian - 1).JuZhong
                    End If
                    ' DaoBianPo is positive when |JuZhong| exceeds the slope's JuZhong at the
                    ' measured height.
                    ToDist.DaoBianPo = Math.Abs(JuZhong) - biaotixian
                    ToDist.GaoXianJiGao = GaoCheng - .DuanMianDian.Item(jisuandian - 1).GaoCheng
                    ToDist.DaoZhongXingGao = GaoCheng - GetZhongXingGaoCheng(.Licheng)
                    GetMoveDist = True
                    GetMoveDist = GetMoveDist
                    Exit Function
                End If
            Next
        End With
        ' When no point reaches the measured height, the loop ends with jisuandian = Count + 1.
        ' The last segment is then extended past the last point with the same height-based
        ' formula.
        If jisuandian > bianpodianmian.DuanMianDian.Count Then
            jisuandian = bianpodianmian.DuanMianDian.Count
            biaotixian = bianpodianmian.DuanMianDian.Item(jisuandian - 1).JuZhong + (Math.Abs(bianpodianmian.DuanMianDian.Item(jisuandian).JuZhong - bianpodianmian.DuanMianDian.Item(jisuandian - 1).JuZhong)) / Math.Abs((bianpodianmian.DuanMianDian.Item(jisuandian).GaoCheng - bianpodianmian.DuanMianDian.Item(jisuandian - 1).GaoCheng)) * Math.Abs((GaoCheng - bianpodianmian.DuanMianDian.Item(jisuandian - 1).GaoCheng))
            ToDist.DaoBianPo = Math.Abs(JuZhong) - biaotixian
            ToDist.GaoXianJiGao = GaoCheng - bianpodianmian.DuanMianDian.Item(jisuandian - 1).GaoCheng
            ToDist.DaoZhongXingGao = GaoCheng - GetZhongXingGaoCheng(bianpodianmian.Licheng)
            GetMoveDist = True
            GetMoveDist = GetMoveDist
        Else
            RaiseEvent NoJiaoDian("该计算结果不正确，请检查" & CStr(Licheng) & "前后边坡断面")
            GetMoveDist = False
            GetMoveDist = GetMoveDist
        End If
    End Function
    ''' <summary>
    ''' ChaoGao height difference at Licheng for a signed PianJu: positive uses the right sections
    ''' and negative the left. PianJu = 0, or a side with two or fewer sections, leaves the result
    ''' at the Double default of 0.
    ''' </summary>
    Public Function SouDongChaoGao(ByVal Licheng As Double, ByVal PianJu As Double) As Double
        If PianJu > 0 Then
            If YouChaoGao.Count > 2 Then
                SouDongChaoGao = GetGaoCha(Licheng, PianJu, YouChaoGao)
            End If
        End If
        If PianJu < 0 Then
            If ZuoChaoGao.Count > 2 Then
                SouDongChaoGao = GetGaoCha(Licheng, PianJu, ZuoChaoGao)
            End If
        End If
        SouDongChaoGao = SouDongChaoGao
    End Function
    ''' <summary>
    ''' Writes the settings and every collection to CurrentFileName as text, one value per line,
    ''' with booleans as True/False and each record as comma-joined fields; an empty name writes
    ''' nothing. StreamWriter(path) replaces an existing file. The line order is the file layout, so
    ''' any change here must also be made in SaveWay().
    ''' </summary>
    Public Sub SaveWay(ByVal CurrentFileName As String)
        If CurrentFileName = "" Then Exit Sub
        Dim SaveText As IO.StreamWriter = New IO.StreamWriter(CurrentFileName)
        Dim ST As String
        Try
            ' Enumerated settings are written as one True/False line per possible value, so
            ' PinMianFangFa takes two lines, with JiaoDian first.
            If PinMianFangFa = FangFa.JiaoDian Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If PinMianFangFa = FangFa.XianYuan Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            SaveText.WriteLine(PinMianJiSuan)
            SaveText.WriteLine(PinMianAndCenter)
            SaveText.WriteLine(PinMian3D)
            ' 挖填边线控制: none of the three modes above.
            SaveText.WriteLine(Not (PinMianJiSuan Or PinMianAndCenter Or PinMian3D))
            If CaoGaoJiSuanFangSi = JiSuanFangSi.ZhiDong Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If CaoGaoJiSuanFangSi = JiSuanFangSi.SouDong Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If ChaoGaoGuoDu = ChaoGaoFangSi.XianXingChaoGao Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If ChaoGaoGuoDu = ChaoGaoFangSi.PaoWuXianChaoGao Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If JiaKuanGuoDu = JiaKuanFangsi.XianXIng Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If JiaKuanGuoDu = JiaKuanFangsi.PaoWuXian Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            ' Plain numeric settings follow, written with WriteLine's default formatting.
            SaveText.WriteLine(LuMiangKuanDu)
            SaveText.WriteLine(LuMianHenPo)
            SaveText.WriteLine(LuJianKuan)
            SaveText.WriteLine(LuJianHenPo)
            If XuanZhuanZhou = XuanZhuanFangSi.ZhongXing Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If XuanZhuanZhou = XuanZhuanFangSi.NenBian Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            ' This flag only says whether DuanLian has entries; the entries themselves come at the
            ' end of the file.
            If DuanLian.Count <> 0 Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            SaveText.WriteLine(CInt(PingJiaoDian.ChaoGaoGuoDu))
            SaveText.WriteLine(PingJiaoDian.LuMiangKuanDu)
            ' Each collection is written as its count on one line followed by that many record
            ' lines. A count of 0 is therefore followed directly by the next collection's count.
            SaveText.WriteLine(PingJiaoDian.Count)
            If PingJiaoDian.Count > 0 Then
                Dim jiaodian As PingJiaoDian, caozuo As Long
                For caozuo = 1 To Me.PingJiaoDian.Count
                    jiaodian = Me.PingJiaoDian.Item(caozuo)
                    With jiaodian
                        ' The derived Licheng and ZhuanXianJiao are not part of the record, so
                        ' UpDate has to rebuild them.
                        ST = CStr(.ID) & "," & .JiaoDianHao & "," & .ZhuangHao & "," & .x & "," & .y & "," & .Ls1 & "," & .Ls2 & "," & .R & "," & .QuanJiaKuan & "," & .ChaoGaoHenPo
                    End With
                    SaveText.WriteLine(ST)
                Next
            End If
            SaveText.WriteLine(XianYuan.Count)
            If XianYuan.Count > 0 Then
                Dim yuansu As XianYuan, caozuo As Long
                For caozuo = 1 To XianYuan.Count
                    yuansu = Me.XianYuan.Item(caozuo)
                    With yuansu
                        ST = CStr(.ID) & "," & .QiDianLiCheng & "," & .QiDianX & "," & .QiDianY & "," & .QiDianFangWeiHuDu & "," & .QiDianQuLvBanJing & "," & .ZhongDianQulvBanJing & "," & .XianYuanChang
                    End With
                    SaveText.WriteLine(ST)
                Next
            End If
            SaveText.WriteLine(SuJiaoDian.Count)
            If SuJiaoDian.Count > 0 Then
                Dim quxian As SuQuXian, caozuo As Long
                For caozuo = 1 To SuJiaoDian.Count
                    quxian = Me.SuJiaoDian.Item(caozuo)
                    With quxian
                        ST = CStr(.ID) & "," & .ZhuangHao & "," & .SuJiaoDianGaoCheng & "," & .SuQuXianR
                    End With
                    SaveText.WriteLine(ST)

                Next
            End If
            SaveText.WriteLine(ZuoChaoGao.Count)
            If ZuoChaoGao.Count > 0 Then
                Dim chaogao As ChaoGaoYuanSu, caozuo As Long
                For caozuo = 1 To Me.ZuoChaoGao.Count
                    chaogao = Me.ZuoChaoGao.Item(caozuo)
                    With chaogao
                        ST = CStr(.ID) & "," & .ZhuangHao & "," & .LuMianKuan & "," & .LumianPoDu
                    End With
                    SaveText.WriteLine(ST)
                Next
            End If
            SaveText.WriteLine(YouChaoGao.Count)
            If YouChaoGao.Count > 0 Then
                Dim chaogao As ChaoGaoYuanSu, caozuo As Long
                For caozuo = 1 To Me.YouChaoGao.Count
                    chaogao = Me.YouChaoGao.Item(caozuo)
                    With chaogao
                        ST = CStr(.ID) & "," & .ZhuangHao & "," & .LuMianKuan & "," & .LumianPoDu
                    End With
                    SaveText.WriteLine(ST)
                Next
            End If
            SaveText.WriteLine(ZuoBianPo.Count)
            If ZuoBianPo.Count > 0 Then
                Dim bianpo As BianPoDuanMian, duanmian As DuanMiaoDian
                Dim Caozuo As Long, caozuojuzhong As Long
                For Caozuo = 1 To ZuoBianPo.Count
                    bianpo = ZuoBianPo.Item(Caozuo)
                    With bianpo
                        ' Slope sections nest. Each has a header line with ID, ZhuangHao and
                        ' ShuRuGeShi as an integer, then the point count, then one ID, PingJu,
                        ' GaoCha line per point. The derived JuZhong and GaoCheng are not stored;
                        ' BianPoUpDate rebuilds them from these fields.
                        ST = CStr(.ID) & "," & .ZhuangHao & "," & CInt(.ShuRuGeShi)
                    End With
                    SaveText.WriteLine(ST)
                    SaveText.WriteLine(bianpo.DuanMianDian.Count)
                    If bianpo.DuanMianDian.Count > 0 Then
                        For caozuojuzhong = 1 To bianpo.DuanMianDian.Count
                            duanmian = bianpo.DuanMianDian.Item(caozuojuzhong)
                            With duanmian
                                ST = CStr(.ID) & "," & .PingJu & "," & .GaoCha
                            End With
                            SaveText.WriteLine(ST)
                        Next
                    End If
                    bianpo = Nothing
                Next
            End If
            SaveText.WriteLine(YouBianPo.Count)
            If YouBianPo.Count > 0 Then
                Dim bianpo As BianPoDuanMian, duanmian As DuanMiaoDian
                Dim Caozuo As Long, caozuojuzhong As Long
                For Caozuo = 1 To YouBianPo.Count
                    bianpo = YouBianPo.Item(Caozuo)
                    With bianpo
                        ST = CStr(.ID) & "," & .ZhuangHao & "," & CInt(.ShuRuGeShi)
                    End With
                    SaveText.WriteLine(ST)
                    SaveText.WriteLine(bianpo.DuanMianDian.Count)
                    If bianpo.DuanMianDian.Count > 0 Then
                        For caozuojuzhong = 1 To bianpo.DuanMianDian.Count
                            duanmian = bianpo.DuanMianDian.Item(caozuojuzhong)
                            With duanmian
                                ST = CStr(.ID) & "," & .PingJu & "," & .GaoCha
                            End With
                            SaveText.WriteLine(ST)
                        Next
                    End If
                    bianpo = Nothing
                Next
            End If
            SaveText.WriteLine(DuanLian.Count)
            If DuanLian.Count > 0 Then
                Dim CaoZuo As Long
                Dim duan As DuanLian
                For CaoZuo = 1 To DuanLian.Count
                    duan = Me.DuanLian.Item(CaoZuo)
                    With duan
                        ' DuanLian records hold ID, LaiZhuangHao and QuZhuangHao.
                        ST = CStr(.ID) & "," & .LaiZhuangHao & "," & .QuZhuangHao
                    End With
                    SaveText.WriteLine(ST)
                Next
            End If
            ' Close flushes the file. Dispose in Finally also runs when a write throws, and
            ' calling it after Close does no harm.
            SaveText.Close()
        Finally
            If Not SaveText Is Nothing Then SaveText.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the same layout as SaveWay(CurrentFileName) to the path held in Name, returning at
    ''' once when Name is empty. The two bodies match line for line and must be changed together.
    ''' </summary>
    Public Sub SaveWay()
        If Name = "" Then Exit Sub
        Dim SaveText As IO.StreamWriter = New IO.StreamWriter(Name)
        Dim ST As String
        Try
            If PinMianFangFa = FangFa.JiaoDian Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If PinMianFangFa = FangFa.XianYuan Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            SaveText.WriteLine(PinMianJiSuan)
            SaveText.WriteLine(PinMianAndCenter)
            SaveText.WriteLine(PinMian3D)
            SaveText.WriteLine(Not (PinMianJiSuan Or PinMianAndCenter Or PinMian3D))
            If CaoGaoJiSuanFangSi = JiSuanFangSi.ZhiDong Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If CaoGaoJiSuanFangSi = JiSuanFangSi.SouDong Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If ChaoGaoGuoDu = ChaoGaoFangSi.XianXingChaoGao Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If ChaoGaoGuoDu = ChaoGaoFangSi.PaoWuXianChaoGao Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If JiaKuanGuoDu = JiaKuanFangsi.XianXIng Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If JiaKuanGuoDu = JiaKuanFangsi.PaoWuXian Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            SaveText.WriteLine(LuMiangKuanDu)
            SaveText.WriteLine(LuMianHenPo)
            SaveText.WriteLine(LuJianKuan)
            SaveText.WriteLine(LuJianHenPo)
            If XuanZhuanZhou = XuanZhuanFangSi.ZhongXing Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If XuanZhuanZhou = XuanZhuanFangSi.NenBian Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            If DuanLian.Count <> 0 Then SaveText.WriteLine(True) Else SaveText.WriteLine(False)
            SaveText.WriteLine(CInt(PingJiaoDian.ChaoGaoGuoDu))
            SaveText.WriteLine(PingJiaoDian.LuMiangKuanDu)
            SaveText.WriteLine(PingJiaoDian.Count)
            If PingJiaoDian.Count > 0 Then
                Dim jiaodian As PingJiaoDian, caozuo As Long
                For caozuo = 1 To Me.PingJiaoDian.Count
                    jiaodian = Me.PingJiaoDian.Item(caozuo)
                    With jiaodian
                        ST = CStr(.ID) & "," & .JiaoDianHao & "," & .ZhuangHao & "," & .x & "," & .y & "," & .Ls1 & "," & .Ls2 & "," & .R & "," & .QuanJiaKuan & "," & .ChaoGaoHenPo
                    End With
                    SaveText.WriteLine(ST)
                Next
            End If
            SaveText.WriteLine(XianYuan.Count)
            If XianYuan.Count > 0 Then
                Dim yuansu As XianYuan, caozuo As Long
                For caozuo = 1 To XianYuan.Count
                    yuansu = Me.XianYuan.Item(caozuo)
                    With yuansu
                        ST = CStr(.ID) & "," & .QiDianLiCheng & "," & .QiDianX & "," & .QiDianY & "," & .QiDianFangWeiHuDu & "," & .QiDianQuLvBanJing & "," & .ZhongDianQulvBanJing & "," & .XianYuanChang
                    End With
                    SaveText.WriteLine(ST)
                Next
            End If
            SaveText.WriteLine(SuJiaoDian.Count)
            If SuJiaoDian.Count > 0 Then
                Dim quxian As SuQuXian, caozuo As Long
                For caozuo = 1 To SuJiaoDian.Count
                    quxian = Me.SuJiaoDian.Item(caozuo)
                    With quxian
                        ST = CStr(.ID) & "," & .ZhuangHao & "," & .SuJiaoDianGaoCheng & "," & .SuQuXianR
                    End With
                    SaveText.WriteLine(ST)

                Next
            End If
            SaveText.WriteLine(ZuoChaoGao.Count)
            If ZuoChaoGao.Count > 0 Then
                Dim chaogao As ChaoGaoYuanSu, caozuo As Long
                For caozuo = 1 To Me.ZuoChaoGao.Count
                    chaogao = Me.ZuoChaoGao.Item(caozuo)
                    With chaogao
                        ST = CStr(.ID) & "," & .ZhuangHao & "," & .LuMianKuan & "," & .LumianPoDu
                    End With
                    SaveText.WriteLine(ST)
                Next
            End If
            SaveText.WriteLine(YouChaoGao.Count)
            If YouChaoGao.Count > 0 Then
                Dim chaogao As ChaoGaoYuanSu, caozuo As Long
                For caozuo = 1 To Me.YouChaoGao.Count
                    chaogao = Me.YouChaoGao.Item(caozuo)
                    With chaogao
                        ST = CStr(.ID) & "," & .ZhuangHao & "," & .LuMianKuan & "," & .LumianPoDu
                    End With
                    SaveText.WriteLine(ST)
                Next
            End If
            SaveText.WriteLine(ZuoBianPo.Count)
            If ZuoBianPo.Count > 0 Then
                Dim bianpo As BianPoDuanMian, duanmian As DuanMiaoDian
                Dim Caozuo As Long, caozuojuzhong As Long
                For Caozuo = 1 To ZuoBianPo.Count
                    bianpo = ZuoBianPo.Item(Caozuo)
                    With bianpo
                        ST = CStr(.ID) & "," & .ZhuangHao & "," & CInt(.ShuRuGeShi)
                    End With
                    SaveText.WriteLine(ST)
                    SaveText.WriteLine(bianpo.DuanMianDian.Count)
                    If bianpo.DuanMianDian.Count > 0 Then
                        For caozuojuzhong = 1 To bianpo.DuanMianDian.Count
                            duanmian = bianpo.DuanMianDian.Item(caozuojuzhong)
                            With duanmian
                                ST = CStr(.ID) & "," & .PingJu & "," & .GaoCha
                            End With
                            SaveText.WriteLine(ST)
                        Next
                    End If
                    bianpo = Nothing
                Next
            End If
            SaveText.WriteLine(YouBianPo.Count)
            If YouBianPo.Count > 0 Then
                Dim bianpo As BianPoDuanMian, duanmian As DuanMiaoDian
                Dim Caozuo As Long, caozuojuzhong As Long
                For Caozuo = 1 To YouBianPo.Count
                    bianpo = YouBianPo.Item(Caozuo)
                    With bianpo
                        ST = CStr(.ID) & "," & .ZhuangHao & "," & CInt(.ShuRuGeShi)
                    End With
                    SaveText.WriteLine(ST)
                    SaveText.WriteLine(bianpo.DuanMianDian.Count)
                    If bianpo.DuanMianDian.Count > 0 Then
                        For caozuojuzhong = 1 To bianpo.DuanMianDian.Count
                            duanmian = bianpo.DuanMianDian.Item(caozuojuzhong)
                            With duanmian
                                ST = CStr(.ID) & "," & .PingJu & "," & .GaoCha
                            End With
                            SaveText.WriteLine(ST)
                        Next
                    End If
                    bianpo = Nothing
                Next
            End If
            SaveText.WriteLine(DuanLian.Count)
            If DuanLian.Count > 0 Then
                Dim CaoZuo As Long
                Dim duan As DuanLian
                For CaoZuo = 1 To DuanLian.Count
                    duan = Me.DuanLian.Item(CaoZuo)
                    With duan
                        ST = CStr(.ID) & "," & .LaiZhuangHao & "," & .QuZhuangHao
                    End With
                    SaveText.WriteLine(ST)
                Next
            End If
            SaveText.Close()
        Finally
            If Not SaveText Is Nothing Then SaveText.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Shows the message text of the member events listed after Handles in a message box. HighWay's
    ''' own events are raised to whoever handles them instead.
    ''' </summary>
    Public Sub EventProcess(ByVal EventDescription As String) Handles PingJiaoDian.NoJiaoDian, PingJiaoDian.LichengOut, XianYuan.NoJiaoDian, XianYuan.LichengOut, SuJiaoDian.NoJiaoDian, SuJiaoDian.LichengOut, ZuoBianPo.NoJiaoDian, YouBianPo.NoJiaoDian
        MsgBox(EventDescription)
    End Sub
    ''' <summary>
    ''' Same message box, but returns its result as an Integer so a caller can tell which button was
    ''' pressed.
    ''' </summary>
    Public Function EventReturn(ByVal EventDescription As String) As Integer
        Return MsgBox(EventDescription)
    End Function
End Class
End Namespace
