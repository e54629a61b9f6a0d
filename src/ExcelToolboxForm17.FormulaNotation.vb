' Takes a string and returns a part of it, picked by character class. Each character is placed in
' at most one of three classes, using Like patterns and form options. The flagged positions are
' then grouped into runs or kept as single positions. One of three modes, read from the form's
' controls, picks a span: the Nth run of a class, the text between two chosen runs, or the text
' between two chosen single characters. For that span, one option returns it and another returns
' the source with it removed. The flag and starts/ends arrays are shared by all modes. Date-like
' or numeric results get a resource prefix, and any exception is reported through
' ExcelHelper.MsgErr.
Partial Public Class ExcelToolboxForm17
    Inherits Form

    Private Function ConvertFormulaNotation(ByVal source As String) As String
        Dim flagsA() As Boolean, flagsB() As Boolean, flagsC() As Boolean
        Dim startsA() As Object, endsA() As Object
        Dim startsB() As Object, endsB() As Object
        Dim startsC() As Object, endsC() As Object
        Dim startIndex As Integer, endIndex As Integer
        Dim numberPattern As String
        Dim includeSigns As Boolean
        Dim inRun As Boolean
        Dim charIndex As Integer, posA As Integer, posB As Integer, posC As Integer
        Dim idxA As Integer, idxB As Integer, idxC As Integer
        Dim rangeStartKind As String, rangeEndKind As String
        Dim fromPos As Integer, toFirst As Integer, toLast As Integer
        Dim toMissing As Boolean
        Dim charStartKind As String, charEndKind As String
        Dim charFrom As Integer, charTo As Integer
        Dim charMissing As Boolean

        ' result starts empty, so a branch whose conditions all fail leaves the previous value in
        ' place, and later branches overwrite earlier ones.
        Dim result As String = ""
        Dim ch As String = ""
        Dim length As Integer = Len(source)

        Try
            ' An empty source returns at once, before any arrays are sized.
            If source = "" Then Return ""

            ' The flag arrays run from 0 to length, so position i lines up with Mid(source, i, 1);
            ' slot 0 is never flagged.
            ReDim flagsA(length)
            ReDim flagsB(length)
            ReDim flagsC(length)
            ' Slot 0 of each starts/ends array is a placeholder, so run k sits at index k and
            ' UBound gives the run count.
            ReDim startsA(0)
            ReDim startsB(0)
            ReDim startsC(0)
            ReDim endsA(0)
            ReDim endsB(0)
            ReDim endsC(0)
            startIndex = 0
            endIndex = 0
            numberPattern = CStr(BoxInt(336852))
            ' When the option is checked, the third-class pattern is built around LB_STnum.Text
            ' instead of the default.
            If ReadLBCheckST(Me).Checked Then
                numberPattern = ResourceLoader.StringResources.MNqA3mNKj59(338562) & LB_STnum.Text & ResourceLoader.StringResources.MNqA3mNKj59(23780)
            End If
            includeSigns = ReadLBCheck3(Me).Checked

            ' The ElseIf chain puts each character into at most one class, and the first matching
            ' test wins.
            For charIndex = 1 To length
                ch = Mid(source, charIndex, 1)
                If ch Like ResourceLoader.StringResources.MNqA3mNKj59(313206) Then
                    flagsA(charIndex) = True
                ElseIf ch Like ResourceLoader.StringResources.MNqA3mNKj59(336786) Then
                    flagsB(charIndex) = True
                ElseIf ch Like numberPattern Then
                    flagsC(charIndex) = True
                ElseIf ch = CStr(BoxInt(5236)) Then
                    If includeSigns Then
                        If charIndex < length Then
                            If Mid(source, charIndex + 1, 1) Like ResourceLoader.StringResources.MNqA3mNKj59(336852) Then
                                flagsC(charIndex) = True
                            End If
                        End If
                    End If
                ElseIf ch = ResourceLoader.StringResources.MNqA3mNKj59(29170) Then
                    If includeSigns Then
                        If charIndex > 1 Then
                            If charIndex < length Then
                                If Mid(source, charIndex - 1, 1) Like ResourceLoader.StringResources.MNqA3mNKj59(336852) Then
                                    If Mid(source, charIndex + 1, 1) Like ResourceLoader.StringResources.MNqA3mNKj59(336852) Then
                                        flagsC(charIndex) = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next

            ' Runs are built only for the two span modes that index them by run number.
            If ListOptionRadio.Checked OrElse LB_R2.Checked Then
                inRun = False
                ' A run starts where a flag turns on after an off position and ends at the
                ' position before it turns off. For flags at 2, 3, 4 and 7 in a length-7 string,
                ' startsA is (_,2,7) and endsA is (_,4,0).
                For posA = 1 To UBound(flagsA)
                    If Not inRun AndAlso flagsA(posA) Then
                        ' startsA and endsA always grow together, so both keep the same index for
                        ' each run.
                        ReDim Preserve startsA(UBound(startsA) + 1)
                        ReDim Preserve endsA(UBound(endsA) + 1)
                        startsA(UBound(startsA)) = posA
                    End If
                    If inRun AndAlso Not flagsA(posA) Then
                        endsA(UBound(endsA)) = posA - 1
                    End If
                    inRun = flagsA(posA)
                Next
                ' A run that reaches the last character never meets an off flag, so its end stays
                ' 0 and is set to length here: in the example, (_,4,0) becomes (_,4,7). With no
                ' runs at all, only the placeholder slot is touched.
                If endsA(UBound(endsA)) = 0 Then endsA(UBound(endsA)) = length

                inRun = False
                For posB = 1 To UBound(flagsB)
                    If Not inRun AndAlso flagsB(posB) Then
                        ReDim Preserve startsB(UBound(startsB) + 1)
                        ReDim Preserve endsB(UBound(endsB) + 1)
                        startsB(UBound(startsB)) = posB
                    End If
                    If inRun AndAlso Not flagsB(posB) Then
                        endsB(UBound(endsB)) = posB - 1
                    End If
                    inRun = flagsB(posB)
                Next
                If endsB(UBound(endsB)) = 0 Then endsB(UBound(endsB)) = length

                inRun = False
                For posC = 1 To UBound(flagsC)
                    If Not inRun AndAlso flagsC(posC) Then
                        ReDim Preserve startsC(UBound(startsC) + 1)
                        ReDim Preserve endsC(UBound(endsC) + 1)
                        startsC(UBound(startsC)) = posC
                    End If
                    If inRun AndAlso Not flagsC(posC) Then
                        endsC(UBound(endsC)) = posC - 1
                    End If
                    inRun = flagsC(posC)
                Next
                If endsC(UBound(endsC)) = 0 Then endsC(UBound(endsC)) = length

                If ReadLBR1(Me).Checked Then
                    startIndex = CInt(LB_N11.Text)
                    ' When the combo matches this value, the run number counts from the last run.
                    ' With 3 runs, 1 maps to 3 and 3 maps to 1.
                    If R1SxCombo.Text = CStr(BoxInt(156528)) Then
                        If LB_R1_XX1.Checked Then startIndex = UBound(startsA) - startIndex + 1
                        If LB_R1_XX2.Checked Then startIndex = UBound(startsB) - startIndex + 1
                        If ReadLBR1XX3(Me).Checked Then startIndex = UBound(startsC) - startIndex + 1
                    End If
                    ' A number below 1 is pushed far past any run count, so the out-of-range
                    ' branches below handle it.
                    If startIndex < 1 Then startIndex = 100000000

                    ' Each class check below can overwrite result, so if several are checked, the
                    ' last one wins.
                    If HqRadioButton.Checked Then
                        If ReadLBR1XX1(Me).Checked Then
                            If startIndex > UBound(startsA) Then
                                result = ""
                            Else
                                ' The run is cut out with its inclusive bounds. Start 2 and end 4
                                ' gives Mid(source, 2, 3).
                                result = Mid(source, CInt(startsA(startIndex)), CInt(endsA(startIndex) - startsA(startIndex) + 1))
                            End If
                        End If
                        If ReadLBR1XX2(Me).Checked Then
                            If startIndex <= UBound(startsB) Then
                                result = Mid(source, CInt(startsB(startIndex)), CInt(endsB(startIndex) - startsB(startIndex) + 1))
                            Else
                                result = ""
                            End If
                        End If
                        If LB_R1_XX3.Checked Then
                            If startIndex <= UBound(startsC) Then
                                result = Mid(source, CInt(startsC(startIndex)), CInt(endsC(startIndex) - startsC(startIndex) + 1))
                            Else
                                result = ""
                            End If
                        End If
                    End If

                    If ReadLBQC(Me).Checked Then
                        If LB_R1_XX1.Checked Then
                            If startIndex <= UBound(startsA) Then
                                ' The run is removed by joining the text before its start with the
                                ' text after its end. With length 7 and run 2..4, that is Left 1
                                ' character and Right 3 characters.
                                result = Strings.Left(source, CInt(startsA(startIndex) - 1)) & Strings.Right(source, CInt(Len(source) - endsA(startIndex)))
                            Else
                                ' A run number past the run count leaves the source unchanged.
                                result = source
                            End If
                        End If
                        If ReadLBR1XX2(Me).Checked Then
                            If startIndex > UBound(startsB) Then
                                result = source
                            Else
                                result = Strings.Left(source, CInt(startsB(startIndex) - 1)) & Strings.Right(source, CInt(Len(source) - endsB(startIndex)))
                            End If
                        End If
                        If LB_R1_XX3.Checked Then
                            If startIndex <= UBound(startsC) Then
                                result = Strings.Left(source, CInt(startsC(startIndex) - 1)) & Strings.Right(source, CInt(Len(source) - endsC(startIndex)))
                            Else
                                result = source
                            End If
                        End If
                    End If
                End If

                If LB_R2.Checked Then
                    ' CInt on these text boxes throws on non-numeric text, which the Catch
                    ' reports.
                    startIndex = CInt(GetLBN21(Me).Text)
                    endIndex = CInt(LB_N22.Text)
                    rangeStartKind = ReadLBCom21(Me).Text
                    rangeEndKind = LB_Com22.Text
                    fromPos = 0
                    toFirst = 0
                    toLast = 0
                    toMissing = False

                    ' A start run number past the run count of the chosen class makes the result
                    ' either empty or the whole source, depending on the option.
                    If (rangeStartKind = CStr(BoxInt(68606)) AndAlso startIndex > UBound(startsA)) OrElse
                       (rangeStartKind = ResourceLoader.StringResources.MNqA3mNKj59(332628) AndAlso startIndex > UBound(startsB)) OrElse
                       (rangeStartKind = ResourceLoader.StringResources.MNqA3mNKj59(333276) AndAlso startIndex > UBound(startsC)) Then
                        If ReadLBHQ(Me).Checked Then
                            result = ""
                        Else
                            result = source
                        End If
                    Else
                        If rangeStartKind = ResourceLoader.StringResources.MNqA3mNKj59(68606) Then
                            ' LB_check1 decides whether the span starts at the first character of
                            ' the start run or just after its last character.
                            If LB_check1.Checked Then
                                fromPos = CInt(startsA(startIndex))
                            Else
                                fromPos = CInt(endsA(startIndex) + 1)
                            End If
                        End If
                        If rangeStartKind = CStr(BoxInt(332628)) Then
                            If LB_check1.Checked Then
                                fromPos = CInt(startsB(startIndex))
                            Else
                                fromPos = CInt(endsB(startIndex) + 1)
                            End If
                        End If
                        If rangeStartKind = CStr(BoxInt(333276)) Then
                            If LB_check1.Checked Then
                                fromPos = CInt(startsC(startIndex))
                            Else
                                fromPos = CInt(endsC(startIndex) + 1)
                            End If
                        End If

                        ' The end run gives toFirst and toLast. If the run number is past the
                        ' count, toMissing makes the span run to the end of the source.
                        If rangeEndKind = ResourceLoader.StringResources.MNqA3mNKj59(68606) Then
                            If endIndex > UBound(startsA) Then
                                toMissing = True
                            Else
                                toFirst = CInt(startsA(endIndex))
                                toLast = CInt(endsA(endIndex))
                            End If
                        End If
                        If rangeEndKind = CStr(BoxInt(332628)) Then
                            If endIndex <= UBound(startsB) Then
                                toFirst = CInt(startsB(endIndex))
                                toLast = CInt(endsB(endIndex))
                            Else
                                toMissing = True
                            End If
                        End If
                        If rangeEndKind = ResourceLoader.StringResources.MNqA3mNKj59(333276) Then
                            If endIndex <= UBound(startsC) Then
                                toFirst = CInt(startsC(endIndex))
                                toLast = CInt(endsC(endIndex))
                            Else
                                toMissing = True
                            End If
                        End If

                        ' If the end run starts before fromPos, neither branch runs and result
                        ' keeps its earlier value.
                        If ReadLBHQ(Me).Checked Then
                            If toMissing Then
                                result = Mid(source, fromPos, length - fromPos + 1)
                            ElseIf toFirst >= fromPos Then
                                ' Text from fromPos up to just before the end run; with the
                                ' option, the end run itself is added. With fromPos 3, toFirst 6
                                ' and toLast 7, this takes characters 3-5, then adds 6-7.
                                result = Mid(source, fromPos, toFirst - fromPos)
                                If ReadLBCheck2(Me).Checked Then
                                    result = result & Mid(source, toFirst, toLast - toFirst + 1)
                                End If
                            End If
                        End If

                        If QcRadioButton.Checked Then
                            If toMissing Then
                                result = Strings.Left(source, fromPos - 1)
                            ElseIf toFirst >= fromPos Then
                                ' Removal keeps everything before fromPos. With length 10, fromPos
                                ' 3, toFirst 6 and toLast 7, Left gives 2 characters. Right then
                                ' gives characters 8-10 when the end run is removed too, or 6-10
                                ' when it is kept.
                                result = Strings.Left(source, fromPos - 1)
                                If ReadLBCheck2(Me).Checked Then
                                    result = result & Strings.Right(source, Len(source) - toLast)
                                Else
                                    result = result & Strings.Right(source, Len(source) - toFirst + 1)
                                End If
                            Else
                                result = source
                            End If
                        End If
                    End If
                End If
            End If

            ' Single-position mode adds every flagged position as its own entry. The entries go
            ' after whatever the starts arrays already hold, including the placeholder slot and
            ' any run starts added above.
            If ReadLBR3(Me).Checked Then
                For idxA = 1 To UBound(flagsA)
                    If flagsA(idxA) Then
                        ReDim Preserve startsA(UBound(startsA) + 1)
                        startsA(UBound(startsA)) = idxA
                    End If
                Next
                For idxB = 1 To UBound(flagsB)
                    If flagsB(idxB) Then
                        ReDim Preserve startsB(UBound(startsB) + 1)
                        startsB(UBound(startsB)) = idxB
                    End If
                Next
                For idxC = 1 To UBound(flagsC)
                    If flagsC(idxC) Then
                        ReDim Preserve startsC(UBound(startsC) + 1)
                        startsC(UBound(startsC)) = idxC
                    End If
                Next

                startIndex = CInt(LB_N31.Text)
                endIndex = CInt(ReadLBN32(Me).Text)
                charStartKind = ReadLBCom31(Me).Text
                charEndKind = LB_Com32.Text
                ' charMissing works like toMissing: an end number past the count makes the span
                ' run to the end of the source.
                charFrom = 0
                charTo = 0
                charMissing = False

                If (charStartKind = ResourceLoader.StringResources.MNqA3mNKj59(68606) AndAlso startIndex > UBound(startsA)) OrElse
                   (charStartKind = CStr(BoxInt(332628)) AndAlso startIndex > UBound(startsB)) OrElse
                   (charStartKind = ResourceLoader.StringResources.MNqA3mNKj59(332606) AndAlso startIndex > UBound(startsC)) Then
                    If HqRadioButton.Checked Then
                        result = ""
                    Else
                        result = source
                    End If
                Else
                    If charStartKind = CStr(BoxInt(68606)) Then charFrom = CInt(startsA(startIndex))
                    If charStartKind = CStr(BoxInt(332628)) Then charFrom = CInt(startsB(startIndex))
                    If charStartKind = ResourceLoader.StringResources.MNqA3mNKj59(333276) Then charFrom = CInt(startsC(startIndex))
                    ' Without LB_check1, the span starts one character after the chosen start
                    ' character.
                    If Not LB_check1.Checked Then charFrom = charFrom + 1

                    If charEndKind = ResourceLoader.StringResources.MNqA3mNKj59(68606) Then
                        If endIndex <= UBound(startsA) Then
                            charTo = CInt(startsA(endIndex))
                        Else
                            charMissing = True
                        End If
                    End If
                    If charEndKind = CStr(BoxInt(332628)) Then
                        If endIndex <= UBound(startsB) Then
                            charTo = CInt(startsB(endIndex))
                        Else
                            charMissing = True
                        End If
                    End If
                    If charEndKind = ResourceLoader.StringResources.MNqA3mNKj59(333276) Then
                        If endIndex <= UBound(startsC) Then
                            charTo = CInt(startsC(endIndex))
                        Else
                            charMissing = True
                        End If
                    End If

                    If HqRadioButton.Checked Then
                        If charMissing Then
                            result = Mid(source, charFrom, length - charFrom + 1)
                        ElseIf charTo >= charFrom Then
                            ' This takes the characters from charFrom up to just before charTo;
                            ' LB_check2 adds the character at charTo. With charFrom 2 and charTo
                            ' 5, it takes 2-4, then adds 5.
                            result = Mid(source, charFrom, charTo - charFrom)
                            If LB_check2.Checked Then
                                result = result & Mid(source, charTo, 1)
                            End If
                        End If
                    End If

                    If QcRadioButton.Checked Then
                        If charMissing Then
                            result = Strings.Left(source, charFrom - 1)
                        ElseIf charTo >= charFrom Then
                            ' Removal keeps the text before charFrom. LB_check2 also drops the
                            ' character at charTo: with length 10 and charTo 5, Right gives 6-10
                            ' with the option and 5-10 without it.
                            result = Strings.Left(source, charFrom - 1)
                            If LB_check2.Checked Then
                                result = result & Strings.Right(source, Len(source) - charTo)
                            Else
                                result = result & Strings.Right(source, Len(source) - charTo + 1)
                            End If
                        Else
                            result = source
                        End If
                    End If
                End If
            End If

            ' A non-empty result that IsDate accepts gets a resource prefix.
            If result <> "" Then
                If IsDate(result) Then
                    result = CStr(BoxInt(19512)) & result
                End If
            End If
            ' A numeric result of more than 11 characters with no 29170 character is always
            ' prefixed. A shorter one, or one with that character, is prefixed only when its first
            ' character matches the 11050 resource.
            If result <> "" Then
                If IsNumeric(result) Then
                    If Len(result) <= 11 OrElse result.Contains(ResourceLoader.StringResources.MNqA3mNKj59(29170)) Then
                        If Mid(result, 1, 1) = ResourceLoader.StringResources.MNqA3mNKj59(11050) Then
                            result = ResourceLoader.StringResources.MNqA3mNKj59(19512) & result
                        End If
                    Else
                        result = ResourceLoader.StringResources.MNqA3mNKj59(19512) & result
                    End If
                End If
            End If
        Catch ex As Exception
            ' On any exception, for example CInt on non-numeric text, an error is shown and the
            ' partial result is still returned.
            ExcelTools.ExcelHelper.MsgErr()
        End Try
        Return result
    End Function

End Class
