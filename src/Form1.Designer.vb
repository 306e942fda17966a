Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Доклад о счислении пути"

    Private число_пассажиров As Integer = 0
    Dim вес_пассажиров As Integer = 0
    Dim вес_пассажиров_и_экипажа = 1331
    Dim вес_фактический As Integer = 54439
    Dim общий_вес_топлива As Integer = 0
    Dim коммерческий_груз As Integer = 0


    '//////////////// ПУТИ К СИМУ 
    Dim simroot As String = ""
    Dim LoadManager_path As String = ""


    '//////////////// КОНФИГ-ФАЙЛ
    Dim файл_конфига As String = Module1.Appfolder & "\FlightTabletB707FSX.bin"

    '//////////////// Пути к самолетам
    Dim Путь_к_самолету() As String = {"SimObjects\Airplanes\CS_B707-300", "SimObjects\Airplanes\CS_B707-300C", _
                     "SimObjects\Airplanes\CS_E3", "SimObjects\Airplanes\CS_VC137"}
    Dim Номер_Самолета As Integer = 0

    '///////////////// ВЫБОР ПЛАНА ПОЛЕТА
    Dim файл_NAV_DATA As String
    Dim Путь_к_планам As String
    Dim PLN As String = ""
    Dim PLN_без_пути As String = ""
    Dim FPType As String = ""

    '///////////////// Данные из ФАЙЛА ПЛАНА ПОЛЕТА
    Private Расч_кол_топлива As Integer = 0
    Private CruisingAlt As Integer
    Dim ATCWaypointType(50) As String
    Dim Waypoint(50) As String
    Dim WaypointPos(50) As String
    Dim Waypoint_широта(50) As String
    Dim Waypoint_долгота(50) As String
    Dim курс_полосы(50) As String

    Dim Протяженность_трассы As Integer = 0
    Dim Направление_полета As Double = 0
    Dim Гр As Graphics
    '/////////////////////////////////////////////////////////////////////
    'Переменная для подсчета количества пунктов поворота
    Dim wp As Integer = 0
    Dim порядковый_номер_полосы As Integer = 0
    Dim Порядковый_номер_ППМ As Integer = 1
    Dim Стартовый_Порядковый_номер_ППМ As Integer = 1
    Dim широта_4th(20) As Decimal
    Dim долгота_4th(20) As Decimal
    Dim широта_3th(20) As Decimal
    Dim долгота_3th(20) As Decimal
    Dim широта_2th(20) As Decimal
    Dim долгота_2th(20) As Decimal
    Dim широта_1th(20) As Decimal
    Dim долгота_1th(20) As Decimal
    Dim широта_TOD(20) As Decimal
    Dim долгота_TOD(20) As Decimal
    Dim широта_ДПРМ(20) As Decimal
    Dim долгота_ДПРМ(20) As Decimal
    Dim широта_БПРМ(20) As Decimal
    Dim долгота_БПРМ(20) As Decimal
    '/////////////////////////////////////////////////////////////////////
    Dim Третий_нужен As Boolean
    Dim Второй_нужен As Boolean
    Dim Расстояние_больше As Boolean
    Dim Подходы_не_рассчитываются As Boolean
    Dim Больше_не_показывать_про_стоянку As Boolean
    Dim Записать_в_память_И21 As Boolean
    Dim Полос_меньше_трех As Boolean
    Dim Список_выбранных_полос_массив() As String
    '/////////////////////////////////////////////////////////////////////

    '//////////////////////////////////////////////////////////////////////
    Dim NDB(50, 4) As String
    Dim Количество_NDB As Integer = 0
    '//////////////ПЕРЕТАСКИВАНИЕ ОКНА ПРИЛОЖЕНИЯ/////////////////////////
    Dim newPoint As New Point()
    Private Захват_X, Захват_Y As Integer
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Форма переопределяет dispose для очистки списка компонентов.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Является обязательной для конструктора форм Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_топливо As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Reserve4_percent As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Reserve1_percent As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Main4_percent As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Main3_percent As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Center_percent As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Main2_percent As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Main1_percent As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Кнопка_Изменить_LoadManager As System.Windows.Forms.Button
    Friend WithEvents TextBox_LM As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox_Total_Load As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_топливо As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_топливо_израсходовать As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button_Сохранить As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label_PLN As System.Windows.Forms.Label
    Friend WithEvents TextBox_NAV_DATA As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog3 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Кнопка_Изменить_NAVDATA As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents WebBrowser3 As System.Windows.Forms.WebBrowser
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Кнопка_изменить_путь_к_симу As System.Windows.Forms.Button
    Friend WithEvents TextBox_Simroot As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Кнопка_Изменить_Путь_к_планам As System.Windows.Forms.Button
    Friend WithEvents TextBox_путь_к_планам As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Кнопка_стоянка As System.Windows.Forms.Button
    Friend WithEvents Кнопка_Сброс_настроек As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Total_load As System.Windows.Forms.TextBox
    Friend WithEvents Button_расчитать_скорости As System.Windows.Forms.Button
    Friend WithEvents TextBox_взлетный_вес As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents WebBrowser4 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Reserve4_lbs As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Main3_lbs As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Reserve1_lbs As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Main4_lbs As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Center_lbs As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Main2_lbs As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Main1_lbs As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents TextBox_Estimated_landing_Weight As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_VC137 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_E3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_B707_300C As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_B707_300 As System.Windows.Forms.RadioButton

End Class
