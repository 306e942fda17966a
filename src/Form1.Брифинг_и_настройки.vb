' Builds a pre-flight briefing page and a waypoint load file from a loaded flight plan, and
' handles the settings tab, whose choices are kept in a config file of numbered records.
' Создаем_Html is the central routine. It resets the route counters and writes an HTML briefing in
' code page 1251 into the selected aircraft's folder. When a plan file is set and exists, it also
' fills the route, speed, waypoint and runway tables and writes MAIN_PLAN.AWC alongside. The
' settings handlers only change shared paths and enable the Save button; saving writes every
' record at once through обновление_файла_конфига. State passes between these methods through
' shared fields such as those in Module1.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lowercases the text, then capitalises the character after the first "/", the first space and
    ''' the first "-", and finally restores the original first character. For example, "NEW
    ''' YORK-KENNEDY" becomes "new york-kennedy", then "new York-kennedy", then "new York-Kennedy",
    ''' and ends as "New York-Kennedy". The input must not be empty, because GetChar reads position
    ''' 1.
    ''' </summary>
    Public Function Избавляемся_от_регистра(ByVal строка As String) As String
        Dim результат As String = LCase(строка)
        Dim первая_буква As String = GetChar(строка, 1)
        ' InStr returns a 1-based position, and 0 when the text is absent, so any nonzero position
        ' counts as True here. The Replace below changes every occurrence of that two-character
        ' pair, not only the first.
        If InStr(строка, "/") Then
            Dim первый_символ_после_косой As String = GetChar(результат, InStr(строка, "/") + 1)
            результат = результат.Replace("/" & первый_символ_после_косой, "/" & UCase(первый_символ_после_косой))
        End If
        ' The space branch is skipped when the first space is the last character, so GetChar never
        ' reads past the end.
        If (InStr(строка, " ") <> 0) And (InStr(строка, " ") < Len(строка)) Then
            Dim первый_символ_после_пробела As String = GetChar(результат, InStr(строка, " ") + 1)
            результат = результат.Replace(" " & первый_символ_после_пробела, " " & UCase(первый_символ_после_пробела))
        End If
        If InStr(строка, "-") Then
            Dim первый_символ_после_дефиса As String = GetChar(результат, InStr(строка, "-") + 1)
            результат = результат.Replace("-" & первый_символ_после_дефиса, "-" & UCase(первый_символ_после_дефиса))
        End If
        результат = результат.Remove(0, 1)
        результат = первая_буква + результат
        Return результат
    End Function

    Public Sub Создаем_Html()
    ' These counters are reset on every call so that a new plan starts from zero waypoints, an
    ' empty runway list and a zero route length.
    wp = 0
    количество_полос = 1
    Протяженность_трассы = 0
    Dim кодировка1251 = System.Text.Encoding.GetEncoding(1251)

    ' Nothing at all is written unless the folder of the currently selected aircraft exists under
    ' simroot.
    If Directory.Exists(simroot & (Путь_к_самолету(Номер_Самолета))) Then
    Using SwBrief As New IO.StreamWriter(simroot & (Путь_к_самолету(Номер_Самолета)) & "\b707_check.htm", False, кодировка1251)
    SwBrief.WriteLine("<meta http-equiv=""Content-Type"" content=""text/html; charset=windows-1251"">
<style type=""text/css"" media=""all"">
body {font: 12px Arial; color: #272723; margin-top:0;}
table, td, tr  {border: 1px solid #a3620b; border-collapse: collapse; font: 11px Arial; color: #272723; text-align:center;}
p  {text-align=justify;}
</style>")

    ' An empty or missing plan path produces only the introductory help text, and the file is
    ' closed straight away.
    If Not (File.Exists(PLN)) Or (PLN = "") Then
        SwBrief.WriteLine("<p>Hello! This is <b>FlightTablet B707 FSX</b>.</p>")
        SwBrief.WriteLine("<p>Here you can from the normal flight plan created in FSX (P3D) " & _
                          "get the navigation tables for use in the course inertial system <b>CIVA</b> and " & _
                          "other information needed in the flight. Along with this, you will create a configuration file of the Way points for quick download to <b>CIVA</b>. ")
        SwBrief.WriteLine("If the flight plan meets the following requirements: <ul><li>number of WPs " & _
                          "(including the airport of departure and airport of destination) less than 9, <li>flight level not less than 30,000 feet, <li>the distance from the last WP to the airport of destination is more than 70 km (36 miles) <li>the distance from the MRP to the penultimate destination airport, more than 180 km, </ul> there will be additionally calculated approaches and point of beginning Descent (TOD) for each Runway " & _
                          "of the destination airport.</p>")
        SwBrief.WriteLine("Click <b>""the flight Plan""</b> to select the flight plan, created by FSX (P3D)")
        SwBrief.Close()
    Else
        Читаем_план_полета()
        Кнопка_стоянка.Enabled = True
        Button1.Enabled = True
        Кнопка_стоянка.Text = Позиция

        'Перевод эшелона в метры.
        Dim CruisingAlt_В_метры As Integer = 0
        ' Four cruise levels have fixed metre values; every other level is scaled and then rounded
        ' by the Integer assignment, so 37000 gives 11322 and 30000 gives 9180.
        Select Case CruisingAlt
            Case 38000
                CruisingAlt_В_метры = 11600
            Case 36000
                CruisingAlt_В_метры = 11100
            Case 35000
                CruisingAlt_В_метры = 10600
            Case 33000
                CruisingAlt_В_метры = 10100
            Case Else
                CruisingAlt_В_метры = CruisingAlt * 0.306
        End Select

        Dim SWTableWP As IO.StreamWriter
        Читаем_ARPT_RWY()
        Создание_картинки_полосы_на_компасе()
        Порядковый_номер_ППМ = 1
        создание_карты_схемы_плана_полета()

        ' CreateDirectory leaves an existing folder alone. The folder's files are then all deleted
        ' before MAIN_PLAN.AWC is reopened, so the folder ends up holding only the new file.
        If Not File.Exists(simroot & "Civa\ADEU\MAIN_PLAN.AWC") Then
            System.IO.Directory.CreateDirectory(simroot & "Civa\ADEU\")
        End If
        удаление_файлов_из_папки(simroot & "Civa\ADEU")
        SWTableWP = New IO.StreamWriter(simroot & "Civa\ADEU\MAIN_PLAN.AWC", False, кодировка1251)
        SwBrief.WriteLine("<b>Route:&nbsp;&nbsp;</b>" & Избавляемся_от_регистра(DepartureAP) & "(" & DepartureID & ") &nbsp;–&nbsp;&nbsp;" & Избавляемся_от_регистра(DestinationAP) & "(" & DestinationID & ")<br>")
        SwBrief.WriteLine("<b>Flight: " & CruisingAlt & "</b>&nbsp;ft" & " (" & CruisingAlt_В_метры & "&nbsp;m)<br><br>")
        ' CInt rounds to the nearest integer, so at 35000 ft this gives 96 nm (96.005), and 10600
        ' m gives 177 km (176.67).
        SwBrief.WriteLine("Distance from TOD to Destination  ......... <b>" & CInt(CruisingAlt * 0.002743) & "&nbsp;nm</b> (" & CInt(CruisingAlt_В_метры / 60) & " km)<br><br>")

        SwBrief.WriteLine("TO Gross Weight ...................................... <b>" & TextBox_взлетный_вес.Text & "&nbsp;</b>lbs<br>")
        SwBrief.WriteLine("Estimated Landing Weight ..................... <b>" & TextBox_Estimated_landing_Weight.Text & "&nbsp;</b>lbs<br><br>")

        SwBrief.WriteLine("<b>V<span style=""font: 11px"">1</b> (Speed of decision making)</span> ................................................ <b>" & V1 & "&nbsp;</b>kt<br>")
        SwBrief.WriteLine("<b>V<span style=""font: 11px"">r</b> (The speed of separation of the nose landing gear)</span> .......... <b>" & Vr & "&nbsp;</b>kt<br>")
        SwBrief.WriteLine("<b>V<span style=""font: 11px"">2</b> (Safe speed in case of engine failure)</span> .............................. <b>" & V2 & "&nbsp;</b>kt<br>")
        SwBrief.WriteLine("<b>V<span style=""font: 11px"">ref</b> (Estimated Landing Speed)</span> .............................................. <b>" & Vref & "&nbsp;</b>kt<br><br>")

        SwBrief.WriteLine("<img src=""" & Appfolder & "\0.png""> <br>")
        SwBrief.WriteLine("<table border=""1"" cellpadding=""5"" cellspacing=""0"" width=""100%"" >")
        SwBrief.WriteLine("<tr style=""background-color:#fdfecd;"">")
        SwBrief.WriteLine("<td><strong>WP</strong></td>")
        SwBrief.WriteLine("<td><strong>Name</strong></td>")
        SwBrief.WriteLine("<td><strong>Latitude</strong></td>")
        SwBrief.WriteLine("<td><strong>Longitude</strong></td>")
        SwBrief.WriteLine("<td><strong>TA</strong></td>")
        SwBrief.WriteLine("<td><strong>Distance, km</strong></td>")
        SwBrief.WriteLine("</tr>")
        ' Waypoint numbers skip every multiple of ten: indices 0–8 show 1–9, 9–17 show 11–19,
        ' 18–26 show 21–29, and from 27 onward they show 31 and up.
        For i = 0 To wp - 1
            SwBrief.WriteLine("<tr>")
            If i < 9 Then
                SwBrief.WriteLine("<td><b>" & i + 1 & "</b></td>")
            ElseIf i > 8 And i < 18 Then
                SwBrief.WriteLine("<td><b>" & i + 2 & "</b></td>")
            ElseIf i > 17 And i < 27 Then
                SwBrief.WriteLine("<td><b>" & i + 3 & "</b></td>")
            Else
                SwBrief.WriteLine("<td><b>" & i + 4 & "</b></td>")
            End If
            SwBrief.WriteLine("<td><b>" & Waypoint(i) & "</b></td>")
            SwBrief.WriteLine("<td>" & Дес_дробь_широта_в_i21(град_мин_сек_в_дес_дробь(Waypoint_широта(i))) & "</td>")
            SwBrief.WriteLine("<td>" & Дес_дробь_долгота_в_i21(град_мин_сек_в_дес_дробь(Waypoint_долгота(i))) & "</td>")
            ' The first waypoint has no previous point, so it shows a dash for the course and 0
            ' for the distance. Every later row measures from the point before it and adds that
            ' distance to the route total.
            If i < 1 Then
                SwBrief.WriteLine("<td>" & "-" & "</td>")
                SwBrief.WriteLine("<td>" & "0" & "</td>")
            Else
                SwBrief.WriteLine("<td>" & Курс_на_точку(Waypoint_широта(i - 1), Waypoint_долгота(i - 1), Waypoint_широта(i), Waypoint_долгота(i)) & "</td>")
                SwBrief.WriteLine("<td>" & Дистанция(Waypoint_широта(i - 1), Waypoint_долгота(i - 1), Waypoint_широта(i), Waypoint_долгота(i)) & "</td>")
                Протяженность_трассы = Протяженность_трассы + Дистанция(Waypoint_широта(i - 1), Waypoint_долгота(i - 1), Waypoint_широта(i), Waypoint_долгота(i))
            End If
            SwBrief.WriteLine("</tr>")
            ' The load file uses the same numbering as the table. In the first branch
            ' Порядковый_номер_ППМ equals i + 1, because it starts at 1 and grows by one each
            ' pass.
            If i < 9 Then
                SWTableWP.WriteLine(Порядковый_номер_ППМ & " " & Дес_дробь_широта_в_i21(град_мин_сек_в_дес_дробь(Waypoint_широта(i))) & " " & Дес_дробь_долгота_в_i21(град_мин_сек_в_дес_дробь(Waypoint_долгота(i))))
            ElseIf i > 8 And i < 18 Then
                SWTableWP.WriteLine(i + 2 & " " & Дес_дробь_широта_в_i21(град_мин_сек_в_дес_дробь(Waypoint_широта(i))) & " " & Дес_дробь_долгота_в_i21(град_мин_сек_в_дес_дробь(Waypoint_долгота(i))))
            ElseIf i > 17 And i < 27 Then
                SWTableWP.WriteLine(i + 3 & " " & Дес_дробь_широта_в_i21(град_мин_сек_в_дес_дробь(Waypoint_широта(i))) & " " & Дес_дробь_долгота_в_i21(град_мин_сек_в_дес_дробь(Waypoint_долгота(i))))
            Else
                SWTableWP.WriteLine(i + 4 & " " & Дес_дробь_широта_в_i21(град_мин_сек_в_дес_дробь(Waypoint_широта(i))) & " " & Дес_дробь_долгота_в_i21(град_мин_сек_в_дес_дробь(Waypoint_долгота(i))))
            End If
            Порядковый_номер_ППМ = Порядковый_номер_ППМ + 1
        Next
        ' The load file is complete once the loop ends, so it is closed before the rest of the
        ' briefing is written.
        SWTableWP.Close()
        SwBrief.WriteLine("<tr>")
        SwBrief.WriteLine("<td colspan=5 align=right> Total Distatnce of the route: </td>")
        SwBrief.WriteLine("<td><b>" & Протяженность_трассы & "</b></td>")
        SwBrief.WriteLine("</tr>")
        SwBrief.WriteLine("</table>")
        SwBrief.WriteLine("<br><br>")
        SwBrief.WriteLine("<table border=""0"" cellpadding=""0"" cellspacing=""0"" width=""100%""  style=""border-collapse: none; border: 0;"" >")
        SwBrief.WriteLine("<tr style=""border-collapse: none; border: 0;"">")
        SwBrief.WriteLine("<td style=""border-collapse: none; border: 0; vertical-align:top;"">")
        SwBrief.WriteLine("<b>Полосы " & DestinationID & "</b><br><br>")
        SwBrief.WriteLine("<table border=""1"" cellpadding=""5"" cellspacing=""0"" width=""100%"" >")
        SwBrief.WriteLine("<tr style=""background-color:#fdfecd;"">")
        SwBrief.WriteLine("<td><strong>Runway number</strong></td>")
        SwBrief.WriteLine("<td><strong>ILS frequency </strong></td>")
        SwBrief.WriteLine("<td><strong>Length, m</strong></td>")
        SwBrief.WriteLine("</tr>")

        Подходы_не_рассчитываются = False
        ' a is the last leg in km, and b is the last two legs together. With only two waypoints, b
        ' equals a. At least two waypoints must be loaded, because index wp - 2 is read here.
        Dim a As Integer = Дистанция(Waypoint_широта(wp - 2), Waypoint_долгота(wp - 2), Waypoint_широта(wp - 1), Waypoint_долгота(wp - 1))
        Dim b As Integer = a
        If wp > 2 Then
            b = a + Дистанция(Waypoint_широта(wp - 3), Waypoint_долгота(wp - 3), Waypoint_широта(wp - 2), Waypoint_долгота(wp - 2))
        End If
        Полос_меньше_трех = True
        ' Runway entries are read from index 1, so количество_полос is one more than the number of
        ' rows; at its reset value of 1 the table stays empty.
        For i = 1 To количество_полос - 1
            SwBrief.WriteLine("<tr>")
            ' Each runway number links to an anchor named "link" followed by that number within
            ' the same page.
            SwBrief.WriteLine("<td> <a href=""#link" & номер_полосы(i) & """>" & номер_полосы(i) & "</td>")
            ' A frequency of exactly 0 is shown as "not equipped" rather than as a number.
            If частота_ИЛС_полосы(i) = 0.0 Then
                SwBrief.WriteLine("<td>" & "not equipped" & "</td>")
            Else
                SwBrief.WriteLine("<td>" & частота_ИЛС_полосы(i) & "</td>")
            End If
            SwBrief.WriteLine("<td>" & длина_полосы(i) & "</td>")
            SwBrief.WriteLine("</tr>")
        Next
        SwBrief.WriteLine("</table>")
        ' Номер_картинки_полос forms the runway image file name. It is advanced after use, so each
        ' briefing refers to a new number.
        SwBrief.WriteLine("</td><td style=""border-collapse: none; border: 0;""> <img src=""" & Appfolder & "\Runways" & Номер_картинки_полос & ".png""></td>")
        SwBrief.WriteLine("</tr>")
        SwBrief.WriteLine("</table>")
        Номер_картинки_полос = Номер_картинки_полос + 1

        Читаем_PTT_NDB()

        ' The heading appears once if any of the four limits fails; each check below then adds its
        ' own reason line and sets Подходы_не_рассчитываются, so several reasons can be listed
        ' together.
        If (a < 70) Or (b < 180) Or (wp > 9) Or (CruisingAlt < 30000) Then SwBrief.WriteLine("<br><br><b>The approaches were not calculated for the following reason:</b>")
        If CruisingAlt < 30000 Then
            Подходы_не_рассчитываются = True
            SwBrief.WriteLine("<br>Flight level below 30,000 feet.")
        End If
        If wp > 9 Then
            Подходы_не_рассчитываются = True
            SwBrief.WriteLine("<br>Number of WPs more than 9.")
        End If

        If a < 70 Then
            Подходы_не_рассчитываются = True
            ' wp - 2 is the waypoint just before the destination, which is the start of leg a.
            SwBrief.WriteLine("<br>Way point <font color = red><b>" & """" & Waypoint(wp - 2) & """" & "</b></font> is too close to the destination airport. For approaches to be calculated, this point must be removed.")
        End If

        If b < 180 Then
            Подходы_не_рассчитываются = True
            ' Math.Max keeps the index at 0 or above. With only two waypoints, b equals a and the
            ' first waypoint is named.
            SwBrief.WriteLine("<br>Way point <font color = red><b>" & """" & Waypoint(Math.Max(wp - 3, 0)) & """" & "</b></font> is too close to the destination airport. For approaches to be calculated, this point must be removed.")
        End If
        ' The briefing stream is closed before the approach loop. Disposing it at the end of the
        ' Using block then has nothing left to write.
        SwBrief.Close()

        ' Approaches are built only when every check passed, once for each runway index from 1 to
        ' количество_полос - 1, with that index passed as both arguments.
        If Not Подходы_не_рассчитываются Then
            For j = 1 To количество_полос - 1
                Построение_подхода(j, j)
            Next
        End If
    End If
    End Using
    End If
    End Sub


    ''' <summary>
    ''' Starts the file dialog in the load-manager folder when that folder exists. Cancelling leaves
    ''' the stored path untouched; choosing a file stores it and enables Save.
    ''' </summary>
    Private Sub Кнопка_Изменить_LoadManager_path_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Кнопка_Изменить_LoadManager.Click
        If Directory.Exists(simroot & "Captain_Sim\707\ace") = True Then
            Directory.SetCurrentDirectory(simroot & "Captain_Sim\707\ace")
        End If
        OpenFileDialog1.Filter = "Приложение |*.exe"
        OpenFileDialog1.InitialDirectory = simroot & "Captain_Sim\707\ace"
        OpenFileDialog1.FileName = "ace_707.exe"
        If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        TextBox_LM.Text = OpenFileDialog1.FileName
        LoadManager_path = OpenFileDialog1.FileName
        Button_Сохранить.Enabled = True
    End Sub

    Private Sub Кнопка_Изменить_путь_к_симу_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Кнопка_изменить_путь_к_симу.Click
        FolderBrowserDialog1.SelectedPath = simroot
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Новый_путь_к_Симроот As String = FolderBrowserDialog1.SelectedPath
            ' A backslash is appended because other code joins simroot directly with relative
            ' paths such as "Civa\ADEU\".
            simroot = Новый_путь_к_Симроот & "\"
            TextBox_Simroot.Text = simroot
            Button_Сохранить.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Uses the same pattern as the load-manager picker, with the application data folder as the
    ''' start and ARPT_RWY.dat as the suggested name.
    ''' </summary>
    Private Sub Кнопка_Изменить_NAVDATA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Кнопка_Изменить_NAVDATA.Click
        If Directory.Exists(Appfolder) = True Then
            Directory.SetCurrentDirectory(Appfolder)
        End If
        OpenFileDialog3.Filter = "Навигационная база |*.dat"
        OpenFileDialog3.InitialDirectory = Appfolder
        OpenFileDialog3.FileName = "ARPT_RWY.dat"
        If Me.OpenFileDialog3.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub
        TextBox_NAV_DATA.Text = OpenFileDialog3.FileName
        файл_NAV_DATA = OpenFileDialog3.FileName
        Button_Сохранить.Enabled = True
    End Sub

    Private Sub Кнопка_Изменить_Путь_к_планам_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Кнопка_Изменить_Путь_к_планам.Click
        FolderBrowserDialog2.SelectedPath = Путь_к_планам
        If FolderBrowserDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim Новый_путь_к_планам As String = FolderBrowserDialog2.SelectedPath
            Путь_к_планам = Новый_путь_к_планам & "\"
            TextBox_путь_к_планам.Text = Путь_к_планам
            Button_Сохранить.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The four radio buttons map to aircraft numbers 0 to 3. If none is checked, the previous
    ''' Номер_Самолета is kept. Save is disabled again until the next change.
    ''' </summary>
    Private Sub Кнопка_Сохранить_Настройки(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Сохранить.Click
        If RadioButton_B707_300.Checked Then Номер_Самолета = 0
        If RadioButton_B707_300C.Checked Then Номер_Самолета = 1
        If RadioButton_E3.Checked Then Номер_Самолета = 2
        If RadioButton_VC137.Checked Then Номер_Самолета = 3
        обновление_файла_конфига()
        Интеграция_в_планшет()
        Button_Сохранить.Enabled = False
    End Sub

    Private Sub Кнопка_Сброс_настроек_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Кнопка_Сброс_настроек.Click
        ' Only the config file is removed; the settings in memory stay as they are until the
        ' program restarts.
        File.Delete(файл_конфига)
        MsgBox("Файл настроек очищен. При следющем запуске программы будут загружены настройки по умолчанию.")
    End Sub

    ''' <summary>
    ''' Each setting goes into a fixed record number from 1 to 10 of a random-access file opened as
    ''' file number 1. Any code that reads the file must use the same record numbers for each value.
    ''' </summary>
    Sub обновление_файла_конфига()
        FileOpen(1, файл_конфига, OpenMode.Random)
        FilePut(1, LoadManager_path, 1)
        FilePut(1, файл_NAV_DATA, 2)
        FilePut(1, Расч_кол_топлива, 3)
        FilePut(1, TextBox_Total_load.Text, 4)
        FilePut(1, коммерческий_груз, 5)
        FilePut(1, PLN, 6)
        FilePut(1, simroot, 7)
        FilePut(1, Путь_к_планам, 8)
        FilePut(1, Больше_не_показывать_про_стоянку, 9)
        FilePut(1, Номер_Самолета, 10)
        FileClose(1)
    End Sub

    Private Sub Кнопка_стоянка_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Кнопка_стоянка.Click
        ' Once the user has dismissed the notice for good, the parking position is copied without
        ' asking.
        If Больше_не_показывать_про_стоянку Then
            копирование_стоянки()
        Else
            Dim Ответ_MsgBox As MsgBoxResult
            Ответ_MsgBox = MsgBox("Нажав на эту кнопку можно изменить стоянку отправления. Необходимость может возникнуть, если вы создали план полета из исходного, нажав кнопку ""Обратно"". В этом случае стартовой стоянкой всегда назначается GATE1, однако такой стоянки может реально не быть в аэропорту. " & vbNewLine & vbNewLine & _
"Изменить стоянку в P3D можно при загрузке плана в симулятор. В FSX, к сожалению, такой возможности нет. Поэтому единственный вариант - это заимствовать стоянку из другого плана полета с тем же аэропортом отправления. Если такого плана еще нет, вы можете создать в FSX временный план полета, в котором задать аэропорт отправления и стоянку. Потом при нажатии этой кнопки выбрать созданный план, и стоянка скопируется из него." & vbNewLine & vbNewLine & _
"Нажмите ""Нет"", чтобы больше не получать это сообщение.", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Information, "Внимание!")
            ' "No" saves the flag to the config file before copying, so the notice stays hidden
            ' after a restart. "Cancel" does nothing.
            If Ответ_MsgBox = MsgBoxResult.Yes Then
                копирование_стоянки()
            ElseIf Ответ_MsgBox = MsgBoxResult.No Then
                Больше_не_показывать_про_стоянку = True
                обновление_файла_конфига()
                копирование_стоянки()
            ElseIf Ответ_MsgBox = MsgBoxResult.Cancel Then
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes only the files directly inside the folder; subfolders and their contents are left in
    ''' place. In Создаем_Html the folder is created beforehand when it is missing.
    ''' </summary>
    Sub удаление_файлов_из_папки(ByVal Имя_папки As String)
    Dim Список_файлов As String() = IO.Directory.GetFiles(Имя_папки)
    Dim Имя_файла As String
    For Each Имя_файла In Список_файлов
        IO.File.Delete(Имя_файла)
    Next
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Mono under Linux does not hand a URL to a browser itself; xdg-open does.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", "http://fuelplanner.com")
        Else
            System.Diagnostics.Process.Start("http://fuelplanner.com")
        End If
    End Sub

    ''' <summary>
    ''' Also handles Button2. The path is wrapped in quotes so that a path containing spaces reaches
    ''' Shell as a single argument.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabel2.LinkClicked, Button2.Click
        If File.Exists(LoadManager_path) Then
            Shell("""" & LoadManager_path & """", AppWinStyle.NormalFocus)
        Else
            MsgBox("Path to  «ACE707.exe» not found. Specify the path manually in the Settings.")
        End If
    End Sub

    ''' <summary>
    ''' Any change of aircraft choice enables Save; the new number is only applied when Save is
    ''' pressed.
    ''' </summary>
    Private Sub RadioButton_B707_300C_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton_B707_300C.CheckedChanged, _
                                                                                                                        RadioButton_B707_300.CheckedChanged, _
                                                                                                                        RadioButton_VC137.CheckedChanged, _
                                                                                                                        RadioButton_E3.CheckedChanged
        Button_Сохранить.Enabled = True
    End Sub
End Class

''' <summary>
''' Holds the program-wide state shared by the form and its routines: the airports of the current
''' plan, runway arrays for the destination, and the computed takeoff and landing speeds.
''' </summary>
Module Module1
    Public F1 As Form1
    Public DepartureID As String
    Public DestinationID As String
    Public DepartureAP As String
    Public DestinationAP As String
    Public DepartureLLA As String
    Public DestinationLLA As String
    Public DepartureName As String
    Public DestinationName As String
    Public Departure_широта As String
    Public Departure_долгота As String
    Public Destination_широта As String
    Public Destination_долгота As String
    ''' <summary>
    ''' The application data folder is built from the appdata environment variable. Images and the
    ''' navigation database are looked up inside it.
    ''' </summary>
    Public Appfolder As String = Environment.GetEnvironmentVariable("appdata") & "\FlightTabletB707FSX"
    Public Позиция As String
    Public Кнопка_расчет_скоростей As Boolean
    Public Количество_выбранных_полос As Integer = 0
    ''' <summary>
    ''' Starts at 1 because runway slot 0 is never used.
    ''' </summary>
    Public количество_полос As Integer = 1


    ''' <summary>
    ''' Each array has indices 0 to 50, and the same index refers to the same runway across all five
    ''' arrays.
    ''' </summary>
    Public номер_полосы(50) As String
    Public частота_ИЛС_полосы(50) As Double
    Public длина_полосы(50) As Integer
    Public Широта_торца_полосы(50) As Double
    Public Долгота_торца_полосы(50) As Double
    Public Список_выбранных_полос As String = ""

    ''' <summary>
    ''' Increased after each briefing, so the runway image gets a new file name each time.
    ''' </summary>
    Public Номер_картинки_полос As Integer = 0
    ''' <summary>
    ''' V1 is kept as text, while the other speeds are integers; all four are simply joined into the
    ''' briefing lines.
    ''' </summary>
    Public V1 As String = "0"
    Public Vr As Integer = 0
    Public V2 As Integer = 0
    Public Vref As Integer = 0

End Module
