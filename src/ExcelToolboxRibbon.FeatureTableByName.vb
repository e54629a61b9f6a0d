' Starts one of the ribbon's features from a button name given as a string, so a feature can run
' without a ribbon click. The single method matches the name in one Select Case. It gets the
' matching control either from a member of the class or by calling a Get... function with Me. It
' then calls the feature's handler with that control as sender and with event arguments that are
' Nothing. Names that match no key fall through to an information message box instead of raising
' an error.
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ExcelToolboxRibbon
    Inherits RibbonBase

    ''' <summary>
    ''' ButtonName is the only input and the method returns nothing. Its whole effect is what the
    ''' chosen handler does, or the message box when no key matches. Because it is Public, code
    ''' outside the ribbon's own click events can start any listed feature by name.
    ''' </summary>
    Public Sub 功能对照表(ByVal ButtonName As String)
        ' e is never assigned, so every handler below gets Nothing as its event arguments. A
        ' handler reached through this method must not read members of e such as e.Control, or it
        ' throws NullReferenceException. Only the ribbon's own click path supplies real arguments.
        Dim e As RibbonControlEventArgs = Nothing
        ' Select Case tests the keys from top to bottom and runs only the first match, so a key
        ' listed twice would never reach its later Case. Each key must equal the whole string:
        ' "#632" does not match "#6320" or "#63". For distinct keys, their order changes nothing
        ' about the result.
        Select Case ButtonName
            ' Keys come in two forms, plain captions like this one and strings starting with '#'.
            ' Either form must equal the caller's string exactly, so changing a key here without
            ' changing its callers sends those calls to Case Else.
            Case "添加图片批注"
                添加图片批注_Click(添加图片批注, e)
            Case "#234746"
                ' Here the control is not read from a member directly but returned by
                ' GetFormatCopy called with this ribbon instance. Many cases below use the same
                ' Get...(Me) pattern. Each case must use the access pattern that its control
                ' actually has on the class.
                FormatCopy_Click(GetFormatCopy(Me), e)
            Case "#632"
                Button2_Click(Button2, e)
            Case "#309894"
                Jgkh_Click(GetJgkh(Me), e)
            Case "#306288"
                ' Handler names and control names do not always share a stem: key "#306288" runs
                ' OpenMergeFormFromSender with Button36. If a feature moves to another button,
                ' change the control argument and the handler together so the sender still belongs
                ' to that feature.
                OpenMergeFormFromSender(Button36, e)
            Case "#306384"
                OpenRangeFormFromSender(GetButton37(Me), e)
            Case "#296444"
                ShowMailSetup(YJSZ, e)
            Case "#296508"
                ' Me.SJRGL names the same member as SJRGL would. The explicit Me here, and at
                ' WDJF, QYWBJM, HBD, ButtonEight, ButtonNine and SecondaryButton, does not change
                ' which control is passed.
                SJRGL_Click(Me.SJRGL, e)
            Case "#296686"
                OnSendMailClick(PTYJ, e)
            Case "#85166"
                OnReplyMailClick(GetYjItem(Me), e)
            Case "#296616"
                FSDQWD_Click(FSDQWD, e)
            Case "#296836"
                OnOpenFormClick(rbFFYJ, e)
            Case "#44"
                DhItem_Click(GetDhItem(Me), e)
            Case "#308842"
                OpenReportFormFromSender(GetQr(Me), e)
            Case "#306546"
                bPLDYword_Click(bPLDYword, e)
            Case "#314134"
                Button45_Click(GetButton45(Me), e)
            Case "#45016"
                UnifiedArithmetic_Click(GetUnifiedArithmetic(Me), e)
            Case "#304942"
                Dqyfz_Click(GetDqyfzControl(Me), e)
            Case "#305088"
                TenthButton_Click(TenthButton, e)
            Case "#305206"
                EleventhButton_Click(EleventhButton, e)
            Case "#303862"
                ' This method keeps no state between calls, so passing the same name twice simply
                ' runs the same handler twice with a fresh Nothing for e.
                ToggleRibbonLabel(GetRbqyycControl(Me), e)
            Case "#312986"
                ShowPreviewForm(ExtraButton2, e)
            Case "#234724"
                CopyFormulaWithoutRef_Click(GetCopyFormulaWithoutRef(Me), e)
            Case "#169378"
                ExtractRowsAcrossTables_Click(GetExtractRowsAcrossTables(Me), e)
            Case "#308092"
                EighthButton_Click(EighthButton, e)
            Case "#313630"
                ToolsButton_Click(ToolsButton, e)
            Case "#312692"
                TertiaryButton_Click(TertiaryButton, e)
            Case "#312888"
                ShowAboutForm(VbaButton, e)
            Case "#296920"
                OnResultButtonClick(GetGyItem(Me), e)
            Case "#297690"
                OnHelpButtonClick(ButtonFour, e)
            Case "#283948"
                FormatSheetLayout(GetLjControl(Me), e)
            Case "#234302"
                OnToolButtonClick(超级合并单元格, e)
            Case "#313482"
                Button17_Click(Button17, e)
            Case "#308344"
                Button20_Click(Button20, e)
            Case "#43846"
                Button12_Click(Button12, e)
            Case "#6582"
                Button10_Click(Button10, e)
            Case "#6762"
                Button9_Click(Button9, e)
            Case "#298560"
                ShowSelectionClick(SecondButton2, e)
            Case "#308244"
                Bpltztp_Click(GetBpltztp(Me), e)
            Case "#304774"
                Button23_Click(Button23, e)
            Case "#311354"
                OpenFilterFormFromSender(Button31, e)
            Case "#6830"
                OnExportClick(GetButton5(Me), e)
            Case "#17620"
                OnRefreshClick(Button6, e)
            Case "#24050"
                OnCopyClick(GetButton7(Me), e)
            Case "#291106"
                OnNotifyClick(Button14, e)
            Case "#24330"
                Button11_Click(Button11, e)
            Case "#43402"
                Button13_Click(Button13, e)
            Case "#311052"
                Button29_Click(GetButton29(Me), e)
            Case "#235584"
                SelectionSaveAsPicture_Click(GetSelectionSaveAsPicture(Me), e)
            Case "#24068"
                Button8_Click(Button8, e)
            Case "#310494"
                ShowDetailForm2(Button55, e)
            Case "#297384"
                ShowInfoPanel(ButtonSeven, e)
            Case "#65754"
                ShowReportPanel(GetFzkch(Me), e)
            Case "#175876"
                TableReprintButton_Click(GetTableReprintButton(Me), e)
            Case "#77448"
                SuperReplaceButton_Click(GetSuperReplaceButton(Me), e)
            Case "#311460"
                OpenColumnFormFromSender(GetButton32(Me), e)
            Case "#311554"
                Button30_Click(GetButton30(Me), e)
            Case "#311618"
                OpenErrorFormFromSender(GetButton33(Me), e)
            ' A caption key can lead to a handler with a generic name: "另存为DBF文件" runs
            ' OpenPreviewFormFromSender. The handler name alone does not show which feature a key
            ' starts; the Case label and the control passed do.
            Case "另存为DBF文件"
                OpenPreviewFormFromSender(另存为DBF文件, e)
            Case "#311898"
                Button35_Click(GetButton35(Me), e)
            Case "#299822"
                Button15_Click(Button15, e)
            Case "#234414"
                公式套用_Click(公式套用, e)
            Case "#312794"
                bReadVBA_Click(bReadVBA, e)
            Case "#301258"
                ShowSettingsDialog(GetYtxControl(Me), e)
            Case "重组工作簿"
                重组工作簿_Click(重组工作簿, e)
            Case "#170378"
                Button16_Click(Button16, e)
            Case "#309160"
                Button39_Click(GetButton39(Me), e)
            Case "#296330"
                Mbq_Click(GetMbqControl(Me), e)
            Case "#309402"
                Button47_Click(GetButton47(Me), e)
            Case "#309506"
                Button48_Click(Button48, e)
            Case "#309542"
                Button49_Click(GetButton49(Me), e)
            Case "#310002"
                Button50_Click(GetButton50(Me), e)
            Case "#295870"
                OnInfoButtonClick(GetZhszItem(Me), e)
            Case "#313868"
                OpenEditForm(GetHzzpy(Me), e)
            Case "#14910"
                ShowTaggedForm(Me.WDJF, e)
            Case "#306478"
                Button38_Click(GetButton38(Me), e)
            Case "#306498"
                OpenTableFormFromSender(bPLDY, e)
            Case "#307150"
                OnFirstButtonClick(Button51, e)
            Case "#311256"
                Button52_Click(GetButton52(Me), e)
            Case "#305968"
                CreateFoldersFromSelection(Button53, e)
            Case "#234590"
                PrintCurrentPage_Click(GetPrintCurrentPage(Me), e)
            Case "#233298"
                RandomNumberGenerator_Click(GetRandomNumberGenerator(Me), e)
            Case "瞬间去除工作表保护"
                瞬间去除工作表保护_Click(瞬间去除工作表保护, e)
            Case "#225720"
                OnPreviewClick(Me.QYWBJM, e)
            Case "#299894"
                Button21_Click(GetButton21(Me), e)
            Case "#304640"
                ShowMessageForm(SecondButton, e)
            Case "#303728"
                Bgml_Click(GetBgmlControl(Me), e)
            Case "#300318"
                OpenItemClick(GetBbhbControl(Me), e)
            Case "#300556"
                SplitButton1_Click(SplitButton1, e)
            Case "#300748"
                ExtraButtonOne_Click(ExtraButtonOne, e)
            Case "#300784"
                ShowDetailClick(GetCtcxsjyControl(Me), e)
            Case "#298656"
                ShowSummaryClick(GetCsflControl(Me), e)
            Case "#254946"
                ShowPromptForm(Me.HBD, e)
            Case "#313904"
                Sczmxl_Click(GetSczmxl(Me), e)
            Case "#314004"
                ASCIIDYZF_Click(ASCIIDYZF, e)
            Case "#304114"
                XQZDM_Click(XQZDM, e)
            Case "#313258"
                ShowConfigForm(MBTY, e)
            Case "#313320"
                Mbjs_Click(GetMbjs(Me), e)
            Case "#234338"
                ShowDetailForm(GetAutoFillSubtotalFormula(Me), e)
            Case "#301064"
                套表汇总_Click(套表汇总, e)
            Case "#234274"
                分类汇总_Click(分类汇总, e)
            Case "#300110"
                ButtonEight_Click(Me.ButtonEight, e)
            Case "#300220"
                ShowWorkbookPanel(Me.ButtonNine, e)
            Case "#666"
                Button3_Click(GetButton3(Me), e)
            Case "#15952"
                OnGenerateClick(GetButton4(Me), e)
            Case "#298066"
                ApplyNumberFormatClick(GetCssrControl(Me), e)
            Case "#298266"
                ShowListClick(GetCssjzhControl(Me), e)
            Case "撤销合并单元格"
                ' "撤销合并单元格" runs ListUniqueSelectedValues with that control as sender. When
                ' editing such a case, check the pairing of label, control and handler rather than
                ' trusting that the names agree.
                ListUniqueSelectedValues(撤销合并单元格, e)
            Case "#215942"
                区域文本重排_Click(区域文本重排, e)
            Case "#313142"
                VbaAdminButton_Click(VbaAdminButton, e)
            Case "定时关机"
                定时关机_Click(定时关机, e)
            Case "#85462"
                MonochromePrint_Click(GetMonochromePrint(Me), e)
            Case "#304428"
                RGSMDY_Click(RGSMDY, e)
            Case "#310106"
                ShowHelpForm(GetTyfg(Me), e)
            Case "#312540"
                ShowProcessForm(GetPjwj(Me), e)
            Case "#306672"
                Button40_Click(GetButton40(Me), e)
            Case "#314230"
                Button44_Click(GetButton44(Me), e)
            Case "#234444"
                CSV文件合并_Click(CSV文件合并, e)
            Case "#297062"
                OnAboutButtonClick(GetZxbzItem(Me), e)
            Case "#313726"
                ToolsActionButton_Click(ToolsActionButton, e)
            Case "#310686"
                OpenHelpFormFromSender(GetButton25(Me), e)
            Case "#304710"
                ThirdButton_Click(ThirdButton, e)
            Case "#304544"
                FirstButton_Click(FirstButton, e)
            Case "#305686"
                ShowOptionsForm(ButtonSix, e)
            Case "#307238"
                Dbdj_Click(GetDbdjControl(Me), e)
            Case "#307344"
                Dbgm_Click(GetDbgm(Me), e)
            Case "#307460"
                Dbjm_Click(GetDbjmControl(Me), e)
            Case "#305850"
                Bbzh_Click(GetBbzh(Me), e)
            Case "#298346"
                CleanSelectedText(GetCszhControl(Me), e)
            Case "#300398"
                MainButton_Click(MainButton, e)
            Case "#312322"
                ApplyTextSetting(KCHqy, e)
            Case "#312476"
                KCHsz_Click(KCHsz, e)
            Case "#312394"
                KCHty_Click(KCHty, e)
            Case "提取两表共同行"
                ShowTitledForm(提取两表共同行, e)
            Case "#234376"
                RemoveCommonRows_Click(GetRemoveCommonRows(Me), e)
            Case "按共同列合并两表"
                ShowVisibleForm(按共同列合并两表, e)
            Case "表格比较"
                OpenDialogForm(表格比较, e)
            Case "#302408"
                ShowReportOrMessage(GetAlternateRowColumnSum(Me), e)
            Case "单表汇总"
                单表汇总_Click(单表汇总, e)
            Case "二维表转一维表"
                二维表转一维表_Click(二维表转一维表, e)
            Case "#304004"
                ActionButton_Click(ActionButton, e)
            Case "公式助手"
                ' Whether a handler uses its sender depends on the handler body, not on this
                ' method. Passing the same control the ribbon button would pass keeps both ways of
                ' starting the feature consistent.
                OnShowPanelClick(公式助手, e)
            Case "#306568"
                Button41_Click(Button41, e)
            Case "#304794"
                Button43_Click(GetButton43(Me), e)
            Case "#309260"
                Button46_Click(GetButton46(Me), e)
            Case "#222102"
                OnWorkbookCheckClick(GetZbtsControl(Me), e)
            Case "#299352"
                Button19_Click(GetButton19(Me), e)
            Case "#299520"
                Button18_Click(GetButton18(Me), e)
            Case "#306764"
                Bplxgymsz_Click(GetBplxgymsz(Me), e)
            Case "批量去除受保护的视图"
                批量去除受保护的视图_Click(批量去除受保护的视图, e)
            Case "#308434"
                Button42_Click(Button42, e)
            Case "#310562"
                ShortcutButton_Click(ShortcutButton, e)
            Case "#310374"
                WorkbookButton_Click(WorkbookButton, e)
            Case "#234462"
                连接数据源改为当前文档_Click(连接数据源改为当前文档, e)
            Case "#314250"
                ShowHashForm(GetButton56(Me), e)
            Case "#297994"
                Csdx_Click(GetCsdxControl(Me), e)
            Case "#310238"
                Button24_Click(GetButton24(Me), e)
            Case "#172972"
                Wsjt_Click(GetWsjt(Me), e)
            Case "#217136"
                SecondaryButton_Click(Me.SecondaryButton, e)
            Case "#306168"
                OpenSortFormFromSender(GetButton34(Me), e)
            Case "#305902"
                OpenAboutFormFromSender(Button26, e)
            Case "#304754"
                OpenProgressFormFromSender(GetButton22(Me), e)
            Case "#309322"
                ShowSelectedItemForm(Button54, e)
            Case "#311098"
                CheckWorkbooksAndShowSheetList(Button28, e)
            Case "#310854"
                OpenExportFormFromSender(GetButton27(Me), e)
            ' Any name that matches none of the keys ends here, including a key the caller
            ' misspelled or a name with different spacing or characters. No handler is called and
            ' no control is touched.
            Case Else
                ' The message joins ButtonName between two fixed strings, so the user sees the
                ' name that was not recognised. MsgBoxStyle.Information shows an information icon
                ' with a single OK button, the last argument is the title, and the call returns
                ' only after the user closes the box.
                MsgBox("#314630" & ButtonName & "#314642", MsgBoxStyle.Information, "#1158")
        End Select
    End Sub

End Class
