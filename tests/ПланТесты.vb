''' <summary>
''' Checks flight-plan handling end to end. Помощник.План writes .PLN files into a temporary
''' simulator folder, Загрузка_плана loads them, and the tests read back the HTML briefing, the .AWC
''' point files under Civa\ADEU and the PNG maps in Appfolder. One route passes every approach rule;
''' others break a rule (flight level, too many points, a point too close to the destination) and
''' must produce no APPROACH files. Further tests cover a navigation database where airports follow
''' one another, TOD placement on an approach map, the reverse-plan button, and copying the parking
''' position from another plan.
''' </summary>
Public Class ПланТесты

    'форма после запуска с папкой симулятора и папкой планов, как их задает Settings
    Private Function Форма_с_симом(ByVal Сим As String) As Form1
        Dim Форма As Form1 = Запуск()
        Задать(Форма, "simroot", Сим)
        Задать(Форма, "Путь_к_планам", Сим & "plans\")
        Return Форма
    End Function

    'целые кружки точек на карте: пятна чисто красного размером с кружок, не обрезанные краем картинки
    Private Function Целых_точек(ByVal Файл As String) As Integer
        ' Building the bitmap from a copy of the bytes means it does not keep the image file open
        ' while pixels are read.
        Using К As New Drawing.Bitmap(New MemoryStream(File.ReadAllBytes(Файл)))
            ' Only exact Color.Red counts, so blended edge pixels and other colours never join a
            ' spot.
            Dim Красный(К.Width - 1, К.Height - 1) As Boolean
            For x = 0 To К.Width - 1
                For y = 0 To К.Height - 1
                    Красный(x, y) = К.GetPixel(x, y).ToArgb() = Drawing.Color.Red.ToArgb()
                Next
            Next
            Dim Число As Integer = 0
            For x = 0 To К.Width - 1
                For y = 0 To К.Height - 1
                    If Not Красный(x, y) Then Continue For
                    Dim Обрезан As Boolean = False
                    Dim Размер As Integer = 0
                    ' Flood fill over a 5×5 neighbourhood: red pixels up to two apart belong to
                    ' the same spot, and each pixel is cleared when it is pushed so it is counted
                    ' once.
                    Dim Пятно As New Stack(Of Drawing.Point)({New Drawing.Point(x, y)})
                    Красный(x, y) = False
                    Do While Пятно.Count > 0
                        Dim Т As Drawing.Point = Пятно.Pop()
                        Размер += 1
                        ' A pixel within two of the border marks the spot as cut off and is not
                        ' expanded, which also keeps every index of the neighbourhood loop inside
                        ' the array.
                        If Т.X < 2 Or Т.Y < 2 Or Т.X > К.Width - 3 Or Т.Y > К.Height - 3 Then Обрезан = True : Continue Do
                        For dx = -2 To 2
                            For dy = -2 To 2
                                If Красный(Т.X + dx, Т.Y + dy) Then Красный(Т.X + dx, Т.Y + dy) = False : Пятно.Push(New Drawing.Point(Т.X + dx, Т.Y + dy))
                            Next
                        Next
                    Loop
                    ' A spot counts only if it never touched the border and has more than 20
                    ' pixels, so a dot clipped by the picture edge is not counted.
                    If Not Обрезан And Размер > 20 Then Число += 1
                Next
            Next
            Return Число
        End Using
    End Function

    <Fact>
    Sub План_дает_брифинг_и_файлы_AWC()
        Dim Сим As String = Папка_сима()
        Using Форма As Form1 = Форма_с_симом(Сим)
            Форма.Загрузка_плана(План_UUEE_ULLI(Сим))
            ' The label shows the plan's file name, and the parking button shows the
            ' DeparturePosition that План writes ("GATE 12").
            Assert.Equal("UUEE_ULLI.PLN", Форма.Label_PLN.Text)
            Assert.Equal("GATE 12", Форма.Кнопка_стоянка.Text)
            Assert.True(Форма.Button1.Enabled)
        End Using
        Dim Текст As String = Брифинг(Сим)
        Assert.Contains("Moscow/Sheremetyevo(UUEE)", Текст)
        ' The LUNOK row shows its coordinates converted by В_i21 (0.068031° = 4.08′ gives N5904.1)
        ' plus 315 and 180. By haversine, the DIMUS–LUNOK leg is 179.8 km, which rounds to 180.
        Assert.Contains("<td><b>4</b></td>" & Environment.NewLine & "<td><b>LUNOK</b></td>" & Environment.NewLine & "<td>N5904.1</td>" & Environment.NewLine & "<td>E03149.1</td>" & Environment.NewLine & "<td>315</td>" & Environment.NewLine & "<td>180</td>", Текст)
        Assert.Contains("<td><b>600</b></td>", Текст)
        Assert.Contains("<td>not equipped</td>", Текст)
        ' Each of the destination's four runways gets its own approach section in the briefing and
        ' its own APPROACH_<runway>.AWC file.
        For Each Полоса In {"10L", "28R", "10R", "28L"}
            Assert.Contains("Approach to the runway " & Полоса, Текст)
            Assert.True(File.Exists(Сим & "Civa\ADEU\APPROACH_" & Полоса & ".AWC"), Полоса)
        Next
        Assert.Contains("(<b>BA</b>) 305 kHz.", Текст)
        Assert.Contains("(<b>BC</b>) 600 kHz.", Текст)
        ' подход с востока на 28R: TOD за предпоследней точкой, ее строка со своей высотой
        Assert.Contains("<td><b><font color=red>4</font></b></td>" & Environment.NewLine & "<td>TOD</td>", Текст)
        ' MAIN_PLAN.AWC holds one line per point: a 1-based index, then latitude and longitude in
        ' the same format. For example, 55.972642 gives 0.972642×60 = 58.36, shown as N5558.4.
        Assert.Equal({"1 N5558.4 E03724.9", "2 N5646.1 E03606.2", "3 N5756.2 E03401.8", "4 N5904.1 E03149.1", "5 N5948.0 E03015.8"},
                     File.ReadAllLines(Сим & "Civa\ADEU\MAIN_PLAN.AWC"))
        ' The approach file ends at the destination airport, here as its ninth point.
        Assert.Equal("9 N5948.0 E03015.8", File.ReadAllLines(Сим & "Civa\ADEU\APPROACH_10L.AWC").Last())
        For Each Картинка In {"0.png", "Runways" & (Номер_картинки_полос - 1) & ".png", "1.png", "4.png"}
            Assert.True(File.Exists(Appfolder & "\" & Картинка), Картинка)
        Next
    End Sub

    <Fact>
    Sub Без_подходов_при_нарушении_правил()
        Dim Сим As String = Папка_сима()
        Using Форма As Form1 = Форма_с_симом(Сим)
            ' эшелон ниже 30000 футов и точка в 50 км от аэродрома назначения
            Форма.Загрузка_плана(План(В_планах(Сим, "ULLI_UUDD.PLN"), 28000, "ULLI", 59.800292, 30.262503,
                                      "TOREK", 58.0, 34.0, "SOKOL", 55.8, 37.7, "UUDD", 55.408611, 37.906111))
            Dim Текст As String = Брифинг(Сим)
            Assert.Contains("The approaches were not calculated", Текст)
            Assert.Contains("Flight level below 30,000 feet.", Текст)
            Assert.Contains("<b>""SOKOL""</b></font> is too close", Текст)
            ' This plan has only four points, so the point-count reason must not appear.
            Assert.DoesNotContain("Number of WPs", Текст)
            Assert.Empty(Directory.GetFiles(Сим & "Civa\ADEU", "APPROACH_*"))

            ' десять точек на эшелоне 35000
            Dim Точки As New List(Of Object) From {"UUEE", 55.972642, 37.414589}
            ' UUEE, eight generated points and ULLI make ten, one more than the nine allowed; at
            ' 35000 ft the level rule is met, so this is the only reason given.
            For i = 1 To 8
                Точки.AddRange({"WP" & i, 55.972642 + i * 0.4, 37.414589 - i * 0.8})
            Next
            Точки.AddRange({"ULLI", 59.800292, 30.262503})
            Форма.Загрузка_плана(План(В_планах(Сим, "UUEE_ULLI_10.PLN"), 35000, Точки.ToArray()))
            Текст = Брифинг(Сим)
            Assert.Contains("Number of WPs more than 9.", Текст)
            Assert.DoesNotContain("Flight level below", Текст)
            Assert.Empty(Directory.GetFiles(Сим & "Civa\ADEU", "APPROACH_*"))
        End Using
    End Sub

    <Fact>
    Sub Полосы_только_аэродрома_назначения()
        ' в базе за полосами аэродрома назначения сразу идет аэродром вылета со своими полосами
        Dim Сим As String = Папка_сима()
        Dim База As String = Сим & "base.dat"
        ' Each AP line starts an airport and the RW lines after it are its runways, so ULLI owns
        ' only 10L and UUEE's list must stop at the next AP line.
        File.WriteAllLines(База, {"AP;ULLI;PULKOVO;59.8;30.26;78", "RW;10L;59.805;30.21;78;10910;98;3.00;12402",
                                   "AP;UUEE;SHEREMETYEVO;55.97;37.41;630", "RW;06R;55.955;37.392;630;11030;64;3.00;12139",
                                   "AP;UUWW;VNUKOVO;55.59;37.26;685", "RW;01;55.58;37.25;685;0;10;3.00;10039"})
        Using Форма As Form1 = Форма_с_симом(Сим)
            Задать(Форма, "файл_NAV_DATA", База)
            Форма.Загрузка_плана(План(В_планах(Сим, "UUEE_ULLI.PLN"), 25000, "UUEE", 55.972642, 37.414589, "ULLI", 59.800292, 30.262503))
        End Using
        Dim Текст As String = Брифинг(Сим)
        ' Only the destination's runway gets a link; the departure runway 06R and the third
        ' airport's runway 01 must not leak in.
        Assert.Contains("#link10L", Текст)
        Assert.DoesNotContain("#link06R", Текст)
        Assert.DoesNotContain("#link01", Текст)
    End Sub

    <Fact>
    Sub План_из_двух_аэродромов()
        Dim Сим As String = Папка_сима()
        Using Форма As Form1 = Форма_с_симом(Сим)
            ' 70 км: подходы не считаются, причина названа
            Форма.Загрузка_плана(План(В_планах(Сим, "UUEE_UUDD.PLN"), 35000, "UUEE", 55.972642, 37.414589, "UUDD", 55.408611, 37.906111))
            ' The two airports are about 70 km apart, and the departure airport itself is named as
            ' too close to the destination.
            Assert.Contains("<b>""UUEE""</b></font> is too close", Брифинг(Сим))
            Assert.Empty(Directory.GetFiles(Сим & "Civa\ADEU", "APPROACH_*"))
            ' 185 км на 39000 футов: TOD за аэродромом вылета, подходы считаются
            Форма.Загрузка_плана(План(В_планах(Сим, "XDEP_ULLI.PLN"), 39000, "XDEP", 59.8, 33.57, "ULLI", 59.800292, 30.262503))
            Assert.Contains("Approach to the runway 28L", Брифинг(Сим))
            ' ULLI has four runways, so four APPROACH files are expected.
            Assert.Equal(4, Directory.GetFiles(Сим & "Civa\ADEU", "APPROACH_*").Length)
        End Using
    End Sub

    <Fact>
    Sub TOD_дальше_всех_точек_на_карте_подхода()
        ' подход на 28R (картинка 2.png): XWP3, TOD, XWP2, 1-й и 4-й развороты, ULLI; TOD за XWP3
        Dim Сим As String = Папка_сима()
        Using Форма As Form1 = Форма_с_симом(Сим)
            ' к северу от всех точек
            Форма.Загрузка_плана(План(В_планах(Сим, "XDEP_ULLI.PLN"), 39000, "XDEP", 61.5, 32.05, "XWP3", 60.52, 32.05, "XWP2", 59.8, 32.05, "ULLI", 59.800292, 30.262503))
            ' All six marks listed above must be drawn whole inside 2.png, so the map area has to
            ' reach TOD even when it lies farthest out, here to the north.
            Assert.Equal(6, Целых_точек(Appfolder & "\2.png"))
            ' к востоку от всех точек
            Форма.Загрузка_плана(План(В_планах(Сим, "XDEP_ULLI.PLN"), 41000, "XDEP", 59.8, 35.0, "XWP3", 59.8, 33.48, "XWP2", 59.8, 32.05, "ULLI", 59.800292, 30.262503))
            Assert.Equal(6, Целых_точек(Appfolder & "\2.png"))
        End Using
    End Sub

    <Fact>
    Sub Обратно_пишет_и_загружает_обратный_план()
        Dim Сим As String = Папка_сима()
        Using Форма As Form1 = Форма_с_симом(Сим)
            Форма.Загрузка_плана(План_UUEE_ULLI(Сим))
            Нажать(Форма.Button1)
            Assert.Equal("ULLI_UUEE.PLN", Форма.Label_PLN.Text)
            Assert.Equal("GATE1", Форма.Кнопка_стоянка.Text)
            Assert.Equal({"ULLI", "LUNOK", "DIMUS", "BAKAL", "UUEE"}, CType(Поле(Форма, "Waypoint"), String()).Take(5).ToArray())
            Assert.Equal("ULLI", DepartureID)
            Assert.Equal("UUEE", DestinationID)
            Assert.Equal(35000, Поле(Форма, "CruisingAlt"))
        End Using
        Assert.Contains("Route:&nbsp;&nbsp;</b>St Petersburg/Pulkovo(ULLI)", Брифинг(Сим))
        ' After reversal MAIN_PLAN.AWC starts at ULLI: 0.800292×60 = 48.02 gives N5948.0 and
        ' 0.262503×60 = 15.75 gives E03015.8.
        Assert.Equal("1 N5948.0 E03015.8", File.ReadAllLines(Сим & "Civa\ADEU\MAIN_PLAN.AWC").First())
    End Sub

    <Fact>
    Sub Стоянка_копируется_из_плана_того_же_аэродрома()
        Dim Сим As String = Папка_сима()
        Using Форма As Form1 = Форма_с_симом(Сим)
            Dim Загруженный As String = План_UUEE_ULLI(Сим)
            Форма.Загрузка_плана(Загруженный)
            Dim Прежний() As String = File.ReadAllLines(Загруженный)

            ' другой аэродром вылета: сообщение, файл не меняется
            Dim Чужой As String = План(В_планах(Сим, "ULLI_UUEE.PLN"), 35000, "ULLI", 59.800292, 30.262503, "UUEE", 55.972642, 37.414589)
            ' The other plan departs from ULLI while the loaded plan departs from UUEE, so one
            ' message is shown and neither the file nor the button changes.
            Assert.Equal(1, Сообщений(Sub() Форма.Копирование_стоянки_из(Чужой)))
            Assert.Equal(Прежний, File.ReadAllLines(Загруженный))
            Assert.Equal("GATE 12", Форма.Кнопка_стоянка.Text)

            Dim Свой As String = В_планах(Сим, "UUEE_UUDD.PLN")
            ' This plan departs from the same airport and carries "PARKING 7" instead of "GATE
            ' 12", so that value is copied.
            File.WriteAllText(Свой, File.ReadAllText(План(Свой, 35000, "UUEE", 55.972642, 37.414589, "UUDD", 55.408611, 37.906111)).Replace("GATE 12", "PARKING 7"))
            Форма.Копирование_стоянки_из(Свой)
            Assert.Equal("PARKING 7", Форма.Кнопка_стоянка.Text)
            Dim Новый() As String = File.ReadAllLines(Загруженный)
            ' Line by line, the loaded file differs only in the parking value; every other line is
            ' kept as it was.
            For i = 0 To Прежний.Length - 1
                Assert.Equal(Прежний(i).Replace("GATE 12", "PARKING 7"), Новый(i))
            Next
        End Using
    End Sub
End Class
