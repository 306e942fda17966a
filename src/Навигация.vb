Imports System.Globalization
Imports System.Text.RegularExpressions

''' <summary>
''' Навигационные расчеты брифинга: координаты из .PLN, курсы и расстояния по большому кругу.
''' Расстояния в километрах, углы в градусах, северная широта и восточная долгота положительны.
''' </summary>
Module Навигация
    Const Радиус_Земли As Double = 6371

    'текст между <тег> и </тег> в одной строке файла .PLN
    Function xml_значение(ByVal строка As String, ByVal тег As String) As String
        Dim начало As Integer = строка.IndexOf("<" & тег & ">") + тег.Length + 2
        Return строка.Substring(начало, строка.IndexOf("</" & тег & ">") - начало)
    End Function

    'N40° 38' 23.20" -> 40.6398. Знак градуса может прийти в другой кодировке, поэтому читаются
    'только числа: градусы, минуты, секунды. Южная широта и западная долгота отрицательны.
    Function град_мин_сек_в_дес_дробь(ByVal координата As String) As Double
        Dim числа As MatchCollection = Regex.Matches(координата, "\d+(\.\d+)?")
        Dim градусы As Double = 0
        For i = 0 To Math.Min(числа.Count, 3) - 1
            градусы = градусы + Double.Parse(числа(i).Value, CultureInfo.InvariantCulture) / 60 ^ i
        Next
        If координата.TrimStart.StartsWith("S") Or координата.TrimStart.StartsWith("W") Then градусы = -градусы
        Return градусы
    End Function

    Function радианы_в_градусы(ByVal радианы As Double) As Double
        Return радианы * 180 / Math.PI
    End Function

    Private Function В_радианы(ByVal градусы As Double) As Double
        Return градусы * Math.PI / 180
    End Function

    'начальный истинный курс по большому кругу из точки 1 в точку 2, целый, 0..359
    Function Курс_на_точку(ByVal широта1 As String, ByVal долгота1 As String, ByVal широта2 As String, ByVal долгота2 As String) As Integer
        Dim ф1 As Double = В_радианы(град_мин_сек_в_дес_дробь(широта1))
        Dim ф2 As Double = В_радианы(град_мин_сек_в_дес_дробь(широта2))
        Dim дл As Double = В_радианы(град_мин_сек_в_дес_дробь(долгота2) - град_мин_сек_в_дес_дробь(долгота1))
        Dim курс As Double = радианы_в_градусы(Math.Atan2(Math.Sin(дл) * Math.Cos(ф2), Math.Cos(ф1) * Math.Sin(ф2) - Math.Sin(ф1) * Math.Cos(ф2) * Math.Cos(дл)))
        Return CInt(Math.Round(курс + 360)) Mod 360
    End Function

    'расстояние в целых километрах между точками, заданными как в .PLN
    Function Дистанция(ByVal широта1 As String, ByVal долгота1 As String, ByVal широта2 As String, ByVal долгота2 As String) As Integer
        Return CInt(Math.Round(Дистанция2(град_мин_сек_в_дес_дробь(широта1), град_мин_сек_в_дес_дробь(долгота1), град_мин_сек_в_дес_дробь(широта2), град_мин_сек_в_дес_дробь(долгота2))))
    End Function

    'расстояние в километрах между точками в десятичных градусах (формула гаверсинусов)
    Function Дистанция2(ByVal широта1 As Double, ByVal долгота1 As Double, ByVal широта2 As Double, ByVal долгота2 As Double) As Double
        Dim дш As Double = В_радианы(широта2 - широта1)
        Dim дл As Double = В_радианы(долгота2 - долгота1)
        Dim h As Double = Math.Sin(дш / 2) ^ 2 + Math.Cos(В_радианы(широта1)) * Math.Cos(В_радианы(широта2)) * Math.Sin(дл / 2) ^ 2
        Return 2 * Радиус_Земли * Math.Asin(Math.Min(1, Math.Sqrt(h)))
    End Function

    'широта точки, в которую приходим из точки с широтой широта курсом курс через км километров
    Function широта2(ByVal широта As Double, ByVal курс As Double, ByVal км As Double) As Double
        Dim ф1 As Double = В_радианы(широта)
        Dim угол As Double = км / Радиус_Земли
        Return радианы_в_градусы(Math.Asin(Math.Sin(ф1) * Math.Cos(угол) + Math.Cos(ф1) * Math.Sin(угол) * Math.Cos(В_радианы(курс))))
    End Function

    'долгота той же точки: долгота и широта начала и уже найденная широта конца
    Function долгота2(ByVal долгота As Double, ByVal широта1 As Double, ByVal широта2 As Double, ByVal курс As Double, ByVal км As Double) As Double
        Dim ф1 As Double = В_радианы(широта1)
        Dim угол As Double = км / Радиус_Земли
        Return долгота + радианы_в_градусы(Math.Atan2(Math.Sin(В_радианы(курс)) * Math.Sin(угол) * Math.Cos(ф1), Math.Cos(угол) - Math.Sin(ф1) * Math.Sin(В_радианы(широта2))))
    End Function

    'разность долгот в масштабе широты (косинус средней широты), чтобы карты сохраняли пропорции
    Function Поправка_на_широту(ByVal разность_долгот As Double, ByVal широта1 As Double, ByVal широта2 As Double) As Double
        Return разность_долгот * Math.Cos(В_радианы((широта1 + широта2) / 2))
    End Function

    'N4038.4: полушарие, 2 цифры градусов, минуты с десятыми через точку (для таблиц и файлов .AWC)
    Function Дес_дробь_широта_в_i21(ByVal широта As Double) As String
        Return В_i21(широта, "N", "S", "00")
    End Function

    'W07346.7: полушарие, 3 цифры градусов, минуты с десятыми через точку
    Function Дес_дробь_долгота_в_i21(ByVal долгота As Double) As String
        Return В_i21(долгота, "E", "W", "000")
    End Function

    Private Function В_i21(ByVal значение As Double, ByVal плюс As String, ByVal минус As String, ByVal формат_градусов As String) As String
        Dim градусы As Integer = Int(Math.Abs(значение))
        Dim минуты As Double = Math.Round((Math.Abs(значение) - градусы) * 60, 1)
        If минуты >= 60 Then градусы = градусы + 1 : минуты = минуты - 60
        Return If(значение < 0, минус, плюс) & градусы.ToString(формат_градусов) & минуты.ToString("00.0", CultureInfo.InvariantCulture)
    End Function
End Module
