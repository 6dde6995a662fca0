Imports FarPoint.Win.Spread

''' <summary>
''' Helpers that every screen with a Spread sheet shares.
''' </summary>
Public Module modComSpread

    ''' <summary>Gives each Spread on the form, however deep, the normal arrow cursor.</summary>
    Public Sub SpreadSetCursor(parent As Control)
        For Each child As Control In parent.Controls
            If TypeOf child Is FpSpread Then child.Cursor = Cursors.Default
            SpreadSetCursor(child)
        Next
    End Sub

    ''' <summary>The cell of that row in the column whose Tag is tag.</summary>
    Public Function CellX(sheet As SheetView, row As Integer, tag As String) As Cell
        For column = 0 To sheet.ColumnCount - 1
            If tag.Equals(sheet.Columns(column).Tag) Then Return sheet.Cells(row, column)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Asks where to save, offering title as the file name, and writes the active sheet there as an
    ''' Excel workbook, with the column labels first when withHeaders is True.
    ''' </summary>
    Public Sub SaveExcel(title As String, spread As FpSpread, withHeaders As Boolean)
        Using dialog As New SaveFileDialog With {.FileName = title, .DefaultExt = "xlsx", .Filter = "Excel 통합 문서 (*.xlsx)|*.xlsx"}
            If dialog.ShowDialog() = DialogResult.OK Then spread.SaveExcel(dialog.FileName, withHeaders)
        End Using
    End Sub

    ''' <summary>Prints the sheet; where printing fails, shows the reason instead of throwing.</summary>
    <Runtime.CompilerServices.Extension>
    Public Sub SafePrint(target As FpSpread, spread As FpSpread, sheetIndex As Integer)
        Try
            spread.PrintSheet(sheetIndex)
        Catch ex As Exception
            pelnodexModCommon.Msg("출력할 수 없습니다: " & ex.Message, MessageBoxButtons.OK, 1, "")
        End Try
    End Sub

End Module
