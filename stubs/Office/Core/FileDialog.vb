' Stand-in for Office's shared library (Microsoft.Office.Core), written for this project (the host program can't be had):
' the file dialog shows the Windows Forms dialog of its kind (open, save as, file or folder picker).
Imports Forms = System.Windows.Forms

Namespace Microsoft.Office.Core

    Partial Public Class FileDialog
        Public Sub New(Optional type As MsoFileDialogType = MsoFileDialogType.msoFileDialogFilePicker)
            DialogType = type
        End Sub

        Public ReadOnly Property DialogType As MsoFileDialogType
        Public Property AllowMultiSelect As Boolean
        Public Property ButtonName As String = ""
        Public Property InitialFileName As String = ""
        Public Property Title As String = ""
        Public Property FilterIndex As Integer = 1
        ''' <summary>
        ''' Starts empty here, while Office's file dialog comes with default filters already in the
        ''' list.
        ''' </summary>
        Public ReadOnly Property Filters As New FileDialogFilters
        Public ReadOnly Property SelectedItems As New FileDialogSelectedItems

        ''' <summary>Shows the dialog with its title, start name, filters and multiple choice; on OK SelectedItems
        ''' holds what was chosen and Show answers -1, on Cancel 0.</summary>
        Public Function Show() As Integer
            ' ButtonName is never read, so the action button keeps the Windows caption rather than
            ' the name set, as Office would show it.
            Dim chosen As String()
            If DialogType = MsoFileDialogType.msoFileDialogFolderPicker Then
                Using dialog As New Forms.FolderBrowserDialog With {.Description = Title, .SelectedPath = InitialFileName}
                    If dialog.ShowDialog() <> Forms.DialogResult.OK Then Return 0
                    chosen = {dialog.SelectedPath}
                End Using
            Else
                Dim dialog As Forms.FileDialog
                If DialogType = MsoFileDialogType.msoFileDialogSaveAs Then
                    dialog = New Forms.SaveFileDialog()
                Else
                    dialog = New Forms.OpenFileDialog With {.Multiselect = AllowMultiSelect}
                End If
                Using dialog
                    dialog.Title = Title
                    dialog.Filter = String.Join("|", Filters.Cast(Of FileDialogFilter)().Select(Function(f) f.Description & "|" & f.Extensions.Replace(",", ";").Replace(" ", "")))
                    dialog.FilterIndex = FilterIndex
                    If Global.System.IO.Directory.Exists(InitialFileName) Then
                        dialog.InitialDirectory = InitialFileName
                    ElseIf InitialFileName <> "" Then
                        dialog.InitialDirectory = Global.System.IO.Path.GetDirectoryName(InitialFileName)
                        dialog.FileName = Global.System.IO.Path.GetFileName(InitialFileName)
                    End If
                    If dialog.ShowDialog() <> Forms.DialogResult.OK Then Return 0
                    chosen = dialog.FileNames
                End Using
            End If
            SelectedItems.Clear()
            For Each path In chosen
                SelectedItems.Add(path)
            Next
            Return -1
        End Function
    End Class

    Partial Public Class FileDialogFilter
        Public Property Description As String
        Public Property Extensions As String
    End Class

    Partial Public Class FileDialogFilters
        Implements IEnumerable

        Private ReadOnly items As New List(Of FileDialogFilter)

        Public Function Add(Description As String, Extensions As String, Optional Position As Object = Nothing) As Object
            Dim filter As New FileDialogFilter With {.Description = Description, .Extensions = Extensions}
            Dim at = If(Position Is Nothing, items.Count, Math.Max(0, Math.Min(items.Count, CInt(Position) - 1)))
            items.Insert(at, filter)
            Return filter
        End Function

        Public Sub Clear()
            items.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As FileDialogFilter
            Get
                Return items(Index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

    Partial Public Class FileDialogSelectedItems
        Implements IEnumerable

        Private ReadOnly items As New List(Of String)

        ''' <summary>Puts a chosen file in the list.</summary>
        Public Sub Add(path As String)
            ' Anyone can add here; Office's SelectedItems has only Count and Item and is filled by
            ' showing the dialog.
            items.Add(path)
        End Sub

        Friend Sub Clear()
            items.Clear()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As String
            Get
                Return items(Index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return items.GetEnumerator()
        End Function
    End Class

End Namespace
