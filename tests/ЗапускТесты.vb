''' <summary>
''' Covers startup and settings. Запуск deletes Appfolder for a first run unless Сброс is False. The
''' tests check the default tabs, the data and help files unpacked at first start, and the default
''' choices. They then save settings, restart to see them restored, reset them, and finally drive
''' the window-dragging handlers through reflection with a real cursor position.
''' </summary>
Public Class ЗапускТесты

    <Fact>
    Sub Первый_запуск_без_настроек()
        Using Форма As Form1 = Запуск()
            Assert.Equal({"Navigation", "Loading", "Tables from FCOM", "Settings", "Help"},
                         Форма.TabControl1.TabPages.Cast(Of TabPage).Select(Function(Вкладка) Вкладка.Text).ToArray())
            ' Each of these files must be present in Appfolder after the very first start, and the
            ' NAV_DATA path defaults to the ARPT_RWY.dat copy.
            For Each Файл In {"ARPT_RWY.dat", "PTT_NDB.dat", "help.htm", "b707_ref.htm"}
                Assert.True(File.Exists(Appfolder & "\" & Файл), Файл)
            Next
            Assert.Equal(Appfolder & "\ARPT_RWY.dat", Форма.TextBox_NAV_DATA.Text)
            Assert.Equal("", Форма.TextBox_Simroot.Text)
            Assert.True(Форма.RadioButton_B707_300.Checked)
            ' Save starts disabled, and it is disabled again after saving and after a restart that
            ' restores the saved values.
            Assert.False(Форма.Button_Сохранить.Enabled)
        End Using
    End Sub

    <Fact>
    Sub Сохраненные_настройки_возвращаются_при_запуске_и_сбрасываются()
        Dim Сим As String = Папка_сима()
        ' The CS_E3 folder must exist because choosing E3 makes Save write the check page there
        ' rather than into CS_B707-300.
        Directory.CreateDirectory(Сим & "SimObjects\Airplanes\CS_E3")
        Using Форма As Form1 = Запуск()
            ' то, что задают диалоги вкладки Settings
            Задать(Форма, "simroot", Сим)
            Задать(Форма, "Путь_к_планам", Сим & "plans\")
            Задать(Форма, "LoadManager_path", Сим & "ace_707.exe")
            Форма.RadioButton_E3.Checked = True
            Форма.TextBox_Total_load.Text = "150000"
            Нажать(Форма.Button_Сохранить)
            Assert.False(Форма.Button_Сохранить.Enabled)
        End Using
        ' Save записал и страницу-приветствие в папку выбранного самолета
        Assert.Contains("Hello!", File.ReadAllText(Сим & "SimObjects\Airplanes\CS_E3\b707_check.htm", Text.Encoding.GetEncoding(1251)))

        Using Форма As Form1 = Запуск(Сброс:=False)
            Assert.Equal(Сим, Форма.TextBox_Simroot.Text)
            Assert.Equal(Сим & "plans\", Форма.TextBox_путь_к_планам.Text)
            Assert.Equal(Сим & "ace_707.exe", Форма.TextBox_LM.Text)
            Assert.Equal(Appfolder & "\ARPT_RWY.dat", Форма.TextBox_NAV_DATA.Text)
            Assert.Equal("150000", Форма.TextBox_Total_load.Text)
            Assert.True(Форма.RadioButton_E3.Checked)
            Assert.False(Форма.Button_Сохранить.Enabled)
            ' Resetting shows one message, and the next start without deleting Appfolder comes
            ' back with an empty simroot and the B707-300 choice.
            Assert.Equal(1, Сообщений(Sub() Нажать(Форма.Кнопка_Сброс_настроек)))
        End Using
        Using Форма As Form1 = Запуск(Сброс:=False)
            Assert.Equal("", Форма.TextBox_Simroot.Text)
            Assert.True(Форма.RadioButton_B707_300.Checked)
        End Using
    End Sub

    <Fact>
    Sub Окно_перетаскивается_за_поверхность()
        Using Форма As Form1 = Запуск()
            Форма.Location = New Drawing.Point(100, 100)
            Dim Флаги = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Cursor.Position = New Drawing.Point(150, 130)
            ' The press happens at client point (50,30) with the cursor at (150,130). When the
            ' cursor moves to (250,180), the form goes to the cursor minus that grab offset:
            ' (200,150).
            GetType(Form).GetMethod("OnMouseDown", Флаги).Invoke(Форма, {New MouseEventArgs(MouseButtons.Left, 1, 50, 30, 0)})
            Cursor.Position = New Drawing.Point(250, 180)
            GetType(Form).GetMethod("OnMouseMove", Флаги).Invoke(Форма, {New MouseEventArgs(MouseButtons.Left, 0, 150, 80, 0)})
            Assert.Equal(New Drawing.Point(200, 150), Форма.Location)
            ' без нажатой левой кнопки окно стоит
            Cursor.Position = New Drawing.Point(300, 300)
            ' A move with no button held leaves the window at (200,150) even though the cursor has
            ' moved.
            GetType(Form).GetMethod("OnMouseMove", Флаги).Invoke(Форма, {New MouseEventArgs(MouseButtons.None, 0, 200, 200, 0)})
            Assert.Equal(New Drawing.Point(200, 150), Форма.Location)
        End Using
    End Sub
End Class
