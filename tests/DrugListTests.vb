Imports ClosedXML.Excel
Imports sydeZo

''' <summary>The required-check drug list, its print and its Excel file.</summary>
Public Class DrugListTests

    ''' <summary>Three required drugs; two of them in-house, one with an older price row.</summary>
    Private Shared Function OpenList() As frmPDSDrugList
        ' Both tables are emptied before the inserts, so rows from an earlier test cannot appear
        ' in the list.
        UseDatabase("drugrequiredcheck", "jk")
        Sql("INSERT INTO drugrequiredcheck VALUES (@p0, @p1, @p2), (@p3, @p4, @p5), (@p6, @p7, @p8)",
            "111", "P111", "가약", "222", "P222", "나약", "333", "P333", "다약")
        ' jk has two rows for A1 with code 111, dated 20230101 (가약(구)) and 20240101 (가약정). The
        ' expected rows show 가약정, so the list must take the newer row. Drug 222 has no jk row at
        ' all, which makes it the one drug that is not in-house.
        Sql("INSERT INTO jk VALUES (@p0, @p1, @p2, @p3), (@p0, @p4, @p2, @p5), (@p6, @p1, @p7, @p8)",
            "A1", "20230101", "111", "가약(구)", "20240101", "가약정", "C3", "333", "다약정")
        Dim list As New frmPDSDrugList
        list.Show()
        Return list
    End Function

    Private Shared Function Rows(list As frmPDSDrugList) As String()
        Dim sheet = list.sprList.ActiveSheet
        ' Joins the first five cells of each sheet row with "|". An empty cell gives "", so 222
        ' reads as 222|P222||나약| with two bars side by side.
        Return Enumerable.Range(0, sheet.RowCount).Select(Function(r) String.Join("|", Enumerable.Range(0, 5).Select(Function(c) CStr(sheet.Cells(r, c).Value)))).ToArray()
    End Function

    <Fact>
    Public Sub Lists_the_in_house_drugs_and_with_전체조회_every_drug_in_house_ones_blue()
        Using list = OpenList()
            ' The default view is sorted before comparing, so this check does not depend on the
            ' order in which the list shows in-house drugs. The 전체조회 view below is compared in its
            ' shown order.
            Assert.Equal({"111|P111|A1|가약|가약정", "333|P333|C3|다약|다약정"}, Rows(list).OrderBy(Function(r) r))

            list.chkAll.Checked = True
            Assert.Equal({"111|P111|A1|가약|가약정", "222|P222||나약|", "333|P333|C3|다약|다약정"}, Rows(list))
            ' Column 3 holds the 의쇼망 product name. Only the rows that found a jk match (111 and
            ' 333) must be blue.
            Dim blue = Enumerable.Range(0, 3).Select(Function(r) list.sprList.ActiveSheet.Cells(r, 3).ForeColor = Color.Blue)
            Assert.Equal({True, False, True}, blue)

            list.chkAll.Checked = False
            ' Unticking 전체조회 must bring the sheet back to the two in-house rows.
            Assert.Equal(2, list.sprList.ActiveSheet.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub 출력_previews_the_sheet_then_says_it_is_done()
        Using list = OpenList()
            Dim pages = 0
            ' The reply returns False until both the preview dialog and its page array exist. This
            ' keeps Answering's timer offering windows until the preview has laid out its pages.
            Dim preview As Func(Of Form, Boolean) =
                Function(newest)
                    ' Mono leaves its hidden printing-status window above the preview.
                    Dim form = Application.OpenForms.OfType(Of PrintPreviewDialog)().SingleOrDefault()
                    If form Is Nothing Then Return False
                    ' Mono's preview control keeps its pages in the field page_infos.
                    Dim control = form.Controls.OfType(Of PrintPreviewControl)().Single()
                    Dim infos = CType(control.GetType().GetField("page_infos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(control), Array)
                    If infos Is Nothing Then Return False
                    pages = infos.Length
                    form.Close()
                    Return True
                End Function
            ' The replies run in order: first the preview, then the message box that reports
            ' printing is done. Answering fails if either one never gets its window.
            Answering(Sub() list.btnPrint.PerformClick(), preview, Closes("출력이 완료되었습니다."))
            Assert.True(pages >= 1)
        End Using
    End Sub

    <Fact>
    Public Sub 엑셀_saves_the_header_and_the_rows()
        ' A new GUID file name in the temp folder keeps the test from reading a workbook left by
        ' another run.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xlsx")
        Using list = OpenList()
            Dim save As Func(Of Form, Boolean) =
                Function(form)
                    ' Mono's save dialog: the file name box offers the title; Save is the accept button.
                    Dim name = form.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(box) box.Text = "마약류 투약내역 필수조회 약품리스트")
                    If name Is Nothing Then Return False
                    name.Text = path
                    CType(form.AcceptButton, Button).PerformClick()
                    Return True
                End Function
            Answering(Sub() list.btnExcel.PerformClick(), save)
        End Using
        Using book As New XLWorkbook(path)
            Dim sheet = book.Worksheet(1)
            ' Row 1 must hold the five headers, and rows 2 and 3 the two in-house drugs, 111 then
            ' 333. An empty row 4 shows the file holds only the shown rows and not drug 222.
            Assert.Equal({"전산코드", "제품코드", "약수가코드", "제품명(의쇼망)", "제품명(원내)"}, Enumerable.Range(1, 5).Select(Function(c) sheet.Cell(1, c).GetString()))
            Assert.Equal("111", sheet.Cell(2, 1).GetString())
            Assert.Equal("다약정", sheet.Cell(3, 5).GetString())
            Assert.True(sheet.Cell(4, 1).IsEmpty())
        End Using
        IO.File.Delete(path)
    End Sub

End Class
