Imports Newtonsoft.Json
Imports sydeZo

''' <summary>The service's drug-list reply mapped onto Response.</summary>
Public Class ResponseTests

    <Fact>
    Public Sub A_drug_list_reply_maps_onto_Response()
        ' Some numbers arrive as JSON numbers (totalCount, RNUM) and others as strings (pageNo,
        ' numOfRows). The body is an array of products.
        Dim reply = "{""response"":{""rtnMsg"":""정상"",""totalCount"":2,""pageNo"":""1"",""code"":""0"",""lastPageYn"":""Y"",""numOfRows"":""100""}," &
                    """body"":[{""EDI_CD"":""645800440"",""PRDUCT_CD"":""P1"",""PRDUCT_NM"":""스틸녹스정"",""RNUM"":1},{""EDI_CD"":""643504350"",""PRDUCT_CD"":""P2"",""PRDUCT_NM"":""할시온정"",""RNUM"":2}]}"
        Dim parsed = JsonConvert.DeserializeObject(Of Response)(reply)

        ' The "response" object maps to ResponseBody and the "body" array maps to Body.
        Assert.Equal("정상", parsed.ResponseBody.RtnMsg)
        Assert.Equal(2, parsed.ResponseBody.TotalCount)
        Assert.Equal("Y", parsed.ResponseBody.LastPageYn)
        ' The products keep the order of the JSON array.
        Assert.Equal({"645800440/P1/스틸녹스정", "643504350/P2/할시온정"}, parsed.Body.Select(Function(p) p.EdiCD & "/" & p.ProductCD & "/" & p.ProductNM))
    End Sub

End Class
