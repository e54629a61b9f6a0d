Imports System.IO
Imports Microsoft.Office.Interop.Excel
Imports AppHost

Public Class ExcelToolboxRibbon
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()
        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            ' Adding to the container lets the container dispose this ribbon.
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base class needs the ribbon factory before InitializeComponent uses Me.Factory.
        MyBase.New(Globals.Factory.GetRibbonFactory())

        'This call is required by the designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim RibbonDialogLauncherImpl1 As Microsoft.Office.Tools.Ribbon.RibbonDialogLauncher = Me.Factory.CreateRibbonDialogLauncher
        Me.Tab1 = Me.Factory.CreateRibbonTab
        Me.LauncherGroup = Me.Factory.CreateRibbonGroup
        Me.MainToggleButton = Me.Factory.CreateRibbonToggleButton
        Me.SplitButtonTwo = Me.Factory.CreateRibbonSplitButton
        Me.InputButton = Me.Factory.CreateRibbonButton
        Me.Separator5 = Me.Factory.CreateRibbonSeparator
        Me.ClearButton2 = Me.Factory.CreateRibbonButton
        Me.DxButton = Me.Factory.CreateRibbonButton
        Me.BzButton = Me.Factory.CreateRibbonButton
        Me.FlButton = Me.Factory.CreateRibbonButton
        Me.Button4 = Me.Factory.CreateRibbonButton
        Me.Button5 = Me.Factory.CreateRibbonButton
        Me.Button7 = Me.Factory.CreateRibbonButton
        Me.Button14 = Me.Factory.CreateRibbonButton
        Me.Button11 = Me.Factory.CreateRibbonButton
        Me.Button13 = Me.Factory.CreateRibbonButton
        Me.Button10 = Me.Factory.CreateRibbonButton
        Me.Button9 = Me.Factory.CreateRibbonButton
        Me.Button19 = Me.Factory.CreateRibbonButton
        Me.表格套打 = Me.Factory.CreateRibbonButton
        Me.Button15 = Me.Factory.CreateRibbonButton
        Me.Button21 = Me.Factory.CreateRibbonButton
        Me.HZgroup = Me.Factory.CreateRibbonGroup
        Me.CopyButton = Me.Factory.CreateRibbonButton
        Me.SplitButton1 = Me.Factory.CreateRibbonSplitButton
        Me.SecondGallery = Me.Factory.CreateRibbonGallery
        Me.分类汇总 = Me.Factory.CreateRibbonButton
        Me.Tab1.SuspendLayout()
        Me.LauncherGroup.SuspendLayout()
        Me.SplitButtonTwo.SuspendLayout()
        Me.HZgroup.SuspendLayout()
        Me.SplitButton1.SuspendLayout()
        '
        'Tab1
        '
        Me.Tab1.Groups.Add(Me.LauncherGroup)
        Me.Tab1.Groups.Add(Me.HZgroup)
        Me.Tab1.Label = "EXCEL必备工具箱"
        Me.Tab1.Name = "Tab1"
        '
        'LauncherGroup
        '
        Me.LauncherGroup.DialogLauncher = RibbonDialogLauncherImpl1
        Me.LauncherGroup.Items.Add(Me.MainToggleButton)
        Me.LauncherGroup.Items.Add(Me.SplitButtonTwo)
        Me.LauncherGroup.Label = "实用工具"
        Me.LauncherGroup.Name = "GrpGJX"
        '
        'MainToggleButton
        '
        Me.MainToggleButton.Label = "模板器"
        Me.MainToggleButton.Name = "Mbq"
        Me.MainToggleButton.ScreenTip = "需要输入点什么？"
        Me.MainToggleButton.ShowImage = True
        Me.MainToggleButton.SuperTip = "请将您需要重复录入的数据保存为模板"
        '
        'SplitButtonTwo
        '
        Me.SplitButtonTwo.Items.Add(Me.InputButton)
        Me.SplitButtonTwo.Items.Add(Me.Separator5)
        Me.SplitButtonTwo.Items.Add(Me.ClearButton2)
        Me.SplitButtonTwo.Items.Add(Me.DxButton)
        Me.SplitButtonTwo.Items.Add(Me.BzButton)
        Me.SplitButtonTwo.Items.Add(Me.FlButton)
        Me.SplitButtonTwo.Items.Add(Me.Button4)
        Me.SplitButtonTwo.Items.Add(Me.Button5)
        Me.SplitButtonTwo.Items.Add(Me.Button7)
        Me.SplitButtonTwo.Items.Add(Me.Button14)
        Me.SplitButtonTwo.Items.Add(Me.Button11)
        Me.SplitButtonTwo.Items.Add(Me.Button13)
        Me.SplitButtonTwo.Items.Add(Me.Button10)
        Me.SplitButtonTwo.Items.Add(Me.Button9)
        Me.SplitButtonTwo.Items.Add(Me.Button19)
        Me.SplitButtonTwo.Items.Add(Me.表格套打)
        Me.SplitButtonTwo.Items.Add(Me.Button15)
        Me.SplitButtonTwo.Items.Add(Me.Button21)
        Me.SplitButtonTwo.Label = "统一录入"
        Me.SplitButtonTwo.Name = "YJ"
        Me.SplitButtonTwo.ShowImage = True
        '
        'InputButton
        '
        Me.InputButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources.插入行
        Me.InputButton.Label = "插入行"
        Me.InputButton.Name = "InputButton"
        Me.InputButton.ScreenTip = "统一录入收费"
        Me.InputButton.ShowImage = True
        Me.InputButton.SuperTip = "录入收费需要保证搞定和啥费用的准确性"
        '
        'Separator5
        '
        Me.Separator5.Name = "Separator5"
        '
        'ClearButton2
        '
        Me.ClearButton2.Image = Global.EXCEL必备工具箱.My.Resources.Resources.总表
        Me.ClearButton2.Label = "汇总表导出"
        Me.ClearButton2.Name = "TJHS"
        '
        'DxButton
        '
        Me.DxButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources.大学
        Me.DxButton.Label = "大学楼盘目录"
        Me.DxButton.Name = "csDX"
        '
        'BzButton
        '
        Me.BzButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources.部长
        Me.BzButton.Label = "部长楼盘目录"
        Me.BzButton.Name = "csBZ"
        '
        'FlButton
        '
        Me.FlButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources.房力
        Me.FlButton.Label = "房力楼盘目录"
        Me.FlButton.Name = "csFL"
        '
        'Button4
        '
        Me.Button4.Image = Global.EXCEL必备工具箱.My.Resources.Resources._上月台账
        Me.Button4.Label = "上月台帐"
        Me.Button4.Name = "Button4"
        '
        'Button5
        '
        Me.Button5.Image = Global.EXCEL必备工具箱.My.Resources.Resources.台账
        Me.Button5.Label = "新楼盘台账"
        Me.Button5.Name = "Button5"
        '
        'Button7
        '
        Me.Button7.Image = Global.EXCEL必备工具箱.My.Resources.Resources.台帐清单24
        Me.Button7.Label = "收费清单1"
        Me.Button7.Name = "Button7"
        '
        'Button14
        '
        Me.Button14.Image = Global.EXCEL必备工具箱.My.Resources.Resources.收费清单2
        Me.Button14.Label = "收费清单2"
        Me.Button14.Name = "Button14"
        '
        'Button11
        '
        Me.Button11.Image = Global.EXCEL必备工具箱.My.Resources.Resources.清单1
        Me.Button11.Label = "收费清单3"
        Me.Button11.Name = "Button11"
        '
        'Button13
        '
        Me.Button13.Image = Global.EXCEL必备工具箱.My.Resources.Resources.通知单
        Me.Button13.Label = "通知单"
        Me.Button13.Name = "Button13"
        '
        'Button10
        '
        Me.Button10.Image = Global.EXCEL必备工具箱.My.Resources.Resources.收费确认单
        Me.Button10.Label = "收费确认单"
        Me.Button10.Name = "Button10"
        '
        'Button9
        '
        Me.Button9.Image = Global.EXCEL必备工具箱.My.Resources.Resources.附件夹
        Me.Button9.Label = "附件发布"
        Me.Button9.Name = "Button9"
        '
        'Button19
        '
        Me.Button19.Image = Global.EXCEL必备工具箱.My.Resources.Resources.笔记本
        Me.Button19.Label = "数据比对"
        Me.Button19.Name = "Button19"
        '
        '表格套打
        '
        Me.表格套打.Image = Global.EXCEL必备工具箱.My.Resources.Resources.套打
        Me.表格套打.Label = "表格套打"
        Me.表格套打.Name = "表格套打"
        '
        'Button15
        '
        Me.Button15.Image = Global.EXCEL必备工具箱.My.Resources.Resources.定制维护
        Me.Button15.Label = "定制维护"
        Me.Button15.Name = "Button15"
        '
        'Button21
        '
        Me.Button21.Image = Global.EXCEL必备工具箱.My.Resources.Resources.自定义
        Me.Button21.Label = "自定义按钮"
        Me.Button21.Name = "Button21"
        '
        'HZgroup
        '
        Me.HZgroup.Items.Add(Me.CopyButton)
        Me.HZgroup.Items.Add(Me.SplitButton1)
        Me.HZgroup.Label = "汇总版"
        Me.HZgroup.Name = "HZgroup"
        '
        'CopyButton
        '
        Me.CopyButton.Image = Global.EXCEL必备工具箱.My.Resources.Resources.总计
        Me.CopyButton.Label = "版本合并"
        Me.CopyButton.Name = "BBHB"
        Me.CopyButton.ScreenTip = "拆分版本合并"
        Me.CopyButton.ShowImage = True
        Me.CopyButton.SuperTip = "请根据当前选择的拆分样式选择合并样式"
        '
        'SplitButton1
        '
        Me.SplitButton1.Image = Global.EXCEL必备工具箱.My.Resources.Resources.刷新
        Me.SplitButton1.Items.Add(Me.SecondGallery)
        Me.SplitButton1.Items.Add(Me.分类汇总)
        Me.SplitButton1.Label = "数据刷新"
        Me.SplitButton1.Name = "SplitButton1"
        '
        'SecondGallery
        '
        Me.SecondGallery.Buttons.Add(Me.Factory.CreateRibbonButton)
        Me.SecondGallery.Buttons.Add(Me.Factory.CreateRibbonButton)
        Me.SecondGallery.Buttons.Add(Me.Factory.CreateRibbonButton)
        Me.SecondGallery.Buttons.Add(Me.Factory.CreateRibbonButton)
        Me.SecondGallery.ColumnCount = 4
        Me.SecondGallery.Description = "章节详细目录"
        Me.SecondGallery.Tag = "一级"
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        Me.SecondGallery.Items.Add(Me.Factory.CreateRibbonGalleryItem)
        '
        '分类汇总
        '
        Me.分类汇总.Label = "分类汇总"
        Me.分类汇总.Name = "分类汇总"
        '
        'ExcelToolboxRibbon
        '
        Me.Tabs.Add(Me.Tab1)
        Me.Tab1.ResumeLayout(False)
        Me.Tab1.PerformLayout()
        Me.LauncherGroup.ResumeLayout(False)
        Me.LauncherGroup.PerformLayout()
        Me.SplitButtonTwo.ResumeLayout(False)
        Me.SplitButtonTwo.PerformLayout()
        Me.HZgroup.ResumeLayout(False)
        Me.HZgroup.PerformLayout()
        Me.SplitButton1.ResumeLayout(False)
        Me.SplitButton1.PerformLayout()

    End Sub

    Friend WithEvents Tab1 As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents LauncherGroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents MainToggleButton As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents SplitButtonTwo As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents InputButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Separator5 As Microsoft.Office.Tools.Ribbon.RibbonSeparator
    Friend WithEvents ClearButton2 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents DxButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents BzButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents FlButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button4 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button5 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button7 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button14 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button11 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button13 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button10 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button9 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button19 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents 表格套打 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button15 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents Button21 As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents HZgroup As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents CopyButton As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents SplitButton1 As Microsoft.Office.Tools.Ribbon.RibbonSplitButton
    Friend WithEvents SecondGallery As Microsoft.Office.Tools.Ribbon.RibbonGallery
    Friend WithEvents 分类汇总 As Microsoft.Office.Tools.Ribbon.RibbonButton

    Private Sub ShowInsertRowForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

        ' When the check is negative, ItemForm is shown instead of the feature form. The same rule
        ' applies in every handler here.
        If ActionHelper.CheckFeature(17) >= 0 Then
            Dim form As New InsertRowForm
            SetFormIcon(form, sender.Image)
            ' Modal: the ribbon waits until the form closes.
            form.ShowDialog()
        Else
            Dim aa As New ItemForm
            aa.Tag = sender.Image
            aa.ShowDialog()
        End If
    End Sub

    Private Sub ShowPrimaryForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)

        If ActionHelper.CheckFeature(17) >= 0 Then
            Dim form As New DetailForm2
            SetFormIcon(form, sender.Image)
            form.Show()
        Else
            Dim aa As New ItemForm
            SetFormIcon(aa, sender.Image)
            aa.Show()
        End If
    End Sub

    Private Sub ExportSheetsToFolder(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If ActionHelper.CheckFeature(17) >= 0 Then
            Try
                If ActionHelper.Application.Workbooks.Count = 0 Then Exit Sub
                Dim sht As Worksheet = ActionHelper.Application.ActiveSheet

                ' GetRng and the loop expect a Range. A chart or shape selection is rejected here.
                If TypeName(ActionHelper.Application.Selection) <> "Range" Then MsgBoxShow("请选择存储附件路径的范围", MsgBoxStyle.Information, PubTitle) : Exit Sub
                Dim rng As Range = ActionHelper.GetRng(ActionHelper.Application.Selection, 7)
                ' Nothing means the selection was not accepted as a path range starting at the
                ' attachment column.
                If rng Is Nothing Then MsgBoxShow("请选择存储附件路径的范围，范围的起始位置应为““附件””列", MsgBoxStyle.Information, PubTitle) : Exit Sub
                Dim dlg As New FolderBrowserDialog
                Dim p As String = ActionHelper.ReadSetting(SettingsRelativePath)
                ' The last base folder is preselected only if it still exists. It is saved after
                ' OK, so the next run starts there.
                If My.Computer.FileSystem.DirectoryExists(p) Then
                    dlg.SelectedPath = p
                End If
                dlg.Description = "请选择附件存放的文件夹"
                If dlg.ShowDialog = DialogResult.OK Then
                    p = dlg.SelectedPath
                    SaveSetting(SettingsRelativePath, p)
                Else : Exit Sub
                End If
                ' Ensures p ends with a backslash, so p & Str1 forms a path.
                If Right(p, 1) <> "\" Then
                    p = p & "\"
                End If
                Dim Str1 As String = ""
                Dim s2 As String = ""
                Dim fj As String = ""
                Dim i1 As Integer = 0
                Dim i2 As Integer = 0
                Dim i3 As Integer = 0
                Dim alldrs As New List(Of String)
                For Each d As DriveInfo In DriveInfo.GetDrives
                    alldrs.Add(d.Name)
                Next
                ' Each cell is taken as one folder path. Empty cells trim to "" and are skipped
                ' below.
                For Each c As Range In rng                       '遍历选定区域的行
                    Str1 = Trim(c.Value)
                    ' One leading backslash is dropped, so "\docs" lands under the chosen base
                    ' folder and not the drive root.
                    If Mid(Str1, 1, 1) = "\" Then Str1 = Right(Str1, Len(Str1) - 1)
                    ' Clean removes nonprintable characters that would otherwise end up in the
                    ' folder name.
                    Str1 = ActionHelper.Application.WorksheetFunction.Clean(Str1)
                    If Str1 <> "" Then
                        ' Drive names from DriveInfo look like "C:\", so the first three
                        ' characters are compared upper-cased. For example, "d:\a/b" matches "D:\"
                        ' and becomes "d:\a\b". Any other text counts as relative to the base
                        ' folder.
                        If alldrs.Contains(UCase(Mid(Str1, 1, 3))) Then
                            ' The drive prefix is cut off before the colon is replaced, so only
                            ' the colon after the drive letter survives.
                            s2 = Right(Str1, Len(Str1) - 3)
                            s2 = s2.Replace("/", "\")
                            s2 = s2.Replace("\\", "\")
                            s2 = s2.Replace("*", "\")
                            s2 = s2.Replace("?", "\")
                            s2 = s2.Replace(":", "\")
                            s2 = s2.Replace("<", "\")
                            s2 = s2.Replace(">", "\")
                            s2 = s2.Replace("|", "\")
                            fj = Mid(Str1, 1, 3) & s2
                            i2 = i2 + 1
                        Else
                            Str1 = Str1.Replace("/", "\")
                            Str1 = Str1.Replace("\\", "\")
                            Str1 = Str1.Replace("*", "\")
                            Str1 = Str1.Replace("?", "\")
                            Str1 = Str1.Replace(":", "\")
                            Str1 = Str1.Replace("<", "\")
                            Str1 = Str1.Replace(">", "\")
                            Str1 = Str1.Replace("|", "\")
                            ' Relative paths are joined to the base folder. This needs the
                            ' trailing backslash added earlier.
                            fj = p & Str1
                            i3 = i3 + 1
                        End If
                        ' A path naming an existing file is skipped. Creating a folder that
                        ' already exists still counts in i1.
                        If Not My.Computer.FileSystem.FileExists(fj) Then
                            Try
                                ' Failures are swallowed and not counted, so one bad path does not
                                ' stop the remaining cells.
                                My.Computer.FileSystem.CreateDirectory(fj)
                                i1 = i1 + 1
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                Next
                alldrs = Nothing
                If i1 > 0 Then
                    MsgBoxShow("已发布附件。", MsgBoxStyle.Information, PubTitle)
                End If
                ' The base folder opens only when more folders were created than there were
                ' absolute-path cells.
                If (i1 - i2) > 0 Then
                    OpenPath(p)
                End If
            Catch ex As Exception
                ActionHelper.ShowErrorInfo()
            End Try
        Else
            Dim aa As New ItemForm
            aa.Tag = sender.Image
            aa.ShowDialog()
        End If

    End Sub

    Private Sub ShowSecondaryForm(ByVal sender As System.Object, ByVal e As Microsoft.Office.Tools.Ribbon.RibbonControlEventArgs)
        If ActionHelper.CheckFeature(17) >= 0 Then
            Dim form As New TagForm
            form.Tag = sender.Image
            form.Show()
        Else
            Dim aa As New ItemForm
            SetFormIcon(aa, sender.Image)
            aa.Show()
        End If
    End Sub

End Class
