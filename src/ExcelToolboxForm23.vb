' Runs a recursive search for combinations of amounts from a grid whose running total lands within
' a window of a target, recording each hit as a row of output text. FillRange walks the grid,
' subtracting one amount per level, and shares its counters and result buffers through the form's
' fields, which must be set before the first call. A progress bar and Application.DoEvents keep
' the form responsive, so a cancel flag set from the UI can stop the search.
Imports System.Math
Imports System.Windows.Forms


Partial Public Class ExcelToolboxForm23
    Inherits Form

    Friend WithEvents Button1 As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents JsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JsLabel As System.Windows.Forms.Label
    Friend WithEvents KsTextBox As System.Windows.Forms.TextBox
    Friend WithEvents KsLabel As System.Windows.Forms.Label
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents CountUpDown As NumericUpDown

    Dim _cancelRequested As Boolean
    ''' <summary>
    ''' Column 0 holds an amount's label and column 1 its value; the match loop assumes values rise
    ''' with the row index. Column 2 is compared against the remaining target to prune.
    ''' </summary>
    Dim _amountGrid(,) As Decimal
    Dim _outputCells(,) As String
    Dim _pendingState As Object
    Dim _rowCount As Integer
    Dim _columnCount As Integer
    Dim _tolerance As Decimal, _discountRate As Decimal
    Dim _endRow As Integer, _maxValue As Integer
    Dim _processedCount As Integer, _errorCount As Integer
    ''' <summary>
    ''' _cellCounter counts calls since the last recorded match, and _lastCounter keeps the largest
    ''' such count seen.
    ''' </summary>
    Dim _elapsedTicks As Long, _byteCount As Long, _cellCounter As Long, _lastCounter As Long

    Sub FillRange(R As Decimal, S As String, I As Integer, T As Integer)
        Dim n As Integer
        Dim upper As Decimal, v As Decimal
        Dim key As String
        ' Once the match limit has been reached, every pending recursive call returns at once.
        If _processedCount = _errorCount Then Exit Sub
        _elapsedTicks += 1
        ' The bar only advances every 10000 calls and wraps after 420.
        If _elapsedTicks Mod 10000 = 0 Then
            If ProgressBar1.Value < 420 Then
                ProgressBar1.Value += 1
            Else
                ProgressBar1.Value = 0
            End If
            Application.DoEvents()
        End If
        If _cancelRequested Then
            ExcelTools.ExcelHelper.ExcelApp.ScreenUpdating = True
            Me.Close()
            Application.DoEvents()
            Application.DoEvents()
            Exit Sub
        End If
        _cellCounter += 1
        ' A nonzero _byteCount caps how many calls may pass without a match before a branch is
        ' abandoned.
        If _byteCount <> 0 Then
            If _cellCounter > _byteCount Then Exit Sub
        End If
        ' Matches are only taken at depths between _endRow and _maxValue. For example, with R = 10
        ' and _discountRate = 0.5, a value of 10.2 matches and a value of 10.6 ends the loop.
        If T >= _endRow And T <= _maxValue Then
            upper = R + _discountRate
            For n = 1 To I - 1
                v = _amountGrid(n, 1)
                If R <= v And v <= upper Then
                    ' With _rowCount at zero, every match is kept. Otherwise a path is kept only
                    ' when the call on _pendingState returns true for its key, and that entry is
                    ' then blanked.
                    If _rowCount = 0 Then
                        _processedCount += 1
                        ' Rows are written only below _columnCount, but the match is still
                        ' counted.
                        If _processedCount < _columnCount Then
                            _outputCells(_processedCount, 0) = CStr(T)
                            _outputCells(_processedCount, 1) = GetMessageText(5196) & S & IIf(_amountGrid(n, 1) < 0, GetMessageText(37896), GetMessageText(37896)) & _amountGrid(n, 0)
                            _outputCells(_processedCount, 2) = S & IIf(_amountGrid(n, 1) < 0, GetMessageText(37896), GetMessageText(37896)) & _amountGrid(n, 0)
                            _outputCells(_processedCount, 3) = CStr(_cellCounter)
                        End If
                        If _processedCount = _errorCount Then Exit Sub
                    Else
                        key = S & IIf(_amountGrid(n, 1) < 0, GetMessageText(37896), GetMessageText(37896)) & _amountGrid(n, 0)
                        If CBool(CallByName(_pendingState, GetMessageText(328422), CallType.Method, key)) Then
                            _pendingState(key) = ""
                            _processedCount += 1
                            If _processedCount < _columnCount Then
                                _outputCells(_processedCount, 0) = CStr(T)
                                _outputCells(_processedCount, 1) = GetMessageText(5196) & S & IIf(_amountGrid(n, 1) < 0, GetMessageText(37896), GetMessageText(37896)) & _amountGrid(n, 0)
                                _outputCells(_processedCount, 2) = key
                                _outputCells(_processedCount, 3) = CStr(_cellCounter)
                            End If
                            If _processedCount = _errorCount Then Exit Sub
                        End If
                    End If
                    If _cellCounter > _lastCounter Then _lastCounter = _cellCounter
                    _cellCounter = 0
                ElseIf v > upper Then
                    Exit For
                End If
            Next
        End If
        ' At the deepest allowed level, no further amount is added.
        If T = _maxValue Then Exit Sub
        For n = I - 1 To 2 Step -1
            ' Amounts larger than the remaining target plus both margins are skipped, and smaller
            ' rows are tried.
            If _amountGrid(n, 1) > R + _tolerance + _discountRate Then Continue For
            ' When column 2 is already below the remaining target, no lower row is tried.
            If _amountGrid(n, 2) < R Then Exit Sub
            If Not _cancelRequested Then
                ' Each step subtracts the chosen amount and limits the next level to rows below n,
                ' so no row is used twice in a path.
                FillRange(R - _amountGrid(n, 1), S & IIf(_amountGrid(n, 1) < 0, GetMessageText(37896), GetMessageText(37896)) & _amountGrid(n, 0), n, T + 1)
            End If
        Next
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ExcelTools.ExcelHelper.ShowHelp(Me)
    End Sub
    Private Sub OnSelectionChanged(sender As Object, e As EventArgs)

    End Sub
    Private Sub OnCountChanged(sender As Object, e As EventArgs)

    End Sub
    Private Sub OnJsChanged(sender As Object, e As EventArgs)

    End Sub
    Private Sub OnKsChanged(sender As Object, e As EventArgs)

    End Sub
End Class
