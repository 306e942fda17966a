Imports System.IO
Imports System.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load writes the default data files, restores the saved settings over the defaults, copies
    ''' them into the controls, then builds and shows the briefing. The default database path is set
    ''' before the settings file is read, so a saved path in record 2 replaces it.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The folder must exist before the resource files and the settings file can be written
        ' into it. CreateDirectory does nothing if the folder is already there.
        Directory.CreateDirectory(Appfolder)
        Запись_из_ресурса("ARPT_RWY.dat", My.Resources.ARPT_RWY)
        Запись_из_ресурса("PTT_NDB.dat", My.Resources.PTT_NDB)
        Запись_из_ресурса("help.htm", My.Resources.help)
        Запись_из_ресурса("b707_ref.htm", My.Resources.b707_ref)
        файл_NAV_DATA = Appfolder & "\ARPT_RWY.dat"

        ' Те же записи и типы, что пишет обновление_файла_конфига.
        If File.Exists(файл_конфига) Then
            ' Record 4 holds the load as the text box string, so it is read into a string and only
            ' then put into the box.
            Dim Total_load As String = ""
            FileOpen(1, файл_конфига, OpenMode.Random)
            FileGet(1, LoadManager_path, 1)
            FileGet(1, файл_NAV_DATA, 2)
            FileGet(1, Расч_кол_топлива, 3)
            FileGet(1, Total_load, 4)
            FileGet(1, коммерческий_груз, 5)
            FileGet(1, PLN, 6)
            FileGet(1, simroot, 7)
            FileGet(1, Путь_к_планам, 8)
            FileGet(1, Больше_не_показывать_про_стоянку, 9)
            FileGet(1, Номер_Самолета, 10)
            FileClose(1)
            TextBox_Total_load.Text = Total_load
        End If

        TextBox_LM.Text = LoadManager_path
        TextBox_NAV_DATA.Text = файл_NAV_DATA
        TextBox_Simroot.Text = simroot
        TextBox_путь_к_планам.Text = Путь_к_планам
        TextBox_топливо.Text = Расч_кол_топлива
        ' In a single-line If, both statements after the colon depend on the condition, so the
        ' label is left unchanged when PLN is empty.
        If PLN <> "" Then PLN_без_пути = Path.GetFileName(PLN) : Label_PLN.Text = PLN_без_пути
        ' The order of this array must match the indexes 0 to 3 that the save handler gives
        ' Номер_Самолета. A stored value outside that range fails here.
        Dim Самолеты() As RadioButton = {RadioButton_B707_300, RadioButton_B707_300C, RadioButton_E3, RadioButton_VC137}
        Самолеты(Номер_Самолета).Checked = True
        ' Checking a variant above can raise CheckedChanged, which enables Save, so Save is
        ' disabled again once loading is done.
        Button_Сохранить.Enabled = False

        WebBrowser3.Navigate(Appfolder & "\help.htm")
        WebBrowser4.Navigate(Appfolder & "\b707_ref.htm")
        Интеграция_в_планшет()
    End Sub

    'файл данных в папке настроек пишется из ресурса, только если его там еще нет
    Sub Запись_из_ресурса(ByVal Имя_файла As String, ByVal Данные As Byte())
        ' An existing file is never overwritten. A copy already in the settings folder is kept,
        ' and only a missing one is restored from the resource.
        If Not File.Exists(Appfolder & "\" & Имя_файла) Then File.WriteAllBytes(Appfolder & "\" & Имя_файла, Данные)
    End Sub

    'брифинг для текущих настроек в папке выбранного самолета и его показ на вкладке Navigation
    Sub Интеграция_в_планшет()
        Создаем_Html()
        ' This is the path Создаем_Html writes to. When the variant folder is missing, no briefing
        ' is written and the browser keeps its previous page.
        Dim Брифинг As String = simroot & Путь_к_самолету(Номер_Самолета) & "\b707_check.htm"
        If File.Exists(Брифинг) Then WebBrowser1.Navigate(Брифинг)
    End Sub

    ''' <summary>
    ''' Returns True only when the user confirms a file. Callers then read the chosen path from
    ''' OpenFileDialog2.FileName, so plan loading and parking copying share this dialog.
    ''' </summary>
    Function Выбран_план() As Boolean
        OpenFileDialog2.Filter = "План полета |*.PLN"
        OpenFileDialog2.InitialDirectory = Путь_к_планам
        Return OpenFileDialog2.ShowDialog = Windows.Forms.DialogResult.OK
    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Выбран_план() Then Загрузка_плана(OpenFileDialog2.FileName)
    End Sub

    ''' <summary>
    ''' PLN is set before the settings are saved, so record 6 holds the new plan, and the briefing
    ''' is then rebuilt from it.
    ''' </summary>
    Sub Загрузка_плана(ByVal Файл_плана As String)
        PLN = Файл_плана
        PLN_без_пути = Path.GetFileName(PLN)
        Label_PLN.Text = PLN_без_пути
        обновление_файла_конфига()
        Интеграция_в_планшет()
    End Sub

    'Обратно: план из загруженного в обратном порядке точек, со стоянкой GATE1, рядом с загруженным
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The new file sits beside the loaded plan and is named destination_departure. For
        ' example, a plan from AAAA to BBBB gives BBBB_AAAA.PLN, and an existing file of that name
        ' is overwritten. PLN must name a loaded plan, which holds once Создаем_Html has enabled
        ' this button.
        Dim Обратный_план As String = Path.Combine(Path.GetDirectoryName(PLN), DestinationID & "_" & DepartureID & ".PLN")
        Dim SW As New StreamWriter(Обратный_план, False, Encoding.UTF8)
        SW.WriteLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
        SW.WriteLine()
        SW.WriteLine("<SimBase.Document Type=""AceXML"" version=""1,0"">")
        SW.WriteLine("    <Descr>AceXML Document</Descr>")
        SW.WriteLine("    <FlightPlan.FlightPlan>")
        SW.WriteLine("        <Title>" & DestinationID & " to " & DepartureID & "</Title>")
        SW.WriteLine("        <FPType>" & FPType & "</FPType>")
        SW.WriteLine("        <CruisingAlt>" & CruisingAlt & "</CruisingAlt>")
        ' Every departure field is filled from the loaded plan's destination values, and every
        ' destination field from its departure values.
        SW.WriteLine("        <DepartureID>" & DestinationID & "</DepartureID>")
        SW.WriteLine("        <DepartureLLA>" & DestinationLLA & "</DepartureLLA>")
        SW.WriteLine("        <DestinationID>" & DepartureID & "</DestinationID>")
        SW.WriteLine("        <DestinationLLA>" & DepartureLLA & "</DestinationLLA>")
        SW.WriteLine("        <DeparturePosition>GATE1</DeparturePosition>")
        SW.WriteLine("        <DepartureName>" & DestinationName & "</DepartureName>")
        SW.WriteLine("        <DestinationName>" & DepartureName & "</DestinationName>")
        ' Looping from wp - 1 down to 0 reverses the route. Each waypoint keeps its own type and
        ' world position.
        For i = wp - 1 To 0 Step -1
            SW.WriteLine("        <ATCWaypoint id=""" & Waypoint(i) & """>")
            SW.WriteLine("            <ATCWaypointType>" & ATCWaypointType(i) & "</ATCWaypointType>")
            SW.WriteLine("            <WorldPosition>" & WaypointPos(i) & "</WorldPosition>")
            SW.WriteLine("            <ICAO>")
            SW.WriteLine("                <ICAOIdent>" & Waypoint(i) & "</ICAOIdent>")
            SW.WriteLine("            </ICAO>")
            SW.WriteLine("        </ATCWaypoint>")
        Next
        SW.WriteLine("    </FlightPlan.FlightPlan>")
        SW.WriteLine("</SimBase.Document>")
        SW.Close()
        Загрузка_плана(Обратный_план)
    End Sub

    'стоянка вылета берется из другого плана с тем же аэропортом вылета
    Sub копирование_стоянки()
        If Выбран_план() Then Копирование_стоянки_из(OpenFileDialog2.FileName)
    End Sub

    ''' <summary>
    ''' Each matching line overwrites the earlier value, so the last DepartureID and
    ''' DeparturePosition lines in the other plan win. The loaded plan changes only when both plans
    ''' share the departure airport.
    ''' </summary>
    Sub Копирование_стоянки_из(ByVal Другой_план As String)
        Dim Вылет As String = ""
        Dim Стоянка As String = ""
        For Each Строка As String In File.ReadAllLines(Другой_план, Encoding.Default)
            If InStr(Строка, "<DepartureID>") <> 0 Then Вылет = xml_значение(Строка, "DepartureID")
            If InStr(Строка, "<DeparturePosition>") <> 0 Then Стоянка = xml_значение(Строка, "DeparturePosition")
        Next
        If Вылет <> DepartureID Then
            MsgBox("Аэропорт вылета в выбранном плане (" & Вылет & ") не совпадает с аэропортом вылета загруженного плана (" & DepartureID & "). Стоянка не изменена.")
            Exit Sub
        End If
        ' Файл записывается в той же кодировке, в которой прочитан, меняется только стоянка.
        Dim SR As New StreamReader(PLN, Encoding.Default)
        Dim План As String = SR.ReadToEnd
        ' CurrentEncoding is read after ReadToEnd because the reader switches to an encoding found
        ' from a byte order mark only once it has started reading.
        Dim Кодировка As Encoding = SR.CurrentEncoding
        SR.Close()
        ' Only the exact tag holding the current Позиция is replaced. Позиция then takes the new
        ' value, so a later copy matches the rewritten tag.
        File.WriteAllText(PLN, План.Replace("<DeparturePosition>" & Позиция & "</DeparturePosition>", "<DeparturePosition>" & Стоянка & "</DeparturePosition>"), Кодировка)
        Позиция = Стоянка
        Кнопка_стоянка.Text = Позиция
    End Sub

    'строки таблицы из ресурса: поля через ";", строки с ";" в начале - пояснения
    Function Таблица(ByVal Данные As Byte()) As List(Of String())
        ' Each kept line is split into fields on ";". For example, "120000;130;135;140" gives four
        ' fields. vbCrLf is listed before vbLf so a Windows line break counts as one separator,
        ' and blank lines are dropped.
        Dim Строки As New List(Of String())
        For Each Строка As String In Encoding.UTF8.GetString(Данные).Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            If Not Строка.StartsWith(";") Then Строки.Add(Строка.Split(";"))
        Next
        Return Строки
    End Function

    'первая строка таблицы, вес которой не меньше заданного; Nothing, если вес выше таблицы
    Function Строка_по_весу(ByVal Строки As List(Of String()), ByVal Вес As Integer) As String()
        ' Rows must be in ascending weight order, because the first row at or above the weight is
        ' taken. With rows for 200000 and 220000, a weight of 210000 picks the 220000 row.
        For Each Строка As String() In Строки
            If CInt(Строка(0)) >= Вес Then Return Строка
        Next
        Return Nothing
    End Function

    Private Sub Button_расчитать_скорости_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_расчитать_скорости.Click
        ' IsNumeric accepts fractions, and CInt below rounds them to whole pounds.
        If Not IsNumeric(TextBox_Total_load.Text) Or Not IsNumeric(TextBox_топливо.Text) Then
            MsgBox("Total load and Fuel on Board must be numbers, lbs.")
            Exit Sub
        End If
        Dim Загрузка As Integer = CInt(TextBox_Total_load.Text)
        Dim Топливо As Integer = CInt(TextBox_топливо.Text)

        ' Баки заполняются в порядке загрузки из таблицы, баки одной очереди - поровну.
        Dim Баки As List(Of String()) = Таблица(My.Resources.InitialFuelDistribution)
        Dim Остаток As Double = Топливо
        Dim Доля As New Dictionary(Of String, Double)
        ' Distinct keeps the order of first appearance, so the queues fill in the order they first
        ' appear in the table.
        For Each Очередь As String In Баки.Select(Function(Бак) Бак(2)).Distinct()
            Dim Группа As List(Of String()) = Баки.Where(Function(Бак) Бак(2) = Очередь).ToList()
            ' A queue takes the smaller of the fuel left and its total capacity. For example, with
            ' 30000 lbs left and two 10000 lbs tanks, each tank gets 10000 and 10000 lbs passes on
            ' to the next queue.
            Dim Объем As Double = Math.Min(Остаток, Группа.Sum(Function(Бак) CInt(Бак(1))))
            For Each Бак As String() In Группа
                Доля(Бак(0)) = Объем / Группа.Count
            Next
            Остаток = Остаток - Объем
        Next
        If Остаток > 0 Then
            MsgBox("Fuel on Board is more than the tanks hold (" & Баки.Sum(Function(Бак) CInt(Бак(1))) & " lbs).")
            Exit Sub
        End If

        Dim Взлетный_вес As Integer = Загрузка + Топливо
        ' Landing weight is the load plus only the Reserve1 and Reserve4 shares, so the fuel table
        ' must contain tanks with those names.
        Dim Посадочный_вес As Integer = Загрузка + Доля("Reserve1") + Доля("Reserve4")
        ' Columns 1 to 3 of the takeoff row give V1, Vr and V2. Column 1 of the landing row gives
        ' Vref.
        Dim Взлетные As String() = Строка_по_весу(Таблица(My.Resources.TakeoffSpeeds), Взлетный_вес)
        Dim Посадочные As String() = Строка_по_весу(Таблица(My.Resources.CriticalSpeeds), Посадочный_вес)
        ' Nothing means the weight is above the last row of its table.
        If Взлетные Is Nothing Or Посадочные Is Nothing Then
            MsgBox("TO Gross Weight " & Взлетный_вес & " lbs or Estimated Landing Weight " & Посадочный_вес & " lbs is above the speed tables.")
            Exit Sub
        End If

        For Each Бак As String() In Баки
            ' Each tank name needs text boxes named TextBox_<name>_lbs and TextBox_<name>_percent
            ' on the form, and the search includes nested controls. The percent is the share over
            ' the capacity, so 6000 of 8000 lbs shows 75.
            Controls.Find("TextBox_" & Бак(0) & "_lbs", True)(0).Text = Math.Round(Доля(Бак(0)))
            Controls.Find("TextBox_" & Бак(0) & "_percent", True)(0).Text = Math.Round(Доля(Бак(0)) / CInt(Бак(1)) * 100)
        Next
        TextBox_взлетный_вес.Text = Взлетный_вес
        TextBox_Estimated_landing_Weight.Text = Посадочный_вес
        ' Создаем_Html prints these module fields, so the speeds appear once the settings are
        ' saved and the briefing is rebuilt below.
        V1 = Взлетные(1)
        Vr = Взлетные(2)
        V2 = Взлетные(3)
        Vref = Посадочные(1)
        Расч_кол_топлива = Топливо
        обновление_файла_конфига()
        Интеграция_в_планшет()
    End Sub
End Class
