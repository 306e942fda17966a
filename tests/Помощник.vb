Imports System.Globalization
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Общее для тестов: форма, запущенная как программой (Form1.Load), поля, которые задают диалоги,
''' временная папка симулятора и планы полета в формате симулятора.
''' </summary>
Module Помощник
    Const Флаги As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Function Поле(ByVal Форма As Form1, ByVal Имя As String) As Object
        Return GetType(Form1).GetField(Имя, Флаги).GetValue(Форма)
    End Function

    Sub Задать(ByVal Форма As Form1, ByVal Имя As String, ByVal Значение As Object)
        GetType(Form1).GetField(Имя, Флаги).SetValue(Форма, Значение)
    End Sub

    'Form1 после запуска; Сброс - первый запуск, с пустой папкой настроек
    Function Запуск(Optional ByVal Сброс As Boolean = True) As Form1
        If Сброс AndAlso Directory.Exists(Appfolder) Then Directory.Delete(Appfolder, True)
        Dim Форма As New Form1()
        GetType(Form).GetMethod("OnLoad", Флаги).Invoke(Форма, {EventArgs.Empty})
        Return Форма
    End Function

    'нажатие кнопки или ссылки, как мышью: событие Click, даже если вкладка с ней не открыта
    Sub Нажать(ByVal Элемент As Control)
        GetType(Control).GetMethod("OnClick", Флаги).Invoke(Элемент, {EventArgs.Empty})
    End Sub

    'выполняет действие и закрывает каждое окно сообщения, которое оно покажет; возвращает их число
    Function Сообщений(ByVal Действие As Action) As Integer
        Dim Число As Integer = 0
        Dim Таймер As New Timer With {.Interval = 200}
        AddHandler Таймер.Tick, Sub()
                                    For Each Окно As Form In Application.OpenForms.Cast(Of Form).ToList()
                                        If Not TypeOf Окно Is Form1 Then Число += 1 : Окно.Close()
                                    Next
                                End Sub
        Таймер.Start()
        Действие()
        Таймер.Dispose()
        Return Число
    End Function

    'папка симулятора с папкой B707-300 и папкой планов, путь с "\" на конце, как его дает Settings
    Function Папка_сима() As String
        Dim Папка As String = Path.Combine(Path.GetTempPath(), "b707sim_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(Папка, "SimObjects/Airplanes/CS_B707-300"))
        Directory.CreateDirectory(Path.Combine(Папка, "plans"))
        Return Папка & "\"
    End Function

    'путь к плану, как его возвращает диалог выбора файла
    Function В_планах(ByVal Сим As String, ByVal Имя As String) As String
        Return Path.Combine(Сим.TrimEnd("\"c), "plans", Имя)
    End Function

    Function Брифинг(ByVal Сим As String) As String
        Return File.ReadAllText(Сим & "SimObjects\Airplanes\CS_B707-300\b707_check.htm", Text.Encoding.GetEncoding(1251))
    End Function

    Private Function ГМС(ByVal Значение As Double, ByVal Плюс As String, ByVal Минус As String) As String
        Dim Модуль As Double = Math.Abs(Значение)
        Dim Градусы As Integer = Int(Модуль)
        Dim Минуты As Integer = Int((Модуль - Градусы) * 60)
        Dim Секунды As Double = (Модуль - Градусы - Минуты / 60) * 3600
        Return If(Значение < 0, Минус, Плюс) & Градусы & "° " & Минуты & "' " & Секунды.ToString("0.00", CultureInfo.InvariantCulture) & """"
    End Function

    'план в формате симулятора; Точки: имя, широта, долгота, ... от вылета до назначения
    Function План(ByVal Файл As String, ByVal Эшелон As Integer, ByVal ParamArray Точки() As Object) As String
        Dim Позиции As New List(Of String)
        For i = 0 To Точки.Length - 1 Step 3
            Позиции.Add(ГМС(Точки(i + 1), "N", "S") & "," & ГМС(Точки(i + 2), "E", "W") & ",+000100.00")
        Next
        Dim Последняя As Integer = Позиции.Count - 1
        Dim Строки As New List(Of String) From {"<?xml version=""1.0"" encoding=""UTF-8""?>", "<SimBase.Document Type=""AceXML"" version=""1,0"">",
            "<FlightPlan.FlightPlan>", "<FPType>IFR</FPType>", "<CruisingAlt>" & Эшелон & "</CruisingAlt>",
            "<DepartureID>" & Точки(0) & "</DepartureID>", "<DepartureLLA>" & Позиции(0) & "</DepartureLLA>",
            "<DestinationID>" & Точки(Последняя * 3) & "</DestinationID>", "<DestinationLLA>" & Позиции(Последняя) & "</DestinationLLA>",
            "<DeparturePosition>GATE 12</DeparturePosition>", "<DepartureName>Вылет</DepartureName>", "<DestinationName>Назначение</DestinationName>"}
        For i = 0 To Последняя
            Строки.Add("<ATCWaypoint id=""" & Точки(i * 3) & """>")
            Строки.Add("<ATCWaypointType>" & If(i = 0 Or i = Последняя, "Airport", "Intersection") & "</ATCWaypointType>")
            Строки.Add("<WorldPosition>" & Позиции(i) & "</WorldPosition>")
            Строки.Add("<ICAO><ICAOIdent>" & Точки(i * 3) & "</ICAOIdent></ICAO>")
            Строки.Add("</ATCWaypoint>")
        Next
        Строки.Add("</FlightPlan.FlightPlan>")
        Строки.Add("</SimBase.Document>")
        File.WriteAllLines(Файл, Строки, New Text.UTF8Encoding(False))
        Return Файл
    End Function

    'маршрут Шереметьево - Пулково с тремя точками, проходящий все правила расчета подходов
    Function План_UUEE_ULLI(ByVal Сим As String) As String
        Return План(В_планах(Сим, "UUEE_ULLI.PLN"), 35000, "UUEE", 55.972642, 37.414589, "BAKAL", 56.769117, 36.103064,
                    "DIMUS", 57.936583, 34.029181, "LUNOK", 59.068031, 31.818081, "ULLI", 59.800292, 30.262503)
    End Function
End Module
