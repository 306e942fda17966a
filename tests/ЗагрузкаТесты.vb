''' <summary>
''' Exercises the Loading tab and its two external links by driving Form1 through the helpers in
''' Помощник: Запуск runs the form's OnLoad, Задать sets the fields a settings dialog would fill,
''' Нажать raises Click, and Сообщений counts and closes message boxes. The calculation tests enter
''' total load and fuel, press the speed button, then check fuel per tank, weights and the V-speeds,
''' which are read unqualified rather than from the form. They also check the briefing page and the
''' inputs seen after a restart without reset. The last two tests put small shell scripts on disk,
''' so that launching the load manager or opening the link leaves a file behind to poll for.
''' </summary>
Public Class ЗагрузкаТесты

    ''' <summary>
    ''' Fills both inputs and presses the calculate button inside Сообщений, so the result is the
    ''' number of message boxes shown; 0 means the input was accepted.
    ''' </summary>
    Private Function Расчет(ByVal Форма As Form1, ByVal Загрузка As String, ByVal Топливо As String) As Integer
        Форма.TextBox_Total_load.Text = Загрузка
        Форма.TextBox_топливо.Text = Топливо
        Return Сообщений(Sub() Нажать(Форма.Button_расчитать_скорости))
    End Function

    <Fact>
    Sub Топливо_по_бакам_веса_и_скорости_в_брифинге()
        Dim Сим As String = Папка_сима()
        ' simroot must be set before the plan is loaded, because the briefing that Брифинг reads
        ' afterwards is written under that folder.
        Using Форма As Form1 = Запуск()
            Задать(Форма, "simroot", Сим)
            Форма.Загрузка_плана(План_UUEE_ULLI(Сим))
            Assert.Equal(0, Расчет(Форма, "180000", "90000"))
            ' The seven tanks add up to the fuel entered: 2×15200 + 2×26900 + 2×2900 = 90000, with
            ' the center tank left empty.
            Assert.Equal({"15200", "26900", "0", "26900", "15200", "2900", "2900"},
                         {Форма.TextBox_Main1_lbs, Форма.TextBox_Main2_lbs, Форма.TextBox_Center_lbs, Форма.TextBox_Main3_lbs,
                          Форма.TextBox_Main4_lbs, Форма.TextBox_Reserve1_lbs, Форма.TextBox_Reserve4_lbs}.Select(Function(Бак) Бак.Text).ToArray())
            ' Main1 and Reserve4 show 100 percent at 15200 and 2900 lb, so those are full loads;
            ' Main2 holds 26900 lb at 92 percent.
            Assert.Equal({"100", "92", "0", "100"}, {Форма.TextBox_Main1_percent, Форма.TextBox_Main2_percent,
                         Форма.TextBox_Center_percent, Форма.TextBox_Reserve4_percent}.Select(Function(Бак) Бак.Text).ToArray())
            Assert.Equal("270000", Форма.TextBox_взлетный_вес.Text)
            ' The landing weight is the load plus 5800 lb here (180000 + 5800), and in
            ' Правила_расчета as well (150000 + 5800).
            Assert.Equal("185800", Форма.TextBox_Estimated_landing_Weight.Text)
            Assert.Equal({"132", "140", "152", "128"}, {V1, Vr.ToString(), V2.ToString(), Vref.ToString()})
        End Using
        Dim Текст As String = Брифинг(Сим)
        Assert.Contains("<b>270000&nbsp;</b>lbs", Текст)
        Assert.Contains("<b>152&nbsp;</b>kt", Текст)
        ' Reopening without deleting Appfolder shows that both inputs were kept even though Save
        ' was never pressed.
        Using Форма As Form1 = Запуск(Сброс:=False)
            Assert.Equal("90000", Форма.TextBox_топливо.Text)
            Assert.Equal("180000", Форма.TextBox_Total_load.Text)
        End Using
    End Sub

    <Fact>
    Sub Правила_расчета()
        Using Форма As Form1 = Запуск()
            ' топлива хватает на резервные баки и часть баков 1 и 4, поровну
            Расчет(Форма, "150000", "10000")
            ' With 10000 lb the reserves take 2×2900 and the remaining 4200 is split evenly
            ' between Main1 and Main4: 2100 each, and 2100 / 15200 rounds to 14 percent.
            Assert.Equal({"2100", "2100", "0", "0", "0", "14"}, {Форма.TextBox_Main1_lbs, Форма.TextBox_Main4_lbs, Форма.TextBox_Main2_lbs,
                         Форма.TextBox_Main3_lbs, Форма.TextBox_Center_lbs, Форма.TextBox_Main4_percent}.Select(Function(Бак) Бак.Text).ToArray())
            Assert.Equal("155800", Форма.TextBox_Estimated_landing_Weight.Text)

            ' вес ровно на границе строки таблицы берет эту строку, на фунт больше - следующую
            Расчет(Форма, "190000", "90000")
            ' 190000 + 90000 = 280000 lies exactly on a row boundary and keeps V1 at 132, the same
            ' value the 270000 lb case gives.
            Assert.Equal("132", V1)
            Расчет(Форма, "190001", "90000")
            Assert.Equal("138", V1)

            ' не число, больше емкости баков, вес выше таблиц: сообщение, ничего не меняется
            Assert.Equal(1, Расчет(Форма, "много", "90000"))
            Assert.Equal(1, Расчет(Форма, "180000", "200000"))
            Assert.Equal(1, Расчет(Форма, "300000", "90000"))
            ' The fields still hold the result of the last accepted run (190001 + 90000), which
            ' shows that a rejected run leaves the form unchanged.
            Assert.Equal("280001", Форма.TextBox_взлетный_вес.Text)
            Assert.Equal("26900", Форма.TextBox_Main2_lbs.Text)
            Assert.Equal("138", V1)
        End Using
    End Sub

    <Fact>
    Sub Кнопка_ACE_B707_запускает_менеджер_загрузки()
        Dim Папка As String = Path.Combine(Path.GetTempPath(), "ace_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Папка)
        Dim Программа As String = Path.Combine(Папка, "ace_707.exe")
        ' The fake load manager only creates a "started" file, so the test proves it was launched
        ' without running any real program.
        File.WriteAllText(Программа, "#!/bin/sh" & vbLf & "touch """ & Папка & "/started""" & vbLf)
        Process.Start("chmod", "+x """ & Программа & """").WaitForExit()
        Using Форма As Form1 = Запуск()
            Задать(Форма, "LoadManager_path", Программа)
            Нажать(Форма.Button2)
        End Using
        ' The launched process runs on its own, so the test polls for up to ten seconds instead of
        ' checking right away.
        Dim Срок As Date = Now.AddSeconds(10)
        Do Until File.Exists(Path.Combine(Папка, "started")) Or Now > Срок
            Threading.Thread.Sleep(100)
        Loop
        Assert.True(File.Exists(Path.Combine(Папка, "started")))
    End Sub

    <Fact>
    Sub Ссылка_Fuelplanner_открывает_сайт_в_браузере()
        ' xdg-open, который записывает, что его попросили открыть
        Dim Папка As String = Path.Combine(Path.GetTempPath(), "xdg_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Папка)
        ' The fake xdg-open writes its arguments to a "url" file and is placed first on PATH, so
        ' the browser launch resolves to it.
        File.WriteAllText(Path.Combine(Папка, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" > """ & Папка & "/url""" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(Папка, "xdg-open") & """").WaitForExit()
        Dim Путь As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", Папка & ":" & Путь)
        Try
            Using Форма As Form1 = Запуск()
                ' OnLinkClicked is protected, so it is called through reflection with the label's
                ' first link, just as a mouse click would be.
                GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                    Invoke(Форма.LinkLabel1, {New LinkLabelLinkClickedEventArgs(Форма.LinkLabel1.Links(0))})
            End Using
        Finally
            ' PATH is restored in Finally so that a failure inside the form cannot leave the fake
            ' xdg-open active for later tests.
            Environment.SetEnvironmentVariable("PATH", Путь)
        End Try
        Dim Срок As Date = Now.AddSeconds(10)
        Do Until File.Exists(Path.Combine(Папка, "url")) Or Now > Срок
            Threading.Thread.Sleep(100)
        Loop
        ' The url file can appear as soon as the shell opens it for redirection, before echo has
        ' written to it, hence the extra pause before reading.
        Threading.Thread.Sleep(200)
        Assert.Equal("http://fuelplanner.com", File.ReadAllText(Path.Combine(Папка, "url")).Trim())
    End Sub
End Class
