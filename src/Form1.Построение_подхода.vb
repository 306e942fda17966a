' Builds an approach for one runway at the last waypoint of the plan and writes it out. Turn
' points 4th, 3th, 2th and 1th are placed back from the runway threshold, with 3th and 2th chosen
' by the angle between the last plan leg and the runway. A TOD point is then placed so the path
' from it through the turns to the threshold equals a glide length taken from CruisingAlt. The
' points are stored in per-runway arrays on the form, a map is built, and an HTML section and a
' waypoint list file are written. Three form flags carry the choice of points through the method
' and are cleared at its end.
Imports System.IO
Imports System.Text
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' порядковый_ном_полосы indexes every per-runway array read and written here and is copied
    ''' into the form field first. номер_подхода_извне is only compared with 20. The method also
    ''' reads wp, the Waypoint arrays, CruisingAlt and NDB, and it needs at least two waypoints,
    ''' since wp - 1 and wp - 2 are always read.
    ''' </summary>
    Sub Построение_подхода(ByVal порядковый_ном_полосы As Integer, ByVal номер_подхода_извне As Integer)

        порядковый_номер_полосы = порядковый_ном_полосы

        Dim широта, долгота As Decimal
        ' файл_маршрута is opened for appending, so each call adds one runway's section after
        ' whatever is already in the file. файл_подхода_AWC is recreated for each runway number.
        Dim файл_маршрута, файл_подхода_AWC As IO.StreamWriter
        ' The threshold angle is acos(30/67) in degrees: 30/67 ≈ 0.448, acos ≈ 63.4, rounded to
        ' 63. The glide length falls 197 ft per nm from CruisingAlt, plus 2: 35000 gives 35000/197
        ' + 2 ≈ 179.7, rounded to 180.
        Dim Курс_подхода As Integer

        'определение порогового угла
        Dim Пороговый_угол As Integer = Math.Round(радианы_в_градусы(Math.Acos(30 / 67)))

        'определение длины глиссады
        Dim Длина_глиссады As Integer
        Длина_глиссады = Math.Round(CruisingAlt / 197 + 2)

        ' Stays 0 unless TOD falls beyond wp-2 onto the leg toward wp-3.
        Dim Разница_дистанций As Integer
        Разница_дистанций = 0

        'поправляем курс подхода(минус 180 и всё)
        Курс_подхода = курс_полосы(порядковый_номер_полосы) - 180
        ' Example: runway course 90 gives 90 - 180 = -90, wrapped to 270. This is the direction
        ' from the threshold out along the extended centreline, where 4th sits 30 nm away.
        If Курс_подхода < 0 Then Курс_подхода = Курс_подхода + 360

        'точка на полосе за 30 нм от точки приземления
        широта = град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1))
        долгота = град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 1))

        широта_4th(порядковый_номер_полосы) = широта2(широта_торца_полосы(порядковый_номер_полосы), Курс_подхода, 30)
        долгота_4th(порядковый_номер_полосы) = долгота2(долгота_торца_полосы(порядковый_номер_полосы), широта_торца_полосы(порядковый_номер_полосы), широта_4th(порядковый_номер_полосы), Курс_подхода, 30)

        ' The runway course minus the course of the last leg (wp-2 to wp-1), wrapped to 0..359.
        ' Example: runway 270 with the leg flown on 90 gives 180, so the plan arrives heading
        ' opposite to the landing direction.
        Dim Курс_точки_два_пред_кон, Курс_разворота_на_ВПП As Integer
        Курс_точки_два_пред_кон = курс_полосы(порядковый_номер_полосы) - Курс_на_точку(Waypoint_широта(wp - 2), Waypoint_долгота(wp - 2), Waypoint_широта(wp - 1), Waypoint_долгота(wp - 1))
        If Курс_точки_два_пред_кон < 0 Then Курс_точки_два_пред_кон = Курс_точки_два_пред_кон + 360

        ' With Пороговый_угол = 63, a difference of 63 < x <= 180 turns to runway course + 90 and
        ' 180 < x <= 297 turns to runway course - 90. A difference within 63 of 0 or 360 gets no
        ' 3th point.
        If Курс_точки_два_пред_кон > Пороговый_угол And Курс_точки_два_пред_кон <= 180 Then
            Третий_нужен = True

            'точка перед торцом полосы за 30 нм от точки 4th
            Курс_разворота_на_ВПП = курс_полосы(порядковый_номер_полосы) + 90
            If Курс_разворота_на_ВПП < 0 Then Курс_разворота_на_ВПП = Курс_разворота_на_ВПП + 360

            широта_3th(порядковый_номер_полосы) = широта2(широта_4th(порядковый_номер_полосы), Курс_разворота_на_ВПП, 30)
            долгота_3th(порядковый_номер_полосы) = долгота2(долгота_4th(порядковый_номер_полосы), широта_4th(порядковый_номер_полосы), широта_3th(порядковый_номер_полосы), Курс_разворота_на_ВПП, 30)
        ElseIf Курс_точки_два_пред_кон > 180 And Курс_точки_два_пред_кон <= 360 - Пороговый_угол Then
            Третий_нужен = True

            'точка перед торцом полосы за 30 нм от точки 4th
            Курс_разворота_на_ВПП = курс_полосы(порядковый_номер_полосы) - 90
            ' Example: runway 40 gives 40 - 90 = -50, wrapped to 310, so 3th lies 30 nm from 4th
            ' on the other side of the centreline.
            If Курс_разворота_на_ВПП < 0 Then Курс_разворота_на_ВПП = Курс_разворота_на_ВПП + 360

            широта_3th(порядковый_номер_полосы) = широта2(широта_4th(порядковый_номер_полосы), Курс_разворота_на_ВПП, 30)
            долгота_3th(порядковый_номер_полосы) = долгота2(долгота_4th(порядковый_номер_полосы), широта_4th(порядковый_номер_полосы), широта_3th(порядковый_номер_полосы), Курс_разворота_на_ВПП, 30)
        End If

        ' The window 153 < x <= 207 is 27 degrees either side of 180, where the leg is nearly
        ' opposite the runway. It lies inside the two 3th ranges, so 3th has always been placed
        ' before 2th is measured 62 nm from it along the runway course.
        If Курс_точки_два_пред_кон > (Пороговый_угол + 90) And Курс_точки_два_пред_кон <= (270 - Пороговый_угол) Then
            Второй_нужен = True

            Курс_разворота_на_ВПП = курс_полосы(порядковый_номер_полосы)
            широта_2th(порядковый_номер_полосы) = широта2(широта_3th(порядковый_номер_полосы), Курс_разворота_на_ВПП, 62)
            долгота_2th(порядковый_номер_полосы) = долгота2(долгота_3th(порядковый_номер_полосы), широта_3th(порядковый_номер_полосы), широта_2th(порядковый_номер_полосы), Курс_разворота_на_ВПП, 62)
        End If


        ' d is the course from the last waypoint back toward wp-2, so moving along d retraces the
        ' inbound leg. 1th is placed 67 nm from wp-1 on that line.
        Dim d As Integer
        d = Курс_на_точку(Waypoint_широта(wp - 1), Waypoint_долгота(wp - 1), Waypoint_широта(wp - 2), Waypoint_долгота(wp - 2))
        широта_1th(порядковый_номер_полосы) = широта2(град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1)), d, 67)
        долгота_1th(порядковый_номер_полосы) = долгота2(град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 1)), град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1)), широта_1th(порядковый_номер_полосы), d, 67)

        ' Dist1 is the distance from TOD to 1th that makes TOD, 1th, any 2th and 3th, 4th and the
        ' threshold add up to Длина_глиссады.
        Dim Dist1, Dist2 As Integer

        ' With both flags starting false, as the reset at the end leaves them, the 2th window
        ' inside the 3th ranges means the three Ifs below cover every case that can arise.
        Dist1 = 0
        ' Example: glide 180 and 22 nm from 1th to 2th gives 180 - 30 - 30 - 62 - 22 = 36.
        If Второй_нужен And Третий_нужен Then Dist1 = Длина_глиссады - 30 - 30 - 62 - Дистанция2(широта_2th(порядковый_номер_полосы), долгота_2th(порядковый_номер_полосы), широта_1th(порядковый_номер_полосы), долгота_1th(порядковый_номер_полосы))
        If Not Второй_нужен And Третий_нужен Then Dist1 = Длина_глиссады - 30 - 30 - Дистанция2(широта_3th(порядковый_номер_полосы), долгота_3th(порядковый_номер_полосы), широта_1th(порядковый_номер_полосы), долгота_1th(порядковый_номер_полосы))
        ' Example: glide 180 and 40 nm from 1th to 4th gives 180 - 30 - 40 = 110.
        If Not Второй_нужен And Not Третий_нужен Then Dist1 = Длина_глиссады - 30 - Дистанция2(широта_4th(порядковый_номер_полосы), долгота_4th(порядковый_номер_полосы), широта_1th(порядковый_номер_полосы), долгота_1th(порядковый_номер_полосы))

        ' Dist2 is the leg from wp-2 to 1th. If Dist1 fits inside it, TOD goes on that leg, Dist1
        ' from 1th along d. Otherwise TOD moves past wp-2 onto the leg toward wp-3. A plan of two
        ' waypoints has no such leg, so TOD stays on the line along d, past wp-2.
        Dist2 = Дистанция2(град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 2)), град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 2)), широта_1th(порядковый_номер_полосы), долгота_1th(порядковый_номер_полосы))
        ' Example: Dist1 = 110 and Dist2 = 80. The leg is too short, so TOD goes 30 nm past wp-2
        ' toward wp-3, and wp-2 is listed at 35000 - 30 × 197 = 29090 ft.
        If Dist2 > Dist1 Or wp < 3 Then
            широта_TOD(порядковый_номер_полосы) = широта2(широта_1th(порядковый_номер_полосы), d, Dist1)
            долгота_TOD(порядковый_номер_полосы) = долгота2(долгота_1th(порядковый_номер_полосы), широта_1th(порядковый_номер_полосы), широта_TOD(порядковый_номер_полосы), d, Dist1)
        Else
            Расстояние_больше = True

            'точка два до ППМ-a
            d = Курс_на_точку(Waypoint_широта(wp - 2), Waypoint_долгота(wp - 2), Waypoint_широта(wp - 3), Waypoint_долгота(wp - 3))

            Разница_дистанций = Dist1 - Dist2
            широта_TOD(порядковый_номер_полосы) = широта2(град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 2)), d, Разница_дистанций)
            долгота_TOD(порядковый_номер_полосы) = долгота2(град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 2)), град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 2)), широта_TOD(порядковый_номер_полосы), d, Разница_дистанций)
        End If

        создание_карты_схемы_подхода(порядковый_номер_полосы)

        '******************************************************************************************************
        'определение ДПРМ, курс подхода на торец + 180

        Dim курс_подхода_на_торец As Integer

        курс_подхода_на_торец = курс_полосы(порядковый_номер_полосы) - 180
        ' Same wrap as the approach course: runway 90 gives 270. ДПРМ is placed 4 nm and БПРМ 1 nm
        ' from the threshold on this course.
        If курс_подхода_на_торец < 0 Then курс_подхода_на_торец = курс_подхода_на_торец + 360

        широта_ДПРМ(порядковый_номер_полосы) = широта2(широта_торца_полосы(порядковый_номер_полосы), курс_подхода_на_торец, 4)
        долгота_ДПРМ(порядковый_номер_полосы) = долгота2(долгота_торца_полосы(порядковый_номер_полосы), широта_торца_полосы(порядковый_номер_полосы), широта_ДПРМ(порядковый_номер_полосы), курс_подхода_на_торец, 4)

        широта_БПРМ(порядковый_номер_полосы) = широта2(широта_торца_полосы(порядковый_номер_полосы), курс_подхода_на_торец, 1)
        долгота_БПРМ(порядковый_номер_полосы) = долгота2(долгота_торца_полосы(порядковый_номер_полосы), широта_торца_полосы(порядковый_номер_полосы), широта_БПРМ(порядковый_номер_полосы), курс_подхода_на_торец, 1)

        '******************************************************************************************************

        Dim encod As Encoding = Encoding.GetEncoding(1251)

        файл_маршрута = New StreamWriter(simroot + Путь_к_самолету(Номер_Самолета) + "\b707_check.htm", True, encod)
        ' номер_подхода_извне = 20 means the AWC file gets no lines. The file is still opened with
        ' append False, so an earlier file for this runway is emptied.
        файл_подхода_AWC = New StreamWriter(simroot + "Civa\ADEU\APPROACH_" + номер_полосы(порядковый_номер_полосы) + ".AWC", False, encod)

        ' An ILS frequency of 0 marks a runway with no ILS, and the heading line then says so
        ' instead of giving a frequency.
        If частота_ИЛС_полосы(порядковый_номер_полосы) = 0 Then
            файл_маршрута.WriteLine("<br><br><a ID=""link" + номер_полосы(порядковый_номер_полосы) + """></a><b>Approach to the runway " + номер_полосы(порядковый_номер_полосы) + "</b>" + " (course: " + курс_полосы(порядковый_номер_полосы) + ", ILS not equipped)")
        Else
            файл_маршрута.WriteLine("<br><br><a ID=""link" + номер_полосы(порядковый_номер_полосы) + """></a><b>Approach to the runway " + номер_полосы(порядковый_номер_полосы) + "</b>" + " (course: " + курс_полосы(порядковый_номер_полосы) + ", ILS frequency: " + CStr(частота_ИЛС_полосы(порядковый_номер_полосы)) + " MHz)")
        End If

        файл_маршрута.WriteLine("<br><span style=""font-size:10px;"">Frequency ADF1: ")
        ' NDB rows use column 0 as latitude, 1 as longitude, 2 as the ident shown in bold and 4 as
        ' the frequency in kHz.
        Dim ful_str As String = ""

        For prov = 0 To Количество_NDB - 1
            ' A beacon counts for ADF1 when it lies within 1.2 nm of the ДПРМ point.
            If Дистанция2(широта_ДПРМ(порядковый_номер_полосы), долгота_ДПРМ(порядковый_номер_полосы), NDB(prov, 0), NDB(prov, 1)) <= 1.2 Then

                ' ful_str records frequencies already written, each followed by a space, so a
                ' frequency shared by several beacons is listed once. The search adds a space in
                ' front too, so 375 is not taken for the end of 1375.
                If InStr(" " + ful_str, " " + NDB(prov, 4) + " ") = 0 Then
                    файл_маршрута.WriteLine("(<b>" + NDB(prov, 2) + "</b>) " + NDB(prov, 4) + " kHz.    ")
                    ful_str = ful_str + NDB(prov, 4) + " "
                End If

            End If
        Next

        ' An empty ful_str means no beacon matched, so the line says "No data." instead of leaving
        ' it blank.
        If ful_str = "" Then файл_маршрута.WriteLine("No data.")

        файл_маршрута.WriteLine("<br>Frequency ADF2: ")

        ' Cleared so that a frequency already listed under ADF1 is still listed again under ADF2.
        ful_str = ""
        For prov = 0 To Количество_NDB - 1
            ' Same search as for ADF1, here within 1.2 nm of the БПРМ point 1 nm from the
            ' threshold.
            If Дистанция2(широта_БПРМ(порядковый_номер_полосы), долгота_БПРМ(порядковый_номер_полосы), NDB(prov, 0), NDB(prov, 1)) <= 1.2 Then
                If InStr(" " + ful_str, " " + NDB(prov, 4) + " ") = 0 Then
                    файл_маршрута.WriteLine("(<b>" + NDB(prov, 2) + "</b>) " + NDB(prov, 4) + " kHz.    ")
                    ful_str = ful_str + NDB(prov, 4) + " "
                End If
            End If
        Next

        If ful_str = "" Then файл_маршрута.WriteLine("No data.")
        файл_маршрута.WriteLine("</span>")

        файл_маршрута.WriteLine("<br><br> <img src=""" + Appfolder + "\" + порядковый_номер_полосы.ToString + ".png""> <br>")
        файл_маршрута.WriteLine("<table border=""1"" cellpadding=""3"" cellspacing=""0"" width=""100%"" >")
        файл_маршрута.WriteLine("<tr style=""background-color:#fdfecd;"">")
        файл_маршрута.WriteLine("<td><strong>WP</strong></td>")
        файл_маршрута.WriteLine("<td><strong>Name</strong></td>")
        файл_маршрута.WriteLine("<td><strong>Latitude</strong></td>")
        файл_маршрута.WriteLine("<td><strong>Longitude</strong></td>")
        файл_маршрута.WriteLine("<td><strong>Level on WP, ft</strong></td>")
        файл_маршрута.WriteLine("</tr>")

        Стартовый_Порядковый_номер_ППМ = Порядковый_номер_ППМ - 1
        ' When TOD lies before wp-2, the extra wp-2 row needs one more number. Starting one lower
        ' keeps the final wp-1 row on the same number it would have without that row.
        If Расстояние_больше = True Then Стартовый_Порядковый_номер_ППМ = Порядковый_номер_ППМ - 2

        If Расстояние_больше = True Then
            файл_маршрута.WriteLine("<tr>")
            файл_маршрута.WriteLine("<td><b><font color=red>" + Стартовый_Порядковый_номер_ППМ.ToString + "</font></b></td>")
            файл_маршрута.WriteLine("<td>TOD</td>")
            файл_маршрута.WriteLine("<td>" + Дес_дробь_широта_в_i21(широта_TOD(порядковый_номер_полосы)) + "</td>")
            файл_маршрута.WriteLine("<td>" + Дес_дробь_долгота_в_i21(долгота_TOD(порядковый_номер_полосы)) + "</td>")
            файл_маршрута.WriteLine("<td>" + CruisingAlt.ToString + "</td>")
            файл_маршрута.WriteLine("</tr>")

            ' Each AWC line is the number, latitude and longitude separated by spaces, with no
            ' level.
            If номер_подхода_извне <> 20 Then файл_подхода_AWC.WriteLine(Стартовый_Порядковый_номер_ППМ.ToString + " " + Дес_дробь_широта_в_i21(широта_TOD(порядковый_номер_полосы)) + " " + Дес_дробь_долгота_в_i21(долгота_TOD(порядковый_номер_полосы)))
            Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
            ' After 9 the numbering wraps to 1, so the rows only ever carry numbers 1 to 9.
            If Стартовый_Порядковый_номер_ППМ = 10 Then Стартовый_Порядковый_номер_ППМ = 1

            файл_маршрута.WriteLine("<tr>")
            файл_маршрута.WriteLine("<td><b><font color=red>" + Стартовый_Порядковый_номер_ППМ.ToString + "</font></b></td>")
            файл_маршрута.WriteLine("<td>" + Waypoint(wp - 2) + "</td>")
            файл_маршрута.WriteLine("<td>" + Дес_дробь_широта_в_i21(град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 2))) + "</td>")
            файл_маршрута.WriteLine("<td>" + Дес_дробь_долгота_в_i21(град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 2))) + "</td>")
            файл_маршрута.WriteLine("<td>" + (CruisingAlt - Разница_дистанций * 197).ToString + "</td>")
            файл_маршрута.WriteLine("</tr>")

            If номер_подхода_извне <> 20 Then файл_подхода_AWC.WriteLine(Стартовый_Порядковый_номер_ППМ.ToString + " " + Дес_дробь_широта_в_i21(град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 2))) + " " + Дес_дробь_долгота_в_i21(град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 2))))
            Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
            If Стартовый_Порядковый_номер_ППМ = 10 Then Стартовый_Порядковый_номер_ППМ = 1

        Else
            файл_маршрута.WriteLine("<tr>")
            файл_маршрута.WriteLine("<td><b>" + Стартовый_Порядковый_номер_ППМ.ToString + "</b></td>")
            файл_маршрута.WriteLine("<td>TOD</td>")
            файл_маршрута.WriteLine("<td>" + Дес_дробь_широта_в_i21(широта_TOD(порядковый_номер_полосы)) + "</td>")
            файл_маршрута.WriteLine("<td>" + Дес_дробь_долгота_в_i21(долгота_TOD(порядковый_номер_полосы)) + "</td>")
            файл_маршрута.WriteLine("<td>" + CruisingAlt.ToString + "</td>")
            файл_маршрута.WriteLine("</tr>")
            ' This TOD row is written in plain bold. Only the case with TOD past wp-2 marks its
            ' first two rows in red.
            If номер_подхода_извне <> 20 Then файл_подхода_AWC.WriteLine(Стартовый_Порядковый_номер_ППМ.ToString + " " + Дес_дробь_широта_в_i21(широта_TOD(порядковый_номер_полосы)) + " " + Дес_дробь_долгота_в_i21(долгота_TOD(порядковый_номер_полосы)))
            Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
            If Стартовый_Порядковый_номер_ППМ = 10 Then Стартовый_Порядковый_номер_ППМ = 1
        End If


        файл_маршрута.WriteLine("<tr>")
        файл_маршрута.WriteLine("<td><b>" + Стартовый_Порядковый_номер_ППМ.ToString + "</b></td>")
        файл_маршрута.WriteLine("<td>1th turn</td>")
        файл_маршрута.WriteLine("<td>" + Дес_дробь_широта_в_i21(широта_1th(порядковый_номер_полосы)) + "</td>")
        файл_маршрута.WriteLine("<td>" + Дес_дробь_долгота_в_i21(долгота_1th(порядковый_номер_полосы)) + "</td>")
        файл_маршрута.WriteLine("<td>" + (CruisingAlt - Dist1 * 197).ToString + "</td>")
        файл_маршрута.WriteLine("</tr>")
        ' The 1th level is CruisingAlt less Dist1 at 197 ft per nm: with 35000 and Dist1 = 110,
        ' that is 35000 - 21670 = 13330.
        If номер_подхода_извне <> 20 Then файл_подхода_AWC.WriteLine(Стартовый_Порядковый_номер_ППМ.ToString + " " + Дес_дробь_широта_в_i21(широта_1th(порядковый_номер_полосы)) + " " + Дес_дробь_долгота_в_i21(долгота_1th(порядковый_номер_полосы)))
        Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
        If Стартовый_Порядковый_номер_ППМ = 10 Then Стартовый_Порядковый_номер_ППМ = 1

        ' The fixed level 24034 is 122 × 197, where 122 nm is 62 + 30 + 30 from 2th to the
        ' threshold.
        If Второй_нужен Then
            файл_маршрута.WriteLine("<tr>")
            файл_маршрута.WriteLine("<td><b>" + Стартовый_Порядковый_номер_ППМ.ToString + "</b></td>")
            файл_маршрута.WriteLine("<td>2th turn</td>")
            файл_маршрута.WriteLine("<td>" + Дес_дробь_широта_в_i21(широта_2th(порядковый_номер_полосы)) + "</td>")
            файл_маршрута.WriteLine("<td>" + Дес_дробь_долгота_в_i21(долгота_2th(порядковый_номер_полосы)) + "</td>")
            файл_маршрута.WriteLine("<td>24034</td>")
            файл_маршрута.WriteLine("</tr>")
            If номер_подхода_извне <> 20 Then файл_подхода_AWC.WriteLine(Стартовый_Порядковый_номер_ППМ.ToString + " " + Дес_дробь_широта_в_i21(широта_2th(порядковый_номер_полосы)) + " " + Дес_дробь_долгота_в_i21(долгота_2th(порядковый_номер_полосы)))
            Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
            If Стартовый_Порядковый_номер_ППМ = 10 Then Стартовый_Порядковый_номер_ППМ = 1
        End If

        ' The fixed level 11820 is 60 × 197 for the 30 + 30 nm from 3th to the threshold.
        If Третий_нужен Then
            файл_маршрута.WriteLine("<tr>")
            файл_маршрута.WriteLine("<td><b>" + Стартовый_Порядковый_номер_ППМ.ToString + "</b></td>")
            файл_маршрута.WriteLine("<td>3th turn</td>")
            файл_маршрута.WriteLine("<td>" + Дес_дробь_широта_в_i21(широта_3th(порядковый_номер_полосы)) + "</td>")
            файл_маршрута.WriteLine("<td>" + Дес_дробь_долгота_в_i21(долгота_3th(порядковый_номер_полосы)) + "</td>")
            файл_маршрута.WriteLine("<td>11820</td>")
            файл_маршрута.WriteLine("</tr>")
            If номер_подхода_извне <> 20 Then файл_подхода_AWC.WriteLine(Стартовый_Порядковый_номер_ППМ.ToString + " " + Дес_дробь_широта_в_i21(широта_3th(порядковый_номер_полосы)) + " " + Дес_дробь_долгота_в_i21(долгота_3th(порядковый_номер_полосы)))
            Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
            If Стартовый_Порядковый_номер_ППМ = 10 Then Стартовый_Порядковый_номер_ППМ = 1
        End If

        файл_маршрута.WriteLine("<tr>")
        файл_маршрута.WriteLine("<td><b>" + Стартовый_Порядковый_номер_ППМ.ToString + "</b></td>")
        файл_маршрута.WriteLine("<td>4th turn</td>")
        файл_маршрута.WriteLine("<td>" + Дес_дробь_широта_в_i21(широта_4th(порядковый_номер_полосы)) + "</td>")
        файл_маршрута.WriteLine("<td>" + Дес_дробь_долгота_в_i21(долгота_4th(порядковый_номер_полосы)) + "</td>")
        файл_маршрута.WriteLine("<td>5910</td>")
        файл_маршрута.WriteLine("</tr>")

        ' The 5910 just written for 4th is 30 × 197, the 30 nm from 4th to the threshold.
        If номер_подхода_извне <> 20 Then файл_подхода_AWC.WriteLine(Стартовый_Порядковый_номер_ППМ.ToString + " " + Дес_дробь_широта_в_i21(широта_4th(порядковый_номер_полосы)) + " " + Дес_дробь_долгота_в_i21(долгота_4th(порядковый_номер_полосы)))
        Стартовый_Порядковый_номер_ППМ = Стартовый_Порядковый_номер_ППМ + 1
        If Стартовый_Порядковый_номер_ППМ = 10 Then Стартовый_Порядковый_номер_ППМ = 1

        файл_маршрута.WriteLine("<tr>")
        файл_маршрута.WriteLine("<td><b>" + Стартовый_Порядковый_номер_ППМ.ToString + "</b></td>")
        файл_маршрута.WriteLine("<td><b>" + Waypoint(wp - 1) + "</b></td>")
        файл_маршрута.WriteLine("<td>" + Дес_дробь_широта_в_i21(град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1))) + "</td>")
        файл_маршрута.WriteLine("<td>" + Дес_дробь_долгота_в_i21(град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 1))) + "</td>")
        файл_маршрута.WriteLine("<td>0</td>")
        файл_маршрута.WriteLine("</tr>")

        ' The wp-1 line ends the AWC list, and its number is not advanced. After it comes a fixed
        ' descent table that is the same for every runway. Both files are then closed, and the
        ' three flags are cleared so the next call starts with none of them set.
        If номер_подхода_извне <> 20 Then файл_подхода_AWC.WriteLine(Стартовый_Порядковый_номер_ППМ.ToString + " " + Дес_дробь_широта_в_i21(град_мин_сек_в_дес_дробь(Waypoint_широта(wp - 1))) + " " + Дес_дробь_долгота_в_i21(град_мин_сек_в_дес_дробь(Waypoint_долгота(wp - 1))))

        файл_маршрута.WriteLine("</table>")
        файл_маршрута.WriteLine("<br><b>Descent Profile</b>")
        файл_маршрута.WriteLine("<table border=""1"" cellpadding=""1"" cellspacing=""0"" width=""100%"" >")
        файл_маршрута.WriteLine("<tr style=""background-color:#fdfecd;"">")
        файл_маршрута.WriteLine("<td><strong>GS</strong></td>")
        файл_маршрута.WriteLine("<td><strong>Svert</strong></td>")
        файл_маршрута.WriteLine("<td><strong>GS</strong></td>")
        файл_маршрута.WriteLine("<td><strong>Svert</strong></td>")
        файл_маршрута.WriteLine("<td><strong>GS</strong></td>")
        файл_маршрута.WriteLine("<td><strong>Svert</strong></td>")
        файл_маршрута.WriteLine("<td><strong>GS</strong></td>")
        файл_маршрута.WriteLine("<td><strong>Svert</strong></td>")
        файл_маршрута.WriteLine("<td><strong>GS</strong></td>")
        файл_маршрута.WriteLine("<td><strong>Svert</strong></td>")
        файл_маршрута.WriteLine("</tr>")
        файл_маршрута.WriteLine("<tr>")
        файл_маршрута.WriteLine("<td>540</td>")
        файл_маршрута.WriteLine("<td><b>3</b></td>")
        файл_маршрута.WriteLine("<td>450</td>")
        файл_маршрута.WriteLine("<td><b>2.5</b></td>")
        файл_маршрута.WriteLine("<td>350</td>")
        файл_маршрута.WriteLine("<td><b>2</b></td>")
        файл_маршрута.WriteLine("<td>250</td>")
        файл_маршрута.WriteLine("<td><b>1.3</b></td>")
        файл_маршрута.WriteLine("<td>165</td>")
        файл_маршрута.WriteLine("<td><b>0.1</b></td>")
        файл_маршрута.WriteLine("</tr>")
        файл_маршрута.WriteLine("<tr>")
        файл_маршрута.WriteLine("<td>500</td>")
        файл_маршрута.WriteLine("<td><b>2.7</b></td>")
        файл_маршрута.WriteLine("<td>400</td>")
        файл_маршрута.WriteLine("<td><b>2.3</b></td>")
        файл_маршрута.WriteLine("<td>300</td>")
        файл_маршрута.WriteLine("<td><b>1.7</b></td>")
        файл_маршрута.WriteLine("<td>215</td>")
        файл_маршрута.WriteLine("<td><b>1</b></td>")
        файл_маршрута.WriteLine("<td>125</td>")
        файл_маршрута.WriteLine("<td><b>0.1</b></td>")
        файл_маршрута.WriteLine("</tr>")
        файл_маршрута.WriteLine("</table>")

        файл_подхода_AWC.Close()
        файл_маршрута.Close()

        Третий_нужен = False
        Второй_нужен = False
        Расстояние_больше = False


    End Sub


End Class
