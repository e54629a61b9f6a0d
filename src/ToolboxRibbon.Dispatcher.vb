Imports Microsoft.Office.Tools.Ribbon

Partial Public Class ToolboxRibbon
    Inherits RibbonBase

    ''' <summary>
    ''' Runs a toolbox feature by its display name, as if its ribbon button had been clicked. The
    ''' call returns when the chosen handler returns. Nothing here catches exceptions, so any
    ''' exception from a handler reaches the caller.
    ''' </summary>
    Public Sub 功能对照表(ByVal ButtonName As String)
        ' Every handler below receives Nothing as its event arguments, so a handler reached
        ' through this method must not read e. Only the sender carries real data: it is the ribbon
        ' control field named in that Case, so handlers that inspect sender see that control.
        Dim a As RibbonControlEventArgs = Nothing

        ' Case labels are checked top to bottom on every call, and the first equal one wins. A
        ' name listed twice only ever reaches the earlier handler, and labels below a match are
        ' never looked up. The whole string must match under the file's Option Compare setting,
        ' with no trimming, so stray spaces make a name unknown. A Nothing ButtonName compares as
        ' an empty string.
        Select Case ButtonName
            ' Each entry pairs a display name with a handler and the control it is called for. The
            ' names come from two lookups: GetHelperItem converted with CStr, and
            ' ResourceStrings.GetString. An entry works only if its looked-up text equals exactly
            ' what callers pass in. A new entry needs a name distinct from every existing one, or
            ' an earlier entry will shadow it.
            Case CStr(GetHelperItem(286768)) : Call OpenMailForm(FeatureButton01, a)
            ' A name equal to this label costs two lookups: the label above and this one. The
            ' entry in position n pays for n label evaluations in the same way. The final entry is
            ' the 159th, and an unknown name also pays for all 159 lookups before the message is
            ' shown.
            Case CStr(GetHelperItem(294828)) : Call FeatureButton02_Click(FeatureButton02, a)
            ' The two lookup sources are interleaved rather than grouped. Moving an entry
            ' therefore changes which lookups, of both kinds, run ahead of it for every name that
            ' reaches that point in the list.
            Case ResourceStrings.GetString(281272) : Call ShowHelpForm2(Button14, a)
            Case ResourceStrings.GetString(294808) : Call HandleNoteClick(FeatureButton03, a)
            Case ResourceStrings.GetString(298632) : Call FeatureButton04_Click(FeatureButton04, a)
            ' CStr turns whatever GetHelperItem returns into text. If a value cannot be converted,
            ' CStr throws while its Case label is being evaluated. The exception then stops
            ' dispatch for that entry, for every entry below it and for the Case Else message
            ' alike, because the labels are evaluated in order. GetString results are compared as
            ' returned, without this conversion step.
            Case CStr(GetHelperItem(165684)) : Call FeatureButton05_Click(FeatureButton05, a)
            Case CStr(GetHelperItem(299948)) : Call Button24_Click(Button24, a)
            Case CStr(GetHelperItem(300328)) : Call FeatureButton06_Click(FeatureButton06, a)
            Case CStr(GetHelperItem(70968)) : Call FeatureButton07_Click(FeatureButton07, a)
            Case CStr(GetHelperItem(289904)) : Call Button15_Click(Button15, a)
            Case ResourceStrings.GetString(224816) : Call FeatureButton08_Click(FeatureButton08, a)
            ' Each handler is called by name here, not through the control's Click event. Any
            ' other method attached to that control's event does not run when a feature is
            ' dispatched from this list, even though it would run on a real click.
            Case CStr(GetHelperItem(212674)) : Call OpenWorkbookForm(FeatureButton09, a)
            Case CStr(GetHelperItem(13712)) : Call ShowListForm(Button6, a)
            Case ResourceStrings.GetString(20200) : Call ShowImportForm(Button7, a)
            Case ResourceStrings.GetString(224834) : Call FeatureButton10_Click(FeatureButton10, a)
            Case CStr(GetHelperItem(287466)) : Call ShowFormOnCondition(TableButton, a)
            Case ResourceStrings.GetString(60174) : Call ShowMainForms(FeatureButton11, a)
            Case CStr(GetHelperItem(301834)) : Call SaveSheetText(FeatureButton12, a)
            Case ResourceStrings.GetString(301988) : Call ShowPreviewForms(NinthButton, a)
            Case ResourceStrings.GetString(301906) : Call RefreshWorkbook(FeatureButton13, a)
            Case ResourceStrings.GetString(288642) : Call ShowMixedForms(FeatureButton14, a)
            Case CStr(GetHelperItem(288738)) : Call ShowSummaryOrTaggedForm(FeatureButton15, a)
            Case ResourceStrings.GetString(288076) : Call FeatureButton16_Click(FeatureButton16, a)
            Case ResourceStrings.GetString(288148) : Call RoundSelectedCells(csSR, a)
            Case CStr(GetHelperItem(288348)) : Call ShowTaggedForms(CsvButtonB, a)
            Case CStr(GetHelperItem(38430)) : Call HandleHelpClick(Button12, a)
            Case CStr(GetHelperItem(39600)) : Call 统一加减乘除_Click(统一加减乘除, a)
            ' Calling a handler directly changes no state on the control itself. A handler that
            ' reads a checked or pressed property therefore sees whatever value the control
            ' already held before this call.
            Case ResourceStrings.GetString(44) : Call ToggleFormatButton_Click(ToggleFormatButton, a)
            Case CStr(GetHelperItem(290830)) : Call ExtraButton_Click(ExtraButton, a)
            Case CStr(GetHelperItem(224860)) : Call FeatureButton17_Click(FeatureButton17, a)
            Case CStr(GetHelperItem(294058)) : Call ExtraButton2_Click(ExtraButton2, a)
            Case CStr(GetHelperItem(299252)) : Call Button49_Click(Button49, a)
            Case CStr(GetHelperItem(299712)) : Call Button50_Click(Button50, a)
            Case CStr(GetHelperItem(245078)) : Call ShowDetailForm(TenthButton, a)
            Case CStr(GetHelperItem(286918)) : Call ShowItemForm(rbFFYJ, a)
            Case CStr(GetHelperItem(225918)) : Call FeatureButton18_Click(FeatureButton18, a)
            Case ResourceStrings.GetString(300496) : Call FeatureButton19_Click(FeatureButton19, a)
            Case CStr(GetHelperItem(300694)) : Call FeatureButton20_Click(FeatureButton20, a)
            Case ResourceStrings.GetString(300740) : Call Button28_Click(Button28, a)
            Case ResourceStrings.GetString(300866) : Call Button31_Click(Button31, a)
            Case CStr(GetHelperItem(288428)) : Call CleanSelectedCells(CsvButtonC, a)
            Case ResourceStrings.GetString(290480) : Call FeatureButton21_Click(FeatureButton21, a)
            Case ResourceStrings.GetString(298034) : Call FeatureButton22_Click(FeatureButton22, a)
            Case ResourceStrings.GetString(286526) : Call ShowMailSetup(FeatureButton23, a)
            Case CStr(GetHelperItem(286590)) : Call ShowHelpForm(SummaryButtonA, a)
            Case CStr(GetHelperItem(300972)) : Call FeatureButton24_Click(FeatureButton24, a)
            Case CStr(GetHelperItem(301066)) : Call FeatureButton25_Click(FeatureButton25, a)
            Case CStr(GetHelperItem(299216)) : Call FeatureButton26_Click(FeatureButton26, a)
            Case ResourceStrings.GetString(20218) : Call HandleImportClick(Button8, a)
            Case ResourceStrings.GetString(295142) : Call SaveButton_Click(SaveButton, a)
            Case ResourceStrings.GetString(295260) : Call CloseButton_Click(CloseButton, a)
            Case ResourceStrings.GetString(293916) : Call SyncCheckboxState(FeatureButton27, a)
            Case CStr(GetHelperItem(299604)) : Call AboutButton_Click(AboutButton, a)
            Case CStr(GetHelperItem(297028)) : Call ExportButton_Click(ExportButton, a)
            Case CStr(GetHelperItem(78154)) : Call FeatureButton28_Click(FeatureButton28, a)
            Case CStr(GetHelperItem(206532)) : Call FeatureButton29_Click(FeatureButton29, a)
            Case CStr(GetHelperItem(302654)) : Call VbaAdmin_Click(VbaAdmin, a)
            Case CStr(GetHelperItem(168596)) : Call HandlePrintClick(FeatureButton30, a)
            Case ResourceStrings.GetString(298134) : Call HandleFilterClick(FeatureButton31, a)
            Case ResourceStrings.GetString(289976) : Call HandleCompareClick(Button21, a)
            Case CStr(GetHelperItem(290638)) : Call SplitButton1_Click(SplitButton1, a)
            Case ResourceStrings.GetString(297134) : Call FeatureButton32_Click(FeatureButton32, a)
            Case ResourceStrings.GetString(297250) : Call ShowFormAndRegisterAction(FeatureButton33, a)
            Case CStr(GetHelperItem(295904)) : Call FeatureButton34_Click(FeatureButton34, a)
            Case CStr(GetHelperItem(297882)) : Call FeatureButton35_Click(FeatureButton35, a)
            Case CStr(GetHelperItem(4652)) : Call 重组工作簿_Click(重组工作簿, a)
            Case CStr(GetHelperItem(299050)) : Call FeatureButton36_Click(FeatureButton36, a)
            Case ResourceStrings.GetString(299112) : Call Button47_Click(Button47, a)
            Case CStr(GetHelperItem(224730)) : Call FeatureButton37_Click(FeatureButton37, a)
            Case CStr(GetHelperItem(224748)) : Call 去除两表共同行_Click(去除两表共同行, a)
            Case ResourceStrings.GetString(302400) : Call ShowVbaForm(FeatureButton38, a)
            Case CStr(GetHelperItem(302498)) : Call ShowVbaPreviewForm(FeatureButton39, a)
            ' This entry is the 73rd in the list, so a match here comes only after the 72 labels
            ' above it have been evaluated. Each of those evaluations is a full lookup call.
            Case ResourceStrings.GetString(303142) : Call RunWorkbookAction(FeatureButton40, a)
            Case ResourceStrings.GetString(294764) : Call ThirdButton2_Click(ThirdButton2, a)
            Case ResourceStrings.GetString(294598) : Call AddFormWithChecks(PrimaryButton, a)
            Case ResourceStrings.GetString(295740) : Call ShowPrimaryForms(FeatureButton41, a)
            Case ResourceStrings.GetString(300204) : Call FeatureButton42_Click(FeatureButton42, a)
            Case ResourceStrings.GetString(37346) : Call HandleSettingsClick(Button11, a)
            Case ResourceStrings.GetString(37986) : Call HandleExportClick(Button13, a)
            Case ResourceStrings.GetString(291340) : Call TertiaryButton_Click(TertiaryButton, a)
            Case CStr(GetHelperItem(290400)) : Call OpenPrimaryForm(FeatureButton43, a)
            Case ResourceStrings.GetString(302994) : Call HandleIconClick(Button17, a)
            Case CStr(GetHelperItem(296400)) : Call FeatureButton44_Click(FeatureButton44, a)
            Case ResourceStrings.GetString(303646) : Call Button45_Click(Button45, a)
            Case CStr(GetHelperItem(296526)) : Call FeatureButton45_Click(FeatureButton45, a)
            Case ResourceStrings.GetString(302306) : Call HandleReadVbaClick(FeatureButton46, a)
            Case CStr(GetHelperItem(225096)) : Call FeatureButton47_Click(FeatureButton47, a)
            Case CStr(GetHelperItem(162090)) : Call HandleSearchClick(FeatureButton48, a)
            Case ResourceStrings.GetString(290866) : Call OpenPanelForm(FeatureButton49, a)
            Case CStr(GetHelperItem(2854)) : Call HandleAddClick(FeatureButton50, a)
            Case ResourceStrings.GetString(3078) : Call HandleRemoveClick(Button9, a)
            ' A handler that itself calls this method with another name runs that second feature
            ' to completion before control comes back here. That nested call starts its own scan
            ' from the top, repeating the label lookups up to its match.
            Case ResourceStrings.GetString(289434) : Call HandleAboutClick(FeatureButton51, a)
            Case CStr(GetHelperItem(289602)) : Call HandleWorkbookCheckClick(FeatureButton52, a)
            Case ResourceStrings.GetString(224786) : Call FeatureButton53_Click(FeatureButton53, a)
            Case ResourceStrings.GetString(3146) : Call ShowSearchForm(FeatureButton54, a)
            Case CStr(GetHelperItem(303742)) : Call Button44_Click(Button44, a)
            Case ResourceStrings.GetString(299816) : Call ShowSettingsForm2(ActionButton, a)
            Case CStr(GetHelperItem(302052)) : Call ShowExportForm2(PrimaryActionButton, a)
            Case CStr(GetHelperItem(302204)) : Call ShowFilterForm(SecondaryActionButton, a)
            Case CStr(GetHelperItem(163090)) : Call Button16_Click(Button16, a)
            Case ResourceStrings.GetString(298950) : Call FeatureButton55_Click(FeatureButton55, a)
            Case ResourceStrings.GetString(286412) : Call QuoteToggleButton_Click(QuoteToggleButton, a)
            Case CStr(GetHelperItem(294168)) : Call FeatureButton56_Click(FeatureButton56, a)
            Case ResourceStrings.GetString(302770) : Call CreateTaggedControls(MBTY, a)
            Case ResourceStrings.GetString(302832) : Call MenuExtraButton_Click(MenuExtraButton, a)
            Case ResourceStrings.GetString(224674) : Call ShowViewForm(超级合并单元格, a)
            Case CStr(GetHelperItem(294482)) : Call ShowTaggedForm(FeatureButton57, a)
            Case ResourceStrings.GetString(303416) : Call ThirdButton_Click(ThirdButton, a)
            Case CStr(GetHelperItem(303516)) : Call FeatureButton58_Click(FeatureButton58, a)
            Case ResourceStrings.GetString(207726) : Call FeatureButton59_Click(FeatureButton59, a)
            Case CStr(GetHelperItem(293782)) : Call ArithmeticButtonA_Click(ArithmeticButtonA, a)
            Case CStr(GetHelperItem(294694)) : Call ShowFormForSender(SecondaryButton4, a)
            Case ResourceStrings.GetString(219146) : Call 表格比较_Click(表格比较, a)
            Case CStr(GetHelperItem(292462)) : Call 隔行列求和_Click(隔行列求和, a)
            Case CStr(GetHelperItem(291042)) : Call FeatureButton60_Click(FeatureButton60, a)
            Case ResourceStrings.GetString(291146) : Call 套表汇总_Click(套表汇总, a)
            Case CStr(GetHelperItem(224766)) : Call FeatureButton61_Click(FeatureButton61, a)
            Case ResourceStrings.GetString(77858) : Call OptionSplitButton_Click(OptionSplitButton, a)
            Case ResourceStrings.GetString(286698) : Call FSDQWD_Click(FSDQWD, a)
            Case CStr(GetHelperItem(296618)) : Call CellActionButton_Click(CellActionButton, a)
            Case CStr(GetHelperItem(225780)) : Call 批量去除受保护的视图_Click(批量去除受保护的视图, a)
            ' Entries are tied to handlers by the call text, so renaming or removing a control
            ' field or handler shows up as a compile error on its line. Changing the text a lookup
            ' returns raises no error at all. It silently changes the name callers must pass, and
            ' old names fall through to the message.
            Case ResourceStrings.GetString(168844) : Call ShowExportForm(定时关机, a)
            Case ResourceStrings.GetString(296422) : Call Button41_Click(Button41, a)
            Case CStr(GetHelperItem(294848)) : Call Button43_Click(Button43, a)
            Case ResourceStrings.GetString(224692) : Call 撤销合并单元格_Click(撤销合并单元格, a)
            Case CStr(GetHelperItem(224710)) : Call FeatureButton62_Click(FeatureButton62, a)
            Case CStr(GetHelperItem(303238)) : Call FeatureButton63_Click(FeatureButton63, a)
            Case ResourceStrings.GetString(60496) : Call ShowReviewForm(FeatureButton64, a)
            Case ResourceStrings.GetString(226194) : Call 另存为DBF文件_Click(另存为DBF文件, a)
            Case CStr(GetHelperItem(301410)) : Call Button35_Click(Button35, a)
            Case ResourceStrings.GetString(295956) : Call Button26_Click(Button26, a)
            Case ResourceStrings.GetString(296022) : Call FeatureButton65_Click(FeatureButton65, a)
            Case CStr(GetHelperItem(296142)) : Call Button36_Click(Button36, a)
            Case CStr(GetHelperItem(296238)) : Call Button37_Click(Button37, a)
            Case CStr(GetHelperItem(296332)) : Call Button38_Click(Button38, a)
            Case ResourceStrings.GetString(296352) : Call bPLDY_Click(bPLDY, a)
            Case CStr(GetHelperItem(301130)) : Call FeatureButton66_Click(FeatureButton66, a)
            Case CStr(GetHelperItem(224646)) : Call 分类汇总_Click(分类汇总, a)
            Case ResourceStrings.GetString(290192) : Call SortButton_Click(SortButton, a)
            Case ResourceStrings.GetString(290302) : Call WrapButton_Click(WrapButton, a)
            Case ResourceStrings.GetString(300084) : Call WebButton_Click(WebButton, a)
            Case CStr(GetHelperItem(303380)) : Call ProcessTextInput(FeatureButton67, a)
            Case CStr(GetHelperItem(11224)) : Call OpenFormWithTag(FeatureButton68, a)
            Case ResourceStrings.GetString(224962) : Call 打印当前页_Click(打印当前页, a)
            Case ResourceStrings.GetString(223662) : Call ShowSettingsForm(随机数生成器, a)
            Case CStr(GetHelperItem(219428)) : Call 瞬间去除工作表保护_Click(瞬间去除工作表保护, a)
            Case CStr(GetHelperItem(216298)) : Call ShowReportForm(FeatureButton69, a)
            Case CStr(GetHelperItem(294996)) : Call PrintButton_Click(PrintButton, a)
            Case CStr(GetHelperItem(285952)) : Call ShowTaggedDialog(ToolGroupD, a)
            Case ResourceStrings.GetString(287144) : Call FeatureButton70_Click(FeatureButton70, a)
            Case CStr(GetHelperItem(287002)) : Call ShowInfoForm(ToolGroupG, a)
            Case CStr(GetHelperItem(287772)) : Call ShowPanelDialog(RunButton, a)
            Case ResourceStrings.GetString(274036) : Call FormatSheetHeader(ListButton, a)
            Case ResourceStrings.GetString(225284) : Call 添加图片批注_Click(添加图片批注, a)
            Case CStr(GetHelperItem(225118)) : Call FeatureButton71_Click(FeatureButton71, a)
            Case CStr(GetHelperItem(728)) : Call FeatureButton72_Click(FeatureButton72, a)
            Case CStr(GetHelperItem(762)) : Call Button3_Click(Button3, a)
            Case ResourceStrings.GetString(12008) : Call ShowDetailForm2(FeatureButton73, a)
            ' An entry added after this one, before Case Else, is checked only when no label above
            ' matches. Its lookup would also run for every unknown name before the message
            ' appears.
            Case ResourceStrings.GetString(298224) : Call Button42_Click(Button42, a)

            ' This branch is reached only after all 159 labels were evaluated without a match.
            ' Building the message makes three more lookups: two GetHelperItem texts around the
            ' name and one GetString title. A Nothing ButtonName concatenates as an empty string,
            ' so the two texts appear side by side. OkOnly is 0, so the style sum equals
            ' Information alone.
            Case Else
                ' For a name with no entry, the message places the name between two looked-up
                ' texts and shows it with an information icon and only an OK button. MsgBox is
                ' modal, so the caller waits until the user closes it. No handler runs and no
                ' error is raised.
                MsgBox(CStr(GetHelperItem(304022)) & ButtonName & CStr(GetHelperItem(304034)), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, ResourceStrings.GetString(1270))
                ' Nothing follows End Select, so this exit ends the method just as falling out of
                ' the block would. A statement later added after End Select would run after every
                ' matched handler, but never for an unknown name.
                Exit Sub

        End Select

    End Sub


End Class
