' Draws a schematic map of one runway approach and saves it as a PNG; two helpers draw a small
' labelled box just above a point. The main routine turns each approach point and the preceding
' waypoints into degree offsets from the last waypoint and scans them for their range. It then
' picks a pixel scale and origin, converts the offsets to pixel positions in place, and draws
' lines, round markers and labels through Табличка_Подпись_точки. It depends on the flags
' Третий_нужен, Второй_нужен and Расстояние_больше, on waypoint arrays indexed from wp, and on
' Порядковый_номер_ППМ, and it leaves its last label number in Стартовый_Порядковый_номер_ППМ.
' Because the pixel conversion overwrites the offset variables, the range scan must run before it.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing and writes a file instead. порядковый_номер_полосы selects the entries in
    ''' the per-runway arrays such as долгота_4th, and it also becomes the output file name.
    ''' </summary>
    Public Sub создание_карты_схемы_подхода(ByVal порядковый_номер_полосы As Integer)

        ' Draws onto the bitmap created further down and is disposed before that bitmap.
        Dim Гр As Graphics

        ' Each DA/dO pair holds one point: first its offset in degrees from Waypoint(wp - 1), with
        ' DA the longitude difference after Поправка_на_широту and dO the latitude difference, and
        ' later its pixel position. The suffixes 4th to 1th and TOD are per-runway points, while
        ' 1B and 2B are the waypoints wp - 3 and wp - 2.
        Dim DA_4th As Decimal
        Dim dO_4th As Decimal
        Dim DA_3th As Decimal
        Dim dO_3th As Decimal
        Dim DA_2th As Decimal
        Dim dO_2th As Decimal
        Dim DA_1th As Decimal
        Dim dO_1th As Decimal
        Dim DA_TOD As Decimal
        Dim dO_TOD As Decimal
        Dim DA_1B As Decimal
        Dim dO_1B As Decimal
        Dim DA_2B As Decimal
        Dim dO_2B As Decimal

        ' The last waypoint is the origin, so its own offset is 0 and it needs no pair of its own.
        DA_4th = долгота_4th(порядковый_номер_полосы) - град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 1))
        DA_4th = Поправка_на_широту(DA_4th, широта_4th(порядковый_номер_полосы), град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1)))
        dO_4th = широта_4th(порядковый_номер_полосы) - град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1))
        ' The 3th and 2th points are computed only when their flags are set. Otherwise their
        ' offsets stay 0, and the later drawing code touches them only under the same flags.
        If Третий_нужен Then
            DA_3th = долгота_3th(порядковый_номер_полосы) - град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 1))
            DA_3th = Поправка_на_широту(DA_3th, широта_3th(порядковый_номер_полосы), широта_4th(порядковый_номер_полосы))
            dO_3th = широта_3th(порядковый_номер_полосы) - град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1))
        End If
        If Второй_нужен Then
            DA_2th = долгота_2th(порядковый_номер_полосы) - град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 1))
            DA_2th = Поправка_на_широту(DA_2th, широта_2th(порядковый_номер_полосы), широта_3th(порядковый_номер_полосы))
            dO_2th = широта_2th(порядковый_номер_полосы) - град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1))
        End If
        DA_1th = долгота_1th(порядковый_номер_полосы) - град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 1))
        DA_1th = Поправка_на_широту(DA_1th, широта_1th(порядковый_номер_полосы), град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1)))
        dO_1th = широта_1th(порядковый_номер_полосы) - град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1))
        DA_TOD = долгота_TOD(порядковый_номер_полосы) - град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 1))
        DA_TOD = Поправка_на_широту(DA_TOD, широта_TOD(порядковый_номер_полосы), широта_1th(порядковый_номер_полосы))
        dO_TOD = широта_TOD(порядковый_номер_полосы) - град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1))
        If Расстояние_больше Then
            ' Waypoint wp - 3 is read only when Расстояние_больше is set, but wp - 2 is read on
            ' every call.
            DA_1B = град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 3)) - град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 1))
            DA_1B = Поправка_на_широту(DA_1B, град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 3)), град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1)))
            dO_1B = град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 3)) - град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1))
        End If
        DA_2B = град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 2)) - град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 1))
        DA_2B = Поправка_на_широту(DA_2B, град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 2)), град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1)))
        dO_2B = град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 2)) - град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1))
        'определение максимального и минимального смещения по плоскости
        Dim MIN_DA As Double
        ' This starts at 0, so the last waypoint (offset 0) always lies inside the range. MIN_DA
        ' ends as the smallest DA and is never above 0. Points whose flag is off keep their
        ' Decimal default of 0, so they cannot widen the range.
        MIN_DA = 0
        If DA_TOD < MIN_DA Then
            MIN_DA = DA_TOD
        End If
        If DA_1th < MIN_DA Then
            MIN_DA = DA_1th
        End If
        If DA_2th < MIN_DA Then
            MIN_DA = DA_2th
        End If
        If DA_3th < MIN_DA Then
            MIN_DA = DA_3th
        End If
        If DA_4th < MIN_DA Then
            MIN_DA = DA_4th
        End If
        If DA_2B < MIN_DA Then
            MIN_DA = DA_2B
        End If
        If Расстояние_больше Then
            If DA_1B < MIN_DA Then
                MIN_DA = DA_1B
            End If
        End If
        ' This is the same scan for latitude, and starting at 0 keeps Min_dO at or below 0. Using
        ' <= instead of < does not change the result.
        Dim Min_dO As Double
        Min_dO = 0
        If dO_1th <= Min_dO Then
            Min_dO = dO_1th
        End If
        If dO_2th <= Min_dO Then
            Min_dO = dO_2th
        End If
        If dO_3th <= Min_dO Then
            Min_dO = dO_3th
        End If
        If dO_4th <= Min_dO Then
            Min_dO = dO_4th
        End If
        If dO_2B <= Min_dO Then
            Min_dO = dO_2B
        End If
        If dO_TOD <= Min_dO Then
            Min_dO = dO_TOD
        End If
        If Расстояние_больше Then
            If dO_1B <= Min_dO Then
                Min_dO = dO_1B
            End If
        End If
        Dim MAX_DA As Double
        ' MAX_DA ends as the largest DA and is never below 0.
        MAX_DA = 0
        If DA_TOD >= MAX_DA Then
            MAX_DA = DA_TOD
        End If
        If DA_1th >= MAX_DA Then
            MAX_DA = DA_1th
        End If
        If DA_2th >= MAX_DA Then
            MAX_DA = DA_2th
        End If
        If DA_3th >= MAX_DA Then
            MAX_DA = DA_3th
        End If
        If DA_4th >= MAX_DA Then
            MAX_DA = DA_4th
        End If
        If DA_2B >= MAX_DA Then
            MAX_DA = DA_2B
        End If
        If Расстояние_больше Then
            If DA_1B >= MAX_DA Then
                MAX_DA = DA_1B
            End If
        End If
        ' Starting at 0 keeps Max_dO at or above 0, so the origin row always lies inside the
        ' range.
        Dim Max_dO As Double
        Max_dO = 0
        If dO_1th >= Max_dO Then
            Max_dO = dO_1th
        End If
        If dO_2th >= Max_dO Then
            Max_dO = dO_2th
        End If
        If dO_3th >= Max_dO Then
            Max_dO = dO_3th
        End If
        If dO_4th >= Max_dO Then
            Max_dO = dO_4th
        End If
        If dO_2B >= Max_dO Then
            Max_dO = dO_2B
        End If
        If dO_TOD >= Max_dO Then
            Max_dO = dO_TOD
        End If
        If Расстояние_больше Then
            If dO_1B >= Max_dO Then
                Max_dO = dO_1B
            End If
        End If
        ' Because MAX_DA is at least 0 and MIN_DA at most 0, this sum equals MAX_DA - MIN_DA. For
        ' example, MAX_DA 0.5 and MIN_DA -1.5 give a span of 2.0.
        Dim рассчет_масштаба_по_оси_X_в_градусах As Double
        рассчет_масштаба_по_оси_X_в_градусах = Math.Abs(MAX_DA) + Math.Abs(MIN_DA)

        ' This Y span is a Decimal. It later sets the bitmap height, so a tall span gives a tall
        ' image.
        Dim рассчет_масштаба_по_оси_Y_в_градусах As Decimal
        рассчет_масштаба_по_оси_Y_в_градусах = Math.Abs(Max_dO) + Math.Abs(Min_dO)
        ' A span over 4 is replaced by the fixed values 1 for X and 2 for Y. The branches below
        ' test for exactly these values and choose fixed offsets, so a real span of exactly 1 or 2
        ' takes the same path.
        If рассчет_масштаба_по_оси_X_в_градусах > 4 Then
            рассчет_масштаба_по_оси_X_в_градусах = 1
        End If
        If рассчет_масштаба_по_оси_Y_в_градусах > 4 Then
            рассчет_масштаба_по_оси_Y_в_градусах = 2
        End If
        ' масштаб is an Integer, so 350 divided by the span is rounded. For example, a span of 3
        ' gives 116.67, which is stored as 117.
        Dim масштаб As Integer
        масштаб = 1
        ' The X origin defaults to 100 pixels. Only the wide branch below may move it to 400.
        Dim корректирующий_сдвиг_по_оси_X As Integer
        корректирующий_сдвиг_по_оси_X = 100
        Dim корректирующий_сдвиг_по_оси_Y As Integer
        корректирующий_сдвиг_по_оси_Y = 0

        ' The division happens only when the X span is greater than the Y span, and the Y span is
        ' at least 0, so it never divides by zero. For example, a span of 2.5 gives масштаб = 350
        ' / 2.5 = 140 pixels per degree.
        If рассчет_масштаба_по_оси_X_в_градусах > рассчет_масштаба_по_оси_Y_в_градусах Then
            масштаб = 350 / рассчет_масштаба_по_оси_X_в_градусах
            ' When the negative side is wider, the origin moves right to x = 400 so those points
            ' fit to its left. For example, MIN_DA = -2 at 140 pixels per degree puts the farthest
            ' point at 400 - 280 = 120.
            If Math.Abs(MIN_DA) > Math.Abs(MAX_DA) Then
                корректирующий_сдвиг_по_оси_X = 400
            End If
            корректирующий_сдвиг_по_оси_Y = Max_dO * масштаб + 40
        Else
            масштаб = 150
            ' When the X span is the fixed value 1, the origin goes to 256, half the 512-pixel
            ' width. Otherwise the formula applies: a span of 0.8 gives (550 - 120) / 2 = 215.
            If рассчет_масштаба_по_оси_X_в_градусах = 1 Then
                корректирующий_сдвиг_по_оси_X = 256
            Else
                корректирующий_сдвиг_по_оси_X = (550 - рассчет_масштаба_по_оси_X_в_градусах * масштаб) / 2
            End If
            ' When the Y span is the fixed value 2, the origin row goes to 300. Otherwise the
            ' point with the largest latitude lands 40 pixels from the top.
            If рассчет_масштаба_по_оси_Y_в_градусах = 2 Then
                корректирующий_сдвиг_по_оси_Y = 300
            Else
                корректирующий_сдвиг_по_оси_Y = Max_dO * масштаб + 40
            End If
        End If
        'создание растра
        Dim img As Bitmap
        ' Height is the Y span times the scale plus 100. For example, Max_dO 0.3 and Min_dO -0.7
        ' at 150 give a shift of 85, points from y = 40 to y = 190, and a bitmap 250 high. The
        ' border uses 511 and height - 1 because DrawRectangle covers width + 1 pixels, which
        ' keeps the right and bottom edges inside the bitmap.
        img = New Bitmap(512, CInt(рассчет_масштаба_по_оси_Y_в_градусах * масштаб + 100))
        Гр = Graphics.FromImage(img)
        Гр.DrawRectangle(Pens.Black, 0, 0, 511, рассчет_масштаба_по_оси_Y_в_градусах * масштаб + 99)
        'задание цветных перьев
        'цвет перьев
        Dim СИНИЕ_перо As Pen
        СИНИЕ_перо = New Pen(Color.Blue, 2)
        ' Thin light grey lines mark the legs drawn in grey below, and the 2-pixel blue pen draws
        ' all the other legs.
        Dim СЕРОЕ_перо As Pen
        СЕРОЕ_перо = New Pen(Color.LightGray, 1)
        ' These hold the last waypoint's pixel position. Its offset is 0, so the position is just
        ' the two origin shifts.
        Dim НОВЫЕ_РАСТРОВЫЕ_Х As Decimal
        Dim НОВЫЕ_РАСТРОВЫЕ_У As Decimal
        'вынос всего участка подлета на статичесое место
        'Масштабирование всех характерных точек подхода по оси X
        DA_4th = корректирующий_сдвиг_по_оси_X + DA_4th * масштаб
        ' Y is subtracted because bitmap rows grow downward, which puts larger latitudes higher on
        ' the map. For example, dO 0.3 at scale 150 with shift 85 gives row 40.
        dO_4th = корректирующий_сдвиг_по_оси_Y - dO_4th * масштаб
        If Третий_нужен Then
            DA_3th = корректирующий_сдвиг_по_оси_X + DA_3th * масштаб
            dO_3th = корректирующий_сдвиг_по_оси_Y - dO_3th * масштаб
        End If
        If Второй_нужен Then
            DA_2th = корректирующий_сдвиг_по_оси_X + DA_2th * масштаб
            dO_2th = корректирующий_сдвиг_по_оси_Y - dO_2th * масштаб
        End If
        DA_1th = корректирующий_сдвиг_по_оси_X + DA_1th * масштаб
        dO_1th = корректирующий_сдвиг_по_оси_Y - dO_1th * масштаб
        DA_TOD = корректирующий_сдвиг_по_оси_X + DA_TOD * масштаб
        dO_TOD = корректирующий_сдвиг_по_оси_Y - dO_TOD * масштаб

        ' Points whose flag is off are left unscaled. Nothing below draws them in that case.
        If Расстояние_больше Then
            DA_1B = корректирующий_сдвиг_по_оси_X + DA_1B * масштаб
            dO_1B = корректирующий_сдвиг_по_оси_Y - dO_1B * масштаб
        End If
        DA_2B = корректирующий_сдвиг_по_оси_X + DA_2B * масштаб
        dO_2B = корректирующий_сдвиг_по_оси_Y - dO_2B * масштаб
        'НОВЫЕ_РАСТРОВЫЕ_Х_У
        НОВЫЕ_РАСТРОВЫЕ_Х = корректирующий_сдвиг_по_оси_X
        НОВЫЕ_РАСТРОВЫЕ_У = корректирующий_сдвиг_по_оси_Y
        'вывод на экран схемы подхода
        If Расстояние_больше Then
            Гр.DrawLine(СИНИЕ_перо, DA_2B, dO_2B, DA_1th, dO_1th)
        Else
            Гр.DrawLine(СЕРОЕ_перо, НОВЫЕ_РАСТРОВЫЕ_Х, НОВЫЕ_РАСТРОВЫЕ_У, DA_1th, dO_1th)
            Гр.DrawLine(СЕРОЕ_перо, DA_2B, dO_2B, DA_TOD, dO_TOD)
            Гр.DrawLine(СИНИЕ_перо, DA_TOD, dO_TOD, DA_1th, dO_1th)
        End If
        ' The blue chain from 1th out to 4th passes only through the points that are enabled. When
        ' Расстояние_больше is set, the 2B to 1th leg above is blue; otherwise the legs from the
        ' origin to 1th and from 2B to TOD are grey, and TOD to 1th is blue.
        If Второй_нужен And Третий_нужен Then
            Гр.DrawLine(СИНИЕ_перо, DA_1th, dO_1th, DA_2th, dO_2th)
            Гр.DrawLine(СИНИЕ_перо, DA_2th, dO_2th, DA_3th, dO_3th)
            Гр.DrawLine(СИНИЕ_перо, DA_3th, dO_3th, DA_4th, dO_4th)
        End If
        ' With only the third point enabled, the chain skips 2th and runs 1th, 3th, 4th.
        If Второй_нужен = False And Третий_нужен Then
            Гр.DrawLine(СИНИЕ_перо, DA_1th, dO_1th, DA_3th, dO_3th)
            Гр.DrawLine(СИНИЕ_перо, DA_3th, dO_3th, DA_4th, dO_4th)
        End If
        ' With neither extra point enabled, 1th joins 4th directly.
        If Второй_нужен = False And Третий_нужен = False Then
            Гр.DrawLine(СИНИЕ_перо, DA_1th, dO_1th, DA_4th, dO_4th)
        End If
        ' When Расстояние_больше is set, 1B joins TOD in grey and TOD joins 2B in blue. A final
        ' blue leg then closes the path from 4th back to the last waypoint.
        If Расстояние_больше Then
            Гр.DrawLine(СЕРОЕ_перо, DA_1B, dO_1B, DA_TOD, dO_TOD)
            Гр.DrawLine(СИНИЕ_перо, DA_TOD, dO_TOD, DA_2B, dO_2B)
        End If
        Гр.DrawLine(СИНИЕ_перо, DA_4th, dO_4th, НОВЫЕ_РАСТРОВЫЕ_Х, НОВЫЕ_РАСТРОВЫЕ_У)
        'рисование пунктов
        Стартовый_Порядковый_номер_ППМ = Порядковый_номер_ППМ - 1
        ' Label numbers start one below Порядковый_номер_ППМ, or two below when Расстояние_больше
        ' is set. For example, with Порядковый_номер_ППМ 8 and no flags set, TOD is labelled
        ' 7.TOD, 1th is 8, 4th is 9, and the last waypoint wraps to 1.
        If Расстояние_больше Then
            Стартовый_Порядковый_номер_ППМ = Порядковый_номер_ППМ - 2
        End If

        '2B
        Гр.FillEllipse(Brushes.Red, DA_2B - 4, dO_2B - 4, 8, 8)
        Гр.DrawEllipse(Pens.DarkRed, DA_2B - 4, dO_2B - 4, 8, 8)
        Гр.FillEllipse(Brushes.White, DA_2B - 3, dO_2B - 3, 3, 3)
        ' Every point uses the same marker: a red 8-pixel disc with a dark red outline and a small
        ' white spot toward its upper left. The 2B label combines a number taken from
        ' Порядковый_номер_ППМ directly, rather than from the running counter, with the name of
        ' waypoint wp - 2.
        If Расстояние_больше Then
            Табличка_Подпись_точки(Гр, Порядковый_номер_ППМ - 1 & "." & Waypoint(wp - 2), DA_2B, dO_2B)
        Else
            Табличка_Подпись_точки(Гр, Порядковый_номер_ППМ - 2 & "." & Waypoint(wp - 2), DA_2B, dO_2B)
        End If


        'TOD
        Гр.FillEllipse(Brushes.Red, DA_TOD - 4, dO_TOD - 4, 8, 8)
        Гр.DrawEllipse(Pens.DarkRed, DA_TOD - 4, dO_TOD - 4, 8, 8)
        Гр.FillEllipse(Brushes.White, DA_TOD - 3, dO_TOD - 3, 3, 3)
        Табличка_Подпись_точки(Гр, Стартовый_Порядковый_номер_ППМ & ".TOD", DA_TOD, dO_TOD)
        Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
        ' The counter wraps from 10 back to 1, so labels stay within 1 to 9. This check follows
        ' each increment.
        If Стартовый_Порядковый_номер_ППМ = 10 Then
            Стартовый_Порядковый_номер_ППМ = 1
        End If
        'если расстояние большое
        If Расстояние_больше Then
            '1b
            Гр.FillEllipse(Brushes.Red, DA_1B - 4, dO_1B - 4, 8, 8)
            Гр.DrawEllipse(Pens.DarkRed, DA_1B - 4, dO_1B - 4, 8, 8)
            Гр.FillEllipse(Brushes.White, DA_1B - 3, dO_1B - 3, 3, 3)
            Табличка_Подпись_точки(Гр, Порядковый_номер_ППМ - 3 & "." & Waypoint(wp - 3), DA_1B, dO_1B)
            Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
            If Стартовый_Порядковый_номер_ППМ = 10 Then
                Стартовый_Порядковый_номер_ППМ = 1
            End If
        End If

        '/рисование пунктов

        '1th
        Гр.FillEllipse(Brushes.Red, DA_1th - 4, dO_1th - 4, 8, 8)
        Гр.DrawEllipse(Pens.DarkRed, DA_1th - 4, dO_1th - 4, 8, 8)
        Гр.FillEllipse(Brushes.White, DA_1th - 3, dO_1th - 3, 3, 3)
        Табличка_Подпись_точки(Гр, Стартовый_Порядковый_номер_ППМ, DA_1th, dO_1th)
        Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
        ' Bare-number labels such as this one are passed as a String through implicit conversion.
        If Стартовый_Порядковый_номер_ППМ = 10 Then
            Стартовый_Порядковый_номер_ППМ = 1
        End If
        'если расстояние от 3 до 5 ппм равно больше 6 мин
        If Второй_нужен Then
            '2th
            Гр.FillEllipse(Brushes.Red, DA_2th - 4, dO_2th - 4, 8, 8)
            Гр.DrawEllipse(Pens.DarkRed, DA_2th - 4, dO_2th - 4, 8, 8)
            Гр.FillEllipse(Brushes.White, DA_2th - 3, dO_2th - 3, 3, 3)
            Табличка_Подпись_точки(Гр, Стартовый_Порядковый_номер_ППМ, DA_2th, dO_2th)
            Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
            If Стартовый_Порядковый_номер_ППМ = 10 Then
                Стартовый_Порядковый_номер_ППМ = 1
            End If
        End If
        'если расстояние от 2 до 5 ппм больше 9 мин
        If Третий_нужен Then
            '3th
            Гр.FillEllipse(Brushes.Red, DA_3th - 4, dO_3th - 4, 8, 8)
            Гр.DrawEllipse(Pens.DarkRed, DA_3th - 4, dO_3th - 4, 8, 8)
            Гр.FillEllipse(Brushes.White, DA_3th - 3, dO_3th - 3, 3, 3)
            Табличка_Подпись_точки(Гр, Стартовый_Порядковый_номер_ППМ, DA_3th, dO_3th)
            Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
            If Стартовый_Порядковый_номер_ППМ = 10 Then
                Стартовый_Порядковый_номер_ППМ = 1
            End If
        End If
        '4th
        Гр.FillEllipse(Brushes.Red, DA_4th - 4, dO_4th - 4, 8, 8)
        Гр.DrawEllipse(Pens.DarkRed, DA_4th - 4, dO_4th - 4, 8, 8)
        Гр.FillEllipse(Brushes.White, DA_4th - 3, dO_4th - 3, 3, 3)
        Табличка_Подпись_точки(Гр, Стартовый_Порядковый_номер_ППМ, DA_4th, dO_4th)
        Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
        ' After this step the counter holds the number used in the last waypoint's label. It
        ' remains in Стартовый_Порядковый_номер_ППМ after the call returns.
        If Стартовый_Порядковый_номер_ППМ = 10 Then
            Стартовый_Порядковый_номер_ППМ = 1
        End If
        'IF
        'Waypoint
        Гр.FillEllipse(Brushes.Red, НОВЫЕ_РАСТРОВЫЕ_Х - 4, НОВЫЕ_РАСТРОВЫЕ_У - 4, 8, 8)
        Гр.DrawEllipse(Pens.DarkRed, НОВЫЕ_РАСТРОВЫЕ_Х - 4, НОВЫЕ_РАСТРОВЫЕ_У - 4, 8, 8)
        Гр.FillEllipse(Brushes.White, НОВЫЕ_РАСТРОВЫЕ_Х - 3, НОВЫЕ_РАСТРОВЫЕ_У - 3, 3, 3)

        Табличка_Подпись_точки(Гр, Стартовый_Порядковый_номер_ППМ & "." & Waypoint(wp - 1), НОВЫЕ_РАСТРОВЫЕ_Х, НОВЫЕ_РАСТРОВЫЕ_У)
        ' The path is Appfolder plus the runway index with a .png extension, and backslashes are
        ' replaced by the platform separator. A later call with the same index writes to the same
        ' file.
        img.Save((Appfolder & "\" & порядковый_номер_полосы & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar))
        СИНИЕ_перо.Dispose()
        СЕРОЕ_перо.Dispose()
        Гр.Dispose()
        ' The pens and the Graphics are disposed before the bitmap they drew on.
        img.Dispose()

    End Sub


    'процедура табличка точки пометка точки и полоса подхода
    Public Sub Табличка_Подпись_точки_план_полета(ByVal Гр As System.Drawing.Graphics, ByVal Номер As String, ByVal Название As String, ByVal X As Decimal, ByVal Y As Decimal)

        'создание переменных
        Dim расчет_ширины_таблички As Integer
        ' The box is 9 pixels per character of the trimmed name plus 22, and the number prefix is
        ' not counted in that length. For example, a name of "ABCD" gives 58, so half the width is
        ' 29.
        Dim расчет_высоты_таблички As Integer
        ' Half the width centres the box horizontally over X.
        Dim Половина_ширины As Integer

        'задание шрифта 
        Dim шрифт_таблички As Font
        шрифт_таблички = New Font("Courier", 9, FontStyle.Regular)
        'определение ширины и высоты таблички
        расчет_ширины_таблички = Len(Trim(Название)) * 9 + 18 + 4
        Половина_ширины = расчет_ширины_таблички / 2
        расчет_высоты_таблички = 25

        ' The box is 15 pixels tall and starts 25 pixels above Y, so its bottom edge sits 10
        ' pixels above the point. That gap clears a 4-pixel-radius marker.
        X = X - Половина_ширины
        Y = Y - расчет_высоты_таблички
        'задание начального цвета перо для градиента формы
        Dim кисть_градиента As System.Drawing.Drawing2D.LinearGradientBrush
        'задание размеров перу
        Dim Площадь_таблички As Rectangle
        Площадь_таблички = New Rectangle(90, 45, 50, 20)
        'определение цвета пера с изменением цвета по гризонтали
        кисть_градиента = New Drawing2D.LinearGradientBrush(Площадь_таблички, Color.LightYellow, Color.White, 90)


        Гр.FillRectangle(кисть_градиента, X, Y, расчет_ширины_таблички, 15)
        Гр.DrawRectangle(Pens.Brown, X, Y, расчет_ширины_таблички, 15)
        Гр.DrawString(Номер & "." & Название, шрифт_таблички, Brushes.Black, X + 2, Y)
        кисть_градиента.Dispose()
        шрифт_таблички.Dispose()
    End Sub
    'процедура табличка точки пометка точки и полоса подхода
    Public Sub Табличка_Подпись_точки(ByVal Гр As System.Drawing.Graphics, ByVal Название As String, ByVal X As Decimal, ByVal Y As Decimal)

        'создание переменных
        Dim расчет_ширины_таблички As Integer
        ' The value 25 is used only to lift the box and is not its height. The box is drawn 15
        ' pixels tall.
        Dim расчет_высоты_таблички As Integer
        Dim Половина_ширины As Integer

        'задание шрифта 
        Dim шрифт_таблички As Font
        шрифт_таблички = New Font("Courier", 9, FontStyle.Regular)
        'определение ширины и высоты таблички
        расчет_ширины_таблички = Len(Trim(Название)) * 9 + 4
        ' The box allows 9 px per character plus 4. For example, "5.TOD" gives 49 px, and
        ' Половина_ширины becomes 24 because 24.5 rounds to even, which centres the box over X.
        Половина_ширины = расчет_ширины_таблички / 2
        расчет_высоты_таблички = 25

        ' The text is drawn 2 pixels inside the left edge of the box. Because the gradient brush
        ' is laid out on a fixed rectangle rather than on the box, its shading inside the box
        ' depends on the box's Y position.
        X = X - Половина_ширины
        Y = Y - расчет_высоты_таблички
        'задание начального цвета перо для градиента формы
        Dim кисть_градиента As System.Drawing.Drawing2D.LinearGradientBrush
        'задание размеров перу
        Dim Площадь_таблички As Rectangle
        Площадь_таблички = New Rectangle(90, 45, 50, 20)
        'определение цвета пера с изменением цвета по гризонтали
        кисть_градиента = New Drawing2D.LinearGradientBrush(Площадь_таблички, Color.LightYellow, Color.White, 90)


        Гр.FillRectangle(кисть_градиента, X, Y, расчет_ширины_таблички, 15)
        Гр.DrawRectangle(Pens.Brown, X, Y, расчет_ширины_таблички, 15)
        Гр.DrawString(Название, шрифт_таблички, Brushes.Black, X + 2, Y)
        кисть_градиента.Dispose()
        шрифт_таблички.Dispose()
    End Sub

End Class
