Imports Newtonsoft.Json

''' <summary>
''' Root object of a deserialized JSON reply: "response" carries status and paging data, "body"
''' carries the product rows.
''' </summary>
Public Class Response

    <JsonProperty("response")>
    Public Property ResponseBody As DlResponseBody

    <JsonProperty("body")>
    Public Property Body As List(Of Product)

End Class

Public Class DlResponseBody

    <JsonProperty("rtnMsg")>
    Public Property RtnMsg As String

    <JsonProperty("totalCount")>
    Public Property TotalCount As Integer

    ''' <summary>
    ''' TotalCount is mapped as an integer, but PageNo and NumOfRows stay strings and must be parsed
    ''' before any arithmetic.
    ''' </summary>
    <JsonProperty("pageNo")>
    Public Property PageNo As String

    <JsonProperty("code")>
    Public Property Code As String

    <JsonProperty("lastPageYn")>
    Public Property LastPageYn As String

    <JsonProperty("numOfRows")>
    Public Property NumOfRows As String

End Class

Public Class Product

    <JsonProperty("EDI_CD")>
    Public Property EdiCD As String

    <JsonProperty("PRDUCT_CD")>
    Public Property ProductCD As String

    <JsonProperty("PRDUCT_NM")>
    Public Property ProductNM As String

    ''' <summary>
    ''' RNUM is read as an integer, so a non-numeric value in the reply fails deserialization.
    ''' </summary>
    <JsonProperty("RNUM")>
    Public Property RNUM As Integer

End Class
