' Shows a patient's dosing history for controlled drugs fetched through clsPDS, and highlights
' prescriptions that repeat within the same week. PDSCall saves the patient, doctor and saup
' values in fields, awaits the API reply and hands the JSON to ListLoad, which fills the sheet and
' then runs SameWeekSeek over the rows it has just written. SameWeekSeek groups the dates by
' year-month and then by day-of-year bucket, and recolours rows in any bucket holding more than
' one date. Closing the form sends another request through PDSConfCall using the fields PDSCall
' saved, so PDSCall must run first; the browser button reads the same fields, and Option Strict
' Off allows the implicit string, number and date conversions used throughout.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports System.Threading.Tasks
Imports Newtonsoft.Json.Linq
Imports pelnodexModComSpread
Imports pelnodexModCommon

Public Class frmPDSToyakHistory

    ''' <summary>
    ''' One client instance serves both PDSCall and PDSConfCall.
    ''' </summary>
    Dim clsPDS As New clsPDS
    ''' <summary>
    ''' These three fields are set only by PDSCall and read back by PDSConfCall and the browser
    ''' button, so they stay Nothing until a lookup has run.
    ''' </summary>
    Dim eJumin As String
    Dim DocJin As String
    ''' <summary>
    ''' Holds a one-based index: Val(PDSSaup) - 1 picks the entry of 마약류투약내역조회 whose key is sent.
    ''' </summary>
    Dim PDSSaup As String

    ''' <summary>
    ''' One row of the response body, kept as raw strings; HDR_DE is an eight-digit yyyyMMdd date
    ''' that later code slices by position.
    ''' </summary>
    Public Class PData
        Property HDR_DE As String '처방일자
        Property HDNT_NM As String '의료기관유형
        Property INOUT_NM As String '조제
        Property SGGU_NM As String '지역
        Property PRDUCT_NM As String '제품명
        Property USE_GRP As String '효능
        Property INGR_GRP As String '성분
        Property MDC_ONCE_QY_FORM As String '1회투여량
        Property MDC_ADE_CNT_FORM As String '1일 투여횟수
        Property MDC_TOT_DCNT As String '총투여일수
    End Class

    Private Sub frmPDSToyakHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Call modComSpread.SpreadSetCursor(Me)

    End Sub

    ''' <summary>
    ''' Evaluated on each use, so it always refers to whichever sheet of sprList is active at that
    ''' moment.
    ''' </summary>
    Private ReadOnly Property sv As FarPoint.Win.Spread.SheetView
        Get
            Return sprList.ActiveSheet
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the sheet from the JSON reply; every element of the top-level body array must carry
    ''' all ten keys, since a missing key yields Nothing from the JObject indexer and ToString on it
    ''' throws.
    ''' </summary>
    Private Sub ListLoad(ByVal jsonStr As String, Birth As String)

        Dim JArrMedications = CType(JObject.Parse(jsonStr)("body"), JArray)
        Dim DList As New List(Of PData)
        Dim pData As PData

        ' Cleared before the results are applied, so an empty body leaves an empty sheet, a zero
        ' count and the count title hidden.
        sv.RowCount = 0
        lblGunsu.Text = "0"
        lblGunsuTitle.Visible = False

        Dim StartDay As String
        Dim EndDay As String

        For Each objList As JObject In JArrMedications

            pData = New PData

            pData.HDR_DE = objList("HDR_DE").ToString '처방일자
            pData.HDNT_NM = objList("HDNT_NM").ToString '의료기관유형
            pData.INOUT_NM = objList("INOUT_NM").ToString '조제
            pData.SGGU_NM = objList("SGGU_NM").ToString '지역
            pData.PRDUCT_NM = objList("PRDUCT_NM").ToString '제품명
            pData.USE_GRP = objList("USE_GRP").ToString '효능
            pData.INGR_GRP = objList("INGR_GRP").ToString '성분
            pData.MDC_ONCE_QY_FORM = objList("MDC_ONCE_QY_FORM").ToString '1회투여량
            pData.MDC_ADE_CNT_FORM = objList("MDC_ADE_CNT_FORM").ToString '1일 투여횟수
            pData.MDC_TOT_DCNT = objList("MDC_TOT_DCNT").ToString '총투여일수

            DList.Add(pData)

        Next

        If DList.Count > 0 Then

            ' Start and end are simply the first and last records in reply order, not a minimum
            ' and maximum.
            StartDay = DList(0).HDR_DE
            EndDay = DList(DList.Count - 1).HDR_DE

            With sv
                .RowCount = DList.Count

                For i As Integer = 0 To DList.Count - 1

                    ' Val turns "20240105" into 20240105 and the mask inserts dashes, giving
                    ' "2024-01-05"; SameWeekSeek later compares the cell text against dates in
                    ' exactly this form.
                    modComSpread.CellX(sv, i, "처방일자").Value = Format(Val(DList(i).HDR_DE), "0000-00-00")
                    modComSpread.CellX(sv, i, "의료기관유형").Value = DList(i).HDNT_NM
                    modComSpread.CellX(sv, i, "조제").Value = DList(i).INOUT_NM
                    modComSpread.CellX(sv, i, "지역").Value = DList(i).SGGU_NM
                    modComSpread.CellX(sv, i, "제품명").Value = DList(i).PRDUCT_NM
                    modComSpread.CellX(sv, i, "효능").Value = DList(i).USE_GRP
                    modComSpread.CellX(sv, i, "성분").Value = DList(i).INGR_GRP
                    modComSpread.CellX(sv, i, "1회투여량").Value = DList(i).MDC_ONCE_QY_FORM
                    modComSpread.CellX(sv, i, "1일투여횟수").Value = DList(i).MDC_ADE_CNT_FORM
                    modComSpread.CellX(sv, i, "총투여일수").Value = DList(i).MDC_TOT_DCNT

                    ' Each row starts white before SameWeekSeek applies any highlight colours.
                    .Rows(i).BackColor = Color.White

                Next

            End With

            ' Must run after the rows are written, because it reads dates, efficacy and ingredient
            ' back from the cells rather than from DList.
            SameWeekSeek(DList)

            ' lblSde gets the last record's date and lblEde the first's, so which label shows the
            ' earlier date depends on the order the service returns.
            lblSde.Text = Format(Val(EndDay), "0000-00-00")
            lblEde.Text = Format(Val(StartDay), "0000-00-00")

        End If

        ' Birth is shown even when no rows came back.
        lblBirth.Text = Birth

        If sv.RowCount > 0 Then
            lblGunsu.Text = sv.RowCount
            lblGunsuTitle.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Builds a Date per record, buckets them by month and then by week, and for each bucket with
    ''' two or more dates scans the sheet: the first row on the bucket's next expected date becomes
    ''' the reference, and later rows on the following dates are painted orange or blue by how their
    ''' efficacy and ingredient compare with it.
    ''' </summary>
    Private Sub SameWeekSeek(PDataList As List(Of PData))

        Dim seekYear As String
        Dim seekMonth As String
        Dim seekDay As String
        Dim seekDays As New List(Of Date)

        Dim monthGroups As Dictionary(Of String, List(Of Date))

        For i As Integer = 0 To PDataList.Count - 1

            ' The date is cut by position: "20240105" gives year "2024", month 1 and day 5, which
            ' convert implicitly into the DateTime arguments; an impossible date such as month 13
            ' throws here.
            seekYear = Strings.Left(PDataList(i).HDR_DE, 4)
            seekMonth = Val(Mid(PDataList(i).HDR_DE, 5, 2))
            seekDay = Val(Mid(PDataList(i).HDR_DE, 7, 2))

            seekDays.Add(New DateTime(seekYear, seekMonth, seekDay))

        Next

        ' seekDays keeps row order and the grouping preserves it, so each week's dates follow the
        ' sheet's row order.
        monthGroups = GroupDatesByYearMonth(seekDays)

        For Each yearMonth In monthGroups.Keys

            Dim monthDays As List(Of Date) = monthGroups(yearMonth)
            Dim weekGroups As Dictionary(Of Integer, List(Of Date)) = GroupDatesByWeek(monthDays)

            For Each week In weekGroups.Keys

                Dim weekDays As List(Of Date) = weekGroups(week)

                ' A bucket needs at least two entries; two prescriptions on the same date count,
                ' because duplicate dates are kept.
                If weekDays.Count > 1 Then

                    Dim weekDates As New List(Of String)

                    For SD As Integer = 0 To weekDays.Count - 1
                        weekDates.Add(weekDays(SD).ToString("yyyy-MM-dd"))
                    Next

                    With sv

                        Dim HyoneungS As String = ""
                        Dim SeoungbunS As String = ""
                        Dim dateIndex As Integer = 0
                        Dim inGroup As Boolean = False

                        ' y is the starting row and, while no reference is held, also the index
                        ' into weekDates, clamped to the last date; dateIndex and inGroup carry
                        ' over between passes of y.
                        For y As Integer = 0 To 6

                            For i As Integer = y To .RowCount - 1

                                ' Example with weekDates "2024-01-08","2024-01-10": a row dated
                                ' 01-08 with efficacy X and ingredient A becomes the reference and
                                ' dateIndex moves to 1; a later 01-10 row with X and A turns
                                ' orange, one with X and B turns blue; dateIndex then reaches 2,
                                ' the week's count, so inGroup clears.
                                If inGroup = False Then

                                    If y >= weekDates.Count Then
                                        dateIndex = weekDates.Count - 1
                                    Else
                                        dateIndex = y
                                    End If

                                    HyoneungS = ""
                                    SeoungbunS = ""

                                    If modComSpread.CellX(sv, i, "처방일자").Value = weekDates(dateIndex) Then

                                        HyoneungS = modComSpread.CellX(sv, i, "효능").Value
                                        SeoungbunS = modComSpread.CellX(sv, i, "성분").Value
                                        dateIndex = dateIndex + 1
                                        inGroup = True
                                        Continue For

                                    End If

                                End If

                                ' This keeps weekDates(dateIndex) in range.
                                If dateIndex >= weekDates.Count Then
                                    dateIndex = weekDates.Count - 1
                                End If

                                '★★★★★
                                '마약 & 향정 대장 동일주차조회 루프

                                If modComSpread.CellX(sv, i, "처방일자").Value = weekDates(dateIndex) Then

                                    ' Orange marks the same ingredient and the same efficacy as
                                    ' the reference, applied to the date, product, efficacy and
                                    ' ingredient cells with bold yellow text.
                                    If modComSpread.CellX(sv, i, "성분").Value = SeoungbunS AndAlso
                                        modComSpread.CellX(sv, i, "효능").Value = HyoneungS Then

                                        modComSpread.CellX(sv, i, "처방일자").BackColor = Color.FromArgb(255, 106, 0)
                                        modComSpread.CellX(sv, i, "제품명").BackColor = Color.FromArgb(255, 106, 0)
                                        modComSpread.CellX(sv, i, "효능").BackColor = Color.FromArgb(255, 106, 0)
                                        modComSpread.CellX(sv, i, "성분").BackColor = Color.FromArgb(255, 106, 0)

                                        modComSpread.CellX(sv, i, "처방일자").ForeColor = Color.Yellow
                                        modComSpread.CellX(sv, i, "제품명").ForeColor = Color.Yellow
                                        modComSpread.CellX(sv, i, "효능").ForeColor = Color.Yellow
                                        modComSpread.CellX(sv, i, "성분").ForeColor = Color.Yellow

                                        modComSpread.CellX(sv, i, "처방일자").Font = New Font("맑은 고딕", 9, FontStyle.Bold)
                                        modComSpread.CellX(sv, i, "제품명").Font = New Font("맑은 고딕", 9, FontStyle.Bold)
                                        modComSpread.CellX(sv, i, "효능").Font = New Font("맑은 고딕", 9, FontStyle.Bold)
                                        modComSpread.CellX(sv, i, "성분").Font = New Font("맑은 고딕", 9, FontStyle.Bold)

                                        ' When the row above has the same ingredient and its
                                        ' ingredient cell is still white, it gets the same orange
                                        ' styling, so the earlier row of the pair is marked as
                                        ' well.
                                        If modComSpread.CellX(sv, i, "성분").Value = modComSpread.CellX(sv, i - 1, "성분").Value AndAlso i <> 0 Then
                                            If modComSpread.CellX(sv, i - 1, "성분").BackColor = Color.White Then

                                                modComSpread.CellX(sv, i - 1, "제품명").BackColor = Color.FromArgb(255, 106, 0)
                                                modComSpread.CellX(sv, i - 1, "처방일자").BackColor = Color.FromArgb(255, 106, 0)
                                                modComSpread.CellX(sv, i - 1, "효능").BackColor = Color.FromArgb(255, 106, 0)
                                                modComSpread.CellX(sv, i - 1, "성분").BackColor = Color.FromArgb(255, 106, 0)

                                                modComSpread.CellX(sv, i - 1, "처방일자").ForeColor = Color.Yellow
                                                modComSpread.CellX(sv, i - 1, "제품명").ForeColor = Color.Yellow
                                                modComSpread.CellX(sv, i - 1, "효능").ForeColor = Color.Yellow
                                                modComSpread.CellX(sv, i - 1, "성분").ForeColor = Color.Yellow

                                                modComSpread.CellX(sv, i - 1, "처방일자").Font = New Font("맑은 고딕", 9, FontStyle.Bold)
                                                modComSpread.CellX(sv, i - 1, "제품명").Font = New Font("맑은 고딕", 9, FontStyle.Bold)
                                                modComSpread.CellX(sv, i - 1, "효능").Font = New Font("맑은 고딕", 9, FontStyle.Bold)
                                                modComSpread.CellX(sv, i - 1, "성분").Font = New Font("맑은 고딕", 9, FontStyle.Bold)

                                            End If
                                        End If

                                    ElseIf modComSpread.CellX(sv, i, "효능").Value = HyoneungS And
                                        modComSpread.CellX(sv, i, "성분").Value <> SeoungbunS Then

                                        ' Blue marks the same efficacy as the reference with a
                                        ' different ingredient.
                                        modComSpread.CellX(sv, i, "처방일자").BackColor = Color.FromArgb(0, 147, 231)
                                        modComSpread.CellX(sv, i, "제품명").BackColor = Color.FromArgb(0, 147, 231)
                                        modComSpread.CellX(sv, i, "효능").BackColor = Color.FromArgb(0, 147, 231)
                                        modComSpread.CellX(sv, i, "성분").BackColor = Color.FromArgb(0, 147, 231)

                                        modComSpread.CellX(sv, i, "처방일자").ForeColor = Color.Yellow
                                        modComSpread.CellX(sv, i, "제품명").ForeColor = Color.Yellow
                                        modComSpread.CellX(sv, i, "효능").ForeColor = Color.Yellow
                                        modComSpread.CellX(sv, i, "성분").ForeColor = Color.Yellow

                                        modComSpread.CellX(sv, i, "처방일자").Font = New Font("맑은 고딕", 9, FontStyle.Bold)
                                        modComSpread.CellX(sv, i, "제품명").Font = New Font("맑은 고딕", 9, FontStyle.Bold)
                                        modComSpread.CellX(sv, i, "효능").Font = New Font("맑은 고딕", 9, FontStyle.Bold)
                                        modComSpread.CellX(sv, i, "성분").Font = New Font("맑은 고딕", 9, FontStyle.Bold)

                                        ' Unlike the orange case, the row above only has to be
                                        ' still white; its ingredient is not compared, and a row
                                        ' above that is already coloured keeps its colour.
                                        If i <> 0 Then
                                            If modComSpread.CellX(sv, i - 1, "성분").BackColor = Color.White Then
                                                modComSpread.CellX(sv, i - 1, "제품명").BackColor = Color.FromArgb(0, 147, 231)
                                                modComSpread.CellX(sv, i - 1, "처방일자").BackColor = Color.FromArgb(0, 147, 231)
                                                modComSpread.CellX(sv, i - 1, "효능").BackColor = Color.FromArgb(0, 147, 231)
                                                modComSpread.CellX(sv, i - 1, "성분").BackColor = Color.FromArgb(0, 147, 231)

                                                modComSpread.CellX(sv, i - 1, "처방일자").ForeColor = Color.Yellow
                                                modComSpread.CellX(sv, i - 1, "제품명").ForeColor = Color.Yellow
                                                modComSpread.CellX(sv, i - 1, "효능").ForeColor = Color.Yellow
                                                modComSpread.CellX(sv, i - 1, "성분").ForeColor = Color.Yellow

                                                modComSpread.CellX(sv, i - 1, "처방일자").Font = New Font("맑은 고딕", 9, FontStyle.Bold)
                                                modComSpread.CellX(sv, i - 1, "제품명").Font = New Font("맑은 고딕", 9, FontStyle.Bold)
                                                modComSpread.CellX(sv, i - 1, "효능").Font = New Font("맑은 고딕", 9, FontStyle.Bold)
                                                modComSpread.CellX(sv, i - 1, "성분").Font = New Font("맑은 고딕", 9, FontStyle.Bold)

                                            End If
                                        End If

                                    End If

                                    ' dateIndex advances after every date match, whether or not a
                                    ' colour was applied.
                                    If dateIndex <= weekDates.Count Then
                                        dateIndex = dateIndex + 1
                                    End If

                                    ' Once dateIndex equals the number of dates in the week, the
                                    ' reference is dropped and a later row can start a new
                                    ' comparison.
                                    If weekDays.Count = dateIndex Then
                                        inGroup = False
                                    End If

                                End If

                            Next

                        Next

                    End With

                End If

            Next

        Next

    End Sub

    ''' <summary>
    ''' Keys are "yyyy-MM" strings, so dates in different months never share a week bucket later;
    ''' each list keeps the input order.
    ''' </summary>
    Private Function GroupDatesByYearMonth(dates As List(Of Date)) As Dictionary(Of String, List(Of Date))
        Dim monthGroups As New Dictionary(Of String, List(Of Date))

        For Each d As Date In dates
            Dim yearMonth As String = d.ToString("yyyy-MM")
            If Not monthGroups.ContainsKey(yearMonth) Then
                monthGroups(yearMonth) = New List(Of Date)
            End If
            monthGroups(yearMonth).Add(d)
        Next

        Return monthGroups
    End Function

    Private Function GroupDatesByWeek(dates As List(Of Date)) As Dictionary(Of Integer, List(Of Date))
        Dim weekGroups As New Dictionary(Of Integer, List(Of Date))

        For Each d As Date In dates
            ' CInt rounds DayOfYear / 7 to the nearest integer, so bucket k spans days 7k-3 to
            ' 7k+3 rather than a calendar week: day 10 (about 1.43) lands in 1 and day 11 (about
            ' 1.57) in 2; exact halves cannot occur because DayOfYear is an integer.
            Dim weekOfYear As Integer = CInt(d.DayOfYear / 7)
            If Not weekGroups.ContainsKey(weekOfYear) Then
                weekGroups(weekOfYear) = New List(Of Date)
            End If
            weekGroups(weekOfYear).Add(d)
        Next

        Return weekGroups
    End Function

    Private Sub btnConf_Click(sender As Object, e As EventArgs) Handles btnConf.Click

        Me.Dispose()

    End Sub

    Private Sub btnBrowserOpen_Click(sender As Object, e As EventArgs) Handles btnBrowserOpen.Click

        ' Opens the browser form non-modally with the patient, doctor and saup values saved by
        ' PDSCall.
        Dim PDSBrowser As New frmPDSBrowser
        PDSBrowser.PDSBrowserCall(eJumin, DocJin, PDSSaup)
        PDSBrowser.Show()
    End Sub

    ''' <summary>
    ''' As an Async Sub the handler does not hold up the close while the request runs, and the form
    ''' is disposed only when the service answers with code 0.
    ''' </summary>
    Private Async Sub frmPDSToyakHistory_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        If Await PDSConfCall() = True Then
            Me.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Sends one more request for the same patient with query type "03" and an empty nt value,
    ''' using the values saved by PDSCall; returns True only for response code "0", shows a message
    ''' box for code "2", and returns False otherwise.
    ''' </summary>
    Public Async Function PDSConfCall() As Task(Of Boolean)

        Dim ServiceKey As String
        Dim strFg As String = "01"
        Dim DrNo As String

        ServiceKey = BaseListR.마약류투약내역조회(Val(PDSSaup) - 1).인증키
        ' The licence lookup result is split on "/" and only its first part is sent as the doctor
        ' number.
        DrNo = Split(ModPDS.DocLicenceSeek(DocJin), "/")(0)

        '타 app과 약속돤 조회구분자
        '01:데이터 추가조회
        '02:약물 전체 재조회
        '03:초기조회

        Dim RtnText As String = Await clsPDS.APICall(ServiceKey, DrNo, strFg, eJumin, "03", "", "", "", PDSSaup)
        ' An empty reply (the service unreachable) has nothing to parse.
        If RtnText = "" Then Return False
        ' The reply must be JSON with a response object; code is compared as a string.
        Dim resultObject = JObject.Parse(RtnText)

        Dim responseCode = CType(resultObject.SelectToken("response.code"), String)
        Dim responseCount = CType(resultObject.SelectToken("response.totalCount"), Integer)

        Select Case responseCode

            Case "0" '조회 성공

                Return True

            Case "2" '필수값 누락

                Msg("필수값 누락", MessageBoxButtons.OK, 1, "")
                Return False

            Case Else

                Return False
        End Select

    End Function

    ''' <summary>
    ''' Records patient and doctor for later calls, requests the history and loads the sheet when
    ''' any text comes back; the nt argument is overwritten with "Y" before use, so the caller's
    ''' value is ignored.
    ''' </summary>
    Public Async Function PDSCall(encJumin As String, Gubun As String, Jinchal As String, nt As String, Birth As String, Saup As String) As Task(Of Boolean)

        Dim ServiceKey As String
        Dim strFg As String
        Dim DrNo As String

        Dim RtnText As String

        ServiceKey = BaseListR.마약류투약내역조회(Val(Saup) - 1).인증키
        strFg = "01"
        nt = "Y"

        DrNo = Split(ModPDS.DocLicenceSeek(Jinchal), "/")(0)

        eJumin = encJumin
        Me.DocJin = Jinchal

        RtnText = Await clsPDS.APICall(ServiceKey, DrNo, strFg, encJumin, Gubun, "", "", nt, Saup)

        ' Saved only after the awaited call returns, so code that reads PDSSaup during that wait
        ' sees the previous value.
        PDSSaup = Saup

        ' An empty reply returns False and leaves the sheet as it was; any other text goes to
        ' ListLoad, which throws if it is not the expected JSON.
        If RtnText <> "" Then

            ListLoad(RtnText, Birth)
            Return True

        Else

            Return False

        End If

    End Function

End Class
