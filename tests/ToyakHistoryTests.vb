Imports sydeZo

''' <summary>The medication history, its same-week highlighting and its confirming call.</summary>
Public Class ToyakHistoryTests

    ''' <summary>
    ''' Colours are compared through ToArgb, because Color equality also compares names and a known
    ''' colour never equals a FromArgb one.
    ''' </summary>
    Private Shared ReadOnly Orange As Color = Color.FromArgb(255, 106, 0)
    Private Shared ReadOnly Blue As Color = Color.FromArgb(0, 147, 231)

    ''' <summary>
    ''' Row and column are zero-based on the grid's active sheet.
    ''' </summary>
    Private Shared Function Cell(form As frmPDSToyakHistory, row As Integer, column As Integer) As FarPoint.Win.Spread.Cell
        Return form.sprList.ActiveSheet.Cells(row, column)
    End Function

    <Fact>
    Public Sub PDSCall_fills_the_grid_and_the_labels()
        Dim agent = UseAgent()
        Using form As New frmPDSToyakHistory
            ' The first argument goes out as the s parameter, as the request checked below shows.
            Assert.True(Result(form.PDSCall("WEEK", "01", "D1", "", "800101", "1")))
            form.Show()

            ' The load sends the key, the licence L1, gubun 01 and nt=Y.
            Assert.Contains("/api/apiToyakList.do?k=KEY1&lcn=L1&fg=01&s=WEEK&gubun=01&etc1=&etc2=&nt=Y", agent.Requests)
            Assert.Equal(4, form.sprList.ActiveSheet.RowCount)
            Dim first = Enumerable.Range(0, 10).Select(Function(c) CStr(Cell(form, 0, c).Value))
            ' The first row's date is the same one shown as the end label below.
            Assert.Equal({"2024-11-20", "의원", "원외", "서울특별시 강남구", "스틸녹스정", "최면진정제", "졸피뎀", "1", "1", "7"}, first)
            Assert.Equal("2024-10-02", form.lblSde.Text)
            Assert.Equal("2024-11-20", form.lblEde.Text)
            Assert.Equal("800101", form.lblBirth.Text)
            ' The count label and its visible title follow the row count, in contrast with the
            ' no-licence case.
            Assert.Equal("4", form.lblGunsu.Text)
            Assert.True(form.lblGunsuTitle.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Same_week_rows_are_orange_for_the_same_ingredient_and_blue_for_the_same_efficacy()
        UseAgent()
        Using form As New frmPDSToyakHistory
            Result(form.PDSCall("WEEK", "01", "D1", "", "800101", "1"))

            Dim colours = Enumerable.Range(0, 4).Select(Function(row) Cell(form, row, 0).BackColor.ToArgb())
            ' The first three rows fall in one week and are coloured. The fourth is not in that
            ' week and stays white.
            Assert.Equal({Orange.ToArgb(), Orange.ToArgb(), Blue.ToArgb(), Color.White.ToArgb()}, colours)
            ' Only column 0 takes the row colour, so column 1 stays white. Row 2's column 6 gets
            ' yellow text.
            Assert.Equal(Color.Yellow, Cell(form, 2, 6).ForeColor)
            Assert.Equal(Color.White, Cell(form, 0, 1).BackColor)

            ' A second same-week group is compared with its own first row only.
            Result(form.PDSCall("TWOWEEKS", "01", "D1", "", "800101", "1"))
            ' A reload recolours every row. The fourth row is now blue because its group is
            ' compared with its own first row.
            colours = Enumerable.Range(0, 4).Select(Function(row) Cell(form, row, 0).BackColor.ToArgb())
            Assert.Equal({Orange.ToArgb(), Orange.ToArgb(), Blue.ToArgb(), Blue.ToArgb()}, colours)
        End Using
    End Sub

    <Fact>
    Public Sub Histories_with_fewer_dates_in_a_week_than_the_search_steps_load()
        UseAgent()
        Using form As New frmPDSToyakHistory
            Assert.True(Result(form.PDSCall("FOUR", "01", "D1", "", "800101", "1")))
            Dim colours = Enumerable.Range(0, 4).Select(Function(row) Cell(form, row, 0).BackColor.ToArgb())
            ' In this history the first row stays white while the next two are orange.
            Assert.Equal({Color.White.ToArgb(), Orange.ToArgb(), Orange.ToArgb(), Color.White.ToArgb()}, colours)

            ' A week of four dates, then a month whose week holds two.
            Assert.True(Result(form.PDSCall("MONTHS", "01", "D1", "", "800101", "1")))
            ' All six rows load even though one week holds fewer dates.
            Assert.Equal(6, form.sprList.ActiveSheet.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub A_doctor_without_a_licence_gets_no_rows()
        UseAgent()
        Using form As New frmPDSToyakHistory
            Assert.True(Result(form.PDSCall("WEEK", "01", "D2", "", "800101", "1")))
            form.Show()

            ' Without a licence, the grid is emptied and the count title is hidden.
            Assert.Equal(0, form.sprList.ActiveSheet.RowCount)
            Assert.Equal("0", form.lblGunsu.Text)
            Assert.False(form.lblGunsuTitle.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub An_unreachable_agent_leaves_the_grid_as_it_was()
        UseAgent("127.0.0.2")
        Using form As New frmPDSToyakHistory
            ' The failed load leaves the grid's single row in place and keeps the birth
            ' placeholder.
            Assert.False(Result(form.PDSCall("WEEK", "01", "D1", "", "800101", "1")))

            Assert.Equal(1, form.sprList.ActiveSheet.RowCount)
            Assert.Equal("000000", form.lblBirth.Text)
            ' Nor does the confirming call on closing fail on the empty reply.
            Assert.False(Result(form.PDSConfCall()))
        End Using
    End Sub

    <Fact>
    Public Sub Closing_the_window_sends_the_confirming_call()
        Dim agent = UseAgent()
        Dim form As New frmPDSToyakHistory
        Result(form.PDSCall("WEEK", "01", "D1", "", "800101", "1"))
        Assert.True(Result(form.PDSConfCall()))

        ' Clearing the list means only what closing sends is left to check.
        agent.Requests.Clear()
        form.Show()
        form.Close()
        ' The request sent on close is polled for rather than checked at once.
        WaitFor(Function() agent.Requests.Count > 0)
        ' Closing sends gubun=03 with an empty nt, and the same key, licence and s as the load.
        Assert.Equal({"/api/apiToyakList.do?k=KEY1&lcn=L1&fg=01&s=WEEK&gubun=03&etc1=&etc2=&nt="}, agent.Requests)
    End Sub

    <Fact>
    Public Sub The_confirming_call_without_a_licence_says_필수값_누락()
        UseAgent()
        Using form As New frmPDSToyakHistory
            Result(form.PDSCall("WEEK", "01", "D2", "", "800101", "1"))
            Dim answer As Task(Of Boolean) = Nothing
            ' The call runs inside Answering so that the 필수값 누락 prompt it raises gets closed. The
            ' task then finishes with False.
            Answering(Sub() answer = form.PDSConfCall(), Closes("필수값 누락"))
            Assert.False(Result(answer))
        End Using
    End Sub

End Class
