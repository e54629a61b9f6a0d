' Holds the field declarations and setup of a Windows Forms dialog for choosing translation
' languages. The constructor first builds lookup tables that map Chinese display names to language
' codes, and only then calls InitializeLayout. As a result, the tables already exist when the
' layout routine runs. Dispose releases the designer component container before handing off to the
' base form.
Imports System.Security.Cryptography
Imports System.Net

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class ToolboxForm7
    Inherits System.Windows.Forms.Form

    'Windows 窗体设计器所必需的
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that methods with Handles clauses receive these controls' events, and
    ''' assigning a new control to a field rewires those handlers automatically.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioGoogle As System.Windows.Forms.RadioButton
    Friend WithEvents RadioYouDao As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PrimaryRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents RadioOutputRight As System.Windows.Forms.RadioButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Typed Object rather than Boolean, so the initial True is stored boxed.
    ''' </summary>
    Private _pendingFlag As Object = True
    Private _isBusy As Boolean = False
    ''' <summary>
    ''' Maps each Chinese display name to a language code; several names share a code, e.g. both 中文
    ''' and 中文(简体) give zh-CHS.
    ''' </summary>
    Dim _googleLanguages As Dictionary(Of String, String)
    ''' <summary>
    ''' Holds the same four name/code pairs as the first four entries of _googleLanguages.
    ''' </summary>
    Dim _engineNames As Dictionary(Of String, String)
    Dim _activeLanguages As Dictionary(Of String, String)
    Dim _cookieContainer As CookieContainer
    ''' <summary>
    ''' Shared, so a single slot serves the whole class rather than each form instance.
    ''' </summary>
    Private Shared _defaultInstance As ToolboxForm7

    Public Sub New()

        ' Collection initializers call Add for each pair, so a repeated display name would throw
        ' ArgumentException and abort construction; repeated codes are allowed.
        _googleLanguages = New Dictionary(Of String, String)() From {{"中文", "zh-CHS"}, {"英语", "en"}, {"日语", "ja"}, {"韩语", "ko"}, {"法语", "fr"}, {"德语" _
            , "de"}, {"俄语", "ru"}, {"葡萄牙语", "pt"}, {"西班牙语", "es"}, {"越南语", "vi"}, _
            {"印度尼西亚语", "id"}, {"阿拉伯语", "ar"}, {"南非荷兰语", "af"}, {"爱尔兰语", "ga"}, {"阿尔巴尼亚语", "sq"}, {"阿姆哈拉语", "am"}, {"亚美尼亚语", "hy"}, {"阿萨姆语", "as"}, {"阿塞拜疆语", "az"}, {"巴斯克语", "eu"}, {"白俄罗斯语", "be"}, _
            {"孟加拉语", "bn"}, {"波斯尼亚语", "bs"}, {"保加利亚语", "bg"}, {"缅甸语", "my"}, {"加泰罗尼亚语", "ca"}, {"宿务语", "ceb"}, {"中文(简体)", "zh-CHS"}, _
            {"中文(繁体)", "zh-CHT"}, {"科西嘉语", "co"}, {"克罗地亚语", "hr"}, {"捷克语", "cs"}, {"丹麦语", "da"}, {"梵语", "dv"}, {"荷兰语", "nl"}, {"世界语", "eo"}, _
            {"爱沙尼亚语", "et"}, {"菲律宾语", "tl"}, {"芬兰语", "fi"}, {"加利西亚语", "gl"}, {"格鲁吉亚语", "ka"}, {"希腊语", "el"}, _
            {"古吉拉特语", "gu"}, {"海地克雷奥尔语", "ht"}, {"豪萨语", "ha"}, {"夏威夷语", "haw"}, {"希伯来语", "he"}, {"南部的孟语", "hmn"}, {"匈牙利语", "hu"}, _
            {"冰岛语", "is"}, {"伊博语", "ig"}, {"意大利语", "it"}, {"爪哇语", "jv"}, {"卡纳达语", "kn"}, _
            {"哈萨克语", "kk"}, {"高棉语", "km"}, {"老挝语", "lo"}, {"拉丁语", "la"}, {"拉脱维亚语", "lv"}, {"立陶宛语", "lt"}, {"卢森堡语", "lb"}, _
            {"马其顿语", "mk"}, {"马尔加什语", "mg"}, {"马来语", "ms"}, {"马拉雅拉姆语", "ml"}, {"马耳他语", "mt"}, {"毛利语", "mi"}, {"马拉地语", "mr"}, _
            {"蒙古语", "mn"}, {"尼泊尔语", "ne"}, {"挪威语", "no"}, {"尼杨扎语", "ny"}, {"奥里亚语", "or"}, {"帕什图语", "ps"}, {"波斯语", "fa"}, {"波兰语", "pl"}, _
            {"东部平原", "ma"}, {"罗马尼亚语", "ro"}, {"萨摩亚语", "sm"}, {"塞尔语", "gd"}, {"塞尔维亚语", "sr"}, _
            {"塞索托语", "st"}, {"塞瓦纳语", "sn"}, {"信德语", "sd"}, {"僧加罗语", "si"}, {"斯洛伐克语", "sk"}, {"斯洛文尼亚语", "sl"}, {"索马里语", "so"}, _
            {"巽他语", "su"}, {"斯瓦希里语", "sw"}, {"瑞典语", "sv"}, {"塔吉克语", "tg"}, {"泰米尔语", "ta"}, {"鞑靼语", "tt"}, {"泰卢固语", "te"}, _
            {"泰国", "th"}, {"土耳其语", "tr"}, {"土库曼人", "tk"}, {"乌克兰语", "uk"}, {"乌尔都语", "ur"}, {"乌睿葛", "ug"}, {"乌兹别克语", "uz"}, {"威尔士语", "cy"}, {"意第绪语", "yi"}, {"约鲁巴语", "yo"}, {"Zulu", "zu"}}

        _engineNames = New Dictionary(Of String, String)() From {{"中文", "zh-CHS"}, {"英语", "en"}, {"日语", "ja"}, {"韩语", "ko"}}

        ' Starts empty; this constructor adds nothing to it.
        _activeLanguages = New Dictionary(Of String, String)()

        ' No cookie container exists until other code assigns one.
        _cookieContainer = Nothing

        ' This call is required by the Windows Form Designer.
        InitializeLayout()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is disposed even if disposing the components
        ' throws.
        Try
            ' When called from a finalizer (disposing False), managed components are left alone
            ' and only the base cleanup runs.
            If disposing Then
                If Not (_components Is Nothing) Then
                    _components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
