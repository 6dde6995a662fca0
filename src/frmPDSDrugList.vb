' Shows a sheet of drugs from the drugrequiredcheck table, paired with the newest jk record for
' each EDI code, and lets the user print or export it to Excel. The constructor loads the
' matched-only list, and the chkAll checkbox reloads the sheet in either mode through ListLoad.
' Cells are written by column header text through CellX, so the sheet's headers must match those
' names.
Imports pelnodexModComSpread.modComSpread
Imports pelnodexModCommon.modCommon
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.DrawingSpace

Public Class frmPDSDrugList
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent()를 호출한 다음, 초기화 코드를 추가하세요.
        SpreadSetCursor(Me)
        ' Starts in matched-only mode; chkAll switches to the full list.
        ListLoad("0")
    End Sub

    Private ReadOnly Property sv As SheetView
        Get
            Return sprList.ActiveSheet
        End Get
    End Property

    ''' <summary>
    ''' Gubun "1" lists every stored row and colors the matched ones blue; any other value lists
    ''' only rows that join to jk.
    ''' </summary>
    Private Sub ListLoad(Gubun As String)
        'Live 약품리스트
        Dim SQL As String
        Dim strMediName As New List(Of String)
        Dim strEdiCode As New List(Of String)
        Dim strMediCode As New List(Of String)
        sv.RowCount = 0

        'All 에 체크되어있으면 무조건 다나옴. 저장되있는대로.
        If Gubun = "1" Then
            ' The subquery keeps, for each jk_ycode, the row with its maximum jk_ymd, so each EDI
            ' code pairs with its newest jk entry. Two jk rows sharing that latest date would both
            ' join.
            SQL = " SELECT A.drc_edicd, A.drc_productcd, A.drc_productnm, B.jk_ymd, B.jk_code, B.jk_kormyung, B.jk_ycode
             FROM drugrequiredcheck A
             INNER JOIN (
                SELECT jk_ycode, jk_code, jk_kormyung, jk_ymd
                FROM jk
                WHERE (jk_ycode, jk_ymd) IN (
                    SELECT jk_ycode, MAX(jk_ymd)
                    FROM jk
                    GROUP BY jk_ycode
                  )
            ) B ON A.drc_edicd = B.jk_ycode "

            Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)
            If dt.Rows.Count <> 0 Then
                ' The three lists stay parallel: index i of each list describes the same joined
                ' row.
                For Each dr As DataRow In dt.Rows
                    strEdiCode.Add(dr("drc_edicd"))
                    strMediCode.Add(dr("jk_code"))
                    strMediName.Add(dr("jk_kormyung"))
                Next
            End If
            SQL = Nothing
            dt = Nothing


            ' This second query returns every stored row, matched or not, ordered by EDI code.
            SQL = " SELECT * FROM drugrequiredcheck order by drc_edicd "


            dt = My_SELECT(myCon, SQL, WSREC.DBDir)
            sv.RowCount = 0
            sv.RowCount = dt.Rows.Count
            ' R starts at 0 by VB default and counts sheet rows.
            Dim R As Integer

            For Each dr As DataRow In dt.Rows
                With sv
                    CellX(sv, R, "전산코드").Value = dr("drc_edicd")
                    CellX(sv, R, "제품코드").Value = dr("drc_productcd")
                    CellX(sv, R, "제품명1").Value = dr("drc_productnm")
                    ' A linear search where the first equal EDI code wins. For example, a match at
                    ' index 2 fills the jk code and Korean name from index 2 and turns the row
                    ' blue. Rows with no match keep only the three drc columns in the default
                    ' color.
                    For ii As Integer = 0 To strEdiCode.Count - 1
                        If dr("drc_edicd") = strEdiCode(ii) Then
                            CellX(sv, R, "약수가코드").Value = strMediCode(ii)
                            CellX(sv, R, "제품명2").Value = strMediName(ii)
                            .Rows(R).ForeColor = Color.Blue
                            Exit For
                        End If
                    Next
                    R += 1
                End With
            Next

        Else
            SQL = " SELECT A.drc_edicd, A.drc_productcd, A.drc_productnm, B.jk_ymd, B.jk_code, B.jk_kormyung, B.jk_ycode
             FROM drugrequiredcheck A
             INNER JOIN (
                SELECT jk_ycode, jk_code, jk_kormyung, jk_ymd
                FROM jk
                WHERE (jk_ycode, jk_ymd) IN (
                    SELECT jk_ycode, MAX(jk_ymd)
                    FROM jk
                    GROUP BY jk_ycode
                  )
            ) B ON A.drc_edicd = B.jk_ycode "

            Dim dt As DataTable = My_SELECT(myCon, SQL, WSREC.DBDir)

            ' If the join returns no rows, the sheet stays empty because RowCount was cleared at
            ' the start.
            If dt.Rows.Count <> 0 Then
                sv.RowCount = 0
                sv.RowCount = dt.Rows.Count
                Dim R As Integer

                For Each dr As DataRow In dt.Rows
                    With sv
                        CellX(sv, R, "전산코드").Value = dr("drc_edicd")
                        CellX(sv, R, "제품코드").Value = dr("drc_productcd")
                        CellX(sv, R, "약수가코드").Value = dr("jk_code")
                        CellX(sv, R, "제품명1").Value = dr("drc_productnm")
                        CellX(sv, R, "제품명2").Value = dr("jk_kormyung")
                        R += 1
                    End With
                Next
            End If
        End If


    End Sub

    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        If chkAll.Checked = True Then
            ListLoad("1")
        Else
            ListLoad("0")
        End If
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        PrintLoad(sprList)
    End Sub

    Private Sub PrintLoad(spread As FpSpread)
        '인쇄
        Dim PrintTitle As String
        PrintTitle = "[마약류 투약내역 필수조회 약품리스트]"

        Dim pi As PrintInfo = spread.Sheets(0).PrintInfo
        ' In the Spread header codes, the title is centered in 18pt bold. The print date goes on
        ' the left and the page number (/p) on the right.
        pi.Header = "/c/fn""돋움""/fz""18""/fb1/fu0/fs1/f1" & PrintTitle & "/l/fz""10"" /n" &
                    "/l/fz""10"" /n" &
                    "/l/fn""돋움""/fz""10""/fb0/fu0/fs1/f1" & "출력일자: " & DateTime.Now.ToString("yyyy-MM-dd") & "/fn
                       /r/fn""돋움""/fz""10""/fb0/fu0/fs1/f1" & "#Page :" & "/p" & "/n/l/fz""10"" /n"


        pi.Orientation = PrintOrientation.Landscape
        pi.PrintType = PrintType.All

        pi.Centering = Centering.Horizontal
        pi.ShowBorder = True
        pi.ShowColor = False

        pi.Margin.Bottom = 20
        pi.Margin.Top = 20

        Dim myRules As New SmartPrintRulesCollection()
        ' Starts at full scale and shrinks in 0.01 steps down to 0.3 until the sheet fits one page
        ' wide. Up to 1000 pages may run down.
        myRules.Add(New ScaleRule(ResetOption.All, 1, 0.3, 0.01))
        pi.SmartPrintRules = myRules
        pi.SmartPrintPagesWide = 1
        pi.SmartPrintPagesTall = 1000
        pi.UseSmartPrint = True

        ' Preview is on, so SafePrint opens a preview. The completion message follows it either
        ' way.
        pi.Preview = True

        spread.SafePrint(spread, 0)
        Msg("출력이 완료되었습니다.", MessageBoxButtons.OK, 1, "")

        pi = Nothing
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        SaveExcel("마약류 투약내역 필수조회 약품리스트", sprList, True)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        ' Disposing the form also closes it.
        Me.Dispose()
    End Sub
End Class
