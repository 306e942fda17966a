Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub Читаем_план_полета() 'читаем индентификаторы из загруженного файла в мемо-текст

        Dim Линия_из_Файла As String
        Dim Линия_Массив(), Широта_Массив() As String

        ' If the file is missing, the parsing below still runs on whatever the fields held before.
        ' wp is not reset, so a second call appends after the earlier waypoints.
        If IO.File.Exists(PLN) Then
            ' Encoding.Default is the system ANSI code page.
            Using SR As New IO.StreamReader(PLN, System.Text.Encoding.Default)
            Do While SR.Peek <> -1
                Линия_из_Файла = SR.ReadLine 'верхняя строка текстового документа
                If InStr(Линия_из_Файла, "<FPType>") <> 0 Then FPType = xml_значение(Линия_из_Файла, "FPType") 'Тип плана полета (IFR или что там)
                ' CruisingAlt is an Integer, so the tag text is converted implicitly; non-numeric
                ' text throws.
                If InStr(Линия_из_Файла, "<CruisingAlt>") <> 0 Then CruisingAlt = xml_значение(Линия_из_Файла, "CruisingAlt") 'Эшелон
                If InStr(Линия_из_Файла, "<DepartureID>") <> 0 Then DepartureID = xml_значение(Линия_из_Файла, "DepartureID") 'Пункт вылета (индентификатор аэропорта)
                If InStr(Линия_из_Файла, "<DepartureLLA>") <> 0 Then DepartureLLA = xml_значение(Линия_из_Файла, "DepartureLLA") 'lat+long
                If InStr(Линия_из_Файла, "<DepartureName>") <> 0 Then DepartureName = xml_значение(Линия_из_Файла, "DepartureName") 'lat+long
                If InStr(Линия_из_Файла, "<DestinationID>") <> 0 Then DestinationID = xml_значение(Линия_из_Файла, "DestinationID") 'Пункт назначения
                If InStr(Линия_из_Файла, "<DestinationLLA>") <> 0 Then DestinationLLA = xml_значение(Линия_из_Файла, "DestinationLLA") 'lat+long
                If InStr(Линия_из_Файла, "<DestinationName>") <> 0 Then DestinationName = xml_значение(Линия_из_Файла, "DestinationName") 'lat+long
                If InStr(Линия_из_Файла, "<DeparturePosition>") <> 0 Then Позиция = xml_значение(Линия_из_Файла, "DeparturePosition") 'Позиция на аэродроме вылета

                If InStr(Линия_из_Файла, "<ATCWaypointType>") <> 0 Then ATCWaypointType(wp) = xml_значение(Линия_из_Файла, "ATCWaypointType") 'тип точки

                If InStr(Линия_из_Файла, "<WorldPosition>") <> 0 Then WaypointPos(wp) = xml_значение(Линия_из_Файла, "WorldPosition") 'Позиция точки в формате At Latitude, Longitude, Altitude

                ' The counter moves on only at ICAOIdent, so a waypoint's ATCWaypointType and
                ' WorldPosition tags must come before its ICAOIdent tag, or they land in the wrong
                ' slot.
                If InStr(Линия_из_Файла, "<ICAOIdent>") <> 0 Then Waypoint(wp) = xml_значение(Линия_из_Файла, "ICAOIdent") : wp = wp + 1 'прочитали имя точки и увеличили счётчик на 1

            Loop
            End Using

        End If

        Линия_Массив = DepartureLLA.Split(",")
        ' LLA holds latitude first, then longitude, separated by commas.
        Departure_широта = Линия_Массив(0)
        Departure_долгота = Линия_Массив(1)
        Линия_Массив = DestinationLLA.Split(",")
        Destination_широта = Линия_Массив(0)
        Destination_долгота = Линия_Массив(1)

        Dim WPs As Integer
        ' Only the wp filled slots are parsed; the altitude part is ignored.
        For WPs = 0 To wp - 1 'читаем координаты точек
            Широта_Массив = WaypointPos(WPs).Split(",")
            Waypoint_широта(WPs) = Широта_Массив(0)
            Waypoint_долгота(WPs) = Широта_Массив(1)
            'Высота в массиве Широта_Массив(2)
        Next

        Направление_полета = Курс_на_точку(Departure_широта, Departure_долгота, Destination_широта, Destination_долгота)

    End Sub
    Sub Читаем_PTT_NDB()
        Dim Файл_PTT_NDB As String = Appfolder & "\PTT_NDB.dat"
        If IO.File.Exists(Файл_PTT_NDB) Then
            Using SR As New IO.StreamReader(Файл_PTT_NDB)
            Dim строка As String
            Dim Массив() As String
            Количество_NDB = 0
            Do While SR.Peek <> -1
                строка = SR.ReadLine
                ' Only records tagged with the destination airport are kept. The count restarts at
                ' zero on each call, so earlier rows are overwritten.
                If InStr(строка, "APT_ID=[" & DestinationID & "]") <> 0 Then
                    Массив = строка.Split("]")
                    'Array(1) - широта, Array(0) - долгота
                    NDB(Количество_NDB, 0) = Массив(1).Remove(0, 6).Replace(".", ",") 'широта
                    NDB(Количество_NDB, 1) = Массив(0).Remove(0, 5).Replace(".", ",") 'долгота
                    NDB(Количество_NDB, 2) = Массив(2).Remove(0, 10) 'ID
                    NDB(Количество_NDB, 3) = Массив(3).Remove(0, 7) 'Name
                    ' Divided by 1000, e.g. 375000 gives 375. The result is stored back as text in
                    ' the string array.
                    NDB(Количество_NDB, 4) = CDbl(Массив(6).Remove(0, 7)) / 1000 'ESRI Frequency
                    Количество_NDB = Количество_NDB + 1
                End If
            Loop
            End Using
        End If
    End Sub
    Sub Читаем_ARPT_RWY() 'читаем NAVDATA - файл xplane на предмет аэропортов. Сначала код нашего аэропорта, затем код аэропорта прибытия, полосы аэропорта прибытия (при их наличии). 

        Dim Линия_из_Файла As String
        Dim Массив() As String
        Dim оба_аэропорта_найдены As Boolean

        If IO.File.Exists(файл_NAV_DATA) Then
            Using SR As New IO.StreamReader(файл_NAV_DATA)
            ' These texts stay if an airport code is not found in the file.
            DepartureAP = "НЕТ ДАННЫХ"
            DestinationAP = "НЕТ ДАННЫХ"
            Do While SR.Peek <> -1
                Линия_из_Файла = SR.ReadLine 'верхняя строка текстового документа
                ' The extra ReadLine passes the following line to the destination check below, so
                ' a destination AP line placed directly after the departure one is still seen.
                ' The departure AP line also ends the destination's run of RW lines.
                If Линия_из_Файла.StartsWith("AP;" & DepartureID) Then оба_аэропорта_найдены = False : Массив = Линия_из_Файла.Split(";") : DepartureAP = Массив(2) : Линия_из_Файла = If(SR.ReadLine, "") 'Читаем аэропорт вылета
                ' Reading the next line here lets the RW check below see the first runway line in
                ' the same pass. Only the unbroken run of RW lines right after the destination AP
                ' line is kept; the first other line clears the flag.
                If Линия_из_Файла.StartsWith("AP;" & DestinationID) Then оба_аэропорта_найдены = True : Массив = Линия_из_Файла.Split(";") : DestinationAP = Массив(2) : Линия_из_Файла = If(SR.ReadLine, "") 'Читаем аэропорт назначения
                If оба_аэропорта_найдены = True Then 'если прочитали оба аэропорта, то читаем полосы. Увеличиваем на 1 переменную "количество_полос". Изменяем при чтении полосы, массивы: номер_полосы(), Широта_торца_полосы(), Долгота_торца_полосы(), частота_ИЛС_полосы(). Все это для аэропорта прибытия.
                    ' ILS frequency is divided by 100 (10950 gives 109.5) and length is converted
                    ' from feet to metres (10000 ft gives 3048 m). количество_полос is not reset
                    ' here, so runways from earlier calls stay.
                    If Линия_из_Файла.StartsWith("RW;") Then 'парсим информацию о взлетной полосе. Формируем массивы для расчета трассы посадки
                        Массив = Линия_из_Файла.Split(";")
                        номер_полосы(количество_полос) = Массив(1) : Широта_торца_полосы(количество_полос) = CDbl(Массив(2).Replace(".", ",")) : Долгота_торца_полосы(количество_полос) = CDbl(Массив(3).Replace(".", ",")) : частота_ИЛС_полосы(количество_полос) = CDbl(Массив(5)) / 100
                        курс_полосы(количество_полос) = Массив(6)
                        длина_полосы(количество_полос) = CDbl(Массив(8)) * 0.3048
                        количество_полос = количество_полос + 1
                    Else
                        оба_аэропорта_найдены = False
                    End If
                End If
            Loop
            End Using
        End If
    End Sub

    Sub создание_карты_схемы_плана_полета() 'надо бы это хозяйсство оформить в виде проги отдельной
        '1. Ищем самую левую точку. Это точка с минимальным значением долготы и минимальным значением широты. Минимальная широта относится к самому аэропорту вылета. Смещаем все точки влево так, чтобы самая левая точка оказалась в точке координат.
        '2. Ищем самую правую точку. Это точка с максимальным значением долготы и максимальным значением широты. В общем смещаем все точки вправо так, чтобы самая правая точка оказалась на максимальном удалении.
        '3. Выбираем, что больше ограничивает - ширина или высота. Назначаем "ограничение".
        '4. Масштабируем всю нашу бодягу относительно "ограничения".

        Dim Точка_долгота_относительная As Decimal
        Dim Точка_широта_относительная As Decimal
        Dim Точка_долгота_относительная_следующая As Decimal
        Dim Точка_широта_относительная_следующая As Decimal
        ' Starting at zero keeps the first waypoint, the origin, inside the bounds.
        Dim Минимальная_долгота As Decimal = 0
        Dim Минимальная_широта As Decimal = 0
        Dim Максимальная_долгота As Decimal = 0
        Dim Максимальная_широта As Decimal = 0
        ' Waypoint 0 is the origin at 0,0 and is already covered by the zero start values.
        Dim LfirstWP As Integer = 1
        Dim Дельта_долгота_точек As Decimal
        Dim Дельта_широта_точек As Decimal
        Dim WPs As Integer
        Dim Bitmap_точки As Bitmap
        Dim Graphic As Graphics
        Dim Перо_линий As Pen

        For WPs = LfirstWP To wp - 1
            Точка_долгота_относительная = град_мин_сек_в_дес_дробь(Waypoint_долгота(WPs)) - град_мин_сек_в_дес_дробь(Waypoint_долгота(0))
            Точка_долгота_относительная = Поправка_на_широту(Точка_долгота_относительная, град_мин_сек_в_дес_дробь(Waypoint_широта(WPs)), град_мин_сек_в_дес_дробь(Waypoint_широта(0)))
            Точка_широта_относительная = град_мин_сек_в_дес_дробь(Waypoint_широта(WPs)) - град_мин_сек_в_дес_дробь(Waypoint_широта(0))
            If Точка_долгота_относительная < Минимальная_долгота Then Минимальная_долгота = Точка_долгота_относительная
            If Точка_широта_относительная < Минимальная_широта Then Минимальная_широта = Точка_широта_относительная
            If Точка_долгота_относительная > Максимальная_долгота Then Максимальная_долгота = Точка_долгота_относительная
            If Точка_широта_относительная > Максимальная_широта Then Максимальная_широта = Точка_широта_относительная
        Next
        Дельта_долгота_точек = Math.Abs(Максимальная_долгота - Минимальная_долгота)
        Дельта_широта_точек = Math.Abs(Максимальная_широта - Минимальная_широта)
        Dim Масштабирующий_коэф As Integer = 1
        Dim Минимум_горизонтально As Integer = 50
        Dim Минимум_вертикально As Integer = 0

        'Если Дельта_долгота больше.
        If Дельта_долгота_точек > Дельта_широта_точек Then
            Масштабирующий_коэф = 400 / Дельта_долгота_точек 'определяем, сколько пикселей в одном градусе широты. В финальном продукте высота всегда 400 пискелей.
            '********************************little hack начало
            If град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 1)) < град_мин_сек_в_дес_дробь(Waypoint_долгота(0)) Then Минимум_горизонтально = 450
            '********************************little hack конец
            Минимум_вертикально = Максимальная_широта * Масштабирующий_коэф + 40 'эти параметры позволят нам расположить всю махинацию на картинке в нужном нам месте. Не забываем про небольшой отступ, чтобы точки наши не обрезались. Так вертикальный отступ 40 пикселей.
        Else 'Если же Дельта_широта больше, то поступаем с точностью до наоборот
            Масштабирующий_коэф = 400 / Дельта_широта_точек
            Минимум_горизонтально = 100 + Math.Abs(Минимальная_долгота) * Масштабирующий_коэф
            Минимум_вертикально = Дельта_широта_точек * Масштабирующий_коэф + 40 'Не забываем про небольшой отступ, чтобы точки наши не обрезались
            '********************************little hack начало
            If град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1)) < град_мин_сек_в_дес_дробь(Waypoint_широта(0)) Then Минимум_вертикально = 40
            '********************************little hack конец
        End If

        ' Height is the latitude span in pixels plus 40 px above and below, about 480 when
        ' latitude is the wider axis. Width is always 512.
        Bitmap_точки = New Bitmap(512, CInt(Дельта_широта_точек * Масштабирующий_коэф + 80)) 'Не забываем про небольшой отступ, чтобы точки наши не обрезались
        Graphic = Graphics.FromImage(Bitmap_точки)
        Graphic.DrawRectangle(Pens.Black, 0, 0, 511, Дельта_широта_точек * Масштабирующий_коэф + 79) 'черная рамка
        Перо_линий = New Pen(Color.Blue, 2)
        Dim счетчик_линий As Integer
        'теперь связующие линии
        For счетчик_линий = 0 To wp - 1
            Точка_долгота_относительная_следующая = град_мин_сек_в_дес_дробь(Waypoint_долгота(счетчик_линий)) - град_мин_сек_в_дес_дробь(Waypoint_долгота(0))
            Точка_долгота_относительная_следующая = Поправка_на_широту(Точка_долгота_относительная_следующая, град_мин_сек_в_дес_дробь(Waypoint_широта(счетчик_линий)), град_мин_сек_в_дес_дробь(Waypoint_широта(0)))
            Точка_долгота_относительная_следующая = Минимум_горизонтально + Точка_долгота_относительная_следующая * Масштабирующий_коэф
            Точка_широта_относительная_следующая = Минимум_вертикально - (град_мин_сек_в_дес_дробь(Waypoint_широта(счетчик_линий)) - град_мин_сек_в_дес_дробь(Waypoint_широта(0))) * Масштабирующий_коэф

            ' The first point has no predecessor; each later point is joined to the one before it.
            If счетчик_линий <> 0 Then 'Если существует предыдущая точка
                Точка_долгота_относительная = град_мин_сек_в_дес_дробь(Waypoint_долгота(счетчик_линий - 1)) - град_мин_сек_в_дес_дробь(Waypoint_долгота(0))
                Точка_долгота_относительная = Поправка_на_широту(Точка_долгота_относительная, град_мин_сек_в_дес_дробь(Waypoint_широта(счетчик_линий - 1)), град_мин_сек_в_дес_дробь(Waypoint_широта(0)))
                Точка_долгота_относительная = Минимум_горизонтально + Точка_долгота_относительная * Масштабирующий_коэф
                Точка_широта_относительная = Минимум_вертикально - (град_мин_сек_в_дес_дробь(Waypoint_широта(счетчик_линий - 1)) - град_мин_сек_в_дес_дробь(Waypoint_широта(0))) * Масштабирующий_коэф
                Точка_долгота_относительная_следующая = град_мин_сек_в_дес_дробь(Waypoint_долгота(счетчик_линий)) - град_мин_сек_в_дес_дробь(Waypoint_долгота(0))
                Точка_долгота_относительная_следующая = Поправка_на_широту(Точка_долгота_относительная_следующая, град_мин_сек_в_дес_дробь(Waypoint_широта(счетчик_линий)), град_мин_сек_в_дес_дробь(Waypoint_широта(0)))
                Точка_долгота_относительная_следующая = Минимум_горизонтально + Точка_долгота_относительная_следующая * Масштабирующий_коэф
                Точка_широта_относительная_следующая = Минимум_вертикально - (град_мин_сек_в_дес_дробь(Waypoint_широта(счетчик_линий)) - град_мин_сек_в_дес_дробь(Waypoint_широта(0))) * Масштабирующий_коэф
                'Связующие линии Графика
                Graphic.DrawLine(Перо_линий, Точка_долгота_относительная, Точка_широта_относительная, Точка_долгота_относительная_следующая, Точка_широта_относительная_следующая)
            End If
        Next
        'точки типа VOR-DME
        Dim счетчик_координат As Integer
        ' Markers are drawn after all the lines so they cover the line ends.
        For счетчик_координат = 0 To wp - 1
            Точка_долгота_относительная = град_мин_сек_в_дес_дробь(Waypoint_долгота(счетчик_координат)) - град_мин_сек_в_дес_дробь(Waypoint_долгота(0))
            Точка_долгота_относительная = Поправка_на_широту(Точка_долгота_относительная, град_мин_сек_в_дес_дробь(Waypoint_широта(счетчик_координат)), град_мин_сек_в_дес_дробь(Waypoint_широта(0)))
            Точка_долгота_относительная = Минимум_горизонтально + Точка_долгота_относительная * Масштабирующий_коэф
            Точка_широта_относительная = Минимум_вертикально - (град_мин_сек_в_дес_дробь(Waypoint_широта(счетчик_координат)) - град_мин_сек_в_дес_дробь(Waypoint_широта(0))) * Масштабирующий_коэф
            'Circle Рамочка
            Graphic.FillEllipse(Brushes.Red, Точка_долгота_относительная - 4, Точка_широта_относительная - 4, 8, 8)
            Graphic.DrawEllipse(Pens.DarkRed, Точка_долгота_относительная - 4, Точка_широта_относительная - 4, 8, 8)
            Graphic.FillEllipse(Brushes.White, Точка_долгота_относительная - 3, Точка_широта_относительная - 3, 3, 3)
            'Табличка     
            Табличка_Подпись_точки_план_полета(Graphic, счетчик_координат + 1, Waypoint(счетчик_координат), Точка_долгота_относительная, Точка_широта_относительная)
        Next
        ' The file name is the same every run, so the previous map is replaced.
        Bitmap_точки.Save((Appfolder & "\0.png").Replace("\"c, IO.Path.DirectorySeparatorChar))
        Перо_линий.Dispose()
        Graphic.Dispose()
        Bitmap_точки.Dispose()
    End Sub
    Sub Создание_картинки_полосы_на_компасе()
        Dim Graphic As Graphics
        Dim Картинка_полос As Bitmap
        Dim Компас As Bitmap
        Dim Рамка_Взлетной_Полосы As Bitmap
        Dim Указатель_Орентации As Bitmap
        Dim угол_полосы As Integer

        Картинка_полос = New Bitmap(218, 218)
        Graphic = Graphics.FromImage(Картинка_полос)
        Компас = New Bitmap(My.Resources.Compas)
        Рамка_Взлетной_Полосы = New Bitmap(My.Resources.Runway)
        Указатель_Орентации = New Bitmap(My.Resources.Center)

        ' The compass is drawn before the translation, at the canvas corner and under the runways.
        Graphic.DrawImage(Компас, 0, 0)
        ' Runways rotate about the compass centre, 109 being half of the 218 pixel canvas.
        Graphic.TranslateTransform(109, 109)
        Dim счетчик_полос As Integer

        For счетчик_полос = 1 To количество_полос - 1
            угол_полосы = Val(номер_полосы(счетчик_полос)) * 10 - 90 + 180
            Graphic.RotateTransform(угол_полосы)
            Graphic.DrawImage(Рамка_Взлетной_Полосы, 0, 0)
            ' Mirroring the y axis after the rotation draws a second copy reflected across the
            ' runway line. The two ScaleTransform calls and the final negative rotation cancel
            ' out, so every runway starts from the unrotated centre.
            Graphic.ScaleTransform(1, -1)
            Graphic.DrawImage(Рамка_Взлетной_Полосы, 0, 0)
            Graphic.ScaleTransform(1, -1)
            Graphic.RotateTransform(-угол_полосы)
        Next
        ' Moves the origin 11 px up and left of the centre, which centres the pointer only if its
        ' image is 22 by 22 pixels.
        Graphic.TranslateTransform(-11, -11)
        Graphic.DrawImage(Указатель_Орентации, 0, 0)
        Картинка_полос.Save((Appfolder & "\Runways" & Номер_картинки_полос & ".png").Replace("\"c, IO.Path.DirectorySeparatorChar))
        Graphic.Dispose()
        Компас.Dispose()
        Рамка_Взлетной_Полосы.Dispose()
        Указатель_Орентации.Dispose()
        Картинка_полос.Dispose()
    End Sub

End Class
